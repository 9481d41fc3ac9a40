Imports System.Reflection

''' <summary>
''' Checks the start-up wiring and the form layout that COLORSCHEME and Button8 rely on:
''' My.Application's main form, and 34 rows of label, text box and swatch.
''' </summary>
Public Class StartTests
    Private Shared Function Field(ByVal form As Form1, ByVal name As String) As Control
        ' The Friend WithEvents controls are read as properties, which BindingFlags.NonPublic
        ' includes.
        Return GetType(Form1).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    <Fact>
    Public Sub MyApplicationStartsWithForm1()
        ' The True argument lets CreateInstance use MyApplication's non-public constructor.
        Dim app As ApplicationServices.WindowsFormsApplicationBase = Activator.CreateInstance(GetType(Form1).Assembly.GetType("ReleashED.My.MyApplication"), True)
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Assert.IsType(Of Form1)(app.ApplicationContext.MainForm)
    End Sub

    <Fact>
    Public Sub ShownFormHoldsItsColorRows()
        Using form As Form1 = Shown()
            Dim names As New List(Of String)
            For i As Integer = 0 To 33
                ' Row i pairs Label(47 + i), TextBox(14 + i) and PictureBox(3 + i). For i = 33
                ' that gives Label80, TextBox47 and PictureBox36.
                Dim row As Control() = {Field(form, "Label" & (47 + i)), Field(form, "TextBox" & (14 + i)), Field(form, "PictureBox" & (3 + i))}
                Assert.All(row, Sub(c) Assert.True(c.Parent Is form AndAlso c.Visible))
                Assert.Equal(row(1).Top, row(2).Top)
                names.Add(row(0).Text)
            Next
            ' Every label must be non-empty and unique, because its text is the element name
            ' searched on load and save.
            Assert.Equal(34, names.Distinct().Count(Function(n) n <> ""))
            Assert.Equal("Exit", form.MenuItem4.MenuItems(0).Text)
        End Using
    End Sub
End Class
