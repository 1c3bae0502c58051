''' <summary>
''' Run as its own process by the End tests: shows the form named by the argument and clicks End.
''' The End statement quits with exit code 0; reaching the last line means it did not.
''' </summary>
Module EndProbe
    Sub Main(args As String())
        Dim form = CType(Activator.CreateInstance(Type.GetType("WindowsApplication1." & args(0), True)), Form)
        form.Show()
        CType(form.Controls.Find("ButtonEnd", True)(0), Button).PerformClick()
        Environment.Exit(3)
    End Sub
End Module
