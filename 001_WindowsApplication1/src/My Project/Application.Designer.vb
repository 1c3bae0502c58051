Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Opens the form named by the first argument, Form_General when there is none.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            Dim formName As String = "Form_General"
            If CommandLineArgs.Count > 0 Then formName = CommandLineArgs(0)
            Me.MainForm = Activator.CreateInstance(Type.GetType("WindowsApplication1." & formName, True))
        End Sub
    End Class
End Namespace
