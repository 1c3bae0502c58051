' Runs a HuVECII model on the Start button and plots its membrane voltage, an INaL gate term, two
' SR calcium values and INaL on four Graph2014 plots. ButtonStart_Click builds the graphs and axes
' on the first press only, resets the model to defaults and applies the form settings through
' ReadForm. It then steps the model in sweeps of length MaxX1, repeated maxRepeat times. Each step
' calls DoEvents, so cbReset_Click can run mid-sweep and end both loops by pushing the shared
' sweepTime and Repeat fields past their limits. After each sweep WritetxtBox shows ATP and INaL
' availability.
Imports System.IO

Partial Public Class Form_EADDAD
    ''' <summary>
    ''' Pens are made once per form and reused by every PlotPoint and PlotLine call, rather than
    ''' created for each point.
    ''' </summary>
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
    Public whitePen As New Pen(Color.White, 1)
    ' Graphs for this form
    Private graphVm1 As Graph2014
    Private graphIm2 As Graph2014
    Private graphSRCa As Graph2014
    Private graphGate4a As Graph2014
    Private graphCa As Graph2014
    Private graphGate4b As Graph2014
    Private graphDt As Graph2014
    Private graphBuffer5 As Graph2014
    Private graphTimeChange6 As Graph2014
    Private graphINaLgate As Graph2014
    Private graphIK18 As Graph2014
    Private graphRate9 As Graph2014
    Private graphConc As Graph2014
    'Vm
    Private MinX1 As Double = 0
    ''' <summary>
    ''' MaxX1 and IntervalX1 are overwritten on the first Start from txtDuration; a duration of 1600
    ''' gives an interval of 200, the same as these defaults.
    ''' </summary>
    Private MaxX1 As Double = 1600
    Private IntervalX1 As Double = 200
    Private MinY1 As Double = -100
    Private MaxY1 As Double = 40
    Private IntervalY1 As Double = 10
    'I INaL intensity
    Private MinY2 As Double = -0.6
    Private MaxY2 As Double = 0.1
    Private IntervalY2 As Double = 0.1
    'SRCa SRrl SRup  
    Private MinY3b As Double = 0
    Private MaxY3b As Double = 10
    Private IntervalY3b As Double = 5
    Private MinY3 As Double = 0
    Private MaxY3 As Double = 2
    Private IntervalY3 As Double = 0.2
    'Gates 4 Inanov 6 sK1  8 sKs 10 Ks gate  
    Private MinX4 As Double = 0 'gate4
    Private MaxX4 As Double = 2000
    Private IntervalX4 As Double = 500
    Private MinY4 As Double = 0
    Private MaxY4 As Double = 0.2
    Private IntervalY4 As Double = 0.1
    Private MinY4b As Double = 0.8
    Private MaxY4b As Double = 1.001
    Private IntervalY4b As Double = 0.1
    'Ca   Cai   CaSR  ' amount 10,11,12
    Private MinX5 As Double = 0
    Private MaxX5 As Double = 800
    Private IntervalX5 As Double = 100
    Private MinY5 As Double = 0
    Private MaxY5 As Double = 10
    Private IntervalY5 As Double = 100
    'Dt  change Madifdt  18   
    Private MinX6 As Double = 0
    Private MaxX6 As Double = 100
    ''' <summary>
    ''' Field initializers run in declaration order, so MinX6 and MaxX6 are already set here: (100 -
    ''' 0) / 10 gives a tick interval of 10.
    ''' </summary>
    Private IntervalX6 As Double = (MaxX6 - MinX6) / 10
    Private MinY6 As Double = 0
    Private MaxY6 As Double = 10
    Private IntervalY6 As Double = (MaxY6 - MinY6) / 10
    'Buffer 7,11,12,13,15,16
    Private MinY7 As Double = 0
    Private MaxY7 As Double = 0.8
    Private IntervalY7 As Double = 0.1
    'time Change
    Private MinY8 As Double = 0
    Private MaxY8 As Double = 0.006
    Private IntervalY8 As Double = 0.001
    'Ik1 9
    Private MinY9 As Double = 0
    Private MaxY9 As Double = 0.3
    Private IntervalY9 As Double = 0.1
    'Rate for Au
    Private MinY10 As Double = 0
    Private MaxY10 As Double = 0.2
    Private IntervalY10 As Double = 0.05
    'conc
    Private MinY11 As Double = 0
    Private MaxY11 As Double = 20
    Private IntervalY11 As Double = 2
    ' Objects
    Private HV As New HuVECII
    ' Maths variables
    Private CsvFileName As String = "CsvHuVEC.csv"
    Private names1 As String() = {"Vm", "TnChCa", "CaMCa", "bufferSRCa",
                                  "Lb_jnc", "Lb_iz", "Hb_jnc", "Hb_iz",
                                  "Nai", "Ki", "Catot_jnc", "Catot_iz", "Catot_blk", "Ca_SRup", "Catot_SRrl",
                                  "O_TM", "I2_TM", "Is_TM",
                                  "O_LSM", "I1_LSM", "I2_LSM", "Is_LSM",
                                  "Yco_iz", "Yoc_iz", "Yoo_iz", "Yco_blk", "Yoc_blk", "Yoo_blk",
                                  "Yooo", "Yooc", "Ycoo", "Ycoc", "Ycco", "Yoco", "Yocc",
                                  "y1_IKr", "y2_IKr", "y3_IKr",
                                  "Ov_IKs", "C2IKs_iz", "OcIKs_iz", "C2IKs_blk", "OcIKs_blk",
                                  "a_IKto", "y1_IKto", "y2_IKto",
                                  "Pbspm", "E1NCX_iz", "I1NCX_iz", "I2NCX_iz", "E1NCX_blk", "I1NCX_blk", "I2NCX_blk",
                                  "P1_6_NaK", "P7_NaK", "P8_13_NaK",
                                  "halfSL", "Fb", "Fp",
                                  "TSCa3", "TSCa3W", "TSCa3S", "TSS", "TSW", "hw", "hp",
                                  "ATPt_cyt", "ADPt_cyt", "Pi_cyt", "PCr_cyt",
                                  "ATPt_mit", "Pi_mit", "NADH_mit", "H_mit", "K_mit", "UQr_mit", "ctCrd_mit",
                                  "dpsi", "dT"}
    Public onset As Double = 50
    Public offset As Double = 53
    Public chartTime As Double = 0
    Public sweepTime As Double
    Private TtoPlot As Double
    ''' <summary>
    ''' With dt at 0.001, TtoPlot has to build up past 0.05 before a point is drawn, so plots are
    ''' updated about once every 51 steps, not on every step.
    ''' </summary>
    Private maxTtoPlot As Double = 0.05
    Public Repeat As Double = 0
    Public maxRepeat As Double = 1
    Private fileNo As Integer
    Private strData As String
    Private valueArray As String()
    Private IsRecord As Boolean
    Private FileName1 As String
    Private sw1 As StreamWriter
    Private RecordTimeStart As Double
    Private RecordDuration As Double
    Private RecordInterval As Double
    Private TtoRecord As Double
    Public Tfreeze As Double = 0
    Private freezeINaL As Boolean = False
    Private IsAddCaNa As Boolean = False
    Private IsFreezeSR As Boolean = False
    Private maxValue1 As Double = 0
    Private maxValue2 As Double = 0
    Private maxValue3 As Double = 0
    ''' <summary>
    ''' The loop sets dt to 0.001 before every step, so this starting value only matters to code
    ''' that reads dt before the first step, such as RecordingCondition.
    ''' </summary>
    Public dt As Double = 0.02
    Public adjustStepSize As Boolean = True
    Private FirstDraw As Boolean = True

    ''' <summary>
    ''' Hiding the button stops a second run from starting while DoEvents is pumping messages;
    ''' Finally shows it again even if a CDbl conversion of form text throws.
    ''' </summary>
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        ButtonStart.Visible = False
        Try
            ' MaxX1 is read from txtDuration only on the first press, so later edits to the
            ' duration change neither the graph width nor the sweep length.
            If FirstDraw Then
                MaxX1 = CDbl(txtDuration.Text)
                IntervalX1 = MaxX1 / 8
                DefineGraph()
                Clear()
                DrawAxes()
                FirstDraw = False
            End If
            ' Defaults are loaded first so that the form values ReadForm writes next override
            ' them.
            HV.DefaultValues()
            ReadForm()
            If IsFreezeSR Then
                HV.freezeSR = 0
            Else
                HV.freezeSR = 1
            End If
            maxValue1 = 0
            maxValue2 = 0
            maxValue3 = 0
            Repeat = 0
            chartTime = 0
            Do
                ' From the second repeat on, the stimulus amplitude is zeroed and the graphs are
                ' cleared, so only the first sweep is stimulated; the next Start restores
                ' Samplitude through ReadForm.
                If Repeat >= 1 Then
                    HV.Samplitude = 0
                    Clear()
                End If
                sweepTime = 0
                Do
                    ' Lets button clicks run during the computation; a cbReset click takes effect
                    ' only at the next loop test, after the current step finishes.
                    My.Application.DoEvents()

                    ' chartTime is not reset between repeats, so the window 100 to 102 (about 2000
                    ' steps) applies only in the sweep where chartTime crosses it; otherwise
                    ' Ca_SRup is pinned to a fixed value before each step.
                    If IsAddCaNa Then
                        If chartTime >= 100 And chartTime < 102 Then
                            HV.Ca_SRup = CDbl(txtCaplus.Text)
                        End If
                    Else
                        HV.Ca_SRup = 0.8153211579670477
                    End If
                    ' The red Tfreeze marker is redrawn on every step of the first sweep; once
                    ' chartTime passes Tfreeze the slow-gate flag is set to 0, and it stays 1
                    ' otherwise.
                    If freezeINaL Then
                        If Repeat = 0 Then
                            graphVm1.PlotLine(Tfreeze, MinY1, Tfreeze, MaxY1, RedPen)
                        End If
                        If Repeat = 0 Then
                            graphINaLgate.PlotLine(Tfreeze, MinY7, Tfreeze, MaxY7, RedPen)
                        End If
                        If chartTime > Tfreeze Then
                            HV.fixzero_INaLslowgate = 0
                        Else
                            HV.fixzero_INaLslowgate = 1
                        End If
                    Else
                        HV.fixzero_INaLslowgate = 1
                    End If
                    dt = 0.001
                    HV.ConvIntegration(sweepTime, dt)
                    ' Peaks are reset only at Start, so they cover all repeats of one run.
                    If HV.Fb > maxValue1 Then
                        maxValue1 = HV.Fb
                    End If
                    If HV.Cafree_blk > maxValue2 Then
                        maxValue2 = HV.Cafree_blk
                    End If
                    ' This is overwritten on every step that matches, so it holds the last
                    ' crossing: a match at sweepTime 380 gives 327.
                    If sweepTime > 100 And HV.Vm < -78 And HV.Vm > -78.5 Then
                        maxValue3 = sweepTime - 53
                    End If

                    If TtoPlot > maxTtoPlot Then
                        PlotResults()
                        TtoPlot = 0
                    Else
                        TtoPlot += dt
                    End If

                    ' sweepTime restarts at 0 each repeat and sets the plotted x position;
                    ' chartTime keeps running across repeats.
                    sweepTime += dt
                    chartTime += dt
                Loop While sweepTime < MaxX1
                WritetxtBox()
                Repeat += 1
            Loop While Repeat < maxRepeat
        Finally
            ButtonStart.Visible = True
        End Try
    End Sub

    Private Sub fixSlowVariables()
    End Sub

    Private Sub ButtonEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnd.Click
        End
    End Sub

    ''' <summary>
    ''' Any non-numeric text box makes CDbl throw, which ends the run with the Start button
    ''' restored. A maxRepeat of 0 still runs one sweep, because the outer loop tests at its end.
    ''' </summary>
    Public Sub ReadForm()
        adjustStepSize = False
        If chkFreezeMit.Checked Then
            HV.intactMit = False
        Else
            HV.intactMit = True
        End If
        maxRepeat = CDbl(txtRepeat.Text)
        HV.BlinkS = False
        HV.Samplitude = CDbl(txtStimulus.Text)
        HV.sclI1I2 = CDbl(txtI1I2.Text)
        Tfreeze = CDbl(txtTfreeze.Text)
        If cbfreezeM.Checked Then
            HV.IsMClamp = True
        Else
            HV.IsMClamp = False
        End If
        If cbFreezeINaL.Checked Then
            freezeINaL = True
        Else
            freezeINaL = False
        End If
        If cbAddCaNa.Checked Then
            IsAddCaNa = True
        Else
            IsAddCaNa = False
        End If
        If cbFreezeSR.Checked Then
            IsFreezeSR = True
            HV.freezeSR = 0
        Else
            IsFreezeSR = False
            HV.freezeSR = 1
        End If
        If chkIK1.Checked Then
            HV.SSIK1kinetics = True
        Else
            HV.SSIK1kinetics = False
        End If
        HV.scale_IK1 = CDbl(txtscaleIK1.Text)
        HV.scaleIKr = CDbl(txtscaleIKr.Text)
        HV.IsoMetric = True
        HV.isometricL = 0.97
        HV.clampMode = "Iclamp"
        HV.fNaK = 1
    End Sub

    ''' <summary>
    ''' All four graphs share the x range MinX1 to MaxX1, so one sweep spans the full width.
    ''' </summary>
    Private Sub DefineGraph()
        graphVm1 = New Graph2014(pbVm, MinX1, MaxX1, MinY1, MaxY1)
        graphINaLgate = New Graph2014(PB7, MinX1, MaxX1, MinY7, MaxY7)
        graphIm2 = New Graph2014(pbCurrent, MinX1, MaxX1, MinY2, MaxY2)
        graphSRCa = New Graph2014(pbConcentrationa, MinX1, MaxX1, MinY3, MaxY3)
    End Sub
    Private Sub DrawAxes()
        graphVm1.DrawAxis(IntervalX1, IntervalY1, "", 9)
        graphINaLgate.DrawAxis(IntervalX1, IntervalY7, "", 9)
        graphIm2.DrawAxis(IntervalX1, IntervalY2, "", 9)
        graphSRCa.DrawAxis(IntervalX1, IntervalY3, "", 9)
    End Sub
    ''' <summary>
    ''' Clearing also erases the axes, so they are redrawn straight away.
    ''' </summary>
    Private Sub Clear()
        graphVm1.Clear()
        graphINaLgate.Clear()
        graphIm2.Clear()
        graphSRCa.Clear()
        DrawAxes()
    End Sub

    ''' <summary>
    ''' The gate value is 1 - (I2_LSM + Is_LSM); for example, 0.1 and 0.05 plot as 0.85. The SR
    ''' graph gets two series, a thick black one and a blue one.
    ''' </summary>
    Private Sub PlotResults()
        graphVm1.PlotPoint(sweepTime, HV.Vm, BlackPen)
        graphINaLgate.PlotPoint(sweepTime, 1 - (HV.I2_LSM + HV.Is_LSM), RedPen)
        graphSRCa.PlotPoint(sweepTime, HV.Cafree_SRrl, BlackPen2)
        graphSRCa.PlotPoint(sweepTime, HV.Ca_SRup, BluePen)
        graphIm2.PlotPoint(sweepTime, HV.INaL, BlackPen)
    End Sub

    Private Sub WriteCSVB()

    End Sub
    ''' <summary>
    ''' The INaL value uses the same 1 - (I2_LSM + Is_LSM) expression as the plot, shown with up to
    ''' four decimals.
    ''' </summary>
    Private Sub WritetxtBox()
        txtATPi.Text = Format(HV.ATPt_cyt, "#0.###")
        txtINaLavl.Text = Format(1 - (HV.I2_LSM + HV.Is_LSM), "0.####")
    End Sub

    ''' <summary>
    ''' Sets both loop counters past their limits, so the inner and outer Loop While tests fail on
    ''' their next check; one more step and WritetxtBox still run first.
    ''' </summary>
    Private Sub cbReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReset.Click
        Repeat = maxRepeat + 1
        sweepTime = MaxX1 + 5
    End Sub

    Private Sub cbErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbErase.Click
        ' The graphs exist only after the first Start, so an early click does nothing.
        If graphVm1 Is Nothing Then Exit Sub
        Clear()
        DrawAxes()
    End Sub

    ''' <summary>
    ''' Opens xresult1.csv in the startup folder and replaces any existing file. The recording
    ''' window is cut to end at MaxX1: a start of 1500 with a duration of 300 and MaxX1 of 1600
    ''' gives a duration of 100. TtoRecord starts at minus the start time, and the interval is never
    ''' shorter than dt.
    ''' </summary>
    Private Sub RecordingCondition()
        FileName1 = IO.Path.Combine(Application.StartupPath, "xresult1.csv")
        sw1 = New StreamWriter(FileName1, False)
        If (RecordTimeStart + RecordDuration) > MaxX1 Then
            RecordDuration = MaxX1 - RecordTimeStart
        End If
        TtoRecord = -RecordTimeStart
        If RecordInterval < dt Then
            RecordInterval = dt
        End If
    End Sub

End Class
