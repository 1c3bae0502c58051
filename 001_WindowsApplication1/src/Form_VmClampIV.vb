' Runs a voltage-clamp current–voltage protocol on the HuVECII model held in HV, draws its traces
' through Graph2014 plots on picture boxes, and ends with a normalized I-V summary plot.
' ButtonStart_Click reads the form into HV and loads the starting state from CsvFileName. It then
' holds the cell at Vhold for 10000 ms and saves that conditioned state to CsvFileNameVC. Each
' test sweep reloads the conditioned state, steps to a new test voltage and integrates at 0.002
' ms; PeakSearch tracks peaks against baselines taken just before the step, and PlotResults draws
' a thinned subset of points. All of these methods share state only through form fields, so
' ReadForm, DefineGraph and DrawAxes must run before the sweep loops.
#Region "Imports "
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.IO

#End Region
' Get gradient ref in http://www.codeproject.com/Articles/11959/C-Controls-A-gradient-animated-Line-Control
' If Check this data with CaEx.kcp
'  Don't run PlotResults  becuase it composes the time at 0.001ms step 30000

Public Class Form_VmClampIV
#Region "variables"
    Public BlackPen As New Pen(Color.Black, 1)
    Public BlackPen3 As New Pen(Color.Black, 3)
    Public BluePen As New Pen(Color.Blue, 1)
    Public BluePen3 As New Pen(Color.Blue, 3)
    Public RedPen As New Pen(Color.Red, 1)
    Public RedPen3 As New Pen(Color.Red, 3)
    Public ChocolatePen As New Pen(Color.Chocolate, 1)
    Public ChocolatePen3 As New Pen(Color.Chocolate, 3)
    Public GreenPen As New Pen(Color.Green, 1)
    Public GreenPen3 As New Pen(Color.Green, 3)
    Public OlivePen As New Pen(Color.Olive, 1)
    Public LimePen As New Pen(Color.Lime, 1)
    Public LimePen3 As New Pen(Color.Lime, 3)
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
    ''' <summary>
    ''' PlotResults asks this object for a pen per point from a value and a min/max range, so traces
    ''' from different test voltages are drawn in different colours.
    ''' </summary>
    Public gradient As New Graph2014.GradientPen(1)

    ''' <summary>
    ''' Created once by DefineGraph on the first Start; until then they are Nothing, which
    ''' cbErase_Click checks before clearing.
    ''' </summary>
    Dim graphVm1 As Graph2014
    Dim graphIm2 As Graph2014
    Dim graphConc3 As Graph2014
    Dim graphGate4 As Graph2014
    Dim graphTimeChange6 As Graph2014
    Dim graphGate7 As Graph2014
    Dim graphGate8 As Graph2014
    Dim graphGate9 As Graph2014
    Dim graphCa0013 As Graph2014

    ''' <summary>
    ''' Set 1 is shared by the Vm, current and concentration plots; MaxX1 also ends each test sweep,
    ''' because the inner loop runs until sweepTime reaches it (100 ms).
    ''' </summary>
    Dim MinX1 As Double = 0
    Dim MaxX1 As Double = 100
    Dim IntervalX1 As Double = 10
    Dim MinY1 As Double = -60#
    Dim MaxY1 As Double = 50
    Dim IntervalY1 As Double = 20

    Dim MinY2 As Double = -15
    Dim MaxY2 As Double = 3
    Dim IntervalY2 As Double = 1
    Dim MinY3 As Double = 0
    Dim MaxY3 As Double = 1
    Dim IntervalY3 As Double = 0.2

    ''' <summary>
    ''' The X4 range of 10–40 ms is shared by the four gate plots and the Ca plot, which zooms them
    ''' onto the time around the voltage step.
    ''' </summary>
    Dim MinX4 As Double = 10
    Dim MaxX4 As Double = 40
    Dim IntervalX4 As Double = 10
    Dim MinY4 As Double = 0.0
    Dim MaxY4 As Double = 0.25
    Dim IntervalY4 As Double = 0.05
    Dim MinX5 As Double = 0
    Dim MaxX5 As Double = 800
    Dim IntervalX5 As Double = 100
    Dim MinY5 As Double = 0
    Dim MaxY5 As Double = 50
    Dim IntervalY5 As Double = 5

    ''' <summary>
    ''' Axes of the I-V summary: x is test voltage from -50 to 30 mV, y is normalized peak from -1
    ''' to 0.5, with inward values plotted negative.
    ''' </summary>
    Dim MinX6 As Double = -50
    Dim MaxX6 As Double = 30
    Dim IntervalX6 As Double = 10
    Dim MinY6 As Double = -1
    Dim MaxY6 As Double = 0.5
    Dim IntervalY6 As Double = 0.5

    Dim MinY10 As Double = 0
    Dim MaxY10 As Double = 1
    Dim IntervalY10 As Double = 0.2
    Dim MinY11 As Double = 0
    Dim MaxY11 As Double = 0.4
    Dim IntervalY11 As Double = 0.1
    Dim MinY12 As Double = -0.5
    Dim MaxY12 As Double = 0.5
    Dim IntervalY12 As Double = 0.1
    ''' <summary>
    ''' The Y13 range scales graphCa0013, which plots HV.Ca_nd00 times 1000.
    ''' </summary>
    Dim MinY13 As Double = 0
    Dim MaxY13 As Double = 40
    Dim IntervalY13 As Double = 10
    ''' <summary>
    ''' Model state is overwritten by ReadCSV at each Start and again at the start of every test
    ''' sweep, so values left over from an earlier sweep never carry into the next one.
    ''' </summary>
    Dim HV As HuVECII = New HuVECII()

    ''' <summary>
    ''' CsvFileName supplies the starting state once per Start; CsvFileNameVC receives the state
    ''' after the 10 s hold and is reread before every sweep.
    ''' </summary>
    Dim CsvFileNameVC As String = "CsvHuVECVC.csv"
    Dim CsvFileName As String = "CsvHuVEC.csv"
    ''' <summary>
    ''' The same list is passed to every CSV read and write, so adding or removing a name here
    ''' changes both what is saved after conditioning and what each sweep restores.
    ''' </summary>
    Dim names1() As String = {"Vm",
                                        "TnChCa", "CaMCa", "bufferSRCa",
                                        "Lb_jnc", "Lb_iz", "Hb_jnc", "Hb_iz",
                                        "Nai", "Ki", "Catot_jnc", "Catot_iz",
                                        "Catot_blk", "Ca_SRup", "Catot_SRrl",
                                        "O_TM", "I2_TM", "Is_TM",
                                        "O_LSM", "I1_LSM", "I2_LSM", "Is_LSM",
                                        "Yco_iz", "Yoc_iz", "Yoo_iz",
                                        "Yco_blk", "Yoc_blk", "Yoo_blk",
                                        "Yooo", "Yooc", "Ycoo", "Ycoc", "Ycco", "Yoco", "Yocc",
                                        "paraxrF", "paraxrS",
                                        "paraxs1_iz", "paraxs2_iz",
                                        "paraxs1_blk", "paraxs2_blk",
                                        "a_IKto", "y1_IKto", "y2_IKto",
                                        "Pbspm",
                                        "E1NCX_iz", "I1NCX_iz", "I2NCX_iz",
                                        "E1NCX_blk", "I1NCX_blk", "I2NCX_blk",
                                        "P1_6_NaK", "P7_NaK", "P8_13_NaK",
                                        "halfSL", "Fb", "Fp", "TSCa3", "TSCa3W", "TSCa3S", "TSS", "TSW", "hw", "hp",
                                        "ATPt_cyt", "ADPt_cyt", "Pi_cyt", "PCr_cyt"}
    Public onset As Double = 50
    Public offset As Double = 53
    Public sweepTime As Double
    ''' <summary>
    ''' Reassigned in ButtonStart_Click: 0.02 ms for the conditioning run and 0.002 ms for test
    ''' sweeps; PlotResults also accumulates it.
    ''' </summary>
    Public dt As Double = 0.02
    Public RepeatN As Double
    Public elapsedTime As Double
    Dim TtoPlot As Double
    ''' <summary>
    ''' Plot thinning threshold: with dt 0.002, the first call adds 0.002 to TtoPlot (0 is not above
    ''' 0.001), and the next call plots and resets it, so one point is drawn every 0.004 ms.
    ''' </summary>
    Dim maxTtoPlot As Double = 0.001
    Public numSweep As Double
    Dim fileNo As Integer
    Dim strData As String
    Dim valueArray() As String
    Dim IsRecord As Boolean
    Dim FileName1 As String
    Dim sw1 As System.IO.StreamWriter
    Dim RecordTimeStart, RecordDuration, RecordInterval As Double
    Dim TtoRecord As Double
    Public Tfreeze As Double = 0
    Dim IsFreezeSlowV As Boolean = False
    Dim IsAddCaNa As Boolean = False
    Dim IsFreezeSR As Boolean = False
    Dim maxICaL, finalICaL As Double
    Dim maxFb As Double
    Dim maxCablk As Double
    Dim maxRyR As Double
    Dim maxdCablkdt As Double
    Dim peakRyR As Double
    ''' <summary>
    ''' Holds Ycoo from the previous step so the sweep loop can spot the first step where Ycoo
    ''' starts to fall.
    ''' </summary>
    Dim previousYcoo As Double = 0
    Dim noplot As Boolean
    Dim preV As Double = 0
    Dim slopeVmax As Double = 0
    ''' <summary>
    ''' Rows are sweeps, indexed by numSweep. Column 0 holds the test voltage, columns 1–4 the raw
    ''' peaks (ICaL, Cafree_blk, Fb, dCatot_blkdt), and columns 5–8 the same peaks divided by their
    ''' maximum across sweeps.
    ''' </summary>
    Dim Results(100, 10) As Double ' 100 = the number of step +1
    ''' <summary>
    ''' Baselines refreshed on every step until 1 ms before VtestOn; PeakSearch measures changes
    ''' against these values.
    ''' </summary>
    Dim ICaLzero As Double
    Dim Cablkzero As Double
    Dim Fbzero As Double
    Dim dCablkdtzero As Double
    Dim Jrelzero As Double
    Dim FluxL, fluxR As Double
    Dim Fluxooc, Fluxcoc, Fluxccc, Fluxocc As Double
    Dim Chold As Double
    ''' <summary>
    ''' Makes DefineGraph and ClearGraph run only on the first Start, so later runs draw over the
    ''' existing plots.
    ''' </summary>
    Dim firstSweep As Boolean = True
#End Region

#Region "buttons Start End"
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        ' The button stays hidden while DoEvents keeps the form responsive, which stops a second
        ' run from starting inside the first; Finally shows it again even if an exception ends the
        ' run.
        ButtonStart.Visible = False
        Try
            Call ReadForm()
            If firstSweep Then
                DefineGraph()
                ClearGraph()
                firstSweep = False
            End If
            ' Loads the starting state from CsvFileName into HV on every Start, so repeated runs
            ' begin from the same initial conditions.
            Call CSVReadAndWrite.ReadCSV(CsvFileName, HV, names1)
            Call DrawAxes()
            '*********************************Make VC*******************************
            HV.Vtest = HV.Vhold
            dt = 0.02 ' ms
            sweepTime = 0 ' ms
            ' 10000 ms at 0.02 ms is 500,000 ModelCell/EulerIntegration pairs. The final state is
            ' what every test sweep starts from.
            Do
                HV.ModelCell(sweepTime, dt)
                HV.EulerIntegration(dt)
                sweepTime += dt
            Loop While sweepTime < 10000
            ' Creates the file and then writes the conditioned state and its time into it.
            Call CSVReadAndWrite.CreateNewCSV(CsvFileNameVC, HV, names1)
            Call CSVReadAndWrite.WriteCSV(CsvFileNameVC, sweepTime, HV, 1, names1)
            '*******************************I-V*******************************************
            dt = 0.02 ' ms
            ' Finish make VC                     
            ' PPS 40 Measuring peak I 50-> reading csv file of vclamp


            HV.testV = HV.Vhold + HV.VtestInterval
            numSweep = 0
            Do
                My.Application.DoEvents()
                ' Restores the conditioned state, so each test voltage is applied to the same
                ' starting cell.
                CSVReadAndWrite.ReadCSV(CsvFileNameVC, HV, names1)
                ' Per-sweep peaks and fluxes must be zeroed here; otherwise PeakSearch would keep
                ' maxima from the previous voltage.
                maxRyR = 0
                maxICaL = 0
                maxCablk = 0
                maxdCablkdt = 0
                maxFb = 0
                finalICaL = 0
                Fluxooc = 0
                Fluxcoc = 0
                Fluxccc = 0
                Fluxocc = 0
                TtoPlot = 0
                dt = 0.002 ' ms
                HV.Vtest = HV.testV
                previousYcoo = 0
                noplot = False
                sweepTime = 0
                Do
                    My.Application.DoEvents()
                    Call fixSlowVariables()
                    HV.ModelCell(sweepTime, dt)
                    ' Net flux between paired states, each term being the forward rate times its
                    ' state minus the reverse rate times its partner, summed over the 50 ms after
                    ' step onset.
                    If sweepTime > HV.VtestOn And sweepTime < (HV.VtestOn + 50) Then
                        Fluxooc += (HV.kYoocYooo * HV.Yooc - HV.kYoooYooc * HV.Yooo) * dt
                        Fluxcoc += (HV.kYcocYcoo * HV.Ycoc - HV.kYcooYcoc * HV.Ycoo) * dt
                        Fluxccc += (HV.kYcccYcco * HV.Yccc - HV.kYccoYccc * HV.Ycco) * dt
                        Fluxocc += (HV.kYoccYoco * HV.Yocc - HV.kYocoYocc * HV.Yoco) * dt
                    End If
                    FluxL = Fluxooc
                    fluxR = Fluxcoc + Fluxccc + Fluxocc

                    If chkPlot.Checked Then Call PlotResults() ' 0.001ms
                    ' The last value captured is from the step just before VtestOn - 1, so the
                    ' baseline excludes the step itself.
                    If sweepTime < (HV.VtestOn - 1) Then
                        ICaLzero = HV.ICaL
                        Cablkzero = HV.Cafree_blk
                        Fbzero = HV.Fb
                        dCablkdtzero = HV.dCatot_blkdt
                    End If

                    Call PeakSearch()
                    ' From 2 ms after onset, the first step where Ycoo falls by more than 0.01%
                    ' below its previous value writes Ca_nd0R×1000 and Vtest to the text boxes.
                    ' The noplot flag then latches, so this happens at most once per sweep.
                    If noplot = False And sweepTime > (HV.VtestOn + 2) Then
                        If HV.Ycoo < previousYcoo * 0.9999 Then
                            TextBox1.Text = Format(HV.Ca_nd0R * 1000, "###.##")
                            TextBox2.Text = Format(HV.Vtest, "###.# mV")
                            noplot = True
                            previousYcoo = HV.Ycoo
                        Else
                            previousYcoo = HV.Ycoo
                        End If
                    Else
                        previousYcoo = HV.Ycoo
                    End If
                    sweepTime += dt
                Loop Until sweepTime >= MaxX1
                finalICaL = maxICaL
                Call WritetxtBox()
                ' numSweep is the row index, so rows fill from 0 in order of test voltage.
                Results(numSweep, 0) = HV.testV
                Results(numSweep, 1) = finalICaL
                Results(numSweep, 2) = maxCablk
                Results(numSweep, 3) = maxFb
                Results(numSweep, 4) = maxdCablkdt
                HV.testV += HV.VtestInterval
                numSweep += 1
            Loop While HV.testV < 30
            ' Maxima are reset before the scan across sweeps, so column maxima come only from
            ' Results rows.
            maxICaL = 0
            maxCablk = 0
            maxFb = 0
            maxRyR = 0

            For jj = 0 To numSweep - 1
                If Results(jj, 1) > maxICaL Then
                    maxICaL = Results(jj, 1)
                End If
                If Results(jj, 2) > maxCablk Then
                    maxCablk = Results(jj, 2)
                End If
                If Results(jj, 3) > maxFb Then
                    maxFb = Results(jj, 3)
                End If
                If Results(jj, 4) > maxdCablkdt Then
                    maxdCablkdt = Results(jj, 4)
                End If
            Next
            ' Each peak is divided by its column maximum, so the largest sweep gets 1; e.g. peaks
            ' of 2, 5 and 4 become 0.4, 1 and 0.8.
            For jj = 0 To numSweep - 1
                Results(jj, 5) = Results(jj, 1) / maxICaL
                Results(jj, 6) = Results(jj, 2) / maxCablk
                Results(jj, 7) = Results(jj, 3) / maxFb
                Results(jj, 8) = Results(jj, 4) / maxdCablkdt
            Next
            ' maxICaL stores an absolute value, so column 5 is negated for voltages below 51 and
            ' plotted as inward; column 8 is always plotted negated.
            For jj = 0 To numSweep - 1
                If Results(jj, 0) < 51 Then
                    graphTimeChange6.PlotPoint(Results(jj, 0), -Results(jj, 5), RedPen3)
                Else
                    graphTimeChange6.PlotPoint(Results(jj, 0), Results(jj, 5), RedPen3)
                End If
                graphTimeChange6.PlotPoint(Results(jj, 0), -Results(jj, 8), BluePen3)
            Next
        Finally
            ButtonStart.Visible = True
        End Try
    End Sub
    ''' <summary>
    ''' Runs on every step but only acts inside a window from VtestOn + 0.2 to VtestOff - 5. For
    ''' example, VtestOn 50 and VtestOff 250 give 50.2–245 ms, which the 100 ms sweep end cuts
    ''' short. ICaL uses the absolute change from baseline; the other three keep only increases
    ''' above baseline.
    ''' </summary>
    Private Sub PeakSearch()
        If sweepTime > (HV.VtestOn + 0.2) And sweepTime < (HV.VtestOff - 5) Then
            If Math.Abs(HV.ICaL - ICaLzero) > maxICaL Then
                maxICaL = Math.Abs(HV.ICaL - ICaLzero)
            End If
            If (HV.Cafree_blk - Cablkzero > maxCablk) Then
                maxCablk = HV.Cafree_blk - Cablkzero
            End If
            If (HV.Fb - Fbzero > maxFb) Then
                maxFb = HV.Fb - Fbzero
            End If
            If (HV.dCatot_blkdt - dCablkdtzero) > maxdCablkdt Then
                maxdCablkdt = HV.dCatot_blkdt - dCablkdtzero
            End If
        End If
    End Sub
    ''' <summary>
    ''' Called on every step before ModelCell and writes 0 or 1 into HV's fixzero flags. When
    ''' freezing is on, the slow-variable flag is 0 at once, and the INaL slow-gate flag drops to 0
    ''' only once sweepTime passes Tfreeze.
    ''' </summary>
    Private Sub fixSlowVariables()
        If IsFreezeSlowV = True Then
            HV.fixzero_slowVariable = 0
            If sweepTime > Tfreeze Then
                HV.fixzero_INaLslowgate = 0
            Else
                HV.fixzero_INaLslowgate = 1
            End If
        Else
            HV.fixzero_slowVariable = 1
            HV.fixzero_INaLslowgate = 1
        End If
    End Sub
    ''' <summary>
    ''' Text box values are assigned straight to numeric HV properties through implicit conversion.
    ''' An entry that cannot convert raises an exception, which ends the run after
    ''' ButtonStart_Click's Finally shows the button again.
    ''' </summary>
    Sub ReadForm()
        '******************************************************************************************
        If rbBlinkS.Checked Then
            HV.BlinkS = True
            HV.ratioBS = txtRatioBS.Text
        Else
            HV.BlinkS = False
        End If
        HV.Samplitude = txtStimulus.Text
        ' Always voltage clamp here, whatever the form shows.
        HV.clampMode = "Vclamp"
        HV.testV = txtVtest.Text
        HV.Vhold = txtVhold.Text
        HV.VtestOn = txtPonset.Text
        HV.VtestOff = txtPoffset.Text
        If chkIsometric.Checked Then
            HV.IsoMetric = True
        Else
            HV.IsoMetric = False
        End If
        HV.isometricL = txthalfSL.Text
        HV.Fext = txtFext.Text
        HV.sclI1I2 = txtI1I2.Text

        Tfreeze = txtTfreeze.Text
        If cbfreezeM.Checked Then
            HV.IsMClamp = True
        Else
            HV.IsMClamp = False
        End If
        If cbFreezeSR.Checked Then
            IsFreezeSR = True
        Else
            IsFreezeSR = False
        End If
        If cbFreezeSlowV.Checked Then
            IsFreezeSlowV = True
        Else
            IsFreezeSlowV = False
        End If
        ' Checking cbAddCaNa also clears chkFwrite as a side effect.
        If cbAddCaNa.Checked Then
            IsAddCaNa = True
            chkFwrite.Checked = False
        Else
            IsAddCaNa = False
        End If
        ' fNaK is forced to 1 on every read, so no form control sets it.
        HV.fNaK = 1
    End Sub
    ''' <summary>
    ''' Binds each graph to its picture box and axis ranges; the four gate plots and the Ca plot
    ''' share the X4 time range.
    ''' </summary>
    Private Sub DefineGraph()
        graphVm1 = New Graph2014(pbVm, MinX1, MaxX1, MinY1, MaxY1)
        graphIm2 = New Graph2014(pbCurrent, MinX1, MaxX1, MinY2, MaxY2)
        graphConc3 = New Graph2014(pbConcentration, MinX1, MaxX1, MinY3, MaxY3)
        graphGate4 = New Graph2014(pbGate1, MinX4, MaxX4, MinY4, MaxY4)
        graphGate7 = New Graph2014(pbGate2, MinX4, MaxX4, MinY4, MaxY4)
        graphTimeChange6 = New Graph2014(pb6, MinX6, MaxX6, MinY6, MaxY6)
        graphGate8 = New Graph2014(pbGate8, MinX4, MaxX4, MinY4, MaxY4)
        graphGate9 = New Graph2014(pbGate9, MinX4, MaxX4, MinY4, MaxY4)
        graphCa0013 = New Graph2014(pbCajnc, MinX4, MaxX4, MinY13, MaxY13)
    End Sub
    Private Sub ClearGraph()
        graphVm1.Clear()
        graphIm2.Clear()
        graphConc3.Clear()
        graphGate4.Clear()
        graphGate7.Clear()
        graphTimeChange6.Clear()
        graphGate8.Clear()
        graphGate9.Clear()
        graphCa0013.Clear()
    End Sub
    ''' <summary>
    ''' Also draws a vertical line at x = 0 on the summary plot to mark 0 mV.
    ''' </summary>
    Private Sub DrawAxes()
        graphVm1.DrawAxis(IntervalX1, IntervalY1, "", 12)
        graphIm2.DrawAxis(IntervalX1, IntervalY2, "", 12)
        graphConc3.DrawAxis(IntervalX1, IntervalY3, "", 12)
        graphGate4.DrawAxis(IntervalX4, IntervalY4, "", 12)
        graphGate7.DrawAxis(IntervalX4, IntervalY4, "", 12)
        graphTimeChange6.DrawAxis(IntervalX6, IntervalY6, "", 12)
        graphTimeChange6.PlotLine(0, MinY6, 0, MaxY6, BlackPen)
        graphGate8.DrawAxis(IntervalX4, IntervalY4, "", 12)
        graphGate9.DrawAxis(IntervalX4, IntervalY4, "", 12)
        graphCa0013.DrawAxis(IntervalX4, IntervalY13, "", 12)
    End Sub
    ''' <summary>
    ''' Uses TtoPlot to draw only some steps (see maxTtoPlot). Vm is coloured by its own value and
    ''' the other traces by the test voltage, so each sweep keeps one colour. The gate traces are
    ''' limited to the first 30 ms after onset, and the Ca trace maps Vtest + 30 over 0–60, which
    ''' matches -30 to 30 mV.
    ''' </summary>
    Private Sub PlotResults()
        If TtoPlot > maxTtoPlot Then
            graphVm1.PlotPoint(sweepTime, HV.Vm, gradient.PenRedBlue(HV.Vm, -50, 30))
            graphIm2.PlotPoint(sweepTime, HV.ICaL, gradient.PenRedBlue(HV.Vtest, -50, 30))
            graphConc3.PlotPoint(sweepTime, HV.Cafree_blk * 1000, gradient.PenRedBlue(HV.Vtest, -50, 30))
            If sweepTime > HV.VtestOn And sweepTime < (HV.VtestOn + 30) Then
                graphGate4.PlotPoint(sweepTime, HV.Yooo, gradient.PenRedBlue(HV.Vtest, -50, 30))
                graphGate7.PlotPoint(sweepTime, HV.Ycoo, gradient.PenRedBlue(HV.Vtest, -50, 30))
                graphGate8.PlotPoint(sweepTime, HV.Ycco, gradient.PenRedBlue(HV.Vtest, -50, 30))
                graphGate9.PlotPoint(sweepTime, HV.Yoco, gradient.PenRedBlue(HV.Vtest, -50, 30))
            End If
            graphCa0013.PlotPoint(sweepTime, HV.Ca_nd00 * 1000, gradient.PenRedBlue(HV.Vtest + 30, 0, 60))
            TtoPlot = 0
        Else
            TtoPlot += dt
        End If
    End Sub
    Private Sub WriteCSV()
    End Sub
    Private Sub WriteCSVB()
    End Sub
    Private Sub WritetxtBox()

    End Sub
    ''' <summary>
    ''' numSweep is also the Results row index, so changing it during a run moves where the next
    ''' sweep's results are stored.
    ''' </summary>
    Private Sub cbReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReset.Click
        numSweep = RepeatN + 1
    End Sub
    ''' <summary>
    ''' Does nothing before the first Start, because the graphs are still Nothing; afterwards it
    ''' clears all plots and redraws the axes.
    ''' </summary>
    Private Sub cbErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbErase.Click
        If graphVm1 Is Nothing Then Exit Sub
        graphVm1.Clear()
        graphIm2.Clear()
        graphConc3.Clear()
        graphGate4.Clear()
        graphVm1.Clear()
        graphIm2.Clear()
        graphConc3.Clear()
        graphGate4.Clear()
        graphGate7.Clear()
        graphTimeChange6.Clear()
        graphTimeChange6.Clear()
        graphGate8.Clear()
        graphGate9.Clear()
        graphCa0013.Clear()
        Call DrawAxes()
    End Sub
    ''' <summary>
    ''' End stops the whole application at once, including any sweep loop running under DoEvents.
    ''' </summary>
    Private Sub ButtonEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnd.Click
        End
    End Sub
#End Region

#Region "Panels"
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter
    End Sub
    Private Sub pbGate8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGate8.Click

    End Sub
    Private Sub pbVm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbVm.Click

    End Sub
    Private Sub pbCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCurrent.Click

    End Sub
    Private Sub pbConcentration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbConcentration.Click

    End Sub
    Private Sub pbGate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGate1.Click

    End Sub
    Private Sub pbBuffer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub txtATPi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

#Region "check boxs"


    ''' <summary>
    ''' These check-box handlers are empty; PlotResults draws the gate traces whatever their state.
    ''' </summary>
    Private Sub chkYooo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYooo.CheckedChanged

    End Sub

    Private Sub chkYcoo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYcoo.CheckedChanged

    End Sub

    Private Sub chkYcco_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYcco.CheckedChanged

    End Sub

    Private Sub chkYoco_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYoco.CheckedChanged

    End Sub

    Private Sub chkYooc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYooc.CheckedChanged

    End Sub

    Private Sub chkyooi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkyooi.CheckedChanged

    End Sub

    Private Sub chkyocc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkyocc.CheckedChanged

    End Sub

    Private Sub chkyoci_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkyoci.CheckedChanged

    End Sub

    Private Sub chkycoc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkycoc.CheckedChanged

    End Sub

    Private Sub chkycoi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkycoi.CheckedChanged

    End Sub

    Private Sub chkyccc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkyccc.CheckedChanged

    End Sub

    Private Sub chkycci_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkycci.CheckedChanged

    End Sub

    Private Sub chkYxxc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYxxc.CheckedChanged

    End Sub

    Private Sub chkYxxi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkYxxi.CheckedChanged

    End Sub
#End Region

    Private Sub pbGate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGate2.Click

    End Sub

    Private Sub pb6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pb6.Click

    End Sub

    Private Sub pbGate9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbGate9.Click

    End Sub
End Class
