''' <summary>
''' Plots voltage-dependent rate, steady-state and time-constant curves for a calcium channel gating
''' model, with fixed tabulated points drawn on top for comparison. A Start click creates and clears
''' the five graphs on the first click only, redraws the axes, reads the text boxes and draws the
''' reference points. It then runs voltage sweeps in 0.01 mV steps, plotting each computed value as
''' a single point so that the points form curves. The sweeps share the HuVECII instance HV: each
''' one writes the sweep voltage and calcium concentrations into HV's fields and then reads them
''' back. DefineGraph must run before DrawAxes, clear and PlotData, because those methods use the
''' graph objects it creates; the firstRun flag enforces this order.
''' </summary>
Public Class Form_ICaLkinetics
    ''' <summary>
    ''' Supplies RTF2, Cao, JLCC and JRyR, which the sweeps read but never set. It also holds the
    ''' sweep voltage and computed concentrations, and these values persist between clicks.
    ''' </summary>
    Private HV As New HuVECII


    ''' <summary>
    ''' The suffix is the pen width; the 4-wide pens mark tabulated points, and the 1-wide pens draw
    ''' computed curves and connecting lines.
    ''' </summary>
    Public BlackPen As New Pen(Color.Black, 1)
    Public BlackPen3 As New Pen(Color.Black, 3)
    Public BlackPen4 As New Pen(Color.Black, 4)
    Public BlackPen5 As New Pen(Color.Black, 5)

    Public BluePen As New Pen(Color.Blue, 1)
    Public BluePen3 As New Pen(Color.Blue, 3)
    Public BluePen4 As New Pen(Color.Blue, 4)
    Public BluePen5 As New Pen(Color.Blue, 5)

    Public RedPen As New Pen(Color.Red, 1)
    Public RedPen3 As New Pen(Color.Red, 3)
    Public RedPen4 As New Pen(Color.Red, 4)
    Public RedPen5 As New Pen(Color.Red, 5)

    Public ChocolatePen As New Pen(Color.Chocolate, 1)
    Public ChocolatePen3 As New Pen(Color.Chocolate, 3)
    Public ChocolatePen4 As New Pen(Color.Chocolate, 4)
    Public ChocolatePen5 As New Pen(Color.Chocolate, 5)

    Public GreenPen As New Pen(Color.Green, 1)
    Public GreenPen3 As New Pen(Color.Green, 3)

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

    ''' <summary>
    ''' Each graph is bound to one picture box in DefineGraph and takes its axis ranges from the
    ''' fields below that share its numeric suffix.
    ''' </summary>
    Private graphCaRate1 As Graph2014
    Private graphVmRate2 As Graph2014
    Private graphCaKD3 As Graph2014
    Private graphSS4 As Graph2014
    Private graphTau As Graph2014
    Private graphLCCCaRate6 As Graph2014

    Private MinX1 As Double = -4.0
    Private MaxX1 As Double = -1.0
    Private IntervalX1 As Double = 1.0
    ''' <summary>
    ''' MinY1 and MaxY1 serve every log10 plot, so values from 1e-5 to 10 fall inside the axis.
    ''' </summary>
    Private MinY1 As Double = -5.0
    Private MaxY1 As Double = 1.0
    Private IntervalY1 As Double = 1.0

    Private MinX2 As Double = -100.0
    Private MaxX2 As Double = 50.0
    Private IntervalX2 As Double = 10.0

    Private MinX3 As Double = -150.0
    Private MaxX3 As Double = 100.0
    Private IntervalX3 As Double = 20.0

    Private minX4 As Double = -100.0
    Private maxX4 As Double = 50.0
    Private intervalX4 As Double = 10.0

    Private minY4 As Double = 0.0
    Private maxY4 As Double = 1.0
    Private intervalY4 As Double = 0.1

    Private minY5 As Double = 0.0
    Private maxY5 As Double = 300.0
    Private intervalY5 As Double = 20.0

    ''' <summary>
    ''' pa scales the extra calcium term added in the combined sweep at the end of
    ''' ButtonStart_Click.
    ''' </summary>
    Private pa As Double = 0.0625
    Private pb As Double = 14

    ''' <summary>
    ''' Filled from the text boxes by ReadForm.
    ''' </summary>
    Private valueA As Double
    Private valueB As Double
    Private valueC As Double
    Private valueD As Double
    Private valueE As Double
    Private valueF As Double
    Private valueG As Double
    Private valueH As Double
    Private SFinact As Double
    Private kVmp As Double
    Private kVmn As Double

    ''' <summary>
    ''' Used in fVm = exp((Vm - VL)/deltaVL): at Vm = VL, fVm = 1 and the factor 1/(fVm + 1) is 0.5;
    ''' at Vm = 5 mV, fVm = e and the factor is about 0.269.
    ''' </summary>
    Public VL As Double = -2 'mV
    Public deltaVL As Double = 7 'mV
    Private expF As Double
    Private fVm As Double
    Private mEtan1 As Double
    Private mEtan2 As Double
    ''' <summary>
    ''' Cleared after the first click, so later clicks reuse the same graph objects without calling
    ''' clear.
    ''' </summary>
    Private firstRun As Boolean = True


    ''' <summary>
    ''' ReadForm runs before the button is hidden, so a conversion error in a text box leaves the
    ''' button visible.
    ''' </summary>
    Private Sub ButtonStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStart.Click
        If firstRun Then
            DefineGraph()
            clear()
            firstRun = False
        End If
        DrawAxes()
        ReadForm()
        ' Hidden while the sweeps run, so a click taken through DoEvents cannot start a nested run.
        ButtonStart.Visible = False
        PlotData()
        '------------------------------
        'Calculate prob of Vm gate
        HV.Vm = MinX2
        ' Runs about 15000 steps from -100 to 50 mV. kVmp rises with Vm and kVmn falls; their sum
        ' (gray) and the steady state kVmp/(kVmp+kVmn) are also plotted. At Vm = 0: kVmp = 1/4.084
        ' ≈ 0.2449, kVmn = 1/6.013 ≈ 0.1663, and the steady state ≈ 0.596.
        Do
            My.Application.DoEvents()
            kVmp = 1 / (3.734 * Math.Exp(-HV.Vm / 8.5) + (0.35 * Math.Exp(-HV.Vm / 3500)))
            kVmn = 1 / (4.65 * Math.Exp(HV.Vm / 15) + (1.363 * Math.Exp(HV.Vm / 100)))
            graphVmRate2.PlotPoint(HV.Vm, Math.Log10(kVmp), RedPen)
            graphVmRate2.PlotPoint(HV.Vm, Math.Log10(kVmn), BluePen)
            graphVmRate2.PlotPoint(HV.Vm, Math.Log10(kVmp + kVmn), GrayPen)

            graphSS4.PlotPoint(HV.Vm, kVmp / (kVmp + kVmn), ChocolatePen)
            ' Repeated 0.01 additions drift from exact grid values, so the loop ends on >= rather
            ' than on equality.
            HV.Vm += 0.01
        Loop Until HV.Vm >= MaxX2
        '------------------------------
        HV.KL = 0.0044  'mMol
        ' tauLp divides both calcium-dependent rate terms below.
        Dim tauLp As Double = 134.085
        ' These inputs must be set before the next sweep because the three concentration formulas
        ' read them.
        HV.gD_nd = 0.065
        HV.Cafree_jnc = 0.0001
        HV.Cafree_SRrl = 0.7
        '------------------------------
        HV.Vm = MinX3
        ' Each concentration is a weighted mean: calcium sources divided by total conductance.
        ' Ca_ndLR has both channel types open, Ca_ndL0 only the voltage-driven one, and Ca_nd0R
        ' has no Vm term, so it draws a flat line, as KL does.
        Do
            My.Application.DoEvents()
            ' The factor (Vm/RTF2)/(1 - expF) tends to 1 as Vm approaches 0, but at exactly 0 it
            ' becomes 0/0; the accumulated step rarely lands exactly on 0.
            expF = Math.Exp(-HV.Vm / HV.RTF2)

            HV.Ca_ndLR = (HV.Cafree_jnc + HV.Cafree_SRrl * HV.JRyR / HV.gD_nd + expF * HV.Cao * HV.JLCC / HV.gD_nd * (HV.Vm / HV.RTF2) / (1 - expF)) / (1 + HV.JRyR / HV.gD_nd + HV.JLCC / HV.gD_nd * HV.Vm / HV.RTF2 / (1 - expF)) 'mM
            HV.Ca_ndL0 = (HV.Cafree_jnc + HV.JLCC / HV.gD_nd * HV.Cao * (HV.Vm / HV.RTF2 * expF) / (1 - expF)) / (1 + HV.JLCC / HV.gD_nd * HV.Vm / HV.RTF2 / (1 - expF))          'LCC-mM
            HV.Ca_nd0R = (HV.Cafree_jnc + HV.Cafree_SRrl * HV.JRyR / HV.gD_nd) / (1 + HV.JRyR / HV.gD_nd)                                                                          'mM

            ' Each value is plotted as log10, so a zero or negative concentration would reach
            ' PlotPoint as -Infinity or NaN.
            graphCaKD3.PlotPoint(HV.Vm, Math.Log10(HV.Ca_ndL0), RedPen)
            graphCaKD3.PlotPoint(HV.Vm, Math.Log10(HV.Ca_ndLR), LimePen)
            graphCaKD3.PlotPoint(HV.Vm, Math.Log10(HV.Ca_nd0R), ChocolatePen)
            graphCaKD3.PlotPoint(HV.Vm, Math.Log10(HV.KL), BluePen)

            HV.Vm += 0.01
        Loop Until HV.Vm >= MaxX3

        '--------------------------------------------------------
        HV.Cafree_SRrl = 0.71
        ' The outer loop repeats the voltage sweep for Cafree_SRrl = 0.71, 0.51, 0.31 and 0.11.
        ' The next subtraction gives -0.09, which ends the loop. Each pass adds one more curve
        ' family to graphLCCCaRate6, graphSS4 and graphTau.
        Do
        ' Vm must be reset inside the outer loop, or every pass after the first would begin at
        ' maxX4 and take one step only.
        HV.Vm = minX4
        Do
            My.Application.DoEvents()
            expF = Math.Exp(-HV.Vm / HV.RTF2)
            fVm = Math.Exp((HV.Vm - VL) / deltaVL)

            HV.Ca_ndL0 = (HV.Cafree_jnc + HV.JLCC / HV.gD_nd * HV.Cao * (HV.Vm / HV.RTF2 * expF) / (1 - expF)) / (1 + HV.JLCC / HV.gD_nd * HV.Vm / HV.RTF2 / (1 - expF))      'mM
            HV.Ca_ndLR = (HV.Cafree_jnc + HV.Cafree_SRrl * HV.JRyR / HV.gD_nd + expF * HV.Cao * HV.JLCC / HV.gD_nd * (HV.Vm / HV.RTF2) / (1 - expF)) / (1 + HV.JRyR / HV.gD_nd + HV.JLCC / HV.gD_nd * HV.Vm / HV.RTF2 / (1 - expF)) ' LCC JRyr-mM

            kVmp = 1 / (3.734 * Math.Exp(-HV.Vm / 8.5) + (0.35 * Math.Exp(-HV.Vm / 3500)))
            ' The forward rate is scaled by how far Ca_ndLR exceeds KL. When Ca_ndLR equals KL at
            ' Vm = 0, p = 0.2449/134.085 ≈ 0.00183.
            Dim p As Double = HV.Ca_ndLR / HV.KL * kVmp / tauLp  ' Ca induce,
            graphLCCCaRate6.PlotPoint(HV.Vm, Math.Log10(p), RedPen)

            ' mEtan1 falls as Vm rises and mEtan2 rises. At Vm = 0: mEtan1 = 1.9/15560 ≈ 1.22e-4
            ' and mEtan2 = 1.9/256640 ≈ 7.4e-6.
            mEtan1 = 1.9 / (15360 * Math.Exp(HV.Vm / 10) + 200 * Math.Exp(HV.Vm / 10000))
            mEtan2 = 1.9 / (256000 * Math.Exp(HV.Vm / -5) + 640 * Math.Exp(HV.Vm / -2000))
            graphLCCCaRate6.PlotPoint(HV.Vm, Math.Log10(mEtan1), BluePen)
            graphLCCCaRate6.PlotPoint(HV.Vm, Math.Log10(mEtan2), GreenPen)
            graphLCCCaRate6.PlotPoint(HV.Vm, Math.Log10(mEtan1 + mEtan2), ChocolatePen)
            ' The red steady-state curve is the backward fraction (m1 + m2)/(p + m1 + m2), and
            ' 1/(p + m1 + m2) is plotted on graphTau. With the Vm = 0 numbers above, the fraction
            ' is ≈ 0.066 and tau ≈ 511, which exceeds the 0–300 range of graphTau.
            graphSS4.PlotPoint(HV.Vm, ((mEtan1 + mEtan2) / (p + (mEtan1 + mEtan2))), RedPen)

            '----------------------------------------------------------------------------------------
            graphTau.PlotPoint(HV.Vm, (1.0 / (p + mEtan1 + mEtan2)), BlackPen)
            HV.Vm += 0.01
        Loop Until HV.Vm >= maxX4
        ' Floating-point subtraction, which is why the end test uses < 0.01 and not equality with
        ' zero.
        HV.Cafree_SRrl = HV.Cafree_SRrl - 0.2
        Loop Until HV.Cafree_SRrl < 0.01

        'combine
        HV.Cafree_SRrl = 0.71
        ' Recomputes p with an added term Ca_ndLR*pa/(fVm + 1)/KL/tauLp. The loop makes no
        ' PlotPoint calls, so its only lasting effect is to leave HV.Vm, HV.Ca_ndL0 and HV.Ca_ndLR
        ' at their last-step values.
        HV.Vm = minX4
        Do
            My.Application.DoEvents()
            expF = Math.Exp(-HV.Vm / HV.RTF2)
            fVm = Math.Exp((HV.Vm - VL) / deltaVL)

            HV.Ca_ndL0 = (HV.Cafree_jnc + HV.JLCC / HV.gD_nd * HV.Cao * (HV.Vm / HV.RTF2 * expF) / (1 - expF)) / (1 + HV.JLCC / HV.gD_nd * HV.Vm / HV.RTF2 / (1 - expF))      'mM
            HV.Ca_ndLR = (HV.Cafree_jnc + HV.Cafree_SRrl * HV.JRyR / HV.gD_nd + expF * HV.Cao * HV.JLCC / HV.gD_nd * (HV.Vm / HV.RTF2) / (1 - expF)) / (1 + HV.JRyR / HV.gD_nd + HV.JLCC / HV.gD_nd * HV.Vm / HV.RTF2 / (1 - expF)) ' LCC JRyr-mM

            kVmp = 1 / (3.734 * Math.Exp(-HV.Vm / 8.5) + (0.35 * Math.Exp(-HV.Vm / 3500)))
            ' When Ca_ndLR equals KL at Vm = VL, the added term is 0.0625 × 0.5 / 134.085 ≈
            ' 2.33e-4.
            Dim p As Double = HV.Ca_ndLR / HV.KL * kVmp / tauLp + HV.Ca_ndLR * pa / (fVm + 1) / HV.KL / tauLp   ' Ca induce,

            mEtan1 = 1.9 / (15360 * Math.Exp(HV.Vm / 10) + 200 * Math.Exp(HV.Vm / 10000))
            mEtan2 = 1.9 / (256000 * Math.Exp(HV.Vm / -5) + 640 * Math.Exp(HV.Vm / -2000))
            HV.Vm += 0.01
        Loop Until HV.Vm >= maxX4
        ' Shown again only when every sweep has completed.
        ButtonStart.Visible = True
    End Sub
    ''' <summary>
    ''' Assigning Text to Double relies on implicit conversion under the current culture;
    ''' non-numeric text raises InvalidCastException out of the click handler.
    ''' </summary>
    Private Sub ReadForm()
        SFinact = txtSF.Text
        valueA = txtvalueA.Text
        valueB = txtvalueB.Text
        valueC = txtvalueC.Text
        valueD = txtvalueD.Text
        valueE = txtE.Text
        valueF = txtF.Text
        valueG = txtG.Text
        valueH = txtH.Text
    End Sub
    ''' <summary>
    ''' graphSS4 spans 0–1 for probabilities, graphTau spans 0–300, and the other three graphs span
    ''' log10 values from -5 to 1.
    ''' </summary>
    Private Sub DefineGraph()

        graphVmRate2 = New Graph2014(pbVgate, MinX2, MaxX2, MinY1, MaxY1)
        graphCaKD3 = New Graph2014(pbKD, MinX3, MaxX3, MinY1, MaxY1)
        graphSS4 = New Graph2014(pbSS, minX4, maxX4, minY4, maxY4)
        graphTau = New Graph2014(pbTau, minX4, maxX4, minY5, maxY5)
        graphLCCCaRate6 = New Graph2014(pbGate6, minX4, maxX4, MinY1, MaxY1)

    End Sub

    ''' <summary>
    ''' Needs the graph objects from DefineGraph; passes the tick spacing, a title and a font size
    ''' to each graph.
    ''' </summary>
    Private Sub DrawAxes()

        graphCaKD3.DrawAxis(IntervalX3, IntervalY1, "Cads vs Vm when LCC is open", 12)

        graphVmRate2.DrawAxis(IntervalX2, IntervalY1, "rate of vm gate", 12)        'log 1/tauVm

        graphSS4.DrawAxis(intervalX4, intervalY4, "", 12)
        graphTau.DrawAxis(intervalX4, intervalY5, "", 12)
        graphLCCCaRate6.DrawAxis(intervalX4, IntervalY1, "", 12)

    End Sub

    ''' <summary>
    ''' Draws fixed tabulated points with 4-wide pens in the same colors as the computed curves, so
    ''' the sweep results land on top of them.
    ''' </summary>
    Private Sub PlotData()
        'Distribution
        'Vm-gate
        graphSS4.PlotPoint(-35, 0.0, RedPen4)     'man
        graphSS4.PlotPoint(-30, 0.007752, RedPen4)
        graphSS4.PlotPoint(-25, 0.031, RedPen4)
        graphSS4.PlotPoint(-20, 0.100775, RedPen4)
        graphSS4.PlotPoint(-15, 0.1976, RedPen4)
        graphSS4.PlotPoint(-10, 0.3449, RedPen4)
        graphSS4.PlotPoint(-5, 0.50775, RedPen4)
        graphSS4.PlotPoint(0, 0.66666, RedPen4)
        graphSS4.PlotPoint(5, 0.8023, RedPen4)
        graphSS4.PlotPoint(10, 0.8992, RedPen4)
        graphSS4.PlotPoint(15, 0.9767, RedPen4)
        graphSS4.PlotPoint(20, 1.0077, RedPen4)

        graphSS4.PlotPoint(-30, 0.0465, BluePen4)  'am
        graphSS4.PlotPoint(-20, 0.13565, BluePen4)
        graphSS4.PlotPoint(-10, 0.37984, BluePen4)
        graphSS4.PlotPoint(0, 0.68992, BluePen4)
        graphSS4.PlotPoint(10, 0.92248, BluePen4)
        graphSS4.PlotPoint(20, 0.98449, BluePen4)
        graphSS4.PlotPoint(30, 0.93798, BluePen4)


        'HGate
        graphSS4.PlotPoint(-35, 0.000, ChocolatePen4)    'ma
        graphSS4.PlotPoint(-30, 0.0155, ChocolatePen4)
        graphSS4.PlotPoint(-25, 0.01551, ChocolatePen4)
        graphSS4.PlotPoint(-20, 0.00775, ChocolatePen4)
        graphSS4.PlotPoint(-15, 0.04263, ChocolatePen4)
        graphSS4.PlotPoint(-10, 0.17829, ChocolatePen4)
        graphSS4.PlotPoint(-5, 0.465166, ChocolatePen4)
        graphSS4.PlotPoint(0, 0.7248, ChocolatePen4)
        graphSS4.PlotPoint(5, 0.87209, ChocolatePen4)
        graphSS4.PlotPoint(10, 0.96124, ChocolatePen4)
        graphSS4.PlotPoint(15, 1.0, ChocolatePen4)
        graphSS4.PlotPoint(20, 1.0155, ChocolatePen4)
        graphSS4.PlotPoint(25, 1.01162, ChocolatePen4)
        graphSS4.PlotPoint(30, 0.992248, ChocolatePen4)

        'inactivation gate probability distribution (BLACK)
        graphSS4.PlotPoint(-70, 0.99604, BlackPen4)
        graphSS4.PlotPoint(-60, 0.97628, BlackPen4)
        graphSS4.PlotPoint(-50, 0.9328, BlackPen4)
        graphSS4.PlotPoint(-40, 0.79051, BlackPen4)
        graphSS4.PlotPoint(-30, 0.5138, BlackPen4)
        graphSS4.PlotPoint(-20, 0.22529, BlackPen4)
        graphSS4.PlotPoint(-10, 0.07905, BlackPen4)
        graphSS4.PlotPoint(0, 0.02371, BlackPen4)
        graphSS4.PlotPoint(10, 0.02766, BlackPen4)
        graphSS4.PlotPoint(20, 0.02766, BlackPen4)
        graphSS4.PlotPoint(30, 0.03162, BlackPen4)
        graphSS4.PlotPoint(40, 0.075099, BlackPen4)
        graphSS4.PlotPoint(50, 0.118577, BlackPen4)
        graphSS4.PlotPoint(60, 0.166, BlackPen4)

        'activation gate probability distribution (BLUE)
        graphSS4.PlotPoint(-45, 0.98824, BluePen4)
        graphSS4.PlotPoint(-40, 0.952569, BluePen4)
        graphSS4.PlotPoint(-35, 0.901186, BluePen4)
        graphSS4.PlotPoint(-30, 0.83004, BluePen4)
        graphSS4.PlotPoint(-25, 0.711462, BluePen4)
        graphSS4.PlotPoint(-20, 0.55336, BluePen4)
        graphSS4.PlotPoint(-15, 0.37154, BluePen4)
        graphSS4.PlotPoint(-10, 0.252964, BluePen4)
        graphSS4.PlotPoint(-5, 0.173913, BluePen4)
        graphSS4.PlotPoint(0, 0.142292, BluePen4)
        graphSS4.PlotPoint(5, 0.130435, BluePen4)
        graphSS4.PlotPoint(10, 0.12253, BluePen4)
        graphSS4.PlotPoint(15, 0.110672, BluePen4)
        graphSS4.PlotPoint(20, 0.110672, BluePen4)
        graphSS4.PlotPoint(25, 0.15019, BluePen4)
        graphSS4.PlotPoint(30, 0.162055, BluePen4)
        graphSS4.PlotPoint(35, 0.197628, BluePen4)
        graphSS4.PlotPoint(40, 0.229249, BluePen4)

        '------------------------------------------------------------------------------------------------------------------------------------
        'inactivation tau, Vm gate
        graphSS4.PlotPoint(-60, 0.9565, RedPen4)
        graphSS4.PlotPoint(-55, 0.9604, RedPen4)
        graphSS4.PlotPoint(-50, 0.9644, RedPen4)
        graphSS4.PlotPoint(-45, 0.996, RedPen4)
        graphSS4.PlotPoint(-40, 0.98814, RedPen4)
        graphSS4.PlotPoint(-35, 0.93228, RedPen4)
        graphSS4.PlotPoint(-30, 0.79841, RedPen4)
        graphSS4.PlotPoint(-25, 0.620553, RedPen4)
        graphSS4.PlotPoint(-20, 0.438735, RedPen4)
        graphSS4.PlotPoint(-15, 0.245059, RedPen4)
        graphSS4.PlotPoint(-10, 0.13834, RedPen4)
        graphSS4.PlotPoint(-5, 0.07114, RedPen4)
        graphSS4.PlotPoint(0, 0.07114, RedPen4)
        graphSS4.PlotPoint(5, 0.083004, RedPen4)
        graphSS4.PlotPoint(10, 0.1067, RedPen4)

        ''TauF
        graphTau.PlotPoint(-30, 184.61, RedPen4)     'man
        graphTau.PlotPoint(-20, 40.72398, RedPen4)
        graphTau.PlotPoint(-10, 22.624, RedPen4)
        graphTau.PlotPoint(0, 23.529, RedPen4)
        graphTau.PlotPoint(10, 30.769, RedPen4)
        graphTau.PlotPoint(20, 31.819, RedPen4)
        graphTau.PlotPoint(30, 52.488, RedPen4)
        graphTau.PlotLine(-30, 184.61, -20, 40.72398, RedPen)
        graphTau.PlotLine(-20, 40.72398, -10, 22.624, RedPen)
        graphTau.PlotLine(-10, 22.624, 0, 23.529, RedPen)
        graphTau.PlotLine(0, 23.529, 10, 30.769, RedPen)
        graphTau.PlotLine(10, 30.769, 20, 31.819, RedPen)
        graphTau.PlotLine(20, 31.819, 30, 52.488, RedPen)

        'TauS
        graphTau.PlotPoint(-30, 220.814, BluePen4)  'am
        graphTau.PlotPoint(-20, 117.64, BluePen4)
        graphTau.PlotPoint(-10, 100.452, BluePen4)
        graphTau.PlotPoint(0, 68.778, BluePen4)
        graphTau.PlotPoint(10, 61.538, BluePen4)
        graphTau.PlotPoint(20, 63.348, BluePen4)
        graphTau.PlotPoint(30, 108.59, BluePen4)
        graphTau.PlotLine(-30, 220.814, -20, 117.64, BluePen)
        graphTau.PlotLine(-20, 117.64, -10, 100.452, BluePen)
        graphTau.PlotLine(-10, 100.452, 0, 68.778, BluePen)
        graphTau.PlotLine(0, 68.778, 10, 61.538, BluePen)
        graphTau.PlotLine(10, 61.538, 20, 63.348, BluePen)
        graphTau.PlotLine(20, 63.348, 30, 108.59, BluePen)

        'steady state
        graphTau.PlotPoint(-40, 61.9, ChocolatePen4)
        graphTau.PlotPoint(-40, 60.7, BlackPen4)
        graphTau.PlotPoint(-40, 310.0, BlackPen4)
        graphTau.PlotLine(-40, 60.7, -40, 310.0, GrayPen)
    End Sub
    ''' <summary>
    ''' Called only on the first click, after DefineGraph has created every graph it clears.
    ''' </summary>
    Private Sub clear()
        graphVmRate2.Clear()
        graphCaKD3.Clear()
        graphSS4.Clear()
        graphTau.Clear()
        graphLCCCaRate6.Clear()

    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising form closing events.
    ''' </summary>
    Private Sub ButtonEnd_Click(sender As Object, e As EventArgs) Handles ButtonEnd.Click
        End
    End Sub
End Class
