Option Explicit On
Public Class Form_General
#Region "variables for contorol the graphic output"
    Public BlackPen1 As New Pen(Color.Black, 1)
    Public BlackPen3 As New Pen(Color.Black, 3)
    Public BluePen1 As New Pen(Color.Blue, 1)
    Public BluePen3 As New Pen(Color.Blue, 3)
    Public RedPen1 As New Pen(Color.Red, 1)
    Public RedPen3 As New Pen(Color.Red, 3)
    Public ChocolatePen1 As New Pen(Color.Chocolate, 1)
    Public ChocolatePen3 As New Pen(Color.Chocolate, 3)
    Public GreenPen1 As New Pen(Color.DarkGreen, 1)
    Public GreenPen3 As New Pen(Color.Green, 3)
    Public OlivePen1 As New Pen(Color.Olive, 1)
    Public LimePen1 As New Pen(Color.Lime, 1)
    Public LimePen3 As New Pen(Color.Lime, 3)
    Public GreenYellowPen1 As New Pen(Color.GreenYellow, 1)
    Public LightCoralPen1 As New Pen(Color.LightCoral, 1)
    Public MagentaPen1 As New Pen(Color.Magenta, 1)
    Public MagentaPen3 As New Pen(Color.Magenta, 3)
    Public VioletPen3 As New Pen(Color.Violet, 3)
    Public VioletPen1 As New Pen(Color.Violet, 1)
    Public GrayPen1 As New Pen(Color.Gray, 1)
    Public GrayPen3 As New Pen(Color.Gray, 3)
    Public DarkCyanPen1 As New Pen(Color.DarkCyan, 1)
    Public DarkMagentaPen1 As New Pen(Color.DarkMagenta, 1)
    Public OrangePen1 As New Pen(Color.Orange, 1)
    Public OrangePen3 As New Pen(Color.Orange, 3)
    Public cyanPen1 As New Pen(Color.Cyan, 1)
    Public yellowPen1 As New Pen(Color.Yellow, 1)
#End Region
    Private HV As New HuVECII
    Private graphVm1 As Graph2014
    Private graphImo2 As Graph2014
    Private graphImi2 As Graph2014
    Private graphConc3 As Graph2014
    Private graphConc7 As Graph2014
    Private graphGate4 As Graph2014
    Private graphFb5 As Graph2014
    Private graphTimeCourse6 As Graph2014
    Private MinX1 As Double = 0
    Private MaxX1 As Double = 1000
    Private IntervalX1 As Double = 100
    Private MinY1 As Double = -100
    Private MaxY1 As Double = 60
    Private IntervalY1 As Double = 20
    Private MinY2o As Double = -0.1
    Private MaxY2o As Double = 1.6
    Private IntervalY2 As Double = 0.2
    Private MinY2i As Double = -1.6
    Private MaxY2i As Double = 0.1
    Private MinX3 As Double = 0
    Private MaxX3 As Double = 800
    Private IntervalX3 As Double = 100
    Private MinY3 As Double = 0
    Private MaxY3 As Double = 15
    Private IntervalY3 As Double = 1
    Private MinY7 As Double = 0
    Private MaxY7 As Double = 1.2
    Private IntervalY7 As Double = 0.1
    Private MinX4 As Double = 50
    Private MaxX4 As Double = 80
    Private IntervalX4 As Double = 10
    Private MinX8 As Double = 50
    Private MaxX8 As Double = 100
    Private IntervalX8 As Double = 10
    Private MinY4 As Double = 0
    Private MaxY4 As Double = 1.0
    Private IntervalY4 As Double = 0.1
    Private MinX5 As Double = 0
    Private MaxX5 As Double = 800
    Private IntervalX5 As Double = 100
    Private MinY5 As Double = 0
    Private MaxY5 As Double = 5
    Private IntervalY5 As Double = 1
    Private MinX6 As Double = 0
    Private MaxX6 As Double = 400
    Private IntervalX6 As Double = 100
    Private MinY6 As Double = 0
    Private MaxY6 As Double = 10
    ''' <summary>
    ''' Field initializers run in declaration order, so MinY6 and MaxY6 already hold 0 and 10 here
    ''' and this evaluates to (10 - 0) / 10 = 1.
    ''' </summary>
    Private IntervalY6 As Double = (MaxY6 - MinY6) / 10

    Public numSweep As Double
    Public dt As Double = 0.02
    ''' <summary>
    ''' Held as Double and compared with numSweep in ButtonStart_Click; cbReset_Click sets numSweep
    ''' above it to stop the run.
    ''' </summary>
    Public RepeatN As Double
    Public elapsedTime As Double
    Public sweepTime As Double
    Private TtoPlot As Double
    ''' <summary>
    ''' With dt = 0.02, TtoPlot goes 0.02, 0.04, 0.06; 0.04 is not greater than 0.04, so
    ''' PlotResultsA draws on every fourth step, about every 0.08 of sweepTime.
    ''' </summary>
    Private maxTtoPlot As Double = 0.04
    Private fileNo As Integer
    Private strData As String
    Private valueArray() As String
    Private CsvFileName As String = "CsvHuVEC.csv"
#Region "variables for recording variables"
    Private names1() As String = {"Vm", "TnChCa", "CaMCa", "bufferSRCa", "Lb_jnc", "Lb_iz", "Hb_jnc", "Hb_iz", _
                                  "Nai", "Ki", "Catot_jnc", "Catot_iz", "Catot_blk", "Ca_SRup", "Catot_SRrl", _
                                  "O_TM", "I2_TM", "Is_TM", "O_LSM", "I1_LSM", "I2_LSM", "Is_LSM", _
                                  "Yco_iz", "Yoc_iz", "Yoo_iz", "Yco_blk", "Yoc_blk", "Yoo_blk", "Yooo", "Yooc", "Ycoo", "Ycoc", "Ycco", "Yoco", "Yocc", _
                                  "paraxrF", "paraxrS", "paraxs1_iz", "paraxs2_iz", "paraxs1_blk", "paraxs2_blk", _
                                  "a_IKto", "y1_IKto", "y2_IKto", _
                                  "Pbspm", "E1NCX_iz", "I1NCX_iz", "I2NCX_iz", "E1NCX_blk", "I1NCX_blk", "I2NCX_blk", _
                                  "P1_6_NaK", "P7_NaK", "P8_13_NaK", "halfSL", "Fb", "Fp", "TSCa3", "TSCa3W", "TSCa3S", "TSS", "TSW", "hw", "hp", _
                                  "ATPt_cyt", "ADPt_cyt", "Pi_cyt", "PCr_cyt"}
    Private IsRecord As Boolean
    Private FileName1 As String
    Private sw1 As System.IO.StreamWriter
    Private RecordTimeStart As Double
    Private RecordDuration As Double
    Private RecordInterval As Double
    Private TtoRecord As Double
#End Region
    Public Tfreeze As Double = 0
    Private IsFreezeSlowV As Boolean = False
    Private IsAddCaNa As Boolean = False
    Private IsFreezeSR As Boolean = False
#Region "Others"
    Private maxValue1 As Double = 0
    Private maxValue2 As Double = 0
    Private maxValue3 As Double = 0
    Private maxValue4 As Double = 0
    Private maxValue5 As Double = 0
    Private minValue1 As Double = 100
    Private FluxL As Double
    Private FluxR As Double
    Private preV As Double = 0
    Private slopeVmax As Double = 0
    Private sumRep As Double
    Private NsumRep As Double
#End Region
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        ' Hiding Start while the loop runs stops a second click from re-entering the handler
        ' through the DoEvents call inside the loop; Finally shows it again even if ReadForm or
        ' the model throws.
        ButtonStart.Visible = False
        Try
            Call ReadForm()
            If elapsedTime = 0 Then
                DefineGraph()
                Call Clear()
                graphTimeCourse6.DrawAxis(IntervalX6, IntervalY6, "", 12)
                DrawAxes()
            End If

            ' Loads the initial values named in names1 from the CSV before any sweep, so every
            ' click restarts from the file's state.
            CSVReadAndWrite.ReadCSV(CsvFileName, HV, names1)
            numSweep = 0
            While numSweep < RepeatN
                ' The per-sweep extremes are zeroed here so each sweep's readouts and time-course
                ' points describe that sweep alone.
                Call ResetMeasurements()
                DrawAxes()
                TtoPlot = 0
                sweepTime = 0
                While sweepTime < HV.SInterval
                    ' Lets button clicks run between steps; this is how cbReset_Click and
                    ' cbErase_Click take effect during a run.
                    My.Application.DoEvents()
                    HV.ModelCell(sweepTime, dt)
                    ' Values are copied on every step until one time unit before ItestOn, so Vrest
                    ' and Carest_blk keep the last pre-stimulus values.
                    If sweepTime < HV.ItestOn - 1 Then
                        HV.Vrest = HV.Vm
                        HV.Carest_blk = HV.Cafree_blk
                    End If
                    ' Vmaxpl follows Vm until ten time units after ItestOff and then holds Vm from
                    ' that moment.
                    If sweepTime < HV.ItestOff + 10 Then
                        HV.Vmaxpl = HV.Vm
                    End If

                    ' Finite-difference slope of Vm per time unit; for example a rise of 0.1 over
                    ' dt = 0.02 gives 5. preV is not reset between sweeps, so the first step of a
                    ' sweep compares against the previous sweep's last Vm.
                    slopeVmax = (HV.Vm - preV) / dt
                    preV = HV.Vm

                    If sweepTime > HV.ItestOff + dt Then
                        If slopeVmax > maxValue1 Then maxValue1 = slopeVmax
                        If slopeVmax < minValue1 Then minValue1 = slopeVmax
                        If (HV.Vm > -80) And (HV.Vm < -60) Then
                            sumRep = sumRep + slopeVmax
                            NsumRep = NsumRep + 1
                        End If

                    End If

                    If HV.Cafree_blk > maxValue2 Then maxValue2 = HV.Cafree_blk
                    ' The last step after time 100 whose Vm falls in the 0.1-wide band just below
                    ' -78 sets the value, e.g. 353 gives 300. If Vm moves more than 0.1 per step
                    ' and skips the band, it stays 0.
                    If sweepTime > 100 And HV.Vm < -78 And HV.Vm > -78.1 Then maxValue3 = sweepTime - 53
                    If HV.Cafree_iz > maxValue4 Then maxValue4 = HV.Cafree_iz
                    If HV.Cafree_jnc > maxValue5 Then maxValue5 = HV.Cafree_jnc

                    If HV.Ca_ndLR < HV.minCa_ndLR Then HV.minCa_ndLR = HV.Ca_ndLR
                    If (sweepTime > HV.VtestOn) And (sweepTime < HV.VtestOn + 50) Then
                        ' Rectangle-rule integral of net transition flux over the 50 time units
                        ' after VtestOn; both sums are zeroed in ResetMeasurements.
                        FluxL = FluxL + (HV.kYoocYooo * HV.Yooc - HV.kYoooYooc * HV.Yooo) * dt
                        FluxR = FluxR + (HV.kYcocYcoo * HV.Ycoc - HV.kYcooYcoc * HV.Ycoo) * dt
                    End If
                    If chkPlot.Checked Then
                        ' Plotting stops once the sweep passes the x range of the graphs that
                        ' share MaxX1.
                        If sweepTime < MaxX1 Then PlotResultsA()
                    End If
                    sweepTime = sweepTime + dt
                    elapsedTime = elapsedTime + dt
                End While
                ' This overwrites minValue1 with the mean slope inside the band. If no sample fell
                ' in the band, 0/0 gives NaN and that is what txtRep shows.
                minValue1 = sumRep / NsumRep
                Call WritetxtBox()
                If chkFwrite.Checked Then
                    ' The CSV is written once per sweep, after the sweep ends, only when chkFwrite
                    ' is ticked.
                    CSVReadAndWrite.CreateNewCSV(CsvFileName, HV, names1)
                    CSVReadAndWrite.WriteCSV(CsvFileName, sweepTime, HV, 1, names1)
                End If
                Call plotresultsB()
                ' graphTimeCourse6 plots elapsedTime / 1000 against an x axis that ends at MaxX6,
                ' so past 400000 the count restarts at 0 and later points start again at the left
                ' edge.
                If elapsedTime > MaxX6 * 1000 Then elapsedTime = 0
                numSweep = numSweep + 1
            End While
        Finally
            ButtonStart.Visible = True
        End Try
    End Sub
    ''' <summary>
    ''' Text boxes are assigned straight to numeric members, so non-numeric text throws a conversion
    ''' error. That error ends the Start click before any sweep, and the Finally block restores the
    ''' Start button.
    ''' </summary>
    Public Sub ReadForm()
        If chkBS.Checked Then
            HV.BlinkS = True
            ' ratioBS is read only when chkBS is ticked; otherwise it keeps its earlier value.
            HV.ratioBS = txtRatioBS.Text
        Else
            HV.BlinkS = False
        End If
        HV.Samplitude = txtStimulus.Text
        RepeatN = txtRepeat.Text
        HV.SInterval = txtInterval.Text
        If chkIsometric.Checked Then HV.IsoMetric = True Else HV.IsoMetric = False
        HV.isometricL = txthalfSL.Text
        HV.Fext = txtFext.Text
        HV.sclI1I2 = txtI1I2.Text
        HV.scaleIKr = txtIKramp.Text
        HV.clampMode = "Iclamp"
        HV.fNaK = txtfNaK.Text
    End Sub
    Private Sub ResetMeasurements()
        maxValue1 = 0
        maxValue2 = 0
        maxValue3 = 0
        maxValue4 = 0
        maxValue5 = 0
        HV.Fbpeak = 0
        HV.minCa_ndLR = 100
        NsumRep = 0
        sumRep = 0
        FluxL = 0
        FluxR = 0
    End Sub
    ''' <summary>
    ''' Each graph takes its picture box and x/y ranges; graphs for the same sweep share
    ''' MinX1/MaxX1, while graphTimeCourse6 spans the whole run.
    ''' </summary>
    Private Sub DefineGraph()
        graphVm1 = New Graph2014(pbVm, MinX1, MaxX1, MinY1, MaxY1)
        graphImo2 = New Graph2014(pbCurrento, MinX1, MaxX1, MinY2o, MaxY2o)
        graphImi2 = New Graph2014(pbcurrenti, MinX1, MaxX1, MinY2i, MaxY2i)
        graphConc3 = New Graph2014(pbConcentration1, MinX3, MaxX3, MinY3, MaxY3)
        graphConc7 = New Graph2014(pbconcentration2, MinX1, MaxX1, MinY7, MaxY7)
        graphFb5 = New Graph2014(pbBuffer, MinX1, MaxX1, MinY5, MaxY5)
        graphTimeCourse6 = New Graph2014(pb6, MinX6, MaxX6, MinY6, MaxY6)
    End Sub
    Private Sub DrawAxes()
        graphVm1.DrawAxis(IntervalX1, IntervalY1, "", 8)
        graphImo2.DrawAxis(IntervalX1, IntervalY2, "", 8)
        graphImi2.DrawAxis(IntervalX1, IntervalY2, "", 8)
        graphConc3.DrawAxis(IntervalX3, IntervalY3, "", 8)
        graphConc7.DrawAxis(IntervalX1, IntervalY7, "", 8)
        graphFb5.DrawAxis(IntervalX1, IntervalY5, "", 8)
    End Sub
    ''' <summary>
    ''' Inward currents go to graphImi2, whose y range runs from -1.6 to 0.1, and outward currents
    ''' go to graphImo2, which runs from -0.1 to 1.6. Calcium is multiplied by 1000 to fit the 0 to
    ''' 15 axis.
    ''' </summary>
    Private Sub PlotResultsA()
        If TtoPlot > maxTtoPlot Then
            graphVm1.PlotPoint(sweepTime, HV.Vm, BlackPen1)
            graphImi2.PlotPoint(sweepTime, HV.ICaL, BlackPen1)
            graphImi2.PlotPoint(sweepTime, HV.INaL, GreenPen1)
            graphImo2.PlotPoint(sweepTime, HV.INaK, VioletPen1)
            graphImi2.PlotPoint(sweepTime, HV.INCX, RedPen1)
            graphImo2.PlotPoint(sweepTime, HV.IK1, LimePen1)
            graphImo2.PlotPoint(sweepTime, HV.IKs, ChocolatePen1)
            graphImo2.PlotPoint(sweepTime, HV.IKr, BluePen1)
            graphImo2.PlotPoint(sweepTime, HV.IKto, MagentaPen1)
            graphImo2.PlotPoint(sweepTime, HV.IKpl, GrayPen1)
            graphConc3.PlotPoint(sweepTime, HV.Cafree_blk * 1000.0, RedPen1)
            graphConc3.PlotPoint(sweepTime, HV.Cafree_iz * 1000.0, BlackPen1)
            graphConc3.PlotPoint(sweepTime, HV.ATPt_cyt, LimePen1)
            graphConc7.PlotPoint(sweepTime, HV.Cafree_SRrl, GreenPen1)
            graphConc7.PlotPoint(sweepTime, HV.Ca_SRup, ChocolatePen1)
            graphFb5.PlotPoint(sweepTime, HV.Fb, BlackPen1)
            TtoPlot = 0
        Else
            TtoPlot = TtoPlot + dt
        End If
    End Sub
    Public Sub plotresultsB()
        ' One point per sweep. Values are scaled into the 0 to 10 axis, e.g. maxValue3 = 300 plots
        ' at (300 - 250) / 10 = 5.
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, HV.Cafree_SRrl * 10, GreenPen3)
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, HV.Nai, BluePen3)
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, HV.Fbpeak, RedPen3)
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, maxValue2 * 10000.0, BlackPen3)
        graphTimeCourse6.PlotPoint(elapsedTime / 1000.0, (maxValue3 - 250) / 10.0, VioletPen3)
    End Sub
#Region "Others"
    Private Sub PlotResultsC()
        ' Uses the same every-fourth-step thinning through TtoPlot as PlotResultsA. Gate traces
        ' are drawn only for ticked boxes.
        If TtoPlot > maxTtoPlot Then
            graphVm1.PlotPoint(sweepTime, HV.Vm, BlackPen1)
            graphImo2.PlotPoint(sweepTime, HV.ICaL, BlackPen1)
            graphImo2.PlotPoint(sweepTime, HV.INaL, GreenPen1)
            graphImo2.PlotPoint(sweepTime, HV.INaK, OrangePen1)
            graphImo2.PlotPoint(sweepTime, HV.INCX, RedPen1)
            graphImo2.PlotPoint(sweepTime, HV.IK1, BlackPen1)
            graphImo2.PlotPoint(sweepTime, HV.IKs, RedPen1)
            graphImo2.PlotPoint(sweepTime, HV.IKr, BluePen1)
            graphImo2.PlotPoint(sweepTime, HV.IKto, GreenPen1)
            graphImo2.PlotPoint(sweepTime, HV.IKpl, GrayPen1)
            graphConc3.PlotPoint(sweepTime, HV.Ca_ndLR * 100.0, RedPen1)
            graphConc3.PlotPoint(sweepTime, HV.Ca_nd0R * 100.0, GreenPen1)
            graphConc3.PlotPoint(sweepTime, HV.Ca_ndL0 * 100.0, BluePen1)
            graphConc3.PlotPoint(sweepTime, HV.Ca_nd00 * 100.0, BlackPen1)
            If chkYooo.Checked Then graphGate4.PlotPoint(sweepTime, HV.Yooo, RedPen1)
            If chkYooc.Checked Then graphGate4.PlotPoint(sweepTime, HV.Yooc, GreenPen1)
            If chkYoco.Checked Then graphGate4.PlotPoint(sweepTime, HV.Yoco, BluePen1)
            If chkyocc.Checked Then graphGate4.PlotPoint(sweepTime, HV.Yocc, GrayPen1)
            If chkYcoo.Checked Then graphGate4.PlotPoint(sweepTime, HV.Ycoo, BluePen1)
            If chkycoc.Checked Then graphGate4.PlotPoint(sweepTime, HV.Ycoc, BluePen1)
            If chkYcco.Checked Then graphGate4.PlotPoint(sweepTime, HV.Ycco, OrangePen1)
            If chkyccc.Checked Then graphGate4.PlotPoint(sweepTime, HV.Yccc, OrangePen1)
            graphFb5.PlotPoint(sweepTime, HV.Fb, RedPen1)

            TtoPlot = 0
        Else
            TtoPlot = TtoPlot + dt
        End If
    End Sub
    Private Sub WritetxtBox()
        ' Custom formats with only # placeholders print no digits for zero, so a zero value shows
        ' just the unit text.
        txtVm.Text = Format(maxValue1, "###.### V/s")
        txtRep.Text = Format(minValue1, "###.### V/s")
        txtNai.Text = Format(HV.Nai, "##.##### mM")
        ' Values are multiplied by 1000 so that the mM values appear under the uM labels.
        txtCapeak.Text = Format(maxValue2 * 1000.0, "##.##### uM")
        txtCajnc.Text = Format(maxValue5 * 1000.0, "###.### uM")
        txtCaiz.Text = Format(maxValue4 * 1000.0, "###.### uM")
        txtFbmax.Text = Format(HV.Fbpeak, "##.### mN/mm-2")
        txtAPD.Text = Format(maxValue3, "###.## ms")
        txtCa_ndLR.Text = Format(HV.minCa_ndLR * 1000.0, "###.## uM")
        txtCaSR.Text = Format(HV.Cafree_SRrl, "##.#### mM")
        txtVrest.Text = Format(HV.Vrest, "####.### mV")
        txtVmaxpl.Text = Format(HV.Vmaxpl, "####.### mV")
        txtCarest.Text = Format(HV.Carest_blk * 1000.0, "#.#### uM")
        txtATP.Text = Format(HV.ATPt_cyt, " ##.#### mM")

        ' These totals are added once per sweep and never cleared here, so they accumulate over
        ' every sweep run through this form.
        HV.Sig_INa = HV.Sig_INa + HV.INaT_Na_cyt + HV.INaL_Na_cyt
        HV.Sig_INCXNa = HV.Sig_INCXNa + HV.INCXNa_iz + HV.INCXNa_blk
        HV.Sig_allNa = HV.Sig_allNa + HV.ItotNa_cyt
        txtFluxL.Text = Format(FluxL, "#.######")
        txtFluxR.Text = Format(FluxR, "#.######")
    End Sub
    Private Sub RecordingCondition()
        FileName1 = System.IO.Path.Combine(Application.StartupPath, "xresult1.csv")
        sw1 = New System.IO.StreamWriter(FileName1, False)
        ' Trims the recording window so it ends no later than MaxX1. For example, start 900 with
        ' duration 200 becomes duration 100.
        If RecordTimeStart + RecordDuration > MaxX1 Then RecordDuration = MaxX1 - RecordTimeStart
        ' Counting from minus the start time lets TtoRecord reach zero when recording should
        ' begin.
        TtoRecord = -RecordTimeStart
        If RecordInterval < dt Then RecordInterval = dt
    End Sub
#End Region
    Private Sub cbReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReset.Click
        ' Pushing numSweep past RepeatN ends the outer loop once the current sweep finishes; the
        ' sweep itself still runs to SInterval.
        numSweep = RepeatN + 1
    End Sub
    Private Sub cbErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbErase.Click
        ' Graphs exist only after the first Start click builds them, so Erase does nothing before
        ' that. graphTimeCourse6 is left alone, so the run-long trace survives.
        If graphVm1 Is Nothing Then Exit Sub
        graphVm1.Clear()
        graphImo2.Clear()
        graphImi2.Clear()
        graphConc3.Clear()
        graphConc7.Clear()
        graphFb5.Clear()
        DrawAxes()
    End Sub

#Region "Others"
    ''' <summary>
    ''' Unlike cbErase_Click, this also wipes graphTimeCourse6; it is called only when a fresh run
    ''' begins.
    ''' </summary>
    Private Sub Clear()
        graphVm1.Clear()
        graphImo2.Clear()
        graphImi2.Clear()
        graphConc3.Clear()
        graphConc7.Clear()
        graphFb5.Clear()
        graphTimeCourse6.Clear()
    End Sub
    Private Sub ButtonEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnd.Click
        End
    End Sub
    Private Sub General_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region
End Class
