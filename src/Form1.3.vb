Imports Microsoft.Win32
Imports System.Xml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox42 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox43 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Shared by all three handlers; after each pick it holds the bare file name.
    ''' </summary>
    Dim imgname As String
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click

        Dim vpIndex, vpIndx As Integer

        Dim ofile As New OpenFileDialog
        ofile.CheckFileExists = True
        ofile.DefaultExt = "png"
        Dim dir As String = Nothing
        ofile.InitialDirectory = dir
        ofile.Multiselect = True
        ofile.Filter = "PNG files (*.png)|*.png|JPG files (*.jpg)|*.jpg"
        ofile.RestoreDirectory = False
        ofile.Title = "Select skin.xml"

        ' On cancel the preview and text box keep their previous contents.
        If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' With Multiselect on, FileName holds only the first selected file, so extra
            ' selections are ignored.
            imgname = ofile.FileName

            ' Image.FromFile keeps the file open while the image lives, and throws if the file
            ' is not a readable image.
            PictureBox42.Image = Image.FromFile(imgname)
            PictureBox42.SizeMode = PictureBoxSizeMode.StretchImage
            vpIndex = Len(imgname)
            vpIndx = imgname.LastIndexOf("\")
            ' Keeps only the text after the last backslash. For "C:\skins\a.png" the length is
            ' 14 and the last "\" is at index 8, so Right takes 14 - 8 - 1 = 5 characters,
            ' giving "a.png". With no backslash, LastIndexOf gives -1 and the whole string is
            ' kept.
            imgname = Microsoft.VisualBasic.Right(imgname, vpIndex - vpIndx - 1)
            TextBox12.Text = imgname

        End If

    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click

        Dim vpIndex, vpIndx As Integer

        Dim ofile As New OpenFileDialog
        ofile.CheckFileExists = True
        ofile.DefaultExt = "png"
        Dim dir As String = Nothing
        ofile.InitialDirectory = dir
        ofile.Multiselect = True
        ofile.Filter = "PNG files (*.png)|*.png|JPG files (*.jpg)|*.jpg"
        ofile.RestoreDirectory = False
        ofile.Title = "Select skin.xml"

        If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
            imgname = ofile.FileName

            PictureBox43.Image = Image.FromFile(imgname)
            PictureBox43.SizeMode = PictureBoxSizeMode.StretchImage
            vpIndex = Len(imgname)
            vpIndx = imgname.LastIndexOf("\")
            imgname = Microsoft.VisualBasic.Right(imgname, vpIndex - vpIndx - 1)
            TextBox13.Text = imgname

        End If

    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        Dim vpIndex, vpIndx As Integer

        Dim ofile As New OpenFileDialog
        ofile.CheckFileExists = True
        ofile.DefaultExt = "png"
        Dim dir As String = Nothing
        ofile.InitialDirectory = dir
        ofile.Multiselect = True
        ofile.Filter = "WMV files (*.wmv)|*.wmv|XMV files (*.xmv)|*.xmv"
        ofile.RestoreDirectory = False
        ofile.Title = "Select font"

        ' Shows only the video's file name, with no preview.
        If ofile.ShowDialog = Windows.Forms.DialogResult.OK Then
            imgname = ofile.FileName

            vpIndex = Len(imgname)
            vpIndx = imgname.LastIndexOf("\")
            imgname = Microsoft.VisualBasic.Right(imgname, vpIndex - vpIndx - 1)
            TextBox7.Text = imgname
        End If


    End Sub

End Class
