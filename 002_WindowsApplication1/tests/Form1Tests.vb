<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 the way a user does: fill the boxes, click the buttons, read the result boxes.
''' Each test works in a folder of its own, where GBP07.csv is read and written.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As New Form1

    Public Sub New()
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(folder, True)
    End Sub

    Private Shared Function Number(box As TextBox) As Double
        Return Double.Parse(box.Text.Split(" "c)(0))
    End Function

    ''' <summary>The picture behind one of the form's graphs, as Erase and the beats leave it.</summary>
    Private Function Picture(graphName As String) As Bitmap
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim graph = GetType(Form1).GetField(graphName, flags).GetValue(form)
        Return CType(GetType(Graph).GetField("picImg", flags).GetValue(graph), Bitmap).Clone()
    End Function

    Private Shared Function SamePixels(a As Bitmap, b As Bitmap) As Boolean
        For x = 0 To a.Width - 1
            For y = 0 To a.Height - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    <Fact>
    Public Sub StartRunsOneBeatIntoAnActionPotential()
        form.ButtonStart.PerformClick()
        Assert.InRange(Number(form.txtVm), 100, 1000)
        Assert.InRange(Number(form.txtAPD), 150, 500)
        Assert.InRange(Number(form.txtNai), 5, 10)
        Assert.True(form.ButtonStart.Visible)
    End Sub

    <Fact>
    Public Sub StartShowsAgainAfterARunThatFailed()
        form.txtStimulus.Text = "x"
        Assert.Throws(Of InvalidCastException)(Sub() form.ButtonStart.PerformClick())
        Assert.True(form.ButtonStart.Visible)

        ' A state file that another program holds fails the save at the end of the beat.
        form.txtStimulus.Text = "-12"
        form.txtInterval.Text = "5"
        form.chkFwrite.Checked = True
        Using held = File.Open("GBP07.csv", FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            Assert.Throws(Of IOException)(Sub() form.ButtonStart.PerformClick())
        End Using
        form.ButtonStart.PerformClick()
        Assert.Equal(199, File.ReadAllLines("GBP07.csv").Length)
    End Sub

    <Fact>
    Public Sub ReplaceFileKeepsTheStateForTheNextWindow()
        ' A file cut short is read as far as it goes; the defaults fill in and the beat is saved over it.
        File.WriteAllLines("GBP07.csv", {"-85,"})
        form.chkFwrite.Checked = True
        form.txtInterval.Text = "20"
        form.ButtonStart.PerformClick()
        Dim lines = File.ReadAllLines("GBP07.csv")
        Assert.Equal(199, lines.Length)
        Assert.Equal(Model.Vm, CDbl(lines(0).Split(","c)(0)), 6)
        Assert.Equal(Model.Nai, CDbl(lines(11).Split(","c)(0)), 6)

        lines(11) = "8.25,"
        File.WriteAllLines("GBP07.csv", lines)
        Using later As New Form1
            later.Show()
            later.txtInterval.Text = "1"
            later.ButtonStart.PerformClick()
        End Using
        Assert.InRange(Model.Nai, 8.24, 8.26)
    End Sub

    <Fact>
    Public Sub ResetEndsTheRunAfterTheCurrentBeat()
        form.txtRepeat.Text = "3"
        form.txtInterval.Text = "5"
        form.BeginInvoke(New MethodInvoker(AddressOf form.cbReset.PerformClick))
        form.ButtonStart.PerformClick()
        Assert.InRange(form.elapsedTime, 4.9, 5.1)
    End Sub

    <Fact>
    Public Sub EraseClearsTheBeatPanels()
        form.cbErase.PerformClick()
        form.txtInterval.Text = "10"
        form.chkPlot.Checked = False
        form.ButtonStart.PerformClick()
        Dim axesOnly = Picture("graphVm1")
        form.chkPlot.Checked = True
        form.ButtonStart.PerformClick()
        Assert.False(SamePixels(axesOnly, Picture("graphVm1")))
        form.cbErase.PerformClick()
        Assert.True(SamePixels(axesOnly, Picture("graphVm1")))
    End Sub

    <Fact>
    Public Sub EndQuitsTheProgram()
        Dim probePath = New Uri(GetType(EndProbe).Assembly.CodeBase).LocalPath
        Dim probe = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & probePath & """") With {.UseShellExecute = False})
        Assert.True(probe.WaitForExit(60000))
        Assert.Equal(0, probe.ExitCode)
    End Sub
End Class
