' Runs a time-stepped simulation on a HuVECII instance when Start is clicked and plots selected
' results live into five Graph2014 charts. The start handler copies parameters from the form into
' HV, builds and clears the graphs, and loads a CSV through CSVReadAndWrite. It then draws the
' axes and marker lines and advances the model by dt until MaxX1. Points are plotted only inside
' the open window from MinX1 to MaxX1. The derived rates weightkoc and weightkco are recomputed on
' every step, and Tplot carries a throttle counter from one step to the next.
Imports System.IO
Public Class Form_RyRtransient

    ''' <summary>
    ''' Shared pens in widths 1, 2 and 3, used by the plotting and axis code below.
    ''' </summary>
    Public BlackPen As Pen = New Pen(Color.Black, 1)
    Public BlackPen2 As Pen = New Pen(Color.Black, 2)
    Public BlackPen3 As Pen = New Pen(Color.Black, 3)
    Public BluePen As Pen = New Pen(Color.Blue, 1)
    Public BluePen2 As Pen = New Pen(Color.Blue, 2)
    Public BluePen3 As Pen = New Pen(Color.Blue, 3)
    Public RedPen As Pen = New Pen(Color.Red, 1)
    Public RedPen3 As Pen = New Pen(Color.Red, 3)
    Public RedPen2 As Pen = New Pen(Color.Red, 2)
    Public ChocolatePen As Pen = New Pen(Color.Chocolate, 1)
    Public ChocolatePen2 As Pen = New Pen(Color.Chocolate, 2)
    Public ChocolatePen3 As Pen = New Pen(Color.Chocolate, 3)
    Public GreenPen As Pen = New Pen(Color.DarkGreen, 1)
    Public GreenPen3 As Pen = New Pen(Color.Green, 3)
    Public OlivePen As Pen = New Pen(Color.Olive, 1)
    Public LimePen As Pen = New Pen(Color.Lime, 1)
    Public LimePen3 As Pen = New Pen(Color.Lime, 3)
    Public GreenYellowPen As Pen = New Pen(Color.GreenYellow, 1)
    Public LightCoralPen As Pen = New Pen(Color.LightCoral, 1)
    Public MagentaPen As Pen = New Pen(Color.Magenta, 1)
    Public VioletPen3 As Pen = New Pen(Color.Violet, 3)
    Public VioletPen As Pen = New Pen(Color.Violet, 1)
    Public GrayPen As Pen = New Pen(Color.Gray, 1)
    Public GrayPen2 As Pen = New Pen(Color.Gray, 2)
    Public GrayPen3 As Pen = New Pen(Color.Gray, 3)
    Public DarkCyanPen As Pen = New Pen(Color.DarkCyan, 1)
    Public DarkMagentaPen As Pen = New Pen(Color.DarkMagenta, 1)
    Public OrangePen As Pen = New Pen(Color.Orange, 1)
    Public cyanPen As Pen = New Pen(Color.Cyan, 1)
    Public yellowPen As Pen = New Pen(Color.Yellow, 1)

    Private graphVm1 As Graph2014
    Private graphCand2 As Graph2014
    Private graphpO3 As Graph2014
    Private graphCasr4 As Graph2014
    Private graphRate5 As Graph2014
    ''' <summary>
    ''' MinX1 and MaxX1 do two jobs: they set the time axis of every graph and the plotting window,
    ''' and MaxX1 also ends the simulation loop. With these values the charts show 48 to 70 with a
    ''' tick every 1.
    ''' </summary>
    Private MinX1 As Double = 48
    Private MaxX1 As Double = 70
    Private IntervalX1 As Double = 1
    Private MinY1 As Double = -100
    Private MaxY1 As Double = 50
    Private IntervalY1 As Double = 20
    Private MinY2 As Double = 0
    Private MaxY2 As Double = 300
    Private IntervalY2 As Double = 50
    Private MinY3 As Double = 0
    Private MaxY3 As Double = 1
    Private IntervalY3 As Double = 0.1
    Private MinY4 As Double = 0
    Private MaxY4 As Double = 1
    Private IntervalY4 As Double = 0.1
    Private MinY5 As Double = 0
    Private MaxY5 As Double = 2.5
    Private IntervalY5 As Double = 0.5

    ''' <summary>
    ''' HV holds all model state between steps. One instance serves every run, so a later click
    ''' starts from whatever state the CSV load and earlier steps leave behind.
    ''' </summary>
    Private HV As HuVECII = New HuVECII()
    Private CsvFileName As String = "CsvHuVEC.csv"
    Private names1() As String = {"Vm", "TnChCa", "CaMCa", "bufferSRCa", "Lb_jnc", "Lb_iz", "Hb_jnc", "Hb_iz", _
                "Nai", "Ki", "Catot_jnc", "Catot_iz", "Catot_blk", "Ca_SRup", "Catot_SRrl", _
                "O_TM", "I2_TM", "Is_TM", "O_LSM", "I1_LSM", "I2_LSM", "Is_LSM", _
                  "Yco_iz", "Yoc_iz", "Yoo_iz", "Yco_blk", "Yoc_blk", "Yoo_blk", "Yooo", "Yooc", _
                "Ycoo", "Ycoc", "Ycco", "Yoco", "Yocc", "paraxrF", "paraxrS", _
                "paraxs1_iz", "paraxs2_iz", "paraxs1_blk", "paraxs2_blk", "a_IKto", _
                "y1_IKto", "y2_IKto", "Pbspm", "E1NCX_iz", "I1NCX_iz", "I2NCX_iz", _
                "E1NCX_blk", "I1NCX_blk", "I2NCX_blk", "P1_6_NaK", "P7_NaK", "P8_13_NaK", _
                "halfSL", "Fb", "Fp", "TSCa3", "TSCa3W", "TSCa3S", "TSS", "TSW", "hw", "hp", "ATPt_cyt", "ADPt_cyt", "Pi_cyt", "PCr_cyt"}

    Public numSweep As Double
    ''' <summary>
    ''' With dt = 0.001 and MaxX1 = 70, a run takes about 70000 ModelCell steps, and only the steps
    ''' after 48 are plotted.
    ''' </summary>
    Public dt As Double = 0.001
    Public sweepTime As Double
    Private IsRecord As Boolean = False
    Private FileName1 As String
    Private sw1 As StreamWriter
    Private RecordTimeStart As Double
    Private RecordDuration As Double
    Private RecordInterval As Double
    Private TtoRecord As Double
    Private DefineG As Boolean = True

    ''' <summary>
    ''' Occupancy-weighted average rates computed each step in ButtonStart_Click and plotted on the
    ''' rate graph.
    ''' </summary>
    Private weightkoc, weightkco As Double
    Private Tplot As Double = 0
    Private Tskip As Double = 0
    ''' <summary>
    ''' Tplot counts time since the last sparse Ca_nd plot, and Tint is the spacing between those
    ''' plots before time 54.
    ''' </summary>
    Private Tint As Double = 0.200
    
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        ' Hiding the button stops a second click from starting a nested run while DoEvents pumps
        ' messages. The Finally block shows it again even if parsing or the run throws.
        ButtonStart.Visible = False
        Try
            ' ReadForm uses CDbl on text boxes, so text that is not a number throws here, before
            ' any graph or model work starts.
            ReadForm()

            If DefineG Then
                DefineGraph()
                Clear()
            End If
            ' The CSV is loaded only after ReadForm has set HV's parameters. names1 is passed
            ' along with HV.
            CSVReadAndWrite.ReadCSV(CsvFileName, HV, names1)
            DrawAxes()

            sweepTime = 0
            Do
                ' Processing window messages on every step keeps the form responsive and lets the
                ' plotted points appear during the run.
                My.Application.DoEvents()
                HV.ModelCell(sweepTime, dt)
                ' Weighted mean of four transition rates, each weighted by its occupancy, divided
                ' by the total of those four occupancies. If the occupancies are 0.2 and 0.6 with
                ' rates 1 and 3 (the rest zero), the result is (0.2 + 1.8) / 0.8 = 2.5. When the
                ' four sum to zero, the Double division gives NaN instead of throwing.
                weightkoc = (HV.Yoco * HV.kYocoYocc + HV.Ycco * HV.kYccoYccc + HV.Ycoo * HV.kYcooYcoc + HV.Yooo * HV.kYoooYooc) / (HV.Yoco + HV.Ycco + HV.Ycoo + HV.Yooo)
                ' Same weighting as above, over the complementary four occupancies and their
                ' reverse rates.
                weightkco = (HV.Yocc * HV.kYoccYoco + HV.Yccc * HV.kYcccYcco + HV.Ycoc * HV.kYcocYcoo + HV.Yooc * HV.kYoocYooo) / (HV.Yocc + HV.Yccc + HV.Ycoc + HV.Yooc)
                ' Both bounds are strict, so the step at exactly 48 is not plotted.
                If sweepTime > MinX1 And sweepTime < MaxX1 Then
                    PlotResults()
                End If
                sweepTime = sweepTime + dt
            
            Loop Until sweepTime >= MaxX1
            WritetxtBox()
        Finally
            ButtonStart.Visible = True
        End Try
        If IsRecord Then sw1.Close()
    End Sub

    Private Sub PlotResults()
        graphVm1.PlotPoint(sweepTime, HV.Vm, BlackPen2)
        graphCand2.PlotPoint(sweepTime, HV.Ca_nd00 * 1000, ChocolatePen2)
        ' Before time 54, the three extra Ca_nd series are thinned out. Tplot grows by dt until it
        ' reaches Tint, then one point of each series is drawn and the counter resets. At dt =
        ' 0.001 that is one point about every 200 steps. From 54 on, every step is drawn.
        If sweepTime < 54 Then
            If Tplot < Tint Then
                Tplot += dt
            Else
                graphCand2.PlotPoint(sweepTime, HV.Ca_ndLR * 1000, RedPen2)
                graphCand2.PlotPoint(sweepTime, HV.Ca_nd0R * 1000, BlackPen2)
                graphCand2.PlotPoint(sweepTime, HV.Ca_ndL0 * 1000, BluePen2)
                Tplot = 0
            End If
        Else

            graphCand2.PlotPoint(sweepTime, HV.Ca_ndLR * 1000, RedPen2)
            graphCand2.PlotPoint(sweepTime, HV.Ca_ndL0 * 1000, BluePen2)
            graphCand2.PlotPoint(sweepTime, HV.Ca_nd0R * 1000, BlackPen2)
        End If
        ' Sum of four occupancies, drawn on the 0 to 1 axis.
        graphpO3.PlotPoint(sweepTime, HV.Yooo + HV.Ycoo + HV.Ycco + HV.Yoco, RedPen2)
        graphCasr4.PlotPoint(sweepTime, HV.Cafree_SRrl, BlackPen2)
        graphRate5.PlotPoint(sweepTime, weightkoc, BluePen2)
        graphRate5.PlotPoint(sweepTime, weightkco, RedPen2)
        graphRate5.PlotPoint(sweepTime, HV.fixedkco, GrayPen2)
        graphpO3.PlotPoint(sweepTime, HV.Yooo + HV.Yooc, ChocolatePen2)
        ' Share of weightkco in the sum of the two weighted rates. It stays between 0 and 1 when
        ' both rates are non-negative, which matches this graph's y range.
        graphpO3.PlotPoint(sweepTime, weightkco / (weightkco + weightkoc), BluePen2)
    End Sub

    ''' <summary>
    ''' Copies the stimulus and length settings from the form into HV, and forces the fixed scale
    ''' factors and clamp mode on every run. ratioBS is read only when rbBlinkS is checked.
    ''' </summary>
    Sub ReadForm()
        If rbBlinkS.Checked Then
            HV.BlinkS = True
            HV.ratioBS = CDbl(txtRatioBS.Text)
        Else
            HV.BlinkS = False
        End If
        HV.Samplitude = CDbl(txtStimulus.Text)
        HV.IsoMetric = False
        HV.isometricL = CDbl(txthalfSL.Text)
        HV.Fext = CDbl(txtFext.Text)
        HV.sclI1I2 = 1
        HV.scaleIKr = 1
        HV.clampMode = "Iclamp"
        HV.fNaK = 1
    End Sub

    ''' <summary>
    ''' Every graph gets the same x range, so the time axes line up across the five picture boxes.
    ''' Each graph keeps its own y range.
    ''' </summary>
    Private Sub DefineGraph()
        graphVm1 = New Graph2014(pbVm, MinX1, MaxX1, MinY1, MaxY1)
        graphCand2 = New Graph2014(pbCand, MinX1, MaxX1, MinY2, MaxY2)
        graphpO3 = New Graph2014(pbpO, MinX1, MaxX1, MinY3, MaxY3)
        graphCasr4 = New Graph2014(pbCasr, MinX1, MaxX1, MinY4, MaxY4)
        graphRate5 = New Graph2014(pbRate, MinX1, MaxX1, MinY5, MaxY5)
    End Sub

    Private Sub Clear()
        graphVm1.Clear()
        graphCand2.Clear()
        graphpO3.Clear()
        graphCasr4.Clear()
        graphRate5.Clear()
    End Sub
    ''' <summary>
    ''' After each axis is drawn, a vertical line spanning that graph's full y range is placed at
    ''' HV.ItestOff and at HV.ItestOn, taken from HV's state after the CSV load.
    ''' </summary>
    Private Sub DrawAxes()
        graphVm1.DrawAxis(IntervalX1, IntervalY1, "", 8)
        graphCand2.DrawAxis(IntervalX1, IntervalY2, "", 8)
        graphpO3.DrawAxis(IntervalX1, IntervalY3, "", 8)
        graphCasr4.DrawAxis(IntervalX1, IntervalY4, "", 8)
        graphRate5.DrawAxis(IntervalX1, IntervalY5, "", 8)
        graphVm1.PlotLine(HV.ItestOff, MinY1, HV.ItestOff, MaxY1, BlackPen2)
        graphCand2.PlotLine(HV.ItestOff, MinY2, HV.ItestOff, MaxY2, BlackPen2)
        graphpO3.PlotLine(HV.ItestOff, MinY3, HV.ItestOff, MaxY3, BlackPen2)
        graphCasr4.PlotLine(HV.ItestOff, MinY4, HV.ItestOff, MaxY4, BlackPen2)
        graphRate5.PlotLine(HV.ItestOff, MinY5, HV.ItestOff, MaxY5, BlackPen2)

        graphVm1.PlotLine(HV.ItestOn, MinY1, HV.ItestOn, MaxY1, BlackPen2)
        graphCand2.PlotLine(HV.ItestOn, MinY2, HV.ItestOn, MaxY2, BlackPen2)
        graphpO3.PlotLine(HV.ItestOn, MinY3, HV.ItestOn, MaxY3, BlackPen2)
        graphCasr4.PlotLine(HV.ItestOn, MinY4, HV.ItestOn, MaxY4, BlackPen2)
        graphRate5.PlotLine(HV.ItestOn, MinY5, HV.ItestOn, MaxY5, BlackPen2)

    End Sub

    Private Sub WritetxtBox()


    End Sub

    Private Sub cbReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReset.Click

    End Sub

    Private Sub cbErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbErase.Click

    End Sub

    Private Sub ButtonEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnd.Click
        End
    End Sub


End Class
