''' <summary>
''' Drives each file picker through its dialog. The image pickers must show a preview and the file
''' name, the video and font pickers only the name, and cancelled pickers must change nothing. The
''' exit menu item must close the form.
''' </summary>
Public Class PickerTests
    Private Shared Function TempFile(ByVal name As String) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetDirectoryName(TempCopy("skin.xml")), name)
        ' A 4 by 4 bitmap saved as PNG gives Image.FromFile a readable image under any extension.
        Using bitmap As New Bitmap(4, 4)
            bitmap.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    ' On Mono the dialog gives "/" paths, so the cut at the last "\" keeps the whole path.
    <Fact>
    Public Sub ImagePickersShowThePictureAndItsName()
        Dim image As String = TempFile("logo.png")
        Using form As Form1 = Shown()
            PickFile(AddressOf form.Button15.PerformClick, image)
            Assert.NotNull(form.PictureBox42.Image)
            Assert.Equal(image, form.TextBox12.Text)

            ' Button13 is third in ImageButton_Click's array, so index 2 selects PictureBox40 and
            ' TextBox10.
            PickFile(AddressOf form.Button13.PerformClick, image)
            Assert.NotNull(form.PictureBox40.Image)
            Assert.Equal(image, form.TextBox10.Text)
            ' Only the preview at the clicked button's index may change.
            Assert.Null(form.PictureBox41.Image)
        End Using
    End Sub

    <Fact>
    Public Sub VideoAndFontPickersNameTheirFiles()
        Dim video As String = TempFile("intro.wmv"), font As String = TempFile("main.ttf")
        Using form As Form1 = Shown()
            PickFile(AddressOf form.Button10.PerformClick, video)
            PickFile(AddressOf form.Button9.PerformClick, font)
            Assert.Equal({video, font}, {form.TextBox7.Text, form.TextBox6.Text})
        End Using
    End Sub

    <Fact>
    Public Sub CancelledPickersChangeNothing()
        Using form As Form1 = Shown()
            form.TextBox8.Text = "kept.png"
            ' TextBox8 holds a value set beforehand and TextBox12 starts empty, so both show that
            ' a cancel writes nothing.
            Cancel(AddressOf form.Button11.PerformClick)
            Cancel(AddressOf form.Button15.PerformClick)
            Assert.Equal({"kept.png", ""}, {form.TextBox8.Text, form.TextBox12.Text})
            Assert.True(form.PictureBox38.Image Is Nothing AndAlso form.PictureBox42.Image Is Nothing)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        Dim form As Form1 = Shown()
        form.MenuItem5.PerformClick()
        ' Closing a form shown without a dialog disposes it.
        Assert.True(form.IsDisposed)
    End Sub
End Class
