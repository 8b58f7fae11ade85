' The forms and the module share state, and the program runs them on one thread: so do the tests.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Forms
    ' The program reaches its forms through their default instances, so the tests do too. A new
    ' main window each time starts from the designer's values.
    Function NewMainForm() As Form1
        Global.StackCalc.My.MyProject.Forms.Form1 = Nothing
        Dim form As Form1 = Global.StackCalc.My.MyProject.Forms.Form1
        form.Show()
        Return form
    End Function

    Function Results() As Form2
        Return Global.StackCalc.My.MyProject.Forms.Form2
    End Function

    ' Mono's MessageBox waits for a click: a timer closes the first one that the action opens.
    Function ClosesAMessageBox(action As Action) As Boolean
        Dim closed As Boolean = False
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                       box.Close()
                                       closed = True
                                   Next
                               End Sub
        timer.Start()
        action()
        timer.Dispose()
        Return closed
    End Function

    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
