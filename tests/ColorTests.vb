''' <summary>
''' Checks the color rows against a fresh copy of the example skin. Each test opens the form through
''' Opened, which answers the file dialog with the copy's path, and then either clicks a swatch and
''' reads its text box, or edits text boxes, saves with Button8 and reopens the file to read what
''' was written.
''' </summary>
Public Class ColorTests
    <Fact>
    Public Sub SwatchTakesThePickedColorKeepingAlphaAndPrefix()
        Using form As Form1 = Opened(TempCopy("skin.xml"))
            form.PictureBox4.BackColor = Color.FromArgb(&H80, &H12, &H34, &H56)
            ' Cancelling the color dialog leaves TextBox15 as it was loaded, "0x" prefix included.
            Cancel(Sub() Click(form.PictureBox4))
            Assert.Equal("0xFFF0F0F0", form.TextBox15.Text)

            ' Picks the first of the dialog's basic colors, which comes with full alpha, and reads
            ' its red, green and blue from the dialog's boxes.
            Dim rgb As Integer() = Nothing
            Answer(Sub() Click(form.PictureBox4),
                   Sub(dialog)
                       Click(dialog.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "BaseColorControl").Controls(0))
                       rgb = dialog.Controls.OfType(Of TextBox)().Skip(3).Select(Function(t) CInt(t.Text)).ToArray()
                       Press(dialog, "OK")
                   End Sub)
            ' Swatch_Click keeps the swatch's own alpha, so the expected color pairs the earlier
            ' &H80 with the picked red, green and blue.
            Dim picked As Color = Color.FromArgb(&H80, rgb(0), rgb(1), rgb(2))
            ' This confirms that the pick really changed the color, so the next asserts can't pass
            ' on the old value.
            Assert.NotEqual(&H80123456, picked.ToArgb())
            Assert.Equal(picked.ToArgb(), form.PictureBox4.BackColor.ToArgb())
            ' Only the last eight characters are replaced, so the "0x" ahead of them survives.
            Assert.Equal("0x" + picked.ToArgb().ToString("X8"), form.TextBox15.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavedChangesShowWhenReopened()
        Dim path As String = TempCopy("skin.xml")
        Dim doc As New Xml.XmlDocument
        doc.Load(path)
        ' With Frame removed, SEARCH finds nothing for that row's label on save, so its edit is
        ' never written.
        doc.DocumentElement.RemoveChild(doc.SelectSingleNode("//Frame"))
        doc.Save(path)
        Using form As Form1 = Opened(path)
            form.TextBox15.Text = "0x80123456"
            form.TextBox47.Text = "FF00FF00"
            ' Button8 writes every row back and saves to TextBox4's path, which is the temporary
            ' copy.
            form.Button8.PerformClick()
        End Using
        Using form As Form1 = Opened(path)
            ' The first and third rows were not edited, so they come back exactly as loaded,
            ' prefixes and all.
            Assert.Equal({"FF101820", "0x80123456", "#FF336699"}, {form.TextBox14.Text, form.TextBox15.Text, form.TextBox16.Text})
            ' A row whose element the document lacks is not written.
            Assert.Equal("", form.TextBox47.Text)
            Assert.Equal(3, form.ListBox1.Items.Count)
        End Using
    End Sub
End Class
