Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' The start: My.Application opens Form1, and the program ends when it closes.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ReleashED.Form1
        End Sub
    End Class
End Namespace
