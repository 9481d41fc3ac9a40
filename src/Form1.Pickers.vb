' Lets the user pick skin files: each button opens an OpenFileDialog and, on OK, reduces the
' chosen path to its bare file name (the text after the last backslash) and shows it in a TextBox.
' The image pickers also load a stretched preview into a PictureBox, assigning the new image
' before disposing the one it replaces. Button9 and Button11 to Button14 go through PickFile,
' while Button10, Button15 and Button16 build their own dialogs. Every successful pick overwrites
' the shared imgname field. MenuItem5 closes the form.
Imports System.Xml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox42 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox43 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Shared by the pickers; after each pick it holds the bare file name.
    ''' </summary>
    Dim imgname As String
    ''' <summary>
    ''' Previews the picked PNG or JPG in PictureBox42 and names it in TextBox12. Button16 does the
    ''' same with PictureBox43 and TextBox13.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        Dim ofile As New OpenFileDialog
        ofile.CheckFileExists = True
        ofile.DefaultExt = "png"
        ofile.InitialDirectory = Nothing
        ofile.Multiselect = True
        ofile.Filter = "PNG files (*.png)|*.png|JPG files (*.jpg)|*.jpg"
        ofile.RestoreDirectory = False
        ofile.Title = "Select skin.xml"

        If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
            imgname = ofile.FileName

            ' Image.FromFile keeps the file open while the image lives, and throws if the file
            ' is not a readable image. The previous image is disposed once replaced, which
            ' releases its file.
            Dim old As Image = PictureBox42.Image
            PictureBox42.Image = Image.FromFile(imgname)
            If Not old Is Nothing Then old.Dispose()
            PictureBox42.SizeMode = PictureBoxSizeMode.StretchImage
            ' The name is the text after the last backslash. For "C:\skins\a.png", LastIndexOf is
            ' 8 and Len is 14, so Right keeps 14 - 8 - 1 = 5 characters, "a.png". With no
            ' backslash, LastIndexOf is -1 and the whole path is kept.
            imgname = Microsoft.VisualBasic.Right(imgname, Len(imgname) - imgname.LastIndexOf("\") - 1)
            TextBox12.Text = imgname

        End If

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        Dim ofile As New OpenFileDialog
        ofile.CheckFileExists = True
        ofile.DefaultExt = "png"
        ofile.InitialDirectory = Nothing
        ofile.Multiselect = True
        ofile.Filter = "PNG files (*.png)|*.png|JPG files (*.jpg)|*.jpg"
        ofile.RestoreDirectory = False
        ofile.Title = "Select skin.xml"

        If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
            imgname = ofile.FileName

            ' The new image is assigned before the old one is disposed, so the PictureBox never
            ' holds a disposed image.
            Dim old As Image = PictureBox43.Image
            PictureBox43.Image = Image.FromFile(imgname)
            If Not old Is Nothing Then old.Dispose()
            PictureBox43.SizeMode = PictureBoxSizeMode.StretchImage
            imgname = Microsoft.VisualBasic.Right(imgname, Len(imgname) - imgname.LastIndexOf("\") - 1)
            TextBox13.Text = imgname

        End If

    End Sub

    ''' <summary>
    ''' Only names the picked video file in TextBox7. Nothing is loaded, so no file stays open.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        Dim ofile As New OpenFileDialog
        ofile.CheckFileExists = True
        ofile.DefaultExt = "png"
        ofile.InitialDirectory = Nothing
        ofile.Multiselect = True
        ofile.Filter = "WMV files (*.wmv)|*.wmv|XMV files (*.xmv)|*.xmv"
        ofile.RestoreDirectory = False
        ofile.Title = "Select font"

        If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
            imgname = ofile.FileName

            imgname = Microsoft.VisualBasic.Right(imgname, Len(imgname) - imgname.LastIndexOf("\") - 1)
            TextBox7.Text = imgname
        End If


    End Sub

    ''' <summary>
    ''' Shows an OpenFileDialog for one file; returns its path, or Nothing on cancel.
    ''' </summary>
    Private Function PickFile(ByVal filter As String, ByVal title As String) As String
        ' Unlike the older handlers, this dialog leaves Multiselect at its default, so only one
        ' file can be chosen.
        Dim ofile As New OpenFileDialog
        ofile.CheckFileExists = True
        ofile.Filter = filter
        ofile.Title = title
        If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Return ofile.FileName
        End If
        ' Callers test for Nothing before touching imgname or any control, so a cancelled dialog
        ' leaves all of them as they were.
        Return Nothing
    End Function

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim path As String = PickFile("TTF files (*.ttf)|*.ttf", "Select font")
        If Not path Is Nothing Then
            imgname = Microsoft.VisualBasic.Right(path, Len(path) - path.LastIndexOf("\") - 1)
            TextBox6.Text = imgname
        End If
    End Sub

    ''' <summary>
    ''' The image pickers of Button11 to Button14: ButtonN previews in PictureBox(N + 27) and
    ''' names the file in TextBox(N - 3), as Button15 and Button16 do.
    ''' </summary>
    Private Sub ImageButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click, Button12.Click, Button13.Click, Button14.Click
        ' n is the sender's position, 0 to 3, in this array. It indexes the PictureBox and TextBox
        ' arrays below, so all three arrays must list their controls in the same order.
        Dim n As Integer = Array.IndexOf(New Button() {Button11, Button12, Button13, Button14}, sender)
        Dim path As String = PickFile("PNG files (*.png)|*.png|JPG files (*.jpg)|*.jpg", "Select image")
        If Not path Is Nothing Then
            Dim preview As PictureBox = New PictureBox() {PictureBox38, PictureBox39, PictureBox40, PictureBox41}(n)
            Dim old As Image = preview.Image
            ' If FromFile throws on an unreadable file, the old preview is neither replaced nor
            ' disposed, and the exception leaves the handler before the text box changes.
            preview.Image = Image.FromFile(path)
            If Not old Is Nothing Then old.Dispose()
            preview.SizeMode = PictureBoxSizeMode.StretchImage
            imgname = Microsoft.VisualBasic.Right(path, Len(path) - path.LastIndexOf("\") - 1)
            Dim box As TextBox = New TextBox() {TextBox8, TextBox9, TextBox10, TextBox11}(n)
            box.Text = imgname
        End If
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        ' Nothing picked here is saved before the form closes.
        Me.Close()
    End Sub

End Class
