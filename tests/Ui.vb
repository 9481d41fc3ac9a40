Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as a person would. Mono's file and color dialogs are ordinary forms, so a timer
''' finds the modal one that a click opens and fills it in through its controls.
''' </summary>
Module Ui
    Function Shown() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    ''' <summary>Runs click, answering the dialog it opens; a dialog left open is closed.</summary>
    Sub Answer(ByVal click As Action, ByVal answer As Action(Of Form))
        Dim answered As Boolean = False
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)
                If dialog Is Nothing Then Return
                If answered Then dialog.Close() Else answered = True : answer(dialog)
            End Sub
        timer.Start()
        click()
        timer.Dispose()
        Assert.True(answered, "no dialog opened")
    End Sub

    Sub Press(ByVal dialog As Form, ByVal caption As String)
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = caption).PerformClick()
    End Sub

    ''' <summary>Types the path into the file dialog's name box and presses Open.</summary>
    Sub PickFile(ByVal click As Action, ByVal path As String)
        Answer(click, Sub(dialog)
                          dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                          Press(dialog, "Open")
                      End Sub)
    End Sub

    Sub Cancel(ByVal click As Action)
        Answer(click, Sub(dialog) Press(dialog, "Cancel"))
    End Sub

    ''' <summary>A mouse click on a control that has no PerformClick, such as a swatch.</summary>
    Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>A copy of the example skin in a folder of its own.</summary>
    Function TempCopy(ByVal name As String) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Dim path As String = IO.Path.Combine(folder, name)
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "skin.xml"), path)
        Return path
    End Function

    Function Opened(ByVal path As String) As Form1
        Dim form As Form1 = Shown()
        PickFile(AddressOf form.Button7.PerformClick, path)
        Return form
    End Function
End Module
