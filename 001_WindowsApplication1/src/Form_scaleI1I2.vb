''' <summary>
''' Runs a stepped simulation on HV from form inputs and draws its traces live on six Graph2014
''' plots. A Start click runs ReadForm to copy the form settings into HV and into the form's own
''' flags, and sets up the graphs on the first run only. It then calls HV.ModelCell once per step,
''' advancing sweepTime by dt until HV.SInterval is reached, and repeats this for maxRepeat sweeps.
''' Every few steps PlotResults draws the traces, and WritetxtBox shows the summary values after
''' each sweep. My.Application.DoEvents inside the loop lets the Reset, Erase and End buttons run
''' while a sweep is in progress.
''' </summary>
Public Class Form_scaleI1I2

    Public BlackPen As New Pen(Color.Black, 1)
    Public BlackPen2 As New Pen(Color.Black, 2)
    Public BlackPen3 As New Pen(Color.Black, 3)
    Public BluePen As New Pen(Color.Blue, 1)
    Public BluePen2 As New Pen(Color.Blue, 2)
    Public RedPen As New Pen(Color.Red, 1)
    Public RedPen2 As New Pen(Color.Red, 2)
    Public ChocolatePen As New Pen(Color.Chocolate, 1)
    Public ChocolatePen2 As New Pen(Color.Chocolate, 2)
    Public GreenPen As New Pen(Color.Green, 1)
    Public GreenPen2 As New Pen(Color.Green, 2)
    Public OlivePen As New Pen(Color.Olive, 1)
    Public LimePen As New Pen(Color.Lime, 1)
    Public GreenYellowPen As New Pen(Color.GreenYellow, 1)
    Public LightCoralPen As New Pen(Color.LightCoral, 1)
    Public MagentaPen As New Pen(Color.Magenta, 1)
    Public MagentaPen2 As New Pen(Color.Magenta, 2)
    Public VioletPen As New Pen(Color.Violet, 1)
    Public GrayPen As New Pen(Color.Gray, 1)
    Public GrayPen2 As New Pen(Color.Gray, 2)

    Public DarkCyanPen As New Pen(Color.DarkCyan, 1)
    Public DarkMagentaPen As New Pen(Color.DarkMagenta, 1)
    Public OrangePen As New Pen(Color.Orange, 1)
    Public cyanPen As New Pen(Color.Cyan, 1)
    Public cyanPen2 As New Pen(Color.Cyan, 2)
    Public yellowPen As New Pen(Color.Yellow, 1)
    Public yellowPen2 As New Pen(Color.Yellow, 2)

    Dim graphVm1 As Graph2014
    Dim graphIm2 As Graph2014
    Dim graphSRCa As Graph2014
    Dim graphGate4a As Graph2014
    Dim graphCa As Graph2014
    Dim graphGate4b As Graph2014
    Dim graphBuffer5 As Graph2014
    Dim graphTimeChange6 As Graph2014
    Dim graphINaLgate As Graph2014
    Dim graphIK18 As Graph2014
    Dim graphRate9 As Graph2014

    '*******************************
    Dim MinX1 As Double = 0.0#
    Dim MaxX1 As Double = 2000.0#
    Dim IntervalX1 As Double = 500.0#
    Dim MinY1 As Double = -100.0#
    Dim MaxY1 As Double = 30.0#
    Dim IntervalY1 As Double = 10.0#

    Dim MinY2 As Double = -0.6
    Dim MaxY2 As Double = 0.1
    Dim IntervalY2 As Double = 0.1

    Dim MinY3b As Double = 0.0#
    Dim MaxY3b As Double = 10
    Dim IntervalY3b As Double = 5.0#

    Dim MinY3 As Double = 0.0#
    Dim MaxY3 As Double = 1.0#
    Dim IntervalY3 As Double = 0.2

    Dim MinX4 As Double = 0.0#
    Dim MaxX4 As Double = 2000.0#
    Dim IntervalX4 As Double = 500.0#
    Dim MinY4 As Double = 0.0
    Dim MaxY4 As Double = 0.2
    Dim IntervalY4 As Double = 0.1
    Dim MinY4b As Double = 0.8
    Dim MaxY4b As Double = 1.001
    Dim IntervalY4b As Double = 0.1

    Dim MinX5 As Double = 0.0#
    Dim MaxX5 As Double = 800.0#
    Dim IntervalX5 As Double = 100.0#
    Dim MinY5 As Double = 0.0#
    Dim MaxY5 As Double = 10.0#
    Dim IntervalY5 As Double = 100.0#

    Dim MinX6 As Double = 0.0#
    Dim MaxX6 As Double = 100.0#
    ''' <summary>
    ''' Field initializers run in declaration order, so MinX6 and MaxX6 are already set here: (100 -
    ''' 0) / 10 gives 10.
    ''' </summary>
    Dim IntervalX6 As Double = (MaxX6 - MinX6) / 10.0#
    Dim MinY6 As Double = 0.0#
    Dim MaxY6 As Double = 10.0#
    Dim IntervalY6 As Double = (MaxY6 - MinY6) / 10.0#
    Dim MinY7 As Double = 0.0#
    Dim MaxY7 As Double = 0.8
    Dim IntervalY7 As Double = 0.1
    Dim MinY8 As Double = 0.0#
    Dim MaxY8 As Double = 0.006#
    Dim IntervalY8 As Double = 0.001
    Dim MinY9 As Double = 0.0#
    Dim MaxY9 As Double = 0.3#
    Dim IntervalY9 As Double = 0.1

    Dim HV As New HuVECII
    Dim FileName As String = "GBP07.csv"
    Public onset As Double = 50.0
    Public offset As Double = 53.0
    Public RepeatN As Double
    Public elapsedTime As Double = 0.0#
    Public sweepTime As Double
    Public dt As Double = 0.02
    Dim TtoPlot As Double
    ''' <summary>
    ''' dt is declared above with 0.02, so this limit is 0.02 and is not zero.
    ''' </summary>
    Dim maxTtoPlot As Double = dt
    Public numSweep As Double = 0.0
    Public maxRepeat As Double = 1.0
    Dim fileNo As Integer
    Dim strData As String
    Dim valueArray() As String

    Dim IsRecord As Boolean
    Dim FileName1 As String
    Dim sw1 As System.IO.StreamWriter
    Dim RecordTimeStart As Double
    Dim RecordDuration As Double
    Dim RecordInterval As Double
    Dim TtoRecord As Double
    Public Tfreeze As Double = 0.0
    Dim IsFreezeSlowV As Boolean = False
    Dim IsAddCaNa As Boolean = False
    Dim IsFreezeSR As Boolean = False

    ''' <summary>
    ''' These are peak or marker values for one run; the Start handler resets them to zero before
    ''' its sweeps begin.
    ''' </summary>
    Dim maxValue1 As Double = 0.0#
    Dim maxValue2 As Double = 0.0#
    Dim maxValue3 As Double = 0.0#

    '****************************************************************************
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        ' Hiding the button stops a second Start click from re-entering this handler through
        ' DoEvents; Finally shows it again even when reading the form throws, for example when
        ' CDbl gets non-numeric text.
        ButtonStart.Visible = False
        Try

            Call ReadForm()

            IsRecord = False
            If IsRecord Then
                RecordTimeStart = 0.0
                RecordDuration = MaxX1
                RecordInterval = 1.0
                Call RecordingCondition()
            End If

            ' numSweep is never reset, so graphs and axes are built only on the first run, and
            ' later runs draw over the earlier traces on the same scale. A later change to the
            ' interval text does not rescale the x axis.
            If numSweep = 0.0 Then
                Call DefineGraph()
                Call Clear()
                Call DrawAxes()
            End If

            HV.DefaultValues()
            If IsFreezeSR Then HV.freezeSR = 0.0 Else HV.freezeSR = 1.0
            maxValue1 = 0.0#
            maxValue2 = 0.0#
            maxValue3 = 0.0#
            If IsFreezeSlowV Then graphVm1.PlotLine(Tfreeze, MinY1, Tfreeze, MaxY1, RedPen)
            elapsedTime = 0.0#
            Do
                sweepTime = 0.0#
                TtoPlot = 0.0#

                Do
                    My.Application.DoEvents()
                    Call fixSlowVariables()
                    ' The Ca_SRup value is applied once, at the first step where elapsedTime
                    ' reaches 100. The flag is then cleared, so the value is not set again until
                    ' ReadForm sets the flag again on the next Start.
                    If IsAddCaNa And elapsedTime >= 100.0 Then
                        HV.Ca_SRup = CDbl(txtCaplus.Text)
                        IsAddCaNa = False
                    End If
                    HV.ModelCell(sweepTime, dt)


                    If HV.Fb > maxValue1 Then maxValue1 = HV.Fb
                    If HV.Cafree_blk > maxValue2 Then maxValue2 = HV.Cafree_blk
                    ' The last step after 100 whose Vm falls between -78.1 and -78 wins, and 53 is
                    ' subtracted from it. For example, a last match at sweepTime 400 stores 347.
                    If sweepTime > 100.0 And HV.Vm < -78 And HV.Vm > -78.1 Then maxValue3 = sweepTime - 53.0

                    ' TtoPlot goes 0, then 0.02, which is not above 0.02, then 0.04, which
                    ' triggers a plot and resets to 0. So a point is drawn on every third step.
                    If TtoPlot > maxTtoPlot Then
                        Call PlotResults()
                        TtoPlot = 0.0#
                    Else
                        TtoPlot = TtoPlot + dt
                    End If
                    If IsRecord Then Call WriteCSV()
                    sweepTime = sweepTime + dt
                    elapsedTime = elapsedTime + dt
                Loop Until sweepTime >= HV.SInterval
                Call WritetxtBox()
                numSweep = numSweep + 1.0
            Loop Until numSweep >= maxRepeat

            If IsRecord Then sw1.Close()

        Finally
            ButtonStart.Visible = True
        End Try
    End Sub
    '***************************************************************************
    Private Sub fixSlowVariables()
        ' While the slow-variable freeze is on, fixzero_slowVariable stays 0 for the whole run.
        ' fixzero_INaLslowgate is 1 until elapsedTime passes Tfreeze, and 0 after that.
        If IsFreezeSlowV Then
            HV.fixzero_slowVariable = 0.0#
            If (elapsedTime > Tfreeze) Then
                HV.fixzero_INaLslowgate = 0.0#
            Else
                HV.fixzero_INaLslowgate = 1.0
            End If
        Else
            HV.fixzero_slowVariable = 1.0#
            HV.fixzero_INaLslowgate = 1.0#
        End If

    End Sub

    '************************************************
    Private Sub ButtonEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnd.Click
        End
    End Sub

    ''' <summary>
    ''' Assigning the text fields to Double members relies on implicit conversion, so non-numeric
    ''' input throws here, before any graph is touched.
    ''' </summary>
    Sub ReadForm()
        If rbBlinkS.Checked Then
            HV.BlinkS = True
            HV.ratioBS = txtRatioBS.Text
        Else
            HV.BlinkS = False
        End If
        If chkIK1.Checked Then HV.SSIK1kinetics = True Else HV.SSIK1kinetics = False
        HV.scaleIKr = CDbl(txtIKr.Text)

        ' MaxX1 is set before DefineGraph runs, so on the first run the x axis spans exactly one
        ' interval.
        MaxX1 = txtInterval.Text
        HV.Samplitude = txtStimulus.Text
        HV.SInterval = txtInterval.Text
        HV.IsoMetric = True
        HV.isometricL = 0.97

        HV.sclI1I2 = txtI1I2.Text
        Tfreeze = txtTfreeze.Text
        If cbfreezeM.Checked Then
            HV.IsMClamp = True
        Else
            HV.IsMClamp = False
        End If
        If cbFreezeSR.Checked Then IsFreezeSR = True Else IsFreezeSR = False
        If cbFreezeSlowV.Checked Then IsFreezeSlowV = True Else IsFreezeSlowV = False
        If cbAddCaNa.Checked Then IsAddCaNa = True Else IsAddCaNa = False

        HV.clampMode = "Iclamp"
        HV.fNaK = 1.0
    End Sub
    '*******************************************
    Private Sub DefineGraph()
        ' Each graph pairs a picture box with the shared x range 0 to MaxX1 and one of the y limit
        ' sets declared above.
        graphVm1 = New Graph2014(pbVm, MinX1, MaxX1, MinY1, MaxY1)
        graphIm2 = New Graph2014(pbCurrent, MinX1, MaxX1, MinY2, MaxY2)
        graphSRCa = New Graph2014(pbConcentrationa, MinX1, MaxX1, MinY3, MaxY3)
        graphCa = New Graph2014(pbconcentrationb, MinX1, MaxX1, MinY3b, MaxY3b)
        graphINaLgate = New Graph2014(PB7, MinX1, MaxX1, MinY7, MaxY7)
        graphIK18 = New Graph2014(pbpbspm, MinX1, MaxX1, MinY8, MaxY8)
    End Sub

    '*******************************************
    Private Sub DrawAxes()
        ' The axis spacing uses the same x interval for every graph, together with the y interval
        ' that matches each graph's limits.
        graphVm1.DrawAxis(IntervalX1, IntervalY1, "", 12)
        graphIm2.DrawAxis(IntervalX1, IntervalY2, "", 12)
        graphSRCa.DrawAxis(IntervalX1, IntervalY3, "", 12)
        graphCa.DrawAxis(IntervalX1, IntervalY3b, "", 12)
        graphINaLgate.DrawAxis(IntervalX1, IntervalY7, "", 12)
        graphIK18.DrawAxis(IntervalX1, IntervalY8, "", 12)

    End Sub

    '*********************************************
    Private Sub Clear()
        graphVm1.Clear()
        graphIm2.Clear()
        graphSRCa.Clear()
        graphCa.Clear()
        graphINaLgate.Clear()
        graphIK18.Clear()
    End Sub

    '****************************************************
    Private Sub PlotResults()

        graphVm1.PlotPoint(sweepTime, HV.Vm, BlackPen2)
        graphIm2.PlotPoint(sweepTime, HV.INaL, BlackPen2)

        ' Both calcium traces are multiplied by 1000 to fit the 0 to 10 axis; for example, 0.0005
        ' is plotted at 0.5.
        graphCa.PlotPoint(sweepTime, HV.Cafree_blk * 1000.0, RedPen2)
        graphCa.PlotPoint(sweepTime, HV.Cafree_jnc * 1000.0, BlackPen2)

        graphSRCa.PlotPoint(sweepTime, HV.Cafree_SRrl, BlackPen2)
        graphIK18.PlotPoint(sweepTime, HV.pO_mode1 + HV.pO_mode2, RedPen2)
        ' The plotted value is one minus the sum of the two fields; a sum of 0.3 is drawn at 0.7.
        graphINaLgate.PlotPoint(sweepTime, 1.0 - (HV.I2_LSM + HV.Is_LSM), BlackPen2)

    End Sub
    '************************************************
    Private Sub WriteCSV()

    End Sub

    Private Sub WriteCSVB()

    End Sub

    '******************************************************
    Private Sub WritetxtBox()
        ' The format "#.#####" drops the leading zero and rounds to five places, so 0.123456 is
        ' shown as ".12346".
        txtIs_LSM.Text = Format(HV.Is_LSM, "#.#####")
        txtCai.Text = Format(maxValue3, "##.#####")
    End Sub

    Private Sub cbReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReset.Click

        ' With RepeatN left at zero, numSweep becomes 1.0, which meets maxRepeat. Pushing
        ' sweepTime past MaxX1, which is also the sweep length, ends the inner loop after its
        ' current step. Through DoEvents, this stops the running simulation.
        numSweep = RepeatN + 1.0
        sweepTime = MaxX1 + 5
    End Sub

    Private Sub cbErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbErase.Click
        ' The graphs exist only after the first Start, so this check keeps an early Erase click
        ' from touching graphs that are still Nothing.
        If graphVm1 Is Nothing Then Exit Sub
        graphVm1.Clear()
        graphIm2.Clear()
        graphSRCa.Clear()
        graphCa.Clear()
        graphINaLgate.Clear()
        graphIK18.Clear()

        ' Clearing also removes the axes, so they are redrawn to keep the plots usable for the
        ' next run.
        DrawAxes()

    End Sub
    Private Sub RecordingCondition()
        FileName1 = System.IO.Path.Combine(Application.StartupPath, "xresult1.csv")
        sw1 = New System.IO.StreamWriter(FileName1, False)

        ' The recording window is clipped to the plotted range; for example, a start of 1500 with
        ' a duration of 1000 and MaxX1 of 2000 gives a duration of 500.
        If RecordTimeStart + RecordDuration > MaxX1 Then
            RecordDuration = MaxX1 - RecordTimeStart
        End If

        ' TtoRecord starts at minus the start time, and RecordInterval is raised to at least dt so
        ' that it is never shorter than one step.
        TtoRecord = -RecordTimeStart
        If RecordInterval < dt Then RecordInterval = dt

    End Sub

End Class
