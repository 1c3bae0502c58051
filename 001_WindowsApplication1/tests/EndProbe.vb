''' <summary>
''' Run as its own process by the End test: shows Form_General and clicks End. The End statement
''' quits with exit code 0; reaching the last line means it did not.
''' </summary>
Module EndProbe
    Sub Main()
        Dim form As New Form_General
        form.Show()
        form.ButtonEnd.PerformClick()
        Environment.Exit(3)
    End Sub
End Module
