''' <summary>
''' Form_General, the form that the program opens when no form is named, used as a user uses it.
''' </summary>
Public Class FormGeneralTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own form and folder, and
    ''' Dispose closes the form.
    ''' </summary>
    Private ReadOnly form As Form_General

    Public Sub New()
        InFreshFolder()
        form = Shown(Of Form_General)()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Shared Function Number(box As TextBox) As Double
        ' The boxes hold a number followed by text after a space, so only the first token is
        ' parsed.
        Return Double.Parse(box.Text.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)(0))
    End Function

    <Fact>
    Public Sub StartRunsABeatFromRestAndFillsTheResults()
        form.ButtonStart.PerformClick()
        Assert.InRange(Number(form.txtVm), 100, 1000)
        Assert.InRange(Number(form.txtAPD), 150, 500)
        ' A 1 mV band around the rest Vm of -91.48.
        Assert.InRange(Number(form.txtVrest), -92, -91)
        Assert.InRange(Number(form.txtVmaxpl), 0, 50)
        Assert.InRange(Number(form.txtATP), 6, 7)
        Assert.InRange(Number(form.txtFluxL), 0.001, 1)
        Assert.NotEqual(0, Pixels(form, "graphImo2", Color.Lime))
        Assert.True(form.ButtonStart.Visible)
    End Sub

    <Fact>
    Public Sub ReplaceFileSavesEachBeatAndTheNextStartResumesFromIt()
        form.chkFwrite.Checked = True
        form.txtInterval.Text = "20"
        form.ButtonStart.PerformClick()
        Dim cell = CType(Field(form, "HV"), HuVECII)
        Dim savedNai = cell.Nai
        Dim lines = IO.File.ReadAllLines("CsvHuVEC.csv")
        ' One header line plus one saved row.
        Assert.Equal(2, lines.Length)
        Assert.StartsWith("time,Vm,", lines(0))

        ' Setting a value far from the saved one shows that the next Start takes Nai from the
        ' file, matched to three decimals.
        cell.Nai = 20
        form.chkFwrite.Checked = False
        form.txtInterval.Text = "1"
        form.ButtonStart.PerformClick()
        Assert.Equal(savedNai, cell.Nai, 3)
    End Sub

    <Fact>
    Public Sub ResetEndsTheRunAfterTheCurrentBeat()
        form.txtRepeat.Text = "3"
        form.txtInterval.Text = "5"
        ' BeginInvoke queues the Reset click, which runs only when the busy Start pumps messages.
        ' So only one beat of 5 out of the 3 finishes, and elapsedTime ends near 5.
        form.BeginInvoke(New MethodInvoker(AddressOf form.cbReset.PerformClick))
        form.ButtonStart.PerformClick()
        Assert.InRange(form.elapsedTime, 4.9, 5.1)
    End Sub

    <Fact>
    Public Sub EraseClearsTheBeatPanels()
        form.txtInterval.Text = "10"
        form.chkPlot.Checked = False
        form.ButtonStart.PerformClick()
        form.cbErase.PerformClick()
        ' Black pixels after Erase, when only the axes are drawn.
        Dim axesOnly = Pixels(form, "graphVm1", Color.Black)
        form.chkPlot.Checked = True
        form.ButtonStart.PerformClick()
        Assert.True(Pixels(form, "graphVm1", Color.Black) > axesOnly)
        form.cbErase.PerformClick()
        Assert.Equal(axesOnly, Pixels(form, "graphVm1", Color.Black))
    End Sub

    <Fact>
    Public Sub EndQuitsTheProgram()
        ' End stops the whole process, so the probe runs under mono as a separate process, started
        ' from this test assembly's own path.
        Dim probePath = New Uri(GetType(EndProbe).Assembly.CodeBase).LocalPath
        Dim probe = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("mono", """" & probePath & """") With {.UseShellExecute = False})
        Assert.True(probe.WaitForExit(60000))
        ' Exit code 0 comes from End, while EndProbe's own Exit call gives 3.
        Assert.Equal(0, probe.ExitCode)
    End Sub

    <Fact>
    Public Sub EveryControlIsVisibleAndNoneOverlaps()
        ' Only the form and its direct group boxes are checked; controls nested deeper are not.
        Dim containers As New List(Of Control) From {form}
        containers.AddRange(form.Controls.OfType(Of GroupBox)())
        For Each container In containers
            Dim children = container.Controls.Cast(Of Control)().ToList()
            For Each child In children
                Assert.True(New Rectangle(Point.Empty, container.ClientSize).Contains(child.Bounds), child.Name & " lies outside " & container.Name)
                For Each other In children
                    ' Each pair is checked twice, once from each side, and other IsNot child keeps
                    ' a control from being tested against itself.
                    Assert.False(other IsNot child AndAlso other.Bounds.IntersectsWith(child.Bounds), child.Name & " overlaps " & other.Name)
                Next
            Next
        Next
    End Sub
End Class
