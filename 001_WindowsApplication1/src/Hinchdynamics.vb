''' <summary>
''' Runs a time-stepped simulation from a Windows form and draws its results as it goes. Start reads
''' the form's inputs into the HV object, builds five Graph2014 plots over picture boxes, then
''' advances sweepTime from 0 to 500 by dt, calling ModelCell and plotting after every step. Two
''' graphs show a zoomed window of the run, two show the whole run, and one redraws eight
''' colour-coded bars on a box-shaped scheme. DoEvents inside the loop keeps the form responsive, so
''' Reset, Erase and End can act while a run is in progress.
''' </summary>
Public Class Hinchdynamics


    Public BlackPen As Pen = New Pen(Color.Black, 1)
    Public BlackPen2 As Pen = New Pen(Color.Black, 2)
    Public BlackPen3 As Pen = New Pen(Color.Black, 3)
    Public BluePen As Pen = New Pen(Color.Blue, 1)
    Public BluePen2 As Pen = New Pen(Color.Blue, 2)
    Public BluePen3 As Pen = New Pen(Color.Blue, 3)
    Public RedPen As Pen = New Pen(Color.Red, 1)
    Public RedPen3 As Pen = New Pen(Color.Red, 3)
    Public RedPen2 As Pen = New Pen(Color.Red, 2)
    Public RedPen20 As Pen = New Pen(Color.Red, 20)
    Public ChocolatePen As Pen = New Pen(Color.Chocolate, 1)
    Public ChocolatePen2 As Pen = New Pen(Color.Chocolate, 2)
    Public ChocolatePen3 As Pen = New Pen(Color.Chocolate, 3)
    Public GreenPen As Pen = New Pen(Color.DarkGreen, 1)
    Public GreenPen2 As Pen = New Pen(Color.Green, 2)
    Public GreenPen3 As Pen = New Pen(Color.Green, 3)
    Public OlivePen As Pen = New Pen(Color.Olive, 1)
    Public LimePen As Pen = New Pen(Color.Lime, 1)
    Public LimePen3 As Pen = New Pen(Color.Lime, 3)
    Public GreenYellowPen As Pen = New Pen(Color.GreenYellow, 1)
    Public GreenYellowPen2 As Pen = New Pen(Color.GreenYellow, 2)
    Public LightCoralPen As Pen = New Pen(Color.LightCoral, 1)
    Public MagentaPen As Pen = New Pen(Color.Magenta, 1)
    Public VioletPen3 As Pen = New Pen(Color.Violet, 3)
    Public VioletPen2 As Pen = New Pen(Color.Violet, 2)
    Public VioletPen As Pen = New Pen(Color.Violet, 1)
    Public GrayPen As Pen = New Pen(Color.Gray, 1)
    Public GrayPen2 As Pen = New Pen(Color.Gray, 2)
    Public GrayPen3 As Pen = New Pen(Color.Gray, 3)
    Public DarkCyanPen As Pen = New Pen(Color.DarkCyan, 1)
    Public DarkMagentaPen As Pen = New Pen(Color.DarkMagenta, 1)
    Public OrangePen As Pen = New Pen(Color.Orange, 1)
    Public cyanPen As Pen = New Pen(Color.Cyan, 1)
    Public yellowPen As Pen = New Pen(Color.Yellow, 1)
    Public yellowPen2 As Pen = New Pen(Color.Yellow, 2)
    Public gradient As Graph2014.GradientPen = New Graph2014.GradientPen(2)
    Public gradient30 As Graph2014.GradientPen = New Graph2014.GradientPen(30)

    'dynamic graphs
    Dim graphVmF As Graph2014, graphpOF As Graph2014, graphVmS As Graph2014, graphpOS As Graph2014, graphScheme As Graph2014

    ''' <summary>
    ''' The x range 48 to 70 is used only by the two zoomed graphs; Y1 (-100 to 50) is shared by
    ''' both Vm graphs and Y2 (0 to 1) by both state graphs.
    ''' </summary>
    Dim MinX1 As Double = 48, MaxX1 As Double = 70, IntervalX1 As Double = 1, MinY1 As Double = -100, MaxY1 As Double = 50, IntervalY1 As Double = 20
    Dim MinY2 As Double = 0, MaxY2 As Double = 1, IntervalY2 As Double = 0.1

    ''' <summary>
    ''' MaxX2 is both the x range of the full-run graphs and the time at which the Start loop stops.
    ''' </summary>
    Dim MinX2 As Double = 0, MaxX2 As Double = 500, IntervalX2 As Double = 50
    Dim MinX3 As Double = 0, MaxX3 As Double = 280, IntervalX3 As Double = 1, MinY3 As Double = 0, MaxY3 As Double = 250, IntervalY3 As Double = 1
    Private HV As HuVECII = New HuVECII()

    Private CsvFileName As String = "CsvHuVEC.csv"


    ''' <summary>
    ''' An upper bound of 67 gives 68 elements, so the initializer must list exactly 68 names or the
    ''' code does not compile.
    ''' </summary>
    Dim names1() As String = New String(67) {
      "Vm",
      "TnChCa",
      "CaMCa",
      "bufferSRCa",
      "Lb_jnc",
      "Lb_iz",
      "Hb_jnc",
      "Hb_iz",
      "Nai",
      "Ki",
      "Catot_jnc",
      "Catot_iz",
      "Catot_blk",
      "Ca_SRup",
      "Catot_SRrl",
      "O_TM",
      "I2_TM",
      "Is_TM",
      "O_LSM",
      "I1_LSM",
      "I2_LSM",
      "Is_LSM",
      "Yco_iz",
      "Yoc_iz",
      "Yoo_iz",
      "Yco_blk",
      "Yoc_blk",
      "Yoo_blk",
      "Yooo",
      "Yooc",
      "Ycoo",
      "Ycoc",
      "Ycco",
      "Yoco",
      "Yocc",
      "paraxrF",
      "paraxrS",
      "paraxs1_iz",
      "paraxs2_iz",
      "paraxs1_blk",
      "paraxs2_blk",
      "a_IKto",
      "y1_IKto",
      "y2_IKto",
      "Pbspm",
      "E1NCX_iz",
      "I1NCX_iz",
      "I2NCX_iz",
      "E1NCX_blk",
      "I1NCX_blk",
      "I2NCX_blk",
      "P1_6_NaK",
      "P7_NaK",
      "P8_13_NaK",
      "halfSL",
      "Fb",
      "Fp",
      "TSCa3",
      "TSCa3W",
      "TSCa3S",
      "TSS",
      "TSW",
      "hw",
      "hp",
      "ATPt_cyt",
      "ADPt_cyt",
      "Pi_cyt",
      "PCr_cyt"}

    Public numSweep As Double

    ''' <summary>
    ''' At 0.001 a run to 500 takes 500,000 steps, and each step also plots to every graph.
    ''' </summary>
    Public dt As Double = 0.001
    Public sweepTime As Double

    Private DefineG As Boolean = True
    Dim weightkoc As Double, weightkco As Double
    'dynamic graph variables
    Dim Tplot As Double = 0, Tskip As Double = 0, Tint As Double = 0.2
    Dim OX As Double = -30, OY As Double = 10, IX As Double = 200, IY As Double = 150, dX As Double = 50, dY As Double = 50
    Dim bW As Double = 80

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub ButtonStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonStart.Click

        ' Hiding the button stops a second run from starting while DoEvents lets clicks through
        ' during the loop.
        Me.ButtonStart.Visible = False
        Try

            ' CDbl throws InvalidCastException on non-numeric text; the Finally block still shows
            ' the button again and the exception leaves this handler.
            ReadForm()

            ' While DefineG is True, each Start builds new graphs and clears them, so a new run
            ' starts on blank plots.
            If (DefineG = True) Then
                DefineGraph()
                Clear()
            End If

            HV.DefaultValues()

            ' DrawAxes reads marker times from the model object, so it follows DefaultValues here.
            DrawAxes()

            sweepTime = 0

            ' sweepTime is a field, so cbReset_Click can move it during the run; the loop keeps
            ' going until it reaches MaxX2.
            Do While (sweepTime < MaxX2)

                My.Application.DoEvents()

                HV.ModelCell(sweepTime, dt)

                ' Each rate is weighted by its state's share of the four-state sum, e.g. with all
                ' four states equal the result is the plain mean of the four rates; if all four
                ' are zero, Double division gives NaN rather than an exception.
                weightkoc = (HV.Yoco * HV.kYocoYocc + HV.Ycco * HV.kYccoYccc + HV.Ycoo * HV.kYcooYcoc + HV.Yooo * HV.kYoooYooc) _
                  / (HV.Yoco + HV.Ycco + HV.Ycoo + HV.Yooo)       'dissociation rate constant in absence of Ca2+
                weightkco = (HV.Yocc * HV.kYoccYoco + HV.Yccc * HV.kYcccYcco + HV.Ycoc * HV.kYcocYcoo + HV.Yooc * HV.kYoocYooo) _
                  / (HV.Yocc + HV.Yccc + HV.Ycoc + HV.Yooc)     'dissociation rate constant in presence of Ca2+

                PlotResults()
                PlotStates()
                sweepTime += dt

            Loop

        Finally
            Me.ButtonStart.Visible = True
        End Try

    End Sub
    Sub ReadForm()

        If (rbBlinkS.Checked = True) Then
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
    ''' Plots the latest step: the zoomed graphs only inside the x window, the full-run graphs
    ''' always, with the same pen per state on both.
    ''' </summary>
    Private Sub PlotResults()

        ' Strict comparisons leave out t = 48 and t = 70 exactly, which lie on the zoomed graphs'
        ' edges.
        If ((sweepTime > MinX1) And (sweepTime < MaxX1)) Then

            graphVmF.PlotPoint(sweepTime, HV.Vm, Me.BlackPen2)
            graphpOF.PlotPoint(sweepTime, HV.Yooc, Me.ChocolatePen2)
            graphpOF.PlotPoint(sweepTime, HV.Yooo, Me.RedPen2)
            graphpOF.PlotPoint(sweepTime, HV.Yoco, Me.BluePen2)
            graphpOF.PlotPoint(sweepTime, HV.Yocc, Me.GrayPen2)
            graphpOF.PlotPoint(sweepTime, HV.Yccc, Me.GreenYellowPen2)
            graphpOF.PlotPoint(sweepTime, HV.Ycoc, Me.GreenPen2)
            graphpOF.PlotPoint(sweepTime, HV.Ycoo, Me.VioletPen2)
            graphpOF.PlotPoint(sweepTime, HV.Ycco, Me.yellowPen2)

        End If

        graphVmS.PlotPoint(sweepTime, HV.Vm, Me.BlackPen2)
        graphpOS.PlotPoint(sweepTime, HV.Yooc, Me.ChocolatePen2)
        graphpOS.PlotPoint(sweepTime, HV.Yooo, Me.RedPen2)
        graphpOS.PlotPoint(sweepTime, HV.Yoco, Me.BluePen2)
        graphpOS.PlotPoint(sweepTime, HV.Yocc, Me.GrayPen2)
        graphpOS.PlotPoint(sweepTime, HV.Yccc, Me.GreenYellowPen2)
        graphpOS.PlotPoint(sweepTime, HV.Ycoc, Me.GreenPen2)
        graphpOS.PlotPoint(sweepTime, HV.Ycoo, Me.VioletPen2)
        graphpOS.PlotPoint(sweepTime, HV.Ycco, Me.yellowPen2)

    End Sub
    ''' <summary>
    ''' Each call overdraws eight bars, each 80 units wide, starting at the box corners drawn in
    ''' DrawAxes, with a pen taken from gradient30 for a state value in the range 0 to 1, so the
    ''' colours follow the current step.
    ''' </summary>
    Private Sub PlotStates()

        graphScheme.PlotLine(OX, OY, OX + bW, OY, gradient30.PenRedBlue(HV.Yooo, 0, 1))
        graphScheme.PlotLine(OX + IX, OY, OX + IX + bW, OY, gradient30.PenRedBlue(HV.Yooc, 0, 1))
        graphScheme.PlotLine(OX + dX, OY + dY, OX + dX + bW, OY + dY, gradient30.PenRedBlue(HV.Yoco, 0, 1))
        graphScheme.PlotLine(OX + IX + dX, OY + dY, OX + IX + dX + bW, OY + dY, gradient30.PenRedBlue(HV.Yocc, 0, 1))

        graphScheme.PlotLine(OX, OY + IY, OX + bW, OY + IY, gradient30.PenRedBlue(HV.Ycoo, 0, 1))
        graphScheme.PlotLine(OX + IX, OY + IY, OX + IX + bW, OY + IY, gradient30.PenRedBlue(HV.Ycoc, 0, 1))
        graphScheme.PlotLine(OX + IX + dX, OY + dY + IY, OX + IX + dX + bW, OY + dY + IY, gradient30.PenRedBlue(HV.Yccc, 0, 1))
        graphScheme.PlotLine(OX + dX, OY + dY + IY, OX + dX + bW, OY + dY + IY, gradient30.PenRedBlue(HV.Ycco, 0, 1))

    End Sub
    Private Sub DefineGraph()

        ' Each graph is tied to a picture box and given its x and y ranges; both zoomed graphs
        ' share MinX1 to MaxX1 so their time axes line up.
        graphVmF = New Graph2014(pbVmF, MinX1, MaxX1, MinY1, MaxY1)
        graphpOF = New Graph2014(pbpOF, MinX1, MaxX1, MinY2, MaxY2)

        graphVmS = New Graph2014(pbVmS, MinX2, MaxX2, MinY1, MaxY1)
        graphpOS = New Graph2014(pbpOS, MinX2, MaxX2, MinY2, MaxY2)

        graphScheme = New Graph2014(pbScheme, MinX3, MaxX3, MinY3, MaxY3)

    End Sub

    Private Sub Clear()

        graphVmF.Clear()
        graphpOF.Clear()

        graphVmS.Clear()
        graphpOS.Clear()

        graphScheme.Clear()

    End Sub
    ''' <summary>
    ''' Draws axes and marker lines, then the box outline; with the field values the first four
    ''' scheme lines join (-30,10), (170,10), (220,60) and (20,60).
    ''' </summary>
    Private Sub DrawAxes()

        graphVmF.DrawAxis(IntervalX1, IntervalY1, "", 8)
        graphpOF.DrawAxis(IntervalX1, IntervalY2, "", 8)

        ' Vertical lines at ItestOff and ItestOn span the full y range of each graph.
        graphVmF.PlotLine(HV.ItestOff, MinY1, HV.ItestOff, MaxY1, BlackPen2)
        graphpOF.PlotLine(HV.ItestOff, MinY2, HV.ItestOff, MaxY2, BlackPen2)
        graphVmF.PlotLine(HV.ItestOn, MinY1, HV.ItestOn, MaxY1, BlackPen2)
        graphpOF.PlotLine(HV.ItestOn, MinY2, HV.ItestOn, MaxY2, BlackPen2)

        graphVmS.DrawAxis(IntervalX2, IntervalY1, "", 8)
        graphpOS.DrawAxis(IntervalX2, IntervalY2, "", 8)

        graphVmS.PlotLine(HV.ItestOff, MinY1, HV.ItestOff, MaxY1, BlackPen2)
        graphpOS.PlotLine(HV.ItestOff, MinY2, HV.ItestOff, MaxY2, BlackPen2)
        graphVmS.PlotLine(HV.ItestOn, MinY1, HV.ItestOn, MaxY1, BlackPen2)
        graphpOS.PlotLine(HV.ItestOn, MinY2, HV.ItestOn, MaxY2, BlackPen2)

        'draw states scheme
        graphScheme.PlotLine(OX, OY, OX + IX, OY, BlackPen)
        graphScheme.PlotLine(OX + IX, OY, OX + IX + dX, OY + dY, BlackPen)
        graphScheme.PlotLine(OX + IX + dX, OY + dY, OX + dX, OY + dY, BlackPen)
        graphScheme.PlotLine(OX + dX, OY + dY, OX, OY, BlackPen)

        ' The same loop of four corners is repeated 150 units higher (y at 160 and 210), and the
        ' last four lines join each corner to its copy, giving the eight corners where PlotStates
        ' draws its bars.
        graphScheme.PlotLine(OX, OY + IY, OX + IX, OY + IY, BlackPen)
        graphScheme.PlotLine(OX + IX, OY + IY, OX + IX + dX, OY + dY + IY, BlackPen)
        graphScheme.PlotLine(OX + IX + dX, OY + dY + IY, OX + dX, OY + dY + IY, BlackPen)
        graphScheme.PlotLine(OX + dX, OY + dY + IY, OX, OY + IY, BlackPen)

        graphScheme.PlotLine(OX, OY, OX, OY + IY, BlackPen)
        graphScheme.PlotLine(OX + IX, OY, OX + IX, OY + IY, BlackPen)
        graphScheme.PlotLine(OX + IX + dX, OY + dY, OX + dX + IX, OY + dY + IY, BlackPen)
        graphScheme.PlotLine(OX + dX, OY + dY, OX + dX, OY + dY + IY, BlackPen)


    End Sub

    Private Sub cbReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbReset.Click

        ' Setting 71 (MaxX1 + 1) puts the clock past the zoomed window, so a running loop goes on
        ' plotting only to the full-run graphs; a later Start sets sweepTime back to 0.
        sweepTime = MaxX1 + 1

    End Sub


    Private Sub cbErase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cbErase.Click

        ' The graphs are created only by Start, so before the first run there is nothing to clear.
        If graphVmF Is Nothing Then Exit Sub
        Me.Clear()


    End Sub


    ''' <summary>
    ''' End stops the whole process at once, even in the middle of a run.
    ''' </summary>
    Private Sub ButtonEnd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonEnd.Click
        End
    End Sub
End Class
