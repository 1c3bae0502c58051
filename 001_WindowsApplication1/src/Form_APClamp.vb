' Simulates a model cell in one free-running current-clamp sweep and stores its membrane potential
' in originalDataV. It then replays that trace, sample by sample, as the holding voltage for four
' voltage-clamp sweeps: a control run, then runs with GK1 set to 0, GIKr set to 0, or PCaL set to
' 0 with calcium fixed. ButtonStart_Click drives the run. It reads the form, creates the four
' Graph2014 plots on the first click only, and redraws their axes. The playback loops must use Num
' the same way as the recording loop, so each step gets the sample recorded at the same time.
Imports System.IO

Partial Public Class Form_APClamp
    ''' <summary>
    ''' The "3" pens are 5 pixels wide, except GrayPen3, which is 3. The pens without a suffix are 1
    ''' pixel wide.
    ''' </summary>
    Public BlackPen As New Pen(Color.Black, 1)
    Public BlackPen3 As New Pen(Color.Black, 5)
    Public BluePen As New Pen(Color.Blue, 1)
    Public BluePen3 As New Pen(Color.Blue, 5)
    Public RedPen As New Pen(Color.Red, 1)
    Public RedPen3 As New Pen(Color.Red, 5)
    Public ChocolatePen As New Pen(Color.Chocolate, 1)
    Public ChocolatePen3 As New Pen(Color.Chocolate, 5)
    Public GreenPen As New Pen(Color.Green, 1)
    Public GreenPen3 As New Pen(Color.Green, 5)
    Public OlivePen As New Pen(Color.Olive, 1)
    Public LimePen As New Pen(Color.Lime, 1)
    Public GreenYellowPen As New Pen(Color.GreenYellow, 1)
    Public LightCoralPen As New Pen(Color.LightCoral, 1)
    Public MagentaPen As New Pen(Color.Magenta, 1)
    Public VioletPen As New Pen(Color.Violet, 1)
    Public GrayPen As New Pen(Color.Gray, 1)
    Public GrayPen3 As New Pen(Color.Gray, 3)
    Public DarkCyanPen As New Pen(Color.DarkCyan, 1)
    Public DarkMagentaPen As New Pen(Color.DarkMagenta, 1)
    Public OrangePen As New Pen(Color.Orange, 1)
    Public cyanPen As New Pen(Color.Cyan, 1)
    Public yellowPen As New Pen(Color.Yellow, 1)

    Dim HV As New HuVECII
    Dim graphVm1, graphVm2, graphIm1, graphIm2 As Graph2014


    Dim MinX1 As Double = 0, MaxX1 As Double = 500, IntervalX1 As Double = 100
    Dim MinY1 As Double = -90, MaxY1 As Double = 50, IntervalY1 As Double = 10
    Dim MinY2 As Double = -1, MaxY2 As Double = 1.6, IntervalY2 As Double = 0.2
    Dim MinY3 As Double = 0, MaxY3 As Double = 10, IntervalY3 As Double = 1
    Dim MinX4 As Double = 20, MaxX4 As Double = 40, IntervalX4 As Double = 5
    Dim MinY4 As Double = 0, MaxY4 As Double = 0.2, IntervalY4 As Double = 0.05
    Dim MinX5 As Double = 0, MaxX5 As Double = 1, IntervalX5 As Double = 0.1
    Dim MinY5 As Double = -1, MaxY5 As Double = 0, IntervalY5 As Double = 0.1
    Dim MinX6 As Double = -40, MaxX6 As Double = 50, IntervalX6 As Double = 10
    ''' <summary>
    ''' The interval is computed from the two fields just before it, which are already set: (1 -
    ''' (-1)) / 10 = 0.2.
    ''' </summary>
    Dim MinY6 As Double = -1, MaxY6 As Double = 1, IntervalY6 As Double = (MaxY6 - MinY6) / 10
    Dim MinY10 As Double = -1, MaxY10 As Double = 0.1, IntervalY10 As Double = 0.1
    Dim FileName As String = "GBP07.csv"
    Public onset As Double = 50, offset As Double = 53
    Public RepeatN As Double
    Public elapsedTime As Double
    Public sweepTime As Double
    Public dt As Double
    Dim TtoPlot As Double
    Dim maxTtoPlot As Double = 0.01
    Public numSweep As Double
    Dim fileNo As Integer
    Dim strData As String, valueArray() As String
    ''' <summary>
    ''' Each array holds 200001 samples. With dt = 0.005 and MaxX1 = 500, a sweep uses about 100000
    ''' of them.
    ''' </summary>
    Dim originalDataV(200000), bgDataI(200000) As Double
    Dim Num, lastNum As Long
    Dim IsRecord As Boolean
    Dim FileName1 As String
    Dim sw1 As StreamWriter
    Dim RecordTimeStart As Double
    Dim RecordDuration As Double
    Dim RecordInterval As Double
    Dim TtoRecord As Double
    Public Tfreeze As Double = 0
    Dim IsFreezeSlowV As Boolean = False
    Dim IsAddCaNa As Boolean = False
    Dim IsFreezeSR As Boolean = False
    Dim maxICaL, finalICaL, maxFb, maxCablk As Double
    Dim preV As Double = 0, slopeVmax As Double = 0
    Dim Results(100, 10) As Double
    Dim ICaLzero, Cablkzero, Fbzero As Double
    ''' <summary>
    ''' The graphs are built and cleared only on the first click. Later runs draw over earlier
    ''' traces until Erase is clicked.
    ''' </summary>
    Dim FirstSweep As Boolean = True

    Private Sub ButtonStart_Click(sender As System.Object, e As System.EventArgs) Handles ButtonStart.Click
        ' The button is hidden because DoEvents inside the loops lets the form handle clicks, and
        ' a second click would start a nested run on the same shared state.
        ButtonStart.Visible = False
        Try
            ReadForm()
            HV.DefaultValues()

            If FirstSweep Then
                DefineGraph()
                Clear() : FirstSweep = False
            End If

            DrawAxes()

            dt = 0.005
            ' These values replace the pulse times ReadForm read from the text boxes. On the first
            ' click lastNum is 0, so both are 0. On later clicks both equal the last sample time
            ' of the previous run's second sweep, about 499.995.
            HV.VtestOn = lastNum * dt
            HV.VtestOff = lastNum * dt
            HV.PCaL = 14.21
            HV.GK1 = 1.353
            HV.GIKr = 0.0166
            HV.fixCaconc = False
            HV.clampMode = "Iclamp"
            Num = 0 : sweepTime = 0
            Do
                My.Application.DoEvents()
                HV.ModelCell(sweepTime, dt)
                HV.EulerIntegration(dt)
                ' The voltage is stored after integration, so sample Num is the potential at the
                ' end of step Num. The playback loops feed it back as Vhold at the same Num.
                originalDataV(Num) = HV.Vm
                graphVm1.PlotPoint(sweepTime, HV.Vm, BlackPen)
                graphIm1.PlotPoint(sweepTime, HV.ICaL, BlackPen)
                graphIm1.PlotPoint(sweepTime, HV.IKr, BlackPen)
                graphIm1.PlotPoint(sweepTime, HV.IK1, BluePen)
                graphIm1.PlotPoint(sweepTime, HV.INCX, RedPen)

                ' Num and sweepTime move together. In every loop, Num equals the number of
                ' completed dt steps.
                Num = Num + 1
                sweepTime = sweepTime + dt


            Loop Until sweepTime >= MaxX1

            lastNum = Num - 1
            HV.PCaL = 14.21
            HV.GK1 = 1.353
            HV.GIKr = 0.0166
            HV.fixCaconc = False
            HV.clampMode = "Vclamp"
            Num = 0 : sweepTime = 0
            Do While sweepTime < MaxX1
                My.Application.DoEvents()
                ' Vhold is set before ModelCell so the clamp follows the recorded action potential
                ' at this step.
                HV.Vhold = originalDataV(Num)
                HV.ModelCell(sweepTime, dt)
                HV.EulerIntegration(dt)
                graphVm2.PlotPoint(sweepTime, HV.Vm, BlackPen)
                ' The control applied current is drawn in lime. The block runs that follow draw in
                ' black on the same plot, so each differs from the lime trace by that block's
                ' effect.
                graphIm2.PlotPoint(sweepTime, HV.Iapl_blk, LimePen)
                Num = Num + 1
                sweepTime = sweepTime + dt
            Loop

            lastNum = Num - 1
            HV.PCaL = 14.21
            ' With GK1 = 0, the black trace shows the applied current needed to hold the recorded
            ' voltage without IK1.
            HV.GK1 = 0
            HV.GIKr = 0.0166
            HV.fixCaconc = False
            HV.clampMode = "Vclamp"
            Num = 0 : sweepTime = 0
            Do While sweepTime < MaxX1
                My.Application.DoEvents()
                HV.Vhold = originalDataV(Num)
                HV.ModelCell(sweepTime, dt)
                HV.EulerIntegration(dt)
                graphIm2.PlotPoint(sweepTime, HV.Iapl_blk, BlackPen)
                Num = Num + 1
                sweepTime = sweepTime + dt
            Loop

            HV.PCaL = 14.21
            HV.GK1 = 1.353
            ' IKr is removed here, while the other two settings are back at their control values.
            HV.GIKr = 0
            HV.fixCaconc = False
            HV.clampMode = "Vclamp"
            Num = 0 : sweepTime = 0
            Do While sweepTime < MaxX1
                My.Application.DoEvents()
                HV.Vhold = originalDataV(Num)
                HV.ModelCell(sweepTime, dt)
                HV.EulerIntegration(dt)
                graphIm2.PlotPoint(sweepTime, HV.Iapl_blk, BlackPen)
                Num = Num + 1
                sweepTime = sweepTime + dt
            Loop

            ' With L-type calcium removed and the calcium concentration fixed, INCX and ICaL are
            ' also drawn so they can be compared with the applied current.
            HV.PCaL = 0
            HV.GK1 = 1.353
            HV.GIKr = 0.0166
            HV.fixCaconc = True
            HV.clampMode = "Vclamp"
            Num = 0 : sweepTime = 0
            Do While sweepTime < MaxX1
                My.Application.DoEvents()
                HV.Vhold = originalDataV(Num)
                HV.ModelCell(sweepTime, dt)
                HV.EulerIntegration(dt)
                graphIm2.PlotPoint(sweepTime, HV.Iapl_blk, BlackPen)
                graphIm2.PlotPoint(sweepTime, HV.INCX, RedPen)
                graphIm2.PlotPoint(sweepTime, HV.ICaL, ChocolatePen)
                Num = Num + 1
                sweepTime = sweepTime + dt
            Loop

        Finally
            ' Finally shows the button again even if an exception is thrown. The Try has no Catch,
            ' so the exception still leaves the handler.
            ButtonStart.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the largest deviation of ICaL from ICaLzero inside the window VtestOn+1 to VtestOff-2,
    ''' ignoring values below 0.001. If ICaLzero = 0 and ICaL reaches -0.3, then maxICaL = 0.3 and
    ''' finalICaL = +0.3. Inward current gives a positive finalICaL and outward current a negative
    ''' one. maxFb tracks the peak rise of Fb above Fbzero from VtestOn+2 onward.
    ''' </summary>
    Private Sub PeakSearch()
        If sweepTime > HV.VtestOn + 1 And sweepTime < HV.VtestOff - 2 Then
            If -(HV.ICaL - ICaLzero) > 0.001 Then
                If -(HV.ICaL - ICaLzero) > maxICaL Then
                    maxICaL = -(HV.ICaL - ICaLzero)
                End If
                finalICaL = maxICaL
            ElseIf HV.ICaL - ICaLzero >= 0.001 Then
                If HV.ICaL - ICaLzero > maxICaL Then
                    maxICaL = HV.ICaL - ICaLzero
                End If
                finalICaL = -maxICaL
            End If
        End If

        If sweepTime > HV.VtestOn + 2 Then
            If HV.Fb - Fbzero > maxFb Then
                maxFb = HV.Fb - Fbzero
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both flags act as 0/1 multipliers. When freezing is on, the slow variables are held at once,
    ''' while the INaL slow gate is held only after Tfreeze.
    ''' </summary>
    Private Sub fixSlowVariables()
        If IsFreezeSlowV Then
            HV.fixzero_slowVariable = 0 'eq 25-47
            If sweepTime > Tfreeze Then
                HV.fixzero_INaLslowgate = 0 'eq 48
            Else
                HV.fixzero_INaLslowgate = 1
            End If
        Else
            HV.fixzero_slowVariable = 1
            HV.fixzero_INaLslowgate = 1
        End If
    End Sub

    ''' <summary>
    ''' Some settings come from the text boxes and check boxes; others are fixed here. The freeze
    ''' and add options are always switched off.
    ''' </summary>
    Sub ReadForm()
        HV.Samplitude = -6
        RepeatN = 1
        HV.clampMode = "Vclamp"
        HV.testV = txtVtest.Text
        HV.Vhold = txtVhold.Text
        HV.VtestOn = txtPonset.Text
        HV.VtestOff = txtPoffset.Text
        If chkCaclamp.Checked Then
            HV.fixCaconc = True
        Else
            HV.fixCaconc = False
        End If

        If chkIsometric.Checked Then
            HV.IsoMetric = True
        Else
            HV.IsoMetric = False
        End If
        HV.isometricL = txthalfSL.Text
        HV.Fext = txtFext.Text

        HV.sclI1I2 = 1

        HV.IsMClamp = False
        IsFreezeSR = False
        IsFreezeSlowV = False
        IsAddCaNa = False
        HV.fNaK = 1
    End Sub

    ''' <summary>
    ''' All four plots share the time axis MinX1 to MaxX1. The voltage plots span -90 to 50 and the
    ''' current plots span -1 to 1.6.
    ''' </summary>
    Private Sub DefineGraph()
        graphVm1 = New Graph2014(pbVm, MinX1, MaxX1, MinY1, MaxY1)
        graphIm1 = New Graph2014(pbNCX, MinX1, MaxX1, MinY2, MaxY2)
        graphVm2 = New Graph2014(pbNormal, MinX1, MaxX1, MinY1, MaxY1)
        graphIm2 = New Graph2014(pbCurrent, MinX1, MaxX1, MinY2, MaxY2)
    End Sub

    ''' <summary>
    ''' Called on every start without clearing first, so the axes are drawn again over any traces
    ''' already on the plots.
    ''' </summary>
    Private Sub DrawAxes()
        graphVm1.DrawAxis(IntervalX1, IntervalY1, "", 12)
        graphIm1.DrawAxis(IntervalX1, IntervalY2, "", 12)
        graphVm2.DrawAxis(IntervalX1, IntervalY1, "", 12)
        graphIm2.DrawAxis(IntervalX1, IntervalY2, "", 12)
    End Sub
    Private Sub Clear()
        graphVm1.Clear()
        graphIm2.Clear()
        graphVm2.Clear()
        graphIm1.Clear()
    End Sub
    Private Sub PlotResults()
        graphVm2.PlotPoint(sweepTime, HV.Vm, BlackPen)
        graphVm1.PlotPoint(sweepTime, HV.Vhold, RedPen)
        graphIm2.PlotPoint(sweepTime, HV.Iapl_blk, RedPen)
    End Sub

    Sub plotpointsB()
    End Sub
    Private Sub WriteCSV()
    End Sub
    ''' <summary>
    ''' The format "###.#####" shows at most five decimal places.
    ''' </summary>
    Private Sub WritetxtBox()
        txtmaxICaL.Text = Format(maxICaL, "###.#####")
    End Sub
    ''' <summary>
    ''' Opens xresult1.csv in the startup folder and overwrites it, because append is False. It then
    ''' trims the record window to end at MaxX1: a start of 400 with a duration of 200 becomes a
    ''' duration of 100. The interval is raised to at least dt.
    ''' </summary>
    Private Sub RecordingCondition()
        FileName1 = Path.Combine(Application.StartupPath, "xresult1" & ".csv")
        sw1 = New StreamWriter(FileName1, False)
        If RecordTimeStart + RecordDuration > MaxX1 Then
            RecordDuration = MaxX1 - RecordTimeStart
        End If
        TtoRecord = -RecordTimeStart

        If RecordInterval < dt Then
            RecordInterval = dt
        End If

    End Sub


    Private Sub cbReset_Click(sender As System.Object, e As System.EventArgs) Handles cbReset.Click
        ' Moves the sweep counter one past RepeatN: with RepeatN = 1, numSweep becomes 2.
        numSweep = RepeatN + 1
    End Sub

    Private Sub cbErase_Click(sender As System.Object, e As System.EventArgs) Handles cbErase.Click
        ' The graphs exist only after the first Start, so Erase before that does nothing.
        If graphVm1 Is Nothing Then Exit Sub
        graphVm1.Clear()
        graphIm2.Clear()
        graphVm2.Clear()
        graphIm1.Clear()
        DrawAxes()
    End Sub

    ''' <summary>
    ''' End stops the process at once, without running the form's closing events.
    ''' </summary>
    Private Sub ButtonEnd_Click(sender As System.Object, e As System.EventArgs) Handles ButtonEnd.Click
        End
    End Sub
End Class
