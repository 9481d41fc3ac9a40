' Loads a skin XML document chosen by the user, shows thirty-four of its elements as color rows
' and its Text elements as list entries, and writes edited rows back to the same file. Each row is
' a label holding an element name, a text box holding that element's text, and a swatch painted
' from the text's last eight hex digits. The three parts of a row are tied together only by the
' numbers in their control names. Lookups go through form-level state: a caller sets such, calls
' SEARCH, then reads Wert or xTmpNode, and COLORPARSE works the same way from colorcol into the
' four component fields. Button7_Click has to run first, since it loads xDoc and stores the path
' that Button8_Click saves to.
Imports System
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ' Shared state of the skin.xml readers: such is the XPath that SEARCH looks up and Wert its
    ' result; the four components hold a hex pair, then its number from DecOut.
    Dim such, Wert, nummer, colorcol As String
    ''' <summary>
    ''' Typed Object so that COLORPARSE can first store a two-character slice in each and then
    ''' overwrite it with that slice's Integer value.
    ''' </summary>
    Dim coloralpha, colorred, colorgreen, colorblue As Object
    ''' <summary>
    ''' Output of Hexi, and read only by COLORPARSE, right after each Hexi call.
    ''' </summary>
    Dim DecOut As Integer
    ''' <summary>
    ''' Set by Button7_Click on each load. SEARCH, PARSETEXT and Button8_Click all work on this one
    ''' instance, so Button8_Click writes its edits into the tree that was loaded.
    ''' </summary>
    Dim xDoc As XmlDocument
    Dim mxNodeList As XmlNodeList
    ''' <summary>
    ''' Left by SEARCH on the matched element, or Nothing, so callers can test whether the element
    ''' exists or write into it; PARSETEXT reuses it for attribute nodes.
    ''' </summary>
    Dim xTmpNode As XmlNode

    ''' <summary>
    ''' Sets Wert to the inner text of the first element that matches such, or to "" when none does.
    ''' </summary>
    Private Sub SEARCH()
        ' Cleared first so that a miss never leaves the previous lookup's value behind.
        Wert = ""
        ' such is an XPath; with the "//" prefix the callers use, a label text such as Background
        ' matches the first element of that name at any depth, in document order.
        xTmpNode = xDoc.SelectSingleNode(such)
        If Not xTmpNode Is Nothing Then
            Wert = xTmpNode.InnerText
        End If
    End Sub

    ''' <summary>
    ''' Leaves the value of a hex pair in DecOut; an empty pair gives 0.
    ''' </summary>
    Private Sub Hexi(ByVal pair As String)
        ' Val reads "&H" plus the pair as hexadecimal and stops at the first character that isn't
        ' a hex digit, so "FF" gives 255, "1" gives 1, and "" gives 0; two digits can never exceed
        ' 255, which keeps each result within Color.FromArgb's range.
        DecOut = Val("&H" + pair)
    End Sub

    ''' <summary>
    ''' Opens a skin.xml: its colors fill the rows and its Text elements the list.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Any result from PickFile other than Nothing is taken as the chosen path.
        Dim path As String = PickFile("XML files (*.xml)|*.xml", "Select skin.xml")
        If Not path Is Nothing Then
            ' Kept here because Button8_Click saves to whatever path this box holds.
            TextBox4.Text = path
            ' A fresh document on each load, so no nodes from an earlier file carry over.
            xDoc = New XmlDocument
            xDoc.Load(path)
            ' Cleared before PARSETEXT adds its entries; otherwise a second load would append to
            ' the first file's list.
            ListBox1.Items.Clear()
            ' Both readers query xDoc, so they can only run after Load.
            COLORSCHEME()
            PARSETEXT()
        End If
    End Sub

    ''' <summary>
    ''' The reverse of COLORSCHEME: each row's text box becomes the inner text of the element that
    ''' its label names, a row whose element the document lacks is left out, and the document is
    ''' saved to the path in TextBox4.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Rows 47 to 80 are the same thirty-four pairs that COLORSCHEME fills: LabelN names the
        ' element and TextBox(N - 33) holds its value, e.g. Label47 with TextBox14 and Label80
        ' with TextBox47.
        For i As Integer = 47 To 80
            such = "//" + Controls("Label" & i).Text
            SEARCH()
            ' Tested on xTmpNode rather than Wert, because an element that exists with empty text
            ' also leaves Wert as ""; a missing element is skipped, not created.
            If Not xTmpNode Is Nothing Then
                ' The whole box text is written, including any characters before the final eight
                ' hex digits that COLORSCHEME parsed.
                xTmpNode.InnerText = Controls("TextBox" & (i - 33)).Text
            End If
        Next
        ' Saves to the path in TextBox4, which Button7_Click set to the loaded file.
        xDoc.Save(TextBox4.Text)
    End Sub

    ''' <summary>
    ''' Picks the color of a row: the swatch takes the picked red, green and blue with its own
    ''' alpha, and the row's text box, TextBox(N + 11) for PictureBoxN, takes it as AARRGGBB after
    ''' whatever stood before its last eight characters.
    ''' </summary>
    Private Sub Swatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
            PictureBox3.Click, PictureBox4.Click, PictureBox5.Click, PictureBox6.Click, _
            PictureBox7.Click, PictureBox8.Click, PictureBox9.Click, PictureBox10.Click, _
            PictureBox11.Click, PictureBox12.Click, PictureBox13.Click, PictureBox14.Click, _
            PictureBox15.Click, PictureBox16.Click, PictureBox17.Click, PictureBox18.Click, _
            PictureBox19.Click, PictureBox20.Click, PictureBox21.Click, PictureBox22.Click, _
            PictureBox23.Click, PictureBox24.Click, PictureBox25.Click, PictureBox26.Click, _
            PictureBox27.Click, PictureBox28.Click, PictureBox29.Click, PictureBox30.Click, _
            PictureBox31.Click, PictureBox32.Click, PictureBox33.Click, PictureBox34.Click, _
            PictureBox35.Click, PictureBox36.Click
        ' Only the listed PictureBox controls raise this handler, so the cast holds.
        Dim swatch As PictureBox = sender
        Dim cdlg As New ColorDialog
        ' The dialog opens on the swatch's current color.
        cdlg.Color = swatch.BackColor
        If cdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' FromArgb(alpha, color) keeps the swatch's alpha and takes only red, green and blue
            ' from the dialog's pick.
            swatch.BackColor = Color.FromArgb(swatch.BackColor.A, cdlg.Color)
            ' "PictureBox" is ten characters long, so Mid from position 11 yields the number;
            ' PictureBox3 gives 3 + 11, i.e. TextBox14, the box COLORSCHEME filled for the same
            ' row.
            Dim box As TextBox = Controls("TextBox" & (CInt(Mid(swatch.Name, 11)) + 11))
            ' ToString("X8") gives eight uppercase hex digits, so alpha 255 with red 16, green 32
            ' and blue 48 becomes FF102030. Math.Max keeps the prefix length at zero when the text
            ' is shorter than eight characters: "0xFF000000" keeps "0x", while "abc" is replaced
            ' outright.
            box.Text = box.Text.Substring(0, Math.Max(0, box.Text.Length - 8)) + swatch.BackColor.ToArgb().ToString("X8")
        End If
    End Sub

    ''' <summary>
    ''' Fills the thirty-four color rows from xDoc, one fixed block per row: Label N names the
    ''' element, TextBox(N - 33) gets its full text, and PictureBox(N - 44) is painted from the last
    ''' eight characters, so Label47 goes to TextBox14 and PictureBox3. A row whose element is
    ''' missing gets an empty box and a fully transparent black swatch, since SEARCH leaves Wert as
    ''' "" and every component parses to 0.
    ''' </summary>
    Private Sub COLORSCHEME()
        such = "//" + Label47.Text
        SEARCH()

        ' The box shows the whole value, while only its tail drives the swatch.
        TextBox14.Text = Wert
        nummer = Wert

        ' Strings.Right returns the whole string when it is shorter than eight characters, so ""
        ' stays "" and "FF12" stays "FF12"; any characters before the last eight are ignored here.
        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        ' Components are passed in alpha, red, green, blue order, matching the AARRGGBB layout
        ' that COLORPARSE reads.
        PictureBox3.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)


        ' Each following block repeats the same steps, with every control number raised by one.
        such = "//" + Label48.Text
        SEARCH()

        TextBox15.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox4.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label49.Text
        SEARCH()

        TextBox16.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox5.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label50.Text
        SEARCH()

        TextBox17.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox6.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label51.Text
        SEARCH()

        TextBox18.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox7.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label52.Text
        SEARCH()

        TextBox19.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox8.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label53.Text
        SEARCH()

        TextBox20.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox9.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label54.Text
        SEARCH()

        TextBox21.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox10.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label55.Text
        SEARCH()

        TextBox22.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox11.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label56.Text
        SEARCH()

        TextBox23.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox12.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label57.Text
        SEARCH()

        TextBox24.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox13.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label58.Text
        SEARCH()

        TextBox25.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox14.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label59.Text
        SEARCH()

        TextBox26.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox15.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label60.Text
        SEARCH()

        TextBox27.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox16.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label61.Text
        SEARCH()

        TextBox28.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox17.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label62.Text
        SEARCH()

        TextBox29.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox18.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label63.Text
        SEARCH()

        TextBox30.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox19.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label64.Text
        SEARCH()

        TextBox31.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox20.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label65.Text
        SEARCH()

        TextBox32.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox21.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label66.Text
        SEARCH()

        TextBox33.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox22.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label67.Text
        SEARCH()

        TextBox34.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox23.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label68.Text
        SEARCH()

        TextBox35.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox24.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label69.Text
        SEARCH()

        TextBox36.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox25.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label70.Text
        SEARCH()

        TextBox37.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox26.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label71.Text
        SEARCH()

        TextBox38.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox27.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label72.Text
        SEARCH()

        TextBox39.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox28.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label73.Text
        SEARCH()

        TextBox40.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox29.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label74.Text
        SEARCH()

        TextBox41.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox30.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label75.Text
        SEARCH()

        TextBox42.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox31.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label76.Text
        SEARCH()

        TextBox43.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox32.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label77.Text
        SEARCH()

        TextBox44.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox33.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label78.Text
        SEARCH()

        TextBox45.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox34.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        such = "//" + Label79.Text
        SEARCH()

        TextBox46.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox35.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)

        ' Last row: Label80, TextBox47 and PictureBox36, matching the upper end of Button8_Click's
        ' loop and the last swatch that Swatch_Click handles.
        such = "//" + Label80.Text
        SEARCH()

        TextBox47.Text = Wert
        nummer = Wert

        colorcol = Strings.Right(nummer, 8)
        COLORPARSE()
        PictureBox36.BackColor = Color.FromArgb(coloralpha, colorred, colorgreen, colorblue)
    End Sub

    ''' <summary>
    ''' Splits colorcol into four two-character slices at positions 1, 3, 5 and 7, read as AA, RR,
    ''' GG and BB, and converts each through Hexi. For "FF102030" that gives 255, 16, 32 and 48; for
    ''' a shorter value such as "FF12" it gives 255 and 18, and Mid returns "" for the slices past
    ''' the end, so green and blue become 0.
    ''' </summary>
    Private Sub COLORPARSE()
        coloralpha = Mid(colorcol, 1, 2)
        Hexi(coloralpha)
        coloralpha = DecOut

        colorred = Mid(colorcol, 3, 2)
        Hexi(colorred)
        colorred = DecOut

        colorgreen = Mid(colorcol, 5, 2)
        Hexi(colorgreen)
        colorgreen = DecOut

        colorblue = Mid(colorcol, 7, 2)
        Hexi(colorblue)
        colorblue = DecOut
    End Sub

    ''' <summary>
    ''' Lists every Text element in the document, one ListBox entry each, rebuilt as a tag holding
    ''' only the Top, Left, Align, Color and Source attributes in that fixed order; other attributes
    ''' and the element's content are not carried over.
    ''' </summary>
    Private Sub PARSETEXT()
        such = "//Text"
        ' //Text selects Text elements at any depth in document order, so the list order follows
        ' the file.
        mxNodeList = xDoc.SelectNodes(such)

        Dim textalign As String
        Dim textcolor As String
        Dim textleft As String
        Dim textsource As String
        Dim texttop As String

        For Each mxNode In mxNodeList
            ' Each element starts with empty values, so an attribute that it lacks gives "".
            texttop = ""
            textleft = ""
            textalign = ""
            textcolor = ""
            textsource = ""
            xDoc.SelectNodes(such)

            ' GetNamedItem returns Nothing when the attribute is absent, so each read is guarded.
            xTmpNode = mxNode.Attributes.GetNamedItem("Top")
            If Not xTmpNode Is Nothing Then

                texttop = xTmpNode.Value
            End If


            xTmpNode = mxNode.Attributes.GetNamedItem("Left")
            If Not xTmpNode Is Nothing Then

                textleft = xTmpNode.Value
            End If

            xTmpNode = mxNode.Attributes.GetNamedItem("Align")
            If Not xTmpNode Is Nothing Then

                textalign = xTmpNode.Value
            End If

            xTmpNode = mxNode.Attributes.GetNamedItem("Color")
            If Not xTmpNode Is Nothing Then

                textcolor = xTmpNode.Value
            End If

            xTmpNode = mxNode.Attributes.GetNamedItem("Source")
            If Not xTmpNode Is Nothing Then

                textsource = xTmpNode.Value
            End If

            ' For an element with only Top="5" and Source="Title", this adds <Text Top="5" Left=""
            ' Align="" Color="" Source="Title"></Text>, so absent and empty attributes look the
            ' same in the list.
            ListBox1.Items.Add("<Text Top=" + ControlChars.Quote + texttop + ControlChars.Quote + " " + "Left=" + ControlChars.Quote + textleft + ControlChars.Quote + " " + "Align=" + ControlChars.Quote + textalign + ControlChars.Quote + " " + "Color=" + ControlChars.Quote + textcolor + ControlChars.Quote + " " + "Source=" + ControlChars.Quote + textsource + ControlChars.Quote + "></Text>")

        Next


    End Sub

End Class
