<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates and places the controls. The compiler calls it from the constructor, because of
    ''' the DesignerGenerated attribute.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        ' Row i pairs Label(47 + i), TextBox(14 + i) and PictureBox(3 + i), as COLORSCHEME does;
        ' each label names the skin.xml element that its row reads.
        AddRow(0, "Background", Label47, TextBox14, PictureBox3)
        AddRow(1, "Foreground", Label48, TextBox15, PictureBox4)
        AddRow(2, "Title", Label49, TextBox16, PictureBox5)
        AddRow(3, "Subtitle", Label50, TextBox17, PictureBox6)
        AddRow(4, "Border", Label51, TextBox18, PictureBox7)
        AddRow(5, "Highlight", Label52, TextBox19, PictureBox8)
        AddRow(6, "Shadow", Label53, TextBox20, PictureBox9)
        AddRow(7, "Accent", Label54, TextBox21, PictureBox10)
        AddRow(8, "Button", Label55, TextBox22, PictureBox11)
        AddRow(9, "ButtonText", Label56, TextBox23, PictureBox12)
        AddRow(10, "ButtonHover", Label57, TextBox24, PictureBox13)
        AddRow(11, "ButtonPressed", Label58, TextBox25, PictureBox14)
        AddRow(12, "Menu", Label59, TextBox26, PictureBox15)
        AddRow(13, "MenuText", Label60, TextBox27, PictureBox16)
        AddRow(14, "MenuSelected", Label61, TextBox28, PictureBox17)
        AddRow(15, "Status", Label62, TextBox29, PictureBox18)
        AddRow(16, "StatusText", Label63, TextBox30, PictureBox19)
        AddRow(17, "Progress", Label64, TextBox31, PictureBox20)
        AddRow(18, "ProgressBack", Label65, TextBox32, PictureBox21)
        AddRow(19, "Gauge", Label66, TextBox33, PictureBox22)
        AddRow(20, "Needle", Label67, TextBox34, PictureBox23)
        AddRow(21, "GaugeText", Label68, TextBox35, PictureBox24)
        AddRow(22, "Warning", Label69, TextBox36, PictureBox25)
        AddRow(23, "Error", Label70, TextBox37, PictureBox26)
        AddRow(24, "Info", Label71, TextBox38, PictureBox27)
        AddRow(25, "Clock", Label72, TextBox39, PictureBox28)
        AddRow(26, "Date", Label73, TextBox40, PictureBox29)
        AddRow(27, "Icon", Label74, TextBox41, PictureBox30)
        AddRow(28, "IconSelected", Label75, TextBox42, PictureBox31)
        AddRow(29, "List", Label76, TextBox43, PictureBox32)
        AddRow(30, "ListText", Label77, TextBox44, PictureBox33)
        AddRow(31, "ListSelected", Label78, TextBox45, PictureBox34)
        AddRow(32, "Scrollbar", Label79, TextBox46, PictureBox35)
        AddRow(33, "Frame", Label80, TextBox47, PictureBox36)

        ListBox1 = New ListBox With {.Name = "ListBox1", .Location = New Point(10, 460), .Size = New Size(770, 160)}
        Me.Controls.Add(ListBox1)

        ' The buttons of the right-hand column, each with its text box and, for an image, its
        ' preview: ButtonN (N = 11 to 16) goes with TextBox(N - 3) and PictureBox(N + 27).
        AddButton(10, "Open skin.xml", Button7, TextBox4)
        Button8 = New Button With {.Text = "Save skin.xml", .Location = New Point(800, 40), .Size = New Size(100, 24)}
        Me.Controls.Add(Button8)
        AddButton(70, "Font", Button9, TextBox6)
        AddButton(100, "Video", Button10, TextBox7)
        AddImage(130, Button11, TextBox8, PictureBox38)
        AddImage(185, Button12, TextBox9, PictureBox39)
        AddImage(240, Button13, TextBox10, PictureBox40)
        AddImage(295, Button14, TextBox11, PictureBox41)
        AddImage(350, Button15, TextBox12, PictureBox42)
        AddImage(405, Button16, TextBox13, PictureBox43)

        MenuItem5 = New MenuItem("Exit")
        MenuItem4 = New MenuItem("File", New MenuItem() {MenuItem5})
        Me.Menu = New MainMenu(New MenuItem() {MenuItem4})

        Me.ClientSize = New Size(1110, 630)
        Me.Name = "Form1"
        Me.Text = "ReleashED"
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Makes and places color row i: rows 0 to 16 fill the left column, 17 to 33 the right one.
    ''' </summary>
    Private Sub AddRow(ByVal i As Integer, ByVal element As String, ByRef label As Label, ByRef box As TextBox, ByRef swatch As PictureBox)
        Dim x As Integer = 10 + (i \ 17) * 390
        Dim y As Integer = 10 + (i Mod 17) * 26
        label = New Label With {.Name = "Label" & (47 + i), .Text = element, .Location = New Point(x, y + 3), .Size = New Size(110, 20)}
        box = New TextBox With {.Name = "TextBox" & (14 + i), .Location = New Point(x + 115, y), .Size = New Size(200, 20)}
        swatch = New PictureBox With {.Name = "PictureBox" & (3 + i), .BorderStyle = BorderStyle.FixedSingle, .Location = New Point(x + 320, y), .Size = New Size(50, 20)}
        Me.Controls.AddRange(New Control() {label, box, swatch})
    End Sub

    ''' <summary>
    ''' Makes and places one button of the right-hand column at height y, with its text box.
    ''' </summary>
    Private Sub AddButton(ByVal y As Integer, ByVal caption As String, ByRef button As Button, ByRef box As TextBox)
        button = New Button With {.Text = caption, .Location = New Point(800, y), .Size = New Size(100, 24)}
        box = New TextBox With {.Location = New Point(905, y + 2), .Size = New Size(195, 20)}
        Me.Controls.AddRange(New Control() {button, box})
    End Sub

    ''' <summary>
    ''' An image button: a button and its text box, with the preview below the text box.
    ''' </summary>
    Private Sub AddImage(ByVal y As Integer, ByRef button As Button, ByRef box As TextBox, ByRef preview As PictureBox)
        AddButton(y, "Image", button, box)
        preview = New PictureBox With {.BorderStyle = BorderStyle.FixedSingle, .Location = New Point(905, y + 26), .Size = New Size(48, 24)}
        Me.Controls.Add(preview)
    End Sub

End Class
