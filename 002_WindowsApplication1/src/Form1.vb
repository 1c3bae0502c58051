' Runs and displays a cell simulation held in the shared Model by stepping Model.ModelCell in
' increments of Model.dt for a chosen number of sweeps. ButtonStart_Click copies form settings
' into Model. On the first run it builds the graphs and loads the initial state from GBP07.csv
' through Calculate. During a sweep it tracks per-sweep peaks and plots traces every few steps.
' After each sweep it fills the text boxes, converts Model.Mery back, optionally saves it to the
' same file and adds one point to a long time-course graph. elapsedTime, the graphs and the
' Calculate instance persist across clicks, so a later Start continues from the current state
' instead of reloading it.
Imports System.IO
Public Class Form1

    Private graphVm1 As Graph
    Private graphIm2 As Graph
    Private graphConc3 As Graph
    Private graphConc7 As Graph
    Private graphGate4 As Graph
    Private graphBuffer5 As Graph
    Private graphTimeCourse6 As Graph

    ''' <summary>
    ''' Axis limits and tick spacing, numbered like the graph fields; graphIm2, graphConc7 and
    ''' graphBuffer5 take their X range from set 1 (0 to 800).
    ''' </summary>
    Dim MinX1 As Double = 0.0
    Dim MaxX1 As Double = 800.0 'msec
    Dim IntervalX1 As Double = 100
    Dim MinY1 As Double = -100.0
    Dim MaxY1 As Double = 60.0
    Dim IntervalY1 As Double = 20

    Dim MinY2 As Double = -0.8
    Dim MaxY2 As Double = 1.8
    Dim IntervalY2 As Double = 0.2

    Dim MinX3 As Double = 0.0
    Dim MaxX3 As Double = 400.0 'msec
    Dim IntervalX3 As Double = 100
    Dim MinY3 As Double = 0.0
    Dim MaxY3 As Double = 11.0
    Dim IntervalY3 As Double = 1

    Dim MinY7 As Double = 0.0
    Dim MaxY7 As Double = 0.8
    Dim IntervalY7 As Double = 0.1


    Dim MinX4 As Double = 0.0
    Dim MaxX4 As Double = 400.0 'msec
    Dim IntervalX4 As Double = 100
    Dim MinY4 As Double = 0.0
    Dim MaxY4 As Double = 1.0
    Dim IntervalY4 As Double = 0.2

    Dim MinX5 As Double = 0 'msec
    Dim MaxX5 As Double = 800.0 'msec
    Dim IntervalX5 As Double = 100 'msec
    Dim MinY5 As Double = 0.0
    Dim MaxY5 As Double = 5.0
    Dim IntervalY5 As Double = 1

    ''' <summary>
    ''' The time-course X axis is in seconds because plotresultsB divides elapsedTime by 1000, so
    ''' 400 here spans 400,000 ms, the point where ButtonStart_Click wraps elapsedTime back to 0;
    ''' IntervalY6 works out to (10 - 0) / 10 = 1.
    ''' </summary>
    Dim MinX6 As Double = 0 'msec
    Dim MaxX6 As Double = 400.0 'msec
    Dim IntervalX6 As Double = 100 'msec
    Dim MinY6 As Double = 0.0
    Dim MaxY6 As Double = 10.0
    Dim IntervalY6 As Double = (MaxY6 - MinY6) / 10

    Public BlackPen As New Pen(Color.Black, 1)
    Public BlackPen3 As New Pen(Color.Black, 3)
    Public BluePen As New Pen(Color.Blue, 1)
    Public BluePen3 As New Pen(Color.Blue, 3)
    Public RedPen As New Pen(Color.Red, 1)
    Public RedPen3 As New Pen(Color.Red, 3)
    Public ChocolatePen As New Pen(Color.Chocolate, 1)
    Public ChocolatePen3 As New Pen(Color.Chocolate, 3)
    Public GreenPen As New Pen(Color.DarkGreen, 1)
    Public GreenPen3 As New Pen(Color.Green, 3)
    Public OlivePen As New Pen(Color.Olive, 1)
    Public LimePen As New Pen(Color.Lime, 1)
    Public GreenYellowPen As New Pen(Color.GreenYellow, 1)
    Public LightCoralPen As New Pen(Color.LightCoral, 1)
    Public MagentaPen As New Pen(Color.Magenta, 1)
    Public VioletPen3 As New Pen(Color.Violet, 3)
    Public GrayPen As New Pen(Color.Gray, 1)
    Public GrayPen3 As New Pen(Color.Gray, 3)
    Public DarkCyanPen As New Pen(Color.DarkCyan, 1)
    Public DarkMagentaPen As New Pen(Color.DarkMagenta, 1)
    Public OrangePen As New Pen(Color.Orange, 1)
    Public cyanPen As New Pen(Color.Cyan, 1)
    Public yellowPen As New Pen(Color.Yellow, 1)

    Private c As Calculate
    Private FileName As String = "GBP07.csv"

    Public RepeatN As Double
    Public elapsedTime As Double
    Public sweepTime As Double
    Private TtoPlot As Double
    ''' <summary>
    ''' Decimation threshold: PlotResultsA draws only when the accumulated TtoPlot is greater than
    ''' this single step.
    ''' </summary>
    Private maxTtoPlot As Double = Model.dt
    Public numSweep As Double
    Private fileNo As Integer 'output file number
    Private strData As String
    Private valueArray() As String

    ''''' record data '''''
    Private IsRecord As Boolean
    Private FileName1 As String
    Private sw1 As StreamWriter
    Private RecordTimeStart As Double
    Private RecordDuration As Double
    Private RecordInterval As Double 'time interval to save data
    Private TtoRecord As Double
    Public Tfreeze As Double = 0.0
    Private IsFreezeSlowV As Boolean = False
    Private IsAddCaNa As Boolean = False
    Private IsFreezeSR As Boolean = False

    Private maxValue1 As Double = 0.0
    Private maxValue2 As Double = 0.0
    Private maxValue3 As Double = 0.0
    Private maxValue4 As Double = 0.0
    Private maxValue5 As Double = 0.0
    Private minValue1 As Double = 100.0
    ''' <summary>
    ''' Vm of the previous step, used for dV/dt; it keeps its value across sweeps and clicks, so the
    ''' very first step compares against 0.
    ''' </summary>
    Private preV As Double = 0.0
    Private slopeVmax As Double = 0.0


    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        ' Hidden for the whole run so Start cannot be re-entered while DoEvents processes other
        ' clicks; the Finally block shows it again even if an exception escapes.
        ButtonStart.Visible = False
        Try
            ReadForm()
            ' Recording is switched on for every run, so the writer opened by RecordingCondition
            ' exists when Finally closes it.
            IsRecord = True
            If IsRecord = True Then
                RecordTimeStart = 0.0
                RecordDuration = MaxX1
                RecordInterval = 1.0
                RecordingCondition()
            End If

            ' elapsedTime is 0 only before the first run or after it has wrapped past 400 s; in
            ' either case the graphs and Calculate are rebuilt and the state is reloaded from
            ' GBP07.csv.
            If elapsedTime = 0.0 Then
                DefineGraph()
                c = New Calculate
                graphTimeCourse6.DrawAxis(IntervalX6, IntervalY6, "", 12)
                DrawAxes()
                c.GetInitialValuesfromFile(FileName, Model.Nvar, Model.Mery)
            End If
            ' FromYtoN runs once per click, while FromNtoY runs after every sweep so Model.Mery is
            ' current before it is written to the file.
            c.FromYtoN(Model.Mery)

            numSweep = 0
            ' cbReset sets numSweep above RepeatN, so this loop ends once the sweep in progress
            ' finishes.
            While numSweep < RepeatN
                ' Lets the form repaint and handle cbReset, cbErase and checkbox changes in the
                ' middle of a run.
                My.Application.DoEvents()
                ' Per-sweep peaks restart at zero, so each sweep's summary covers only that sweep.
                maxValue1 = 0
                maxValue2 = 0
                maxValue3 = 0
                maxValue4 = 0
                maxValue5 = 0
                Model.Fbpeak = 0.0
                Model.minCa_ndLR = 100
                DrawAxes()
                TtoPlot = 0.0
                sweepTime = 0.0
                While sweepTime < Model.SInterval
                    My.Application.DoEvents()

                    Model.ModelCell(sweepTime, Model.ItestOn, Model.ItestOff, Model.dt)
                    ' Step slope of Vm; because maxValue1 starts at 0, only positive slopes can
                    ' become the reported peak.
                    slopeVmax = (Model.Vm - preV) / Model.dt
                    preV = Model.Vm
                    If slopeVmax > maxValue1 Then maxValue1 = slopeVmax
                    If Model.Cafree_blk > maxValue2 Then maxValue2 = Model.Cafree_blk
                    ' Overwritten at every step after 100 ms where Vm lies between -78.1 and -78,
                    ' so it ends as the last such time minus 53; e.g. a match at 353 ms gives 300.
                    ' With no match it stays 0.
                    If sweepTime > 100 And Model.Vm < -78 And Model.Vm > -78.1 Then maxValue3 = sweepTime - 53
                    If Model.Cafree_iz > maxValue4 Then maxValue4 = Model.Cafree_iz
                    If Model.Cafree_jnc > maxValue5 Then maxValue5 = Model.Cafree_jnc
                    If Model.Ca_ndLR < Model.minCa_ndLR Then Model.minCa_ndLR = Model.Ca_ndLR

                    If chkPlot.Checked = True Then
                        ' Only the first MaxX1 (800) ms are drawn, although stepping continues to
                        ' Model.SInterval.
                        If sweepTime < MaxX1 Then
                            PlotResultsA()
                        End If
                    End If
                    sweepTime += Model.dt
                    elapsedTime += Model.dt
                End While
                WritetxtBox()
                c.FromNtoY(Model.Mery)
                If chkFwrite.Checked = True Then
                    c.WriteOnFile(FileName, Model.Nvar, Model.Mery)
                End If
                plotresultsB()
                ' Wraps the time-course so points restart at the left edge; the next Start click
                ' then also reinitialises from the file.
                If elapsedTime > MaxX6 * 1000 Then elapsedTime = 0
                numSweep += 1
            End While
        Finally
            ButtonStart.Visible = True
            If IsRecord = True Then
                sw1.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Copies the form's settings into Model, converting each text implicitly; text that is not a
    ''' number throws, and ButtonStart_Click's Finally still restores the Start button. clampMode is
    ''' fixed to "Iclamp" on every call.
    ''' </summary>
    Public Sub ReadForm()
        Model.Samplitude = txtStimulus.Text
        RepeatN = txtRepeat.Text
        Model.SInterval = txtInterval.Text 'sweep interval
        If chkIsometric.Checked = True Then
            Model.IsoMetric = True
        Else
            Model.IsoMetric = False
        End If
        Model.isometricL = txthalfSL.Text
        Model.Fext = txtFext.Text
        Model.sclI1I2 = txtI1I2.Text
        Model.clampMode = "Iclamp"
        Model.fNaK = txtfNaK.Text
    End Sub

    ''' <summary>
    ''' Each Graph binds one picture box to its axis ranges; it must run before DrawAxes or any
    ''' plotting.
    ''' </summary>
    Private Sub DefineGraph()
        graphVm1 = New Graph(pbVm, MinX1, MaxX1, MinY1, MaxY1)
        graphIm2 = New Graph(pbCurrent, MinX1, MaxX1, MinY2, MaxY2)
        graphConc3 = New Graph(pbConcentration1, MinX3, MaxX3, MinY3, MaxY3)
        graphConc7 = New Graph(pbconcentration2, MinX1, MaxX1, MinY7, MaxY7)
        graphGate4 = New Graph(pbGate, MinX4, MaxX4, MinY4, MaxY4)
        graphBuffer5 = New Graph(pbBuffer, MinX1, MaxX1, MinY5, MaxY5)
        graphTimeCourse6 = New Graph(pb6, MinX6, MaxX6, MinY6, MaxY6)
    End Sub

    ''' <summary>
    ''' Redraws the per-sweep graphs at the start of every sweep; graphTimeCourse6 is left out and
    ''' gets its axes only when the graphs are first built.
    ''' </summary>
    Private Sub DrawAxes()
        graphVm1.DrawAxis(IntervalX1, IntervalY1, "", 8)
        graphIm2.DrawAxis(IntervalX1, IntervalY2, "", 8)
        graphConc3.DrawAxis(IntervalX3, IntervalY3, "", 8)
        graphConc7.DrawAxis(IntervalX1, IntervalY7, "", 8)
        graphGate4.DrawAxis(IntervalX4, IntervalY4, "", 8)
        graphBuffer5.DrawAxis(IntervalX1, IntervalY5, "", 8)
    End Sub

    ''' <summary>
    ''' TtoPlot goes 0, dt, 2dt across calls and only 2dt exceeds maxTtoPlot (= dt), so one point is
    ''' drawn every third step before TtoPlot resets to 0.
    ''' </summary>
    Private Sub PlotResultsA()
        If TtoPlot > maxTtoPlot Then
            graphVm1.PlotPoint(sweepTime, Model.Vm, BlackPen)

            graphIm2.PlotPoint(sweepTime, Model.ICaL, BlackPen)
            graphIm2.PlotPoint(sweepTime, Model.INaL, GreenPen)
            graphIm2.PlotPoint(sweepTime, Model.INaK, VioletPen3)
            graphIm2.PlotPoint(sweepTime, Model.INCX, RedPen)
            graphIm2.PlotPoint(sweepTime, Model.IK1, LimePen)
            graphIm2.PlotPoint(sweepTime, Model.IKs, ChocolatePen)
            graphIm2.PlotPoint(sweepTime, Model.IKr, BluePen)
            graphIm2.PlotPoint(sweepTime, Model.IKto, MagentaPen)
            graphIm2.PlotPoint(sweepTime, Model.IKpl, GrayPen)

            ' The three calcium signals are scaled by 1000 or 100 so they share the 0 to 11 axis
            ' of graphConc3.
            graphConc3.PlotPoint(sweepTime, Model.Cafree_blk * 1000.0, RedPen)
            graphConc3.PlotPoint(sweepTime, Model.Cafree_jnc * 100.0, BluePen)
            graphConc3.PlotPoint(sweepTime, Model.Cafree_iz * 1000.0, BlackPen)
            graphConc7.PlotPoint(sweepTime, Model.Cafree_SRrl, GreenPen)
            graphConc7.PlotPoint(sweepTime, Model.Ca_SRup, ChocolatePen)

            If chkYoco.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Yoco, BluePen)
            End If
            If chkyocc.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Yocc, GrayPen)
            End If
            If chkYcoo.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Ycoo, BluePen)
            End If
            If chkycoc.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Ycoc, GreenPen)
            End If
            If chkYcco.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Ycco, OrangePen)
            End If
            If chkyccc.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Yccc, BluePen)
            End If
            ' Sums of four state variables each, drawn as one combined trace on the 0 to 1 gate
            ' axis.
            If chkYooo.Checked = True Then
                graphGate4.PlotPoint(sweepTime, (Model.Yooo + Model.Ycoo + Model.Yoco + Model.Ycco), RedPen)
            End If
            If chkYxxc.Checked = True Then
                graphGate4.PlotPoint(sweepTime, (Model.Yooc + Model.Ycoc + Model.Yccc + Model.Yocc), BluePen)
            End If

            graphBuffer5.PlotPoint(sweepTime, Model.Fb, BlackPen)


            TtoPlot = 0
        Else
            TtoPlot += Model.dt
        End If
    End Sub

    ''' <summary>
    ''' Adds one point per sweep at elapsedTime in seconds, scaled onto the 0 to 10 axis; e.g.
    ''' maxValue3 = 300 plots at (300 - 250) / 10 = 5, and maxValue2 = 0.0005 plots at 5.
    ''' </summary>
    Sub plotresultsB()
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, Model.Cafree_SRrl * 10.0, GreenPen3)
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, Model.Nai, BluePen3)
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, Model.Fbpeak, RedPen3)
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, maxValue2 * 10000.0, BlackPen3)
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, (maxValue3 - 250.0) / 10.0, VioletPen3)

    End Sub

    ''' <summary>
    ''' Same every-third-step decimation as PlotResultsA, drawing a different selection of traces
    ''' and colours.
    ''' </summary>
    Private Sub PlotResultsC()
        If TtoPlot > maxTtoPlot Then
            graphVm1.PlotPoint(sweepTime, Model.Vm, BlackPen)
            graphIm2.PlotPoint(sweepTime, Model.ICaL, BlackPen)
            graphIm2.PlotPoint(sweepTime, Model.INaL, GreenPen)
            graphIm2.PlotPoint(sweepTime, Model.INaK, OrangePen)
            graphIm2.PlotPoint(sweepTime, Model.INCX, RedPen)
            graphIm2.PlotPoint(sweepTime, Model.IK1, BlackPen)
            graphIm2.PlotPoint(sweepTime, Model.IKs, RedPen)
            graphIm2.PlotPoint(sweepTime, Model.IKr, BluePen)
            graphIm2.PlotPoint(sweepTime, Model.IKto, GreenPen)
            graphIm2.PlotPoint(sweepTime, Model.IKpl, GrayPen)

            ' The four Ca_nd values are scaled by 100 to fit the 0 to 11 concentration axis.
            graphConc3.PlotPoint(sweepTime, Model.Ca_ndLR * 100.0, RedPen)
            graphConc3.PlotPoint(sweepTime, Model.Ca_nd0R * 100.0, GreenPen)
            graphConc3.PlotPoint(sweepTime, Model.Ca_ndL0 * 100.0, BluePen)
            graphConc3.PlotPoint(sweepTime, Model.Ca_nd00 * 100.0, BlackPen)

            If chkYooo.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Yooo, RedPen)
            End If
            If chkYooc.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Yooc, GreenPen)
            End If
            If chkYoco.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Yoco, BluePen)
            End If
            If chkyocc.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Yocc, GrayPen)
            End If
            If chkYcoo.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Ycoo, BluePen)
            End If
            If chkycoc.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Ycoc, BluePen)
            End If
            If chkYcco.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Ycco, OrangePen)
            End If
            If chkyccc.Checked = True Then
                graphGate4.PlotPoint(sweepTime, Model.Yccc, OrangePen)
            End If
            If chkYxxc.Checked = True Then
                graphGate4.PlotPoint(sweepTime, (Model.Yooc + Model.Ycoc + Model.Yccc + Model.Yocc), GreenPen)
            End If
            ' One minus the sum of Yocc and Yccc, drawn in black alongside the selected gate
            ' traces.
            graphGate4.PlotPoint(sweepTime, (1 - (Model.Yocc + Model.Yccc)), BlackPen)

            graphBuffer5.PlotPoint(sweepTime, Model.Fb, RedPen)
            TtoPlot = 0
        Else
            TtoPlot += Model.dt
        End If
    End Sub

    ''' <summary>
    ''' Writes a row only inside the record window, each time TtoRecord reaches RecordInterval;
    ''' subtracting the interval keeps the remainder. TtoRecord starts at -RecordTimeStart, so with
    ''' start 0 and interval 1 ms the first row lands at about 1 ms.
    ''' </summary>
    Private Sub WriteCSV()
        ''''' record data '''''
        If sweepTime >= RecordTimeStart And sweepTime <= RecordTimeStart + RecordDuration Then
            If TtoRecord >= RecordInterval Then
                sw1.Write("{0:E},{1:E},{2:E},", sweepTime, Model.Vm, slopeVmax)
                sw1.Write(ControlChars.NewLine)
                TtoRecord -= RecordInterval
            End If
        End If
        TtoRecord += Model.dt
    End Sub

    ''' <summary>
    ''' One summary row per sweep: elapsed time, peak slope, SR calcium, peak bulk calcium, Nai and
    ''' maxValue3.
    ''' </summary>
    Private Sub WriteCSVB()
        sw1.Write("{0:E},{1:E},{2:E},{3:E},{4:E},{5:E},", elapsedTime, maxValue1, Model.Cafree_SRrl, maxValue2, Model.Nai, maxValue3)
        sw1.Write(ControlChars.NewLine)
    End Sub

    ''' <summary>
    ''' Shows the per-sweep peaks with unit suffixes built into the format strings; calcium peaks
    ''' are multiplied by 1000 for the uM labels.
    ''' </summary>
    Private Sub WritetxtBox()
        txtVm.Text = Format(maxValue1, "###.### V/s")
        txtNai.Text = Format(Model.Nai, "##.##### mM")
        txtCapeak.Text = Format(maxValue2 * 1000, "##.##### uM")
        txtCajnc.Text = Format(maxValue5 * 1000, "###.### uM")
        txtCaiz.Text = Format(maxValue4 * 1000, "###.### uM")
        txtFbmax.Text = Format(Model.Fbpeak, "##.### mN/mm-2")
        txtAPD.Text = Format(maxValue3, "###.## ms")
        txtCa_ndLR.Text = Format(Model.minCa_ndLR * 1000, "###.## uM")
        txtCaSR.Text = Format(Model.Cafree_SRrl, "##.#### mM")
        ' These sums grow by one step's values each sweep and are never reset here, so the ratios
        ' below are fractions accumulated over all sweeps so far.
        Model.Sig_INa = Model.Sig_INa + Model.INaT_Na_cyt + Model.INaL_Na_cyt
        Model.Sig_INCXNa = Model.Sig_INCXNa + Model.INCXNa_iz + Model.INCXNa_blk
        Model.Sig_allNa += Model.ItotNa_cyt
        TextBox1.Text = Format(Model.Sig_allNa, "#.##########")
        TextBox2.Text = Format(Model.Sig_INa / Model.Sig_allNa, "##.####")
        TextBox3.Text = Format(Model.Sig_INCXNa / Model.Sig_allNa, "##.####")
    End Sub

    ''' <summary>
    ''' Opens xresult1.csv in the startup folder, overwriting any earlier file, then fits the record
    ''' window inside 0 to MaxX1; e.g. start 700 with duration 800 is cut to 100.
    ''' </summary>
    Private Sub RecordingCondition()
        FileName1 = Path.Combine(Application.StartupPath, "xresult1.csv")
        sw1 = New StreamWriter(FileName1, False)
        If RecordTimeStart + RecordDuration > MaxX1 Then
            RecordDuration = MaxX1 - RecordTimeStart
        End If
        TtoRecord = -RecordTimeStart
        ' An interval shorter than one step could not be met, so it is raised to Model.dt.
        If RecordInterval < Model.dt Then
            RecordInterval = Model.dt
        End If
    End Sub

    ''' <summary>
    ''' Pushing numSweep past RepeatN ends the run after the current sweep, because the inner loop
    ''' does not check numSweep.
    ''' </summary>
    Private Sub cbReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReset.Click
        numSweep = RepeatN + 1
    End Sub

    Private Sub cbErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbErase.Click
        ' Graphs exist only after the first Start, so there is nothing to clear before then.
        If graphVm1 Is Nothing Then Exit Sub
        ' graphTimeCourse6 is not cleared, so the per-sweep time course survives an erase.
        graphVm1.Clear()
        graphIm2.Clear()
        graphConc3.Clear()
        graphConc7.Clear()
        graphGate4.Clear()
        graphBuffer5.Clear()
        DrawAxes()
    End Sub


    ''' <summary>
    ''' End stops the whole application at once, including any run in progress, since DoEvents lets
    ''' this click be handled during a sweep.
    ''' </summary>
    Private Sub ButtonEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnd.Click
        End
    End Sub

End Class
