''' <summary>
''' Every routine reads and writes the fields of this cell. The call order in ModelCell therefore
''' decides which step's values each routine sees.
''' </summary>
Partial Public Class HuVECII

    'Related to experimental conditions
    Public Const R As Double = 8.3143 ' gas constant in J mol-1 K-1
    ''' <summary>
    ''' Every conversion from current to amount divides by this value (by 2·Faraday for Ca), so
    ''' fluxes and concentration rates come out per millimole. Cm_mit and the rate of the
    ''' mitochondrial potential use the same constant.
    ''' </summary>
    Public Const Faraday As Double = 96.4867 ' Coulombs mmole-1
    Public Const tempK As Double = 310.0 ' temperature in kelvin
    ''' <summary>
    ''' RT/F is in mV because Faraday is per mmole: 8.3143 x 310 / 96.4867 is about 26.71.
    ''' </summary>
    Public Const RTF As Double = R * tempK / Faraday
    ''' <summary>
    ''' Half of RTF, about 13.36 mV, which is the thermal voltage for a charge of two. CaNanoDomain
    ''' and ICaL4stateGating use it for Ca entry terms, and mitConcentrations uses it for the
    ''' two-electron NAD and ubiquinone couples.
    ''' </summary>
    Public Const RTF2 As Double = 0.5 * RTF
    ''' <summary>
    ''' The bath concentrations are constants, so Nernst and GHK terms change only through Nai, Ki
    ''' and the free Ca of each compartment.
    ''' </summary>
    Public Const Ko As Double = 4.5 ' K outside mM
    Public Const Nao As Double = 140.0 ' Na outside mM
    Public Const Cao As Double = 1.8 ' Ca outside mM

    'Capacitances and volumes
    Public Const Cm As Double = 177.0
    ''' <summary>
    ''' With this cell volume Vol_sr is 644 um3, split into 386.4 for uptake and 257.6 for release.
    ''' dIonConcdt divides each SR flux by its own part.
    ''' </summary>
    Public Const Vol_cell As Double = 18400.0 ' um3
    Public Const Vol_sr As Double = 0.035 * Vol_cell
    Public Const Vol_SRup As Double = 0.6 * Vol_sr
    Public Const Vol_SRrl As Double = 0.4 * Vol_sr

    ''' <summary>
    ''' Rcm_mit sets Vol_mit = Vol_cyt / Rcm_mit.
    ''' </summary>
    Public Const Rcm_mit As Double = 4.35

    ''' <summary>
    ''' These fractions divide a current between compartments. Frc_iz and Frc_blk sum to 1, the
    ''' three FrcCaL values (0.75, 0.15, 0.1) sum to 1 across junction, iz and blk, and the two
    ''' FrcNCX values sum to 1.
    ''' </summary>
    Public Const Frc_iz As Double = 0.1
    Public Const Frc_blk As Double = 0.9
    Public Const FrcCaL_jnc As Double = 0.75
    Public Const FrcCaL_iz As Double = 0.15
    Public Const FrcCaL_blk As Double = 0.1
    Public Const FrcNCX_iz As Double = 0.1
    Public Const FrcNCX_blk As Double = 0.9

    ''' <summary>
    ''' Permeabilities of the background and Ca-activated nonselective channels and conductance of
    ''' the KATP channel. FillDarray reuses the same constants for slope conductances, so the
    ''' lead-potential table follows any change made here.
    ''' </summary>
    Private Const PNa_IbNSC As Double = 0.00035
    Private Const PK_IbNSC As Double = 0.00014
    Private Const PNa_ILCa As Double = 0.00273
    Private Const GK_IKTP As Double = 17.674

    'Membrane potential and total currents
    Public Vm, Vcom, dVmdt As Double
    Public Itot_Ca, Itot_Na, Itot_K, Itot_cell As Double
    Public ItotCa_jnc, ItotCa_iz, ItotCa_blk As Double

    'Ion concentrations
    Public Catot_jnc, Catot_iz, Catot_blk As Double
    Public Cafree_jnc, Cafree_iz, Cafree_blk As Double
    Public dCatot_jncdt, dCatot_izdt, dCatot_blkdt As Double
    Public ItotNa_cyt, Nai, dNaidt As Double
    Public ItotK_cyt, Ki, dKidt As Double
    ''' <summary>
    ''' Ca_SRup is integrated as a free concentration with no buffer. The release store instead
    ''' integrates its total, and CaBuffSRrl derives the free part.
    ''' </summary>
    Public Ca_SRup, dCa_SRupdt As Double
    Public Cafree_SRrl, Catot_SRrl, dCato_SRrldt As Double

    'Nernst and GHK
    Public ECa_jnc, ECa_iz, ECa_blk, ENa, EK As Double
    Public ErevCa_jnc, ErevCa_iz, ErevCa_blk, ErevNa, ErevK As Double
    Public GHKCa_jnc, GHKCa_iz, GHKCa_blk, GHKNa, GHKK As Double
    Public dGHKCa_jnc, dGHKCa_iz, dGHKCa_blk, dGHKNa, dGHKK As Double

    'Energy metabolism state variables
    Public ATPt_cyt, ADPt_cyt, Pi_cyt, PCr_cyt As Double
    Public ATPt_mit, Pi_mit, NADH_mit, H_mit, K_mit, UQr_mit, ctCrd_mit, dpsi As Double
    Public dATPt_cytdt, dADPt_cytdt, dPi_cytdt, dPCr_cytdt As Double
    Public dATPt_mitdt, dPi_mitdt, dNADH_mitdt, dH_mitdt, dK_mitdt, dUQr_mitdt, dctCrd_mitdt, ddpsidt As Double

    'Clamp settings
    Public isIVcurve As Boolean
    Public fixCaconc As Boolean
    ''' <summary>
    ''' MembranePotential compares this with the exact strings "Iclamp" and "Vclamp". Any other
    ''' value leaves Iapl_blk at whatever it last held.
    ''' </summary>
    Public clampMode As String
    Public Iapl_blk, Samplitude, SInterval, Vhold, Vtest As Double
    ' The step of the test voltage in an I-V run, in mV.
    Public VtestInterval As Double = 10.0
    Public IsMClamp As Boolean

    'SR fluxes
    Public Jrel_SR, JSERCA, JSERCA_TC, Jleak_SR, Jtrans_SR As Double
    Public E1_ISERCA, dE1_ISERCAdt, dATP_SERCA, dATP_SERCA_TC As Double

    'Ca buffers
    Public KdTnClCa, TnClfree, TnClCa, dTnClCadt As Double
    Public KdTnChCa, KdTnChMg, TnChfree, TnChCa, TnChMg, dTnChCadt, dTnChMgdt As Double
    Public KdCaM, CaMfree, CaMCa, dCaMCadt As Double
    Public KdMsnCa, KdMsnMg, Msnfree, MsnCa, MsnMg, dMsnCadt, dMsnMgdt As Double
    Public KdSRCa, SRfree, bufferSRCa, dSRCadt As Double
    Public JCaB_blk As Double
    Public Lb_jnc, Hb_jnc, dLb_jncdt, dHb_jncdt, JCaB_jnc As Double
    Public Lb_iz, Hb_iz, dLb_izdt, dHb_izdt, JCaB_iz As Double
    Public H_iz, dHbjncdt, dHbizdt As Double

    ''' <summary>
    ''' Each Kd is Koff/Kon; for calmodulin that is 0.238 / 34 = 0.007 mM.
    ''' </summary>
    Private Const BtotCaM As Double = 0.024
    Private Const KoffCaM As Double = 0.238
    Private Const KonCaM As Double = 34.0
    Private Const BtotTnCh As Double = 0.12
    Private Const KoffTnChCa As Double = 0.000032
    Private Const KonTnChCa As Double = 2.37
    Private Const BtotSR As Double = 0.0171
    Private Const KoffSR As Double = 0.06
    Private Const KonSR As Double = 100.0
    Private Const Btot_Csqn As Double = 3.0
    Private Const KoffCsqn As Double = 65.0
    Private Const KonCsqn As Double = 100.0
    Private Const BtotL_jnc As Double = 1.1095
    Private Const BtotH_jnc As Double = 0.398
    ''' <summary>
    ''' These free buffer amounts persist between calls and become the starting guess of the next
    ''' fixed-point iteration in CaBuffjnc.
    ''' </summary>
    Private Lf_jnc, Hf_jnc As Double
    Private Const BtotL_iz As Double = 0.6078
    Private Const koffL_iz As Double = 1.3
    Private Const KonL_iz As Double = 100.0
    Private Const BtotH_iz As Double = 0.2178
    Private Const KoffH_iz As Double = 0.03
    Private Const KonH_iz As Double = 100.0
    Private Lf_iz, Hf_iz As Double

    'Diffusion between compartments
    Public Const GCa_jnciz As Double = 3215.8
    Public Const GCa_izblk As Double = 2076.1
    Public JCa_jnciz, JCa_izblk As Double

    'INa
    Public INa, INaT, INaL As Double
    Public INaT_Na_cyt, INaT_K_cyt, INaL_Na_cyt, INaL_K_cyt As Double
    Public fC_INa, pO_INa_TM, pO_INa_LSM As Double
    ''' <summary>
    ''' The closed state of each mode is not integrated. INarate recomputes it as one minus the
    ''' other states.
    ''' </summary>
    Public C_TM, O_TM, I2_TM, Is_TM, Iinact_TM As Double
    Public dO_TMdt, dI2_TMdt, dIs_TMdt As Double
    Public C_LSM, O_LSM, I1_LSM, I2_LSM, Is_LSM, Iinact_LSM, fixedIs_LSM As Double
    Public dO_LSMdt, dI1_LSMdt, dI2_LSMdt, dIs_LSMdt As Double
    Public kC2O_INa, kOC_INa, kOI2_TM, kI2O_TM, kC2I2_TM, kI2C_TM, kIsb_TM, kIsf_TM As Double
    Public kI1I2, kOI1_LSM, kI1O_LSM, kI1C_LSM, kC2I1_LSM, kC2I2_LSM, kI2C_LSM, kIsb_LSM, kIsf_LSM As Double

    'Ca release unit states
    Public Yooo, Yooc, Yoco, Yocc, Ycoo, Ycoc, Ycco, Yccc As Double
    Public dYooodt, dYoocdt, dYocodt, dYoccdt, dYcoodt, dYcocdt, dYccodt, dYcccdt As Double
    Public kYoooYooc, kYoocYooo, kYocoYocc, kYoccYoco, kYcooYcoc, kYcocYcoo, kYccoYccc, kYcccYcco As Double
    Public kYoooYcoo, kYcooYooo, kYoocYcoc, kYcocYooc, kYocoYcco, kYccoYoco, kYoccYccc, kYcccYocc As Double
    Public kYoooYoco, kYocoYooo, kYoocYocc, kYoccYooc, kYcooYcco, kYccoYcoo, kYcocYccc, kYcccYcoc As Double
    ''' <summary>
    ''' Nanodomain Ca with the LCC and the RyR both open (LR), only one of them open (L0, 0R), or
    ''' neither open (00).
    ''' </summary>
    Public Ca_ndLR, minCa_ndLR, Ca_nd0R, Ca_ndL0, Ca_nd00 As Double
    Private kRoc, kRco, kRci, kRic, kvco, kvoc As Double
    Public po_LCC, po_RyR, factive, Km_RyR As Double
    Private microMCaT, microMCaA As Double

    'ICaL
    Public fVmAct As Double
    ''' <summary>
    ''' Four-state LCC of the iz and blk compartments: the first letter is the voltage gate and the
    ''' second the Ca gate. Only Yoo conducts, and Ycc comes from conservation.
    ''' </summary>
    Public Ycc_iz, Yco_iz, Yoc_iz, Yoo_iz, dYco_izdt, dYoc_izdt, dYoo_izdt As Double
    Public Ycc_blk, Yco_blk, Yoc_blk, Yoo_blk, dYco_blkdt, dYoc_blkdt, dYoo_blkdt As Double
    Private kccco, kcocc, kocoo, koooc, kcooo, kooco, kccoc, koccc As Double
    ''' <summary>
    ''' ICaL4stateAmplitude sets ATPfactor. CaRU and FillDarray then read it for the junctional LCC.
    ''' </summary>
    Private Ca_loc, product, ATPfactor As Double
    Public ICaL, ICaL_jnc, ICaL_iz, ICaL_blk As Double
    Public ICaLCa_jnc, ICaLCa_iz, ICaLCa_blk As Double
    Public ICaLNa_jnc, ICaLNa_iz, ICaLNa_blk As Double
    Public ICaLK_jnc, ICaLK_iz, ICaLK_blk As Double

    'INaK
    Public INaK, INaK_Na_cyt, INaK_K_cyt As Double
    ''' <summary>
    ''' The Na/K pump is lumped into three integrated states. The fourth state, M in INaKsub, is one
    ''' minus their sum.
    ''' </summary>
    Public P1_6_NaK, P7_NaK, P8_13_NaK As Double
    Public dP1_6_NaKdt, dP7_NaKdt, dP8_13_NaKdt As Double
    Public dATP_NaK As Double

    'IKr
    Public IKr, IKr_K_cyt As Double
    Public y1_IKr, y2_IKr, y3_IKr, dy1_IKrdt, dy2_IKrdt, dy3_IKrdt As Double
    Public pO_IKr As Double

    'IKs
    Public IKs, IKs_iz, IKs_blk As Double
    Public IKs_K_iz, IKs_Na_iz, IKs_K_blk, IKs_Na_blk As Double
    Public pO_IKs_iz, pO_IKs_blk As Double
    Public Ov_IKs, dOv_IKsdt As Double
    Public C2IKs_iz, OcIKs_iz, dOcIKs_izdt, dC2IKs_izdt As Double
    Public C2IKs_blk, OcIKs_blk, dOcIKs_blkdt, dC2IKs_blkdt As Double

    'IKpl
    Public IKpl, IKpl_K_cyt, Vrctf_Kpl, PK_IKpl As Double

    'IKto
    Public IKto, IKto_Na_cyt, IKto_K_cyt As Double
    Public y1_IKto, y2_IKto, dy1_IKtodt, dy2_IKtodt As Double
    Public pO_IKto, pNa_IKto As Double

    'IK1
    Public IK1, IK1_K_cyt As Double
    ''' <summary>
    ''' Pbspm is the integrated spermine-blocked fraction. ssPbspm is its instantaneous steady
    ''' state, which replaces it when SSIK1kinetics is True.
    ''' </summary>
    Public Pbspm, ssPbspm, dPbspmdt As Double
    Public pO_IK1, pO_mode1, pO_mode2, fK_IK1 As Double
    Public poMg1, poMg2, po_Mggate As Double
    Public alphaSPM, betaSPM, alphaMg, betaMg As Double

    'IbNSC
    Public IbNSC, IbNSC_Na_cyt, IbNSC_K_cyt As Double

    'ILCa
    Public ILCa, ILCa_iz, ILCa_blk As Double
    Public ILCa_Na_iz, ILCa_K_iz, ILCa_Na_blk, ILCa_K_blk As Double
    Public pO_LCa_iz, pO_LCa_blk As Double

    'IKATP
    Public IKATP, IKATPK_cyt, pO_IKTP, gamma_IKTP As Double

    'INCX
    Public INCX As Double
    ''' <summary>
    ''' In each compartment the exchanger integrates E1NCX, I1NCX and I2NCX. The remaining state is
    ''' one minus those three.
    ''' </summary>
    Public INCX_iz, INCXNa_iz, INCXCa_iz, I1NCX_iz, I2NCX_iz, E1NCX_iz As Double
    Public dE1NCX_izdt, dI1NCX_izdt, dI2NCX_izdt As Double
    Public INCX_blk, INCXNa_blk, INCXCa_blk, I1NCX_blk, I2NCX_blk, E1NCX_blk As Double
    Public dE1NCX_blkdt, dI1NCX_blkdt, dI2NCX_blkdt As Double

    'IPMCA
    Private Const KmPMCA As Double = 0.0005
    Public IPMCA, IPMCA_Ca_iz, IPMCA_Ca_blk, dATP_PMCA_iz, dATP_PMCA_blk As Double

    'ICab
    Public ICab, ICab_iz, ICab_blk As Double

    'Lead potential
    Private Gtot As Double
    ''' <summary>
    ''' Outputs of calculateLeadP: LeadP is the conductance-weighted mean reversal potential, sumGx
    ''' is the total slope conductance, and dVLdt is the change of LeadP per step.
    ''' </summary>
    Public LeadP, oldLeadP, dVLdt, sumGx, SCtbdVLdt, SCtbVL As Double
    Private Ctb, CtbEx As Double

    'Contraction
    Public Ca, halfSL, crsBrLnX As Double
    ''' <summary>
    ''' TS is free troponin, computed as TSt minus the five bound states. The Ca3 states carry three
    ''' Ca each, and CaBuffblk subtracts that Ca from the blk total.
    ''' </summary>
    Public TS, TSCa3, TSCa3W, TSCa3S, TSS, TSW As Double
    Public dydtTS, dTSCa3dt, dTSCa3Wdt, dTSCa3Sdt, dTSSdt, dTSWdt, dydtCa As Double
    Public rateg, rategd As Double
    Public Fbpeak, Fb, Fbw, Fbp As Double
    Public hw, dhwdt, hp, dhpdt As Double
    Public Fp, Fext, isometricL As Double
    Public dATP_contraction As Double
    Private Const RatioATP_contraction As Double = 0.08
    Public JCaTnC_3Ca As Double

    'Mitochondrial and cytosolic metabolites
    Public Hbuff_mit, pH_mit, Pifree_mit As Double
    Public ADPt_mit, ADPfr_mit, MgADP_mit, ATPfr_mit, MgATP_mit As Double
    Public NAD_mit, UQo_mit, ctC_ox_mit, ctA_rd_mit, ctA_ox_mit As Double
    Public dpH, dp As Double
    Public EmNAD_mit, EmUQ_mit, EmcytC_mit, EmcytA_mit As Double
    Public HBuff_cyt, pH_cyt, Pifree_cyt, AMP_cyt As Double
    Public ADPfr_cyt, MgADP_cyt, ATPfr_cyt, MgATP_cyt, Cr_cyt As Double

    'Reaction rates
    Public vDH, vC1, dG_C1, vC3, dG_C3, vC4, vLK, vSN, Gamma As Double
    Public vANT, vPiT, vKuni, vKHex As Double
    Public vCons, vCK, vAK, vglyc, vEFF As Double

    'Compartment volumes
    Public Vol_blk As Double = 0.65 * Vol_cell
    Public Vol_iz As Double = 0.038 * Vol_cell
    Public Vol_jnc As Double = 0.002 * Vol_cell
    Public Vol_cyt As Double = Vol_jnc + Vol_iz + Vol_blk
    Public Vol_mit As Double = Vol_cyt / Rcm_mit
    Public Cm_mit As Double = 0.001 * Vol_mit * Faraday ' in nanoF

    ' Conversion to extra molar units
    Private ampRatio As Double = 114621.0

    'External modulators
    Public FrcNCX_jnc = 0
    Public sclI1I2 As Double = 1.0
    Public scaleIKr As Double = 1.0
    Public scale_IK1 As Double = 1.0
    Public intactMit As Boolean = True

#Region "CURRENT MODEL"

    ''' <summary>
    ''' These scale channel and pump amplitudes and may be changed between steps. The exceptions are
    ''' perNa_ICaL, perK_ICaL and perNa_IKs, which are derived from PCaL and PKs once, at
    ''' construction.
    ''' </summary>
    Public PNa As Double = 6.756 ' Na channel permeability
    Public PCab As Double = 0.0006822 ' permeability of Ca background
    Public PKs As Double = 0.6955
    Private PKtoEndo As Double = 0.01825
    Private PKtoEpi As Double = 0.08553
    Public GK1 As Double = 1.353
    Public maxIKpl As Double = 0.000043
    Private ampINCX As Double = 61.06
    Private maxIPMCA As Double = 0.1615
    Public ampISERCA As Double = 45360.0
    Public Ptrans As Double = 9.098
    Public PCaL As Double = 26.999
    Public GIKr As Double = 0.01
    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic.
    ''' </summary>
    Dim ampINaK As Double = 26.785
    Public PRyR As Double = 2825.6000000000004

#End Region

    ' cytosol ions
    Public H_cyt As Double = 0.0001
    Public O2_mit As Double = 0.24

    '-----------------------------------------------------------------------------------------------------------------------
    '  Energy metabolism
    '-----------------------------------------------------------------------------------------------------------------------

    Public pKa_Pi As Double = 6.8
    ''' <summary>
    ''' Total adenine nucleotides. In the mitochondrion ADP is AXPSUM_mit minus ATP; in the cytosol
    ''' AMP is AXPSUM_cyt minus ATP and ADP.
    ''' </summary>
    Public AXPSUM_mit As Double = 16.26
    Public NADt_mit As Double = 2.79 ' mM
    Public UQt_mit As Double = 1.35 ' mM
    Public cytCt_mit As Double = 0.27 ' mM
    Public cytAt_mit As Double = 0.135 ' mM
    Public Mg_mit As Double = 0.38
    Public KdADP_mit As Double = 0.282
    Public kdATP_mit As Double = 0.017
    Public EmNAD0_mit As Double = -320.0 ' mV
    Public EmUQ0_mit As Double = 40 ' mV
    Public EmctC0_mit As Double = 250 ' mV
    Public EmctA0_mit As Double = 540 ' mV
    Public nA As Double = 2.5
    Public NADbuf_mit As Double = 5
    Public AXPSUM_cyt As Double = 6.7
    Public CrSUM_cyt As Double = 25
    ''' <summary>
    ''' Free Mg sets the Mg-bound fractions of ATP and ADP and the Mg block of IK1. For example,
    ''' free ADP = ADPt / (1 + 4 / 0.347), which is about ADPt / 12.5.
    ''' </summary>
    Public Mg_cyt As Double = 4
    Public KdATP_cyt As Double = 0.024
    Public KdADP_cyt As Double = 0.347

    ''' <summary>
    ''' Multipliers on selected derivatives and rates. Setting fixzero_slowVariable to 0 freezes
    ''' Nai, Ki, the NCX I1 states, hw, hp and all metabolites, and zeroes two NCX rates. Setting
    ''' fixzero_INaLslowgate to 0 freezes the late-mode I2 and Is states and zeroes their rates.
    ''' intactMit False holds the metabolites too. All other states keep integrating.
    ''' </summary>
    Public fixzero_INaLslowgate As Double = 1.0
    Public fixzero_slowVariable As Double = 1.0
    ''' <summary>
    ''' An array declared with upper bound Nvar holds Nvar + 1 = 200 elements, indexed 0 to 199.
    ''' </summary>
    Public Nvar As Double = 199
    Public Mery(Nvar) As Double
    Public dydt(Nvar) As Double

    ''' <summary>
    ''' Carry receives copies of gate values from IKrsub (indices 11 to 13) and IKsKyotosub (index
    ''' 5). DA is the lead-potential table indexed (row, channel), and the code uses rows 1 to 9 and
    ''' channels 1 to 36.
    ''' </summary>
    Public Carry(100) As Double
    Public DA(20, 40) As Double

    'Time step and stimulation
    Public dt As Double = 0.01
    ''' <summary>
    ''' Iclampsub applies Samplitude while ItestOn &lt;= t &lt; ItestOff. Vclampsub holds Vtest
    ''' while VtestOn &lt;= t &lt; VtestOff. Both windows are in sweepTime units.
    ''' </summary>
    Public ItestOn As Double = 50.0
    Public ItestOff As Double = 53.0
    Public gap As Double = 0
    Public VtestOn As Double = 20.0
    Public VtestOff As Double = 120.0
    ''' <summary>
    ''' Running sums that grow at every MembranePotential call; nothing in this class resets them.
    ''' </summary>
    Public Sig_INa As Double = 0
    Public Sig_INCXNa As Double = 0
    Public Sig_allNa As Double = 0
    ''' <summary>
    ''' freezeSR multiplies JSERCA, Jtrans_SR and Jrel_SR. Setting it to 0 stops those three fluxes
    ''' while Jleak_SR continues.
    ''' </summary>
    Public freezeSR As Double = 1.0

    ''' <summary>
    ''' These give KdL_iz = 0.013 mM and KdH_iz = 0.0003 mM. CaBuffjnc uses the same two values for
    ''' the junction buffers.
    ''' </summary>
    Private KdL_iz As Double = koffL_iz / KonL_iz
    Private KdH_iz As Double = KoffH_iz / KonH_iz

    'INa parameters
    Public LSMratio As Double = 0.1575
    Public relativePK_INa As Double = 0.1

    Public TR1 As Double = 0.521
    Public PD1 As Double = 0.547
    Public TR2 As Double = 0.744
    Public PD2 As Double = 0.756
    Public HB As Double = 0.771
    Public LP As Double = 0.808

    'Ca release unit parameters
    Public JLCC As Double = 0.00114125
    Public JRyR As Double = 0.02
    Public JSRleak As Double = 0.00000062
    Public gD_nd As Double = 0.0013000000000000002
    Public gD_free As Double = 0.065
    Public tR As Double = 0.1
    Private pheiR As Double = 0.5
    Public tauR As Double = 2.43
    Public pc As Double = 0.01
    Public pd As Double = 100.0
    Public thetaR As Double = 0.00048
    Public KRyR_nd As Double = 0.0205
    ''' <summary>
    ''' tL is derived once at construction from tR and comes to about 0.0855. Later changes to tR do
    ''' not reach it.
    ''' </summary>
    Public tL As Double = tR / 1.17
    Public tauLp As Double = 2275.0
    Public tauLn As Double = 1494.9999999999998
    Public VL As Double = -2.0
    Public deltaVL As Double = 7.0
    Public pa As Double = 0.0625
    Public pb As Double = 14.0
    Public KL As Double = 0.00024200000000000003
    Public VshiftLCC As Double = 2.0

    'ICaL permeabilities
    Private perNa_ICaL As Double = 0.0000185 * PCaL
    Private perK_ICaL As Double = 0.000367 * PCaL * 4.0
    ''' <summary>
    ''' Gives ATPfactor = 1 / (1 + (1.4/6)^3), about 0.987, in ICaL4stateAmplitude.
    ''' </summary>
    Private ATPCaL As Double = 6.0

    'INaK parameters
    Public fNaK As Double = 1.0
    ''' <summary>
    ''' Rates and dissociation constants of the pump cycle. INaKsub scales each Kd by exp(dV x F v /
    ''' (R T)), so at v = -80 KdNae becomes 26.8 x exp(0.44 x -2.995), about 7.2 mM.
    ''' </summary>
    Private k1p_NaK As Double = 0.72
    Private k1m_NaK As Double = 0.08
    Private k2p_NaK As Double = 0.08
    Private k2m_NaK As Double = 0.008
    Private k3p_NaK As Double = 4.0
    Private k3m_NaK As Double = 8000.0
    Private k4p_NaK As Double = 0.3
    Private k4m_NaK As Double = 0.2
    Private KdKe0_NaK As Double = 0.8
    Private KdKi0_NaK As Double = 18.8
    Private KdNae0_NaK As Double = 26.8
    Private KdNai0_NaK As Double = 5.0
    Private KdMgATP_NaK As Double = 0.6
    ''' <summary>
    ''' The pump moves 3 Na out and 2 K in per cycle, one net positive charge. INaKsub multiplies
    ''' INaK by these values to split it by ion.
    ''' </summary>
    Private stoiNa_NaK As Double = 3.0
    Private stoiK_NaK As Double = -2.0
    Private dV_Nae_NaK As Double = 0.44
    Private dV_Nai_NaK As Double = -0.14
    Private dV_Ke_NaK As Double = 0.23
    Private dV_Ki_NaK As Double = -0.14

    'IKs parameters
    Public perNa_IKs As Double = 0.04 * PKs
    Private b2_IKs As Double = 0.000296
    Private a3_IKs As Double = 0.0003
    Private b3_IKs As Double = 0.03

    Public SSIK1kinetics As Boolean = False
    Private perK_ILCa As Double = 0.00273

    'INCX parameters
    Private a1off_NCX As Double = 0.0015
    Private a1on_NCX As Double = 0.002
    Private b1off_NCX As Double = 0.0000005
    Private b1on_NCX As Double = 0.0012
    Private a2off_NCX As Double = 0.02
    Private a2on_NCX As Double = 0.00006
    Private b2off_NCX As Double = 0.0002
    Private b2on_NCX As Double = 0.18
    Private KmNao_NCX As Double = 87.5
    Private KmNai_NCX As Double = 20.74854
    Private KmCao_NCX As Double = 1.38
    Private KmCai_NCX As Double = 0.0184
    Private Kmact_NCX As Double = 0.004
    Private nHNa_NCX As Double = 3.0
    ''' <summary>
    ''' Puts 0.32 of the voltage dependence on the forward exponential and 0.68 on the reverse one
    ''' in INCXsub.
    ''' </summary>
    Private partition_NCX As Double = 0.32
    Private k3_NCX As Double = 1.0
    Private k4_NCX As Double = 1.0

    ' voltage step for numerical slope conductances
    Private dV As Double = 0.2

    ''' <summary>
    ''' When True, Contraction sets halfSL to isometricL instead of searching for force balance.
    ''' </summary>
    Public IsoMetric As Boolean = False
    Public TSt = 23

    'Model for the mechanical concentration of Ca
    Public Yb As Double = 0.1816
    Public Zb As Double = 0.1397

    '******************************************************************************************************
    'Inactivation of cross-bridge formation depending on the half sarcomere length
    Public ratef As Double = 0.0023

    'Reference Half Sarcomere Length
    Public eqvhalfSL As Double = 1.15

    ''' <summary>
    ''' Width factor of the Gaussian in halfSL - eqvhalfSL that scales ratef in Contraction.
    ''' </summary>
    Public convertF As Double = 15.0
    '****************************************************************************************************

    'Transition Rate of weakly bound to strongly bound cross-bridge
    Public Yp As Double = 0.1397
    Public Zp As Double = 0.2095

    'Transition Rate of detachment from the attached state
    Public Yr As Double = 0.1397
    Public Zr As Double = 7.2626

    'Rate that the detached cross bridge goes back to the free state
    Public Yq As Double = 0.2328
    Public Zq As Double = 0.3724

    'Rate that the free cross bridge attaches to a thin filament
    Public Za As Double = 0.0023

    Public Yv As Double = 1.5
    Public Yvd As Double = Yv

    'Decay of cross bridge attachment with the half length of the sarcomere
    Public Yd As Double = 0.0333

    Public Yc As Double = 1.0
    Public Lc As Double = 1.2

    'Reference of weakly bound cross bridge state
    Public hwr As Double = 0.0001

    'Reference of strongly bound cross bridge state
    Public hpr As Double = 0.006

    ''' <summary>
    ''' Relaxation rate of hw and hp back to hwr and hpr.
    ''' </summary>
    Public rateB As Double = 0.5

    'Effective stiffness of the cross-bridge
    Public Ap As Double = 2700.0

    'Elastic Constant
    Public Aw As Double = 540.0
    ''' <summary>
    ''' Passive force is Fp = Ke (L - L0)^5 + Le (L - L0). With L0 = 0.97 and L = 1.07 it is 105000
    ''' x 1e-5 + 10 x 0.1 = 2.05.
    ''' </summary>
    Public Ke As Double = 105000.0
    Public L0 As Double = 0.97

    Public Le As Double = 10.0
    '*****************************************************************************************************

    ' Mitochondrial energy reactions
    Public k_DH As Double = 0.0016048833333333335 * ampRatio
    Public Km_DH As Double = 100.0 ' mM
    Public pD_DH As Double = 0.8
    Public k_C1 As Double = 1.3660166666666668E-05 * ampRatio
    Public k_C3 As Double = 7.798333333333333E-06 * ampRatio
    Public k_C4 As Double = 0.4116 * ampRatio
    Public Km_C4 As Double = 0.15
    Public k_LK1 As Double = 1.4293E-07 * ampRatio
    Public k_LK2 As Double = 0.038 ' mV-1
    Public k_SN As Double = 0.0019617666666666665 * ampRatio
    ''' <summary>
    ''' mitRate divides this by R x tempK, giving 31900 / (8.3143 x 310), about 12.38.
    ''' </summary>
    Public dG_SN0 As Double = 31900 ' J/mol
    Public k_ANT As Double = 0.00311975 * ampRatio
    Public Km_ANT As Double = 0.0025
    Public fANT As Double = 0.65
    Public k_PiT As Double = 3.96855 * ampRatio
    Public k_Kuni As Double = 1.6666666666666669E-10 * ampRatio
    Public k_KHex As Double = 0.00005755 * ampRatio

    'Cyt reaction rate constants
    Public kCKf As Double = 110.09333333333333 * Vol_cyt
    Public kCKb As Double = 0.00005 * Vol_cyt
    Public kAKf As Double = 49.283 * Vol_cyt
    Public kAKb As Double = 1.3003466666666665 * Vol_cyt
    Public kEFF As Double = 0.00016666666666666666 * Vol_cyt

#Region "CONSERVATION"
    ''' <summary>
    ''' Has no body, so calling it changes nothing.
    ''' </summary>
    Private Sub Conservation()

    End Sub

#End Region

    ''' <summary>
    ''' Advances the whole cell by one explicit step of length dt. Each routine below reads fields
    ''' written by the ones before it, and the order is required.
    ''' </summary>
    Public Sub ModelCell(ByVal sweepTime As Double, ByVal onset As Double, ByVal offset As Double, ByVal dt As Double)

        ' Vclampsub reads the field, so it must hold the step this call integrates with.
        Me.dt = dt
        ' Must come first because the MgATP_cyt, MgADP_cyt and Pifree_cyt it derives feed SERCATC,
        ' INaKsub and cytRate later in the step.
        cytConcentrations()
        ' Turns the integrated Ca totals into free Ca and diffusion fluxes before any current
        ' reads a Cafree value.
        IonHomeostasis()
        ' Besides the sarcolemmal currents, this sets GHKCa_jnc, fVmAct and ATPfactor, which CaRU
        ' reads inside SRCadynamics.
        MembraneCurrent(Vm)
        SRCadynamics()
        ' Needs the junctional LCC currents that CaRU produced in SRCadynamics.
        MembranePotential(sweepTime)
        ' Uses free blk Ca. The dATP_contraction it computes is later added into ATP use by
        ' cytRate.
        Contraction(Cafree_blk)
        ' Combines the SR fluxes from SRCadynamics with the compartment totals from
        ' MembranePotential.
        dIonConcdt()
        ' Sums ATP use from the pumps and cross-bridges computed above, so it must follow them.
        EnergyMetabolism()
        ' Runs last so that every state advances from derivatives taken at the same instant.
        EulerIntegration(dt)

    End Sub

#Region "EULER METHOD"

    ''' <summary>
    ''' Forward Euler: each integrated state x becomes x + dxdt x dt. For example, dVmdt = 2 with dt
    ''' = 0.01 raises Vm by 0.02. States derived by conservation (C_TM, C_LSM, Yccc, ycc, the fourth
    ''' NCX and NaK states) and free Ca are not updated here; the next call recomputes them.
    ''' </summary>
    Public Sub EulerIntegration(ByVal dt As Double)

        Vm = Vm + dVmdt * dt

        ' Only the three blk buffers are dynamic. Junction and iz buffers are solved at
        ' equilibrium in IonHomeostasis.
        TnChCa = TnChCa + dTnChCadt * dt

        CaMCa = CaMCa + dCaMCadt * dt

        bufferSRCa = bufferSRCa + dSRCadt * dt

        Catot_jnc = Catot_jnc + dCatot_jncdt * dt
        Catot_iz = Catot_iz + dCatot_izdt * dt
        Catot_blk = Catot_blk + dCatot_blkdt * dt

        ' Multiplying by fixzero_slowVariable lets a caller freeze Na and K while the faster
        ' states keep moving.
        Nai = Nai + dNaidt * dt * fixzero_slowVariable
        Ki = Ki + dKidt * dt * fixzero_slowVariable

        ' These overrides last only until IonHomeostasis recomputes free Ca from the totals at the
        ' start of the next ModelCell.
        If fixCaconc = "true" Then
            Cafree_jnc = 0.00004065
            Cafree_iz = 0.00004065
            Cafree_blk = 0.00004065
        End If

        ' SR uptake Ca is free, while the release store advances its total and CaBuffSRrl derives
        ' the free value.
        Ca_SRup = Ca_SRup + dCa_SRupdt * dt
        Catot_SRrl = Catot_SRrl + dCato_SRrldt * dt

        '***********************************************************************************INa
        O_TM = O_TM + dO_TMdt * dt
        I2_TM = I2_TM + dI2_TMdt * dt
        Is_TM = Is_TM + dIs_TMdt * dt

        O_LSM = O_LSM + dO_LSMdt * dt
        I1_LSM = I1_LSM + dI1_LSMdt * dt
        ' The late-mode slow states stop when fixzero_INaLslowgate is 0.
        I2_LSM = I2_LSM + dI2_LSMdt * dt * fixzero_INaLslowgate
        Is_LSM = Is_LSM + dIs_LSMdt * dt * fixzero_INaLslowgate
        'END OF INa **************************************************************************

        Yooo = Yooo + dYooodt * dt
        Yooc = Yooc + dYoocdt * dt
        Ycoo = Ycoo + dYcoodt * dt
        Ycoc = Ycoc + dYcocdt * dt
        Ycco = Ycco + dYccodt * dt
        Yoco = Yoco + dYocodt * dt
        Yocc = Yocc + dYoccdt * dt

        ' Ycc_iz and Ycc_blk are likewise derived in ICaL4stateGating and are not integrated.
        Yco_iz = Yco_iz + dYco_izdt * dt
        Yoc_iz = Yoc_iz + dYoc_izdt * dt
        Yoo_iz = Yoo_iz + dYoo_izdt * dt

        Yco_blk = Yco_blk + dYco_blkdt * dt
        Yoc_blk = Yoc_blk + dYoc_blkdt * dt
        Yoo_blk = Yoo_blk + dYoo_blkdt * dt

        y1_IKr = y1_IKr + dy1_IKrdt * dt
        y2_IKr = y2_IKr + dy2_IKrdt * dt
        y3_IKr = y3_IKr + dy3_IKrdt * dt

        Ov_IKs = Ov_IKs + dOv_IKsdt * dt
        C2IKs_iz = C2IKs_iz + dC2IKs_izdt * dt
        OcIKs_iz = OcIKs_iz + dOcIKs_izdt * dt
        C2IKs_blk = C2IKs_blk + dC2IKs_blkdt * dt
        OcIKs_blk = OcIKs_blk + dOcIKs_blkdt * dt

        y1_IKto = y1_IKto + dy1_IKtodt * dt
        y2_IKto = y2_IKto + dy2_IKtodt * dt
        Pbspm = Pbspm + dPbspmdt * dt

        ' The fourth NCX state is one minus these three and is recomputed in INCXsub.
        E1NCX_iz = E1NCX_iz + dE1NCX_izdt * dt
        I1NCX_iz = I1NCX_iz + dI1NCX_izdt * dt * fixzero_slowVariable
        I2NCX_iz = I2NCX_iz + dI2NCX_izdt * dt

        E1NCX_blk = E1NCX_blk + dE1NCX_blkdt * dt
        I1NCX_blk = I1NCX_blk + dI1NCX_blkdt * dt * fixzero_slowVariable
        I2NCX_blk = I2NCX_blk + dI2NCX_blkdt * dt

        ' The fourth pump state M is one minus these three and is recomputed in INaKsub.
        P1_6_NaK = P1_6_NaK + dP1_6_NaKdt * dt
        P7_NaK = P7_NaK + dP7_NaKdt * dt
        P8_13_NaK = P8_13_NaK + dP8_13_NaKdt * dt

        ' Free troponin TS is not integrated; Contraction recomputes it from TSt.
        TSCa3 = TSCa3 + dTSCa3dt * dt
        TSCa3W = TSCa3W + dTSCa3Wdt * dt
        TSCa3S = TSCa3S + dTSCa3Sdt * dt
        TSS = TSS + dTSSdt * dt
        TSW = TSW + dTSWdt * dt

        ' Contraction may already have moved hp and hw during its length search earlier in the
        ' step, and here their relaxation is added on top.
        hw = hw + dhwdt * dt * fixzero_slowVariable
        hp = hp + dhpdt * dt * fixzero_slowVariable

        ' With intactMit False the metabolites keep their values, although their rates were
        ' computed.
        If Not intactMit Then Exit Sub
        ATPt_cyt = ATPt_cyt + dATPt_cytdt * dt * fixzero_slowVariable
        ADPt_cyt = ADPt_cyt + dADPt_cytdt * dt * fixzero_slowVariable
        Pi_cyt = Pi_cyt + dPi_cytdt * dt * fixzero_slowVariable
        PCr_cyt = PCr_cyt + dPCr_cytdt * dt * fixzero_slowVariable

        ATPt_mit = ATPt_mit + dATPt_mitdt * dt * fixzero_slowVariable
        Pi_mit = Pi_mit + dPi_mitdt * dt * fixzero_slowVariable
        NADH_mit = NADH_mit + dNADH_mitdt * dt * fixzero_slowVariable
        H_mit = H_mit + dH_mitdt * dt * fixzero_slowVariable
        K_mit = K_mit + dK_mitdt * dt * fixzero_slowVariable
        UQr_mit = UQr_mit + dUQr_mitdt * dt * fixzero_slowVariable
        ctCrd_mit = ctCrd_mit + dctCrd_mitdt * dt * fixzero_slowVariable
        dpsi = dpsi + ddpsidt * dt * fixzero_slowVariable

    End Sub
#End Region

#Region "ENERGY METABOLISM"

    ''' <summary>
    ''' mitConcentrations must precede mitRate because the rates use the redox potentials and dp it
    ''' derives. cytRate needs vDH from mitRate for vglyc. dydt_mit combines all of them last.
    ''' cytConcentrations is not called here; ModelCell calls it at the start of the step.
    ''' </summary>
    Public Sub EnergyMetabolism()

        mitConcentrations()
        mitRate()
        cytRate()
        dydt_mit()

    End Sub

#End Region

#Region "MEMBRANE CURRENT and CLAMP"

    ''' <summary>
    ''' Applies I clamp to the cell.
    ''' </summary>
    ''' <param name="t"></param>
    ''' <remarks></remarks>
    Private Sub Iclampsub(ByRef t As Double)

        Iapl_blk = 0
        ' The window is half-open: with the defaults Samplitude applies for 50 <= t < 53. Because
        ' dVmdt subtracts Iapl_blk, a negative Samplitude depolarizes.
        If t >= ItestOn And t < ItestOff Then
            Iapl_blk = Samplitude
        Else
            Iapl_blk = 0
        End If

    End Sub

    Private Sub Vclampsub(ByRef t As Double, ByVal vtest As Double)
        ' A proportional clamp. Since dVmdt = -Itot_cell - Iapl_blk, this choice gives dVmdt =
        ' (target - Vm) x b, so one Euler step moves Vm by a fifth of the gap whatever dt is. With
        ' dt = 0.01, b = 20: from Vm = -80 toward 0, dVmdt is 1600 and Vm becomes -64.
        Dim b As Double = 1.0 / (5.0 * dt)
        If t >= VtestOn And t < VtestOff Then
            Iapl_blk = -Itot_cell - (vtest - Vm) * b
        Else
            Iapl_blk = -Itot_cell - (Vhold - Vm) * b
        End If
    End Sub

    ''' <summary>
    ''' Calculate the total cell current
    ''' </summary>
    ''' <param name="v"></param>
    ''' <remarks></remarks>
    Public Sub MembraneCurrent(ByVal v As Double)

        ' Must run first, because every GHK-based current and the EK used by IK1, IKr and IKATP
        ' come from it. It is passed the field Vm, which equals v when ModelCell is the caller.
        NernstGHK(Vm)

        '      INa 
        INarate(v)
        INasub(v, GHKNa, GHKK, INaT_Na_cyt, INaT_K_cyt, INaL_Na_cyt, INaL_K_cyt)
        INaT = INaT_Na_cyt + INaT_K_cyt
        INaL = INaL_Na_cyt + INaL_K_cyt
        INa = INaT + INaL

        '      ICaL
        ICaL4stateGating(v, Cafree_iz, Yco_iz, Yoo_iz, Yoc_iz, dYco_izdt, dYoo_izdt, dYoc_izdt)
        ICaL4stateAmplitude(FrcCaL_iz, Yoo_iz, GHKCa_iz, GHKNa, GHKK, ICaLCa_iz, ICaLNa_iz, ICaLK_iz)

        ICaL4stateGating(v, Cafree_blk, Yco_blk, Yoo_blk, Yoc_blk, dYco_blkdt, dYoo_blkdt, dYoc_blkdt)
        ICaL4stateAmplitude(FrcCaL_blk, Yoo_blk, GHKCa_blk, GHKNa, GHKK, ICaLCa_blk, ICaLNa_blk, ICaLK_blk)

        ' MembraneCurrent runs before SRCadynamics, so at this point the junctional terms still
        ' hold the values CaRU set in the previous ModelCell call.
        ICaL = ICaLCa_jnc + ICaLNa_jnc + ICaLK_jnc + ICaLCa_iz + ICaLNa_iz + ICaLK_iz + ICaLCa_blk + ICaLNa_blk + ICaLK_blk
        ICaL_jnc = ICaLCa_jnc + ICaLNa_jnc + ICaLK_jnc
        ICaL_iz = ICaLCa_iz + ICaLNa_iz + ICaLK_iz
        ICaL_blk = ICaLCa_blk + ICaLNa_blk + ICaLK_blk

        '      Background channels 
        ICabsub(Frc_iz, GHKCa_iz, ICab_iz)
        ICabsub(Frc_blk, GHKCa_blk, ICab_blk)
        ICab = ICab_iz + ICab_blk

        '      IK1 
        IK1sub(v, EK, Pbspm, dPbspmdt)
        IK1 = IK1_K_cyt

        '      IKr 
        IKrsub(v)
        IKr = IKr_K_cyt

        '      IKs 
        VgateIKs(v, Ov_IKs, dOv_IKsdt)
        IKsKyotosub(Cafree_iz, Frc_iz, IKs_K_iz, IKs_Na_iz, Ov_IKs, C2IKs_iz, OcIKs_iz, dOcIKs_izdt, dC2IKs_izdt, pO_IKs_iz)
        IKsKyotosub(Cafree_blk, Frc_blk, IKs_K_blk, IKs_Na_blk, Ov_IKs, C2IKs_blk, OcIKs_blk, dOcIKs_blkdt, dC2IKs_blkdt, pO_IKs_blk)
        IKs = IKs_K_iz + IKs_K_blk + IKs_Na_iz + IKs_Na_blk
        IKs_iz = IKs_K_iz + IKs_Na_iz
        IKs_blk = IKs_K_blk + IKs_Na_blk

        '      IK(pl) 
        IKplsub(v)
        IKpl = IKpl_K_cyt

        '      Ito
        IKtoEndosub(v, IKto_K_cyt, IKto_Na_cyt, y1_IKto, y2_IKto, dy1_IKtodt, dy2_IKtodt)
        IKto = IKto_Na_cyt + IKto_K_cyt

        '      IbNSC
        IbNSCsub()
        IbNSC = IbNSC_K_cyt + IbNSC_Na_cyt

        '      ILCa
        ILCasub(Cafree_iz, Frc_iz, ILCa_Na_iz, ILCa_K_iz, pO_LCa_iz)
        ILCasub(Cafree_blk, Frc_blk, ILCa_Na_blk, ILCa_K_blk, pO_LCa_blk)
        ILCa = ILCa_Na_iz + ILCa_K_iz + ILCa_Na_blk + ILCa_K_blk
        ILCa_iz = ILCa_Na_iz + ILCa_K_iz
        ILCa_blk = ILCa_Na_blk + ILCa_K_blk

        '      IKATP
        IKATPsub(v)
        IKATP = IKATPK_cyt

        '      INaK
        INaKsub(1.0, v, Nai, Ki, MgATP_cyt, MgADP_cyt, INaK, INaK_Na_cyt, INaK_K_cyt, dATP_NaK, P1_6_NaK, P7_NaK, P8_13_NaK, dP1_6_NaKdt, dP7_NaKdt, dP8_13_NaKdt)

        '      INCX 
        INCXsub(FrcNCX_iz, v, Nai, Cafree_iz, INCX_iz, INCXNa_iz, INCXCa_iz, E1NCX_iz, I1NCX_iz, I2NCX_iz, dE1NCX_izdt, dI1NCX_izdt, dI2NCX_izdt)
        INCXsub(FrcNCX_blk, v, Nai, Cafree_blk, INCX_blk, INCXNa_blk, INCXCa_blk, E1NCX_blk, I1NCX_blk, I2NCX_blk, dE1NCX_blkdt, dI1NCX_blkdt, dI2NCX_blkdt)

        ' Since the Na part is 3 x INCX and the Ca part is -2 x INCX, this sum equals INCX_iz +
        ' INCX_blk.
        INCX = INCXNa_iz + INCXCa_iz + INCXNa_blk + INCXCa_blk

        '      IPMCA
        IPMCAsub(Frc_iz, Cafree_iz, IPMCA_Ca_iz, dATP_PMCA_iz)
        IPMCAsub(Frc_blk, Cafree_blk, IPMCA_Ca_blk, dATP_PMCA_blk)
        IPMCA = IPMCA_Ca_iz + IPMCA_Ca_blk

    End Sub

    ''' <summary>
    ''' Calculates the total current and dVm.
    ''' </summary>
    ''' <param name="sweeptime"></param>
    ''' <remarks></remarks>
    Public Sub MembranePotential(ByVal sweeptime As Double)
        '--------------------------------------------------------------------------------
        '      Total current  
        '--------------------------------------------------------------------------------
        ItotCa_jnc = ICaLCa_jnc
        ItotCa_iz = ICaLCa_iz + IPMCA_Ca_iz + INCXCa_iz + ICab_iz
        ItotCa_blk = ICaLCa_blk + IPMCA_Ca_blk + INCXCa_blk + ICab_blk

        ItotNa_cyt = ICaLNa_jnc + ICaLNa_iz + ICaLNa_blk + (INCXNa_iz + INCXNa_blk) + (IKs_Na_iz + IKs_Na_blk) + INaT_Na_cyt + INaL_Na_cyt + INaK_Na_cyt + IKto_Na_cyt + IbNSC_Na_cyt + ILCa_Na_iz + ILCa_Na_blk

        ' These accumulators add to themselves on every call, so their values depend on how many
        ' steps have run since they were last set.
        Sig_INa = Sig_INa + INaT_Na_cyt + INaL_Na_cyt
        Sig_INCXNa += (ICaLCa_jnc + ICaLCa_iz + ICaLCa_blk) * 3 / 2
        Sig_allNa = Sig_allNa + (ICaLCa_jnc + ICaLCa_iz + ICaLCa_blk) * 3 / 2 + INaT_Na_cyt + INaL_Na_cyt + (IKs_Na_iz + IKs_Na_blk) + IKto_Na_cyt + IbNSC_Na_cyt + (ILCa_Na_iz + ILCa_Na_blk) + ICab_blk * 3 / 2

        ItotK_cyt = ICaLK_jnc + ICaLK_iz + ICaLK_blk + INaT_K_cyt + INaL_K_cyt + IK1_K_cyt + IKr_K_cyt + (IKs_K_iz + IKs_K_blk) + IKto_K_cyt + IKpl_K_cyt + INaK_K_cyt + IKATPK_cyt + IbNSC_K_cyt + ILCa_K_iz + ILCa_K_blk

        ' Zeroing all ionic totals makes dVmdt depend on Iapl_blk alone, and dIonConcdt then sees
        ' no sarcolemmal flux. Samplitude is zeroed too and stays zero after IsMClamp is cleared.
        If IsMClamp = True Then
            ItotCa_jnc = 0
            ItotCa_iz = 0
            ItotCa_blk = 0
            ItotNa_cyt = 0
            ItotK_cyt = 0
            Samplitude = 0
        End If

        Itot_Ca = ItotCa_jnc + ItotCa_iz + ItotCa_blk
        Itot_Na = ItotNa_cyt
        Itot_K = ItotK_cyt
        Itot_cell = Itot_Ca + Itot_Na + Itot_K

        ' Each clamp routine rewrites Iapl_blk. With no matching mode the previous value is
        ' reused.
        Select Case clampMode
            Case "Iclamp" : Iclampsub(sweeptime)
            Case "Vclamp" : Vclampsub(sweeptime, Vtest)
        End Select

        ' Currents enter here without division by Cm, while dIonConcdt multiplies them by Cm to
        ' get total charge, so the currents are carried per unit capacitance.
        dVmdt = (-Itot_cell) - Iapl_blk

    End Sub

    ''' <summary>
    ''' Converts each ion's current to an amount by multiplying by Cm and dividing by zF, adds the
    ''' SR and diffusion fluxes, and divides by the compartment volume. For example, ItotCa_iz =
    ''' -0.1 gives 0.1 x 177 / 192.97 = 0.0917, and dividing by 699.2 gives +1.31e-4 mM per time
    ''' unit.
    ''' </summary>
    Public Sub dIonConcdt()

        '     dCatot_jncdt ==> [Cafree_jnc]
        dCatot_jncdt = (-ItotCa_jnc * Cm / (2 * Faraday) + (Jrel_SR + Jleak_SR) - JCa_jnciz) / Vol_jnc

        '     dCatot_izdt ==> [Cafree_iz]
        dCatot_izdt = (-ItotCa_iz * Cm / (2 * Faraday) + JCa_jnciz - JCa_izblk) / Vol_iz

        '     dCatot_blkdt ==> [Cafree_blk]
        dCatot_blkdt = (-ItotCa_blk * Cm / (2 * Faraday) - JSERCA + JCa_izblk) / Vol_blk

        '     dNaidt ==> [Nai]
        dNaidt = -Itot_Na * Cm / (Vol_cyt * Faraday)

        '     dKidt ==> [Ki]
        dKidt = -(Itot_K + Iapl_blk) * Cm / (Vol_cyt * Faraday)

        'SR Ca concentrations
        dCa_SRupdt = JSERCA / Vol_SRup - Jtrans_SR / Vol_SRup
        ' Transfer fills the release store and release plus leak drain it. Each flux is divided by
        ' the volume of the store it changes.
        dCato_SRrldt = Jtrans_SR / Vol_SRrl - Jrel_SR / Vol_SRrl - Jleak_SR / Vol_SRrl

    End Sub

#End Region

#Region "CA BUFFERING"

    ''' <summary>
    ''' The free Ca of all three compartments must be known before BoundaryDiffusion, which uses
    ''' them together.
    ''' </summary>
    Public Sub IonHomeostasis()

        Call CaBuffblk()
        Call CaBuffiz()
        Call CaBuffjnc()
        Call CaBuffSRrl()
        Call BoundaryDiffusion()
    End Sub

#End Region

#Region "SARCOPLASMIC RETICULUM Ca CYCLING"
    ''' <summary>
    ''' TransferCaSR uses the Cafree_SRrl solved in IonHomeostasis. CaRU needs the GHK terms and
    ''' fVmAct from MembraneCurrent, and SERCATC needs the nucleotide levels from cytConcentrations.
    ''' </summary>
    Public Sub SRCadynamics()
        Call TransferCaSR(Ca_SRup, Cafree_SRrl, Jtrans_SR)
        Call CaRU(Vm, FrcCaL_jnc, GHKNa, GHKK, ICaLCa_jnc, ICaLNa_jnc, ICaLK_jnc, Jrel_SR, Jleak_SR)
        Call SERCATC(Cafree_blk, Ca_SRup, JSERCA, dATP_SERCA)
    End Sub

    ''' <summary>
    ''' Transfer of Ca from the uptake to the release site of the SR
    ''' </summary>
    ''' <param name="Ca_SRup"></param>
    ''' <param name="Ca_SRrl"></param>
    ''' <param name="Jtrans_SR"></param>
    ''' <remarks></remarks>
    Private Sub TransferCaSR(ByVal Ca_SRup As Double, ByVal Ca_SRrl As Double, ByRef Jtrans_SR As Double)

        ' Linear transfer, positive when the uptake store is higher.
        Jtrans_SR = (Ptrans * (Ca_SRup - Ca_SRrl)) * freezeSR

    End Sub

    ''' <summary>
    ''' SARCOENDOPLASMIC RETICULUM ATPase
    ''' </summary>
    ''' <param name="Cai"></param>
    ''' <param name="CaSR"></param>
    ''' <param name="JSERCA"></param>
    ''' <param name="dATP_SERCA"></param>
    ''' <remarks></remarks>
    Private Sub SERCAsub(ByVal Cai As Double, ByVal CaSR As Double,
                         ByRef JSERCA As Double, ByRef dATP_SERCA As Double)

        ' A second SERCA scheme with the same outputs. SRCadynamics calls SERCATC instead.
        Dim KmC1, cT, C1, C2, C3, C4, Vmaxf, Vmaxc, KmC, KT, KmSR, KPia As Double
        Dim stoiATP_SERCA As Double = 2.0

        '     Parameters:
        Vmaxc = 0.01
        Vmaxf = 0.05
        KmC = 0.0003
        KmSR = 0.0003
        Dim KmP As Double = 0.8
        Dim KmSRP As Double = 0.8
        cT = 1.0
        KmC1 = 1.0
        KT = KmC * KmC1
        KPia = KmSR * KmC1

        C1 = 0.2 * Cai * Cai * ATPt_cyt / (KT * KPia * Vmaxc) / (Pifree_cyt / stoiATP_SERCA + (1.0 + Cai / KT + Cai * Cai / (KT * KPia)) * (1.0 + ATPt_cyt / Vmaxc))
        C2 = 0.1 * Pifree_cyt / stoiATP_SERCA / (Pifree_cyt / stoiATP_SERCA + (1.0 + Cai / KT + Cai * Cai / (KT * KPia)) * (1.0 + ATPt_cyt / Vmaxc))
        C3 = 0.1 / (1.0 + CaSR / KmP + CaSR * CaSR / (KmP * KmSRP)) / (1.0 + ADPt_cyt / Vmaxf)
        C4 = 0.1 * CaSR * CaSR / (KmP * KmSRP) / (1.0 + CaSR / KmP + CaSR * CaSR / (KmP * KmSRP)) / (1.0 + Vmaxf / ADPt_cyt)

        Dim ZEN As Double = ((C3 * C1) - (C4 * C2)) / (C1 + C2 + C3 + C4)

        '   Variable conversions:
        JSERCA = cT * ampISERCA * ZEN / (2.0 * Faraday) * freezeSR
        dATP_SERCA = JSERCA / 2.0

    End Sub

    ''' <summary>
    ''' Net SERCA turnover from a three-state cycle. The numerator is the forward rate product minus
    ''' the backward one, and the denominator sums the state weights, so the sign of JSERCA follows
    ''' which direction dominates. MgATP drives the forward step and MgADP with Pi the reverse.
    ''' </summary>
    Public Sub SERCATC(ByVal Cai As Double, ByVal Casr As Double, ByRef JSERCA As Double, ByRef dATP_SERCA As Double)

        Dim k21a, kba1, kba2, cT, k21b, k32b, k12b, denom As Double

        'PARAMETERS for SERCA 
        Dim KmCa As Double = 1.7
        Dim kca1 As Double = 0.0027
        Dim kca2 As Double = 1.378
        k21a = 25900.0 * MgATP_cyt
        ' Hill terms with exponent 1.7. Cytosolic Ca far above kca1 pushes kba1 toward 2540 and
        ' k21b toward 0, and high SR Ca does the opposite on the luminal side.
        kba1 = 2540.0 / (1.0 + Math.Pow(kca1 / Cai, KmCa))
        kba2 = 5.35 / (1.0 + Math.Pow(Casr / kca2, KmCa))
        k21b = 0.1972 / (1.0 + Math.Pow(Cai / kca1, KmCa))
        k32b = 25435.0 * MgADP_cyt / (1.0 + Math.Pow(kca2 / Casr, KmCa))
        k12b = 149.0 * Pifree_cyt
        denom = kba1 * kba2 + k21b * kba2 + k21b * k32b + k21a * kba2 + k32b * k21a + k32b * k12b + k21a * kba1 + k12b * k21b + k12b * kba1
        Dim numer As Double = k21a * kba1 * kba2 - k21b * k32b * k12b
        Dim ZEN As Double = numer / denom * 6.86
        cT = 1.0

        ' dATP_SERCA is half of JSERCA, which is two Ca per ATP. JSERCA leaves the blk compartment
        ' and enters the uptake store in dIonConcdt.
        JSERCA = cT * ampISERCA * ZEN / (2.0 * Faraday) * freezeSR / 1000.0
        dATP_SERCA = JSERCA / 2.0

    End Sub

#End Region

    ''' <summary>
    ''' Computes Nernst, GHK, slope and zero-current values for the three Ca compartments (z = 2),
    ''' Na and K.
    ''' </summary>
    Public Sub NernstGHK(ByVal v As Double)

        GHKNernst(ECa_jnc, ErevCa_jnc, GHKCa_jnc, dGHKCa_jnc, v, Cafree_jnc, Cao, 2)
        GHKNernst(ECa_iz, ErevCa_iz, GHKCa_iz, dGHKCa_iz, v, Cafree_iz, Cao, 2)
        GHKNernst(ECa_blk, ErevCa_blk, GHKCa_blk, dGHKCa_blk, v, Cafree_blk, Cao, 2)
        GHKNernst(ENa, ErevNa, GHKNa, dGHKNa, v, Nai, Nao, 1)
        GHKNernst(EK, ErevK, GHKK, dGHKK, v, Ki, Ko, 1)

    End Sub

    Public Sub GHKNernst(ByRef ES As Double, ByRef Erev As Double, ByRef GHKS As Double, ByRef dGHKS As Double,
                        ByVal v As Double, ByVal Si As Double, ByVal Se As Double, ByVal z As Double)

        ' Nernst potential, for example EK = 26.71 x ln(4.5/140), about -91.8 mV if Ki is 140. Si
        ' of zero makes the logarithm infinite, so concentrations must stay positive.
        ES = RTF / z * Math.Log(Se / Si)
        ' At v = 0 the GHK expression is 0/0. Moving v to 1e-6 keeps it finite; GHKS then
        ' approaches Si - Se, for Na 10 - 140 = -130 if Nai is 10.
        If v > -0.00001 And v < 0.00001 Then
            v = 0.000001
        End If
        Dim exp_z2 As Double
        Dim z2 As Double = z * v / RTF
        exp_z2 = Math.Exp(-z2)
        GHKS = z2 * (Si - Se * exp_z2) / (1 - exp_z2)
        ' dGHKS is the derivative of GHKS with respect to v, divided by RTF/z to convert per unit
        ' z2 into per mV.
        dGHKS = ((Si - Se * exp_z2) / (1 - exp_z2) + (Se - Si) * z2 * exp_z2 / Math.Pow(1 - exp_z2, 2)) / (RTF / z)
        ' Tangent-line intercept: the voltage at which a linear extrapolation of the flux from v
        ' reaches zero. It differs from ES whenever the GHK curve bends.
        Erev = v - GHKS / dGHKS

    End Sub

#Region "CA BUFFERING"

    ''' <summary>
    ''' The three buffers are integrated through these rates. Free blk Ca is then total minus
    ''' everything bound, including three Ca for each Ca-bound troponin state scaled by 1/1000, the
    ''' same factor used in JCaTnC_3Ca.
    ''' </summary>
    Private Sub CaBuffblk()
        'CaM Ca binding in mM 
        dCaMCadt = KonCaM * Cafree_blk * (BtotCaM - CaMCa) - KoffCaM * CaMCa

        'TnCh Ca binding
        dTnChCadt = KonTnChCa * Cafree_blk * (BtotTnCh - TnChCa) - KoffTnChCa * TnChCa

        ' SR Ca binding
        dSRCadt = KonSR * Cafree_blk * (BtotSR - bufferSRCa) - KoffSR * bufferSRCa

        Cafree_blk = Catot_blk - (CaMCa + TnChCa + bufferSRCa + 3.0 * (TSCa3 + TSCa3W + TSCa3S) / 1000.0)

    End Sub

    Private Sub CaBuffjnc()

        ' Fixed-point solve of buffer equilibrium. Free Ca is total divided by 1 + Lf/Kd + Hf/Kd,
        ' then the free buffers are updated from that Ca. There are exactly ten passes with no
        ' convergence test, starting from the Lf_jnc and Hf_jnc kept from the previous call; on
        ' the first call they are zero, so the first pass takes free Ca equal to total.
        Cafree_jnc = Catot_jnc - (Lb_jnc + Hb_jnc)

        Dim iter As Double = 0
        Do
            Cafree_jnc = Catot_jnc / (1 + Lf_jnc / KdL_iz + Hf_jnc / KdH_iz)
            Lf_jnc = BtotL_jnc / (1 + Cafree_jnc / KdL_iz)
            Hf_jnc = BtotH_jnc / (1 + Cafree_jnc / KdH_iz)
            iter = iter + 1
        Loop While iter < 10

        Lb_jnc = BtotL_jnc - Lf_jnc
        Hb_jnc = BtotH_jnc - Hf_jnc

    End Sub

    Private Sub CaBuffiz()
        '       Free Ca (iz) mM
        'IZ compartment with a heavy and a light buffer

        Cafree_iz = Catot_iz - (Lb_iz + Hb_iz)

        ' Unlike the junction, the iz free buffers are rebuilt from the bound amounts stored in
        ' the previous call before iterating.
        Lf_iz = BtotL_iz - Lb_iz
        Hf_iz = BtotH_iz - Hb_iz

        Dim iter As Long = 0
        Do
            ' Ten passes of the same fixed-point update as the junction, warm-started from the
            ' previous step's equilibrium.
            Cafree_iz = Catot_iz / (1 + Lf_iz / KdL_iz + Hf_iz / KdH_iz)
            Lf_iz = BtotL_iz / (1 + Cafree_iz / KdL_iz)
            Hf_iz = BtotH_iz / (1 + Cafree_iz / KdH_iz)
            iter = iter + 1
        Loop While iter < 10
        Lb_iz = BtotL_iz - Lf_iz
        Hb_iz = BtotH_iz - Hf_iz

    End Sub

    Private Sub CaBuffSRrl()
        '      free SR Ca (mM), quadratic buffering in the SR lumen

        Dim a As Double
        Dim b As Double
        Dim c As Double
        Dim Catot_SRtot As Double = 0.65

        ' The constants match Btot_Csqn = 3.0 and KoffCsqn/KonCsqn = 0.65, so this solves Catot =
        ' Ca + 3 Ca/(0.65 + Ca). Taking the plus root gives the non-negative free Ca because c <=
        ' 0. For example, Catot_SRrl = 1 gives b = 2.65 and free Ca about 0.226 mM.
        a = 1.0
        b = 3.0 - Catot_SRrl + Catot_SRtot
        c = -Catot_SRtot * Catot_SRrl

        'A*y^2 + B*y + C = 0
        Cafree_SRrl = (-b + Math.Sqrt(b * b - 4.0 * a * c)) / (2.0 * a)

    End Sub

    Private Sub BoundaryDiffusion()
        'Passive flux

        JCa_jnciz = GCa_jnciz * (Cafree_jnc - Cafree_iz)
        JCa_izblk = GCa_izblk * (Cafree_iz - Cafree_blk)

    End Sub

#End Region

#Region "INa"
    '**************************************************************************************************************
    'Markov models of the fast Na current
    '**************************************************************************************************************
    Private Sub INarate(ByVal v As Double)

        'Transition model
        kC2O_INa = 1.0 / (0.0025 * Math.Exp(-v / 8.0) + 0.15 * Math.Exp(-v / 100.0))
        kOC_INa = 1.0 / (30.0 * Math.Exp(v / 12.0) + 0.53 * Math.Exp(v / 50.0))

        kOI2_TM = 1.0 / (0.0433 * Math.Exp(-v / 27.0) + 0.34 * Math.Exp(-v / 2000.0))
        kI2O_TM = 0.0001312
        ' kC2I2_TM and kI2C_TM always sum to 0.5, and their ratio makes the C-O-I2 loop obey
        ' detailed balance: kC2O x kOI2 x kI2C equals kC2I2 x kI2O x kOC.
        kC2I2_TM = 0.5 / (1.0 + (kI2O_TM * kOC_INa / kOI2_TM / kC2O_INa))
        kI2C_TM = 0.5 - kC2I2_TM

        'Slow inactivation
        kIsb_TM = 1.0 / (300000.0 * Math.Exp(v / 10.0) + 50000 * Math.Exp(v / 16.0))
        kIsf_TM = 1.0 / (0.016 * Math.Exp(-v / 9.9) + 8.0 * Math.Exp(-v / 45.0))

        ' The closed fraction comes from conservation, so the four TM states sum to 1.
        C_TM = 1.0 - Is_TM - O_TM - I2_TM

        fC_INa = 1.0 / (1.0 + Math.Exp(-(v + 48.0) / 7.0))

        dO_TMdt = I2_TM * kI2O_TM + fC_INa * C_TM * kC2O_INa - O_TM * (kOC_INa + kOI2_TM)
        dI2_TMdt = fC_INa * C_TM * kC2I2_TM + O_TM * kOI2_TM + Is_TM * kIsb_TM - I2_TM * (kI2C_TM + kI2O_TM + kIsf_TM)
        ' Is is filled from I2 and C at the same rate kIsf and emptied at 2 x kIsb. Half of the
        ' outflow goes to I2 explicitly, and the other half returns to C through conservation.
        dIs_TMdt = I2_TM * kIsf_TM + C_TM * kIsf_TM - Is_TM * 2.0 * kIsb_TM

        '**************************************************
        'INa LSM
        '************************************************** 
        kI1I2 = 0.00534 * sclI1I2 * fixzero_INaLslowgate

        ' kI1I2 above is scaled by sclI1I2 and fixzero_INaLslowgate. The late mode reuses the
        ' transient-mode rates, except for the constant I1-to-O rate.
        kOI1_LSM = kOI2_TM
        kI1O_LSM = 0.01
        kI1C_LSM = kI2C_TM
        kC2I1_LSM = kC2I2_TM
        kC2I2_LSM = kC2I2_TM * fixzero_INaLslowgate
        kI2C_LSM = kI2C_TM * fixzero_INaLslowgate
        kIsb_LSM = 1.0 / (300000.0 * Math.Exp(v / 10.0) + 50000 * Math.Exp(v / 16.0)) * fixzero_INaLslowgate
        kIsf_LSM = 1.0 / (0.016 * Math.Exp(-v / 9.9) + 8.0 * Math.Exp(-v / 45.0)) * fixzero_INaLslowgate

        ' The late mode has five states, and C_LSM is one minus the other four.
        C_LSM = 1.0 - Is_LSM - O_LSM - I1_LSM - I2_LSM

        dO_LSMdt = I1_LSM * kI1O_LSM + C_LSM * fC_INa * kC2O_INa - O_LSM * (kOC_INa + kOI1_LSM)
        dI1_LSMdt = O_LSM * kOI1_LSM + C_LSM * fC_INa * kC2I1_LSM - I1_LSM * (kI1O_LSM + kI1C_LSM + kI1I2)
        dI2_LSMdt = C_LSM * fC_INa * kC2I2_LSM + I1_LSM * kI1I2 + Is_LSM * kIsb_LSM - I2_LSM * (kI2C_LSM + kIsf_LSM)
        dIs_LSMdt = I2_LSM * kIsf_LSM + C_LSM * kIsf_LSM - Is_LSM * 2.0 * kIsb_LSM

    End Sub

    ''' <summary>
    ''' Sets C, O and I2 of TM and C, O and I1 of LSM to their steady state at v for a 3-state loop,
    ''' holding the slow states at their present field values. Each weight aO, aI, aC is a sum of
    ''' products of rates over the spanning trees pointing into that state. Here the C-I2 pair sums
    ''' to 1 and fC has its own midpoint and slope.
    ''' </summary>
    Public Sub calculateSteadyStateINa(ByVal v As Double, ByVal pIs_TM As Double, ByVal pIs_LSM As Double)

        Dim aO, aI, aC, aSum, fC, kC2I1_LSM, kC2I2_TM As Double
        Dim kCO_INa_TM As Double = 1.0 / (0.0025 * (Math.Exp(v / -8.0)) + 0.15 * (Math.Exp(v / -100.0)))
        Dim kI1C_LSM, kI1O_LSM, kI2C_TM, kI2O_TM As Double
        Dim kOC_INa_TM As Double = 1.0 / (30.0 * (Math.Exp(v / 12.0)) + 0.53 * (Math.Exp(v / 50.0)))
        Dim kOI1_LSM As Double
        Dim kOI2_TM As Double = 1.0 / (0.0433 * (Math.Exp(v / -27.0)) + 0.34 * (Math.Exp(v / -2000.0)))
        kI2O_TM = 0.0001312
        kC2I2_TM = 1.0 / (1.0 + (kI2O_TM * kOC_INa_TM / kOI2_TM / kCO_INa_TM))
        kI2C_TM = 1.0 - kC2I2_TM
        fC = 1.0 / (1.0 + Math.Exp((v + 44.1) / -6.27))

        'Transition model
        aO = fC * kCO_INa_TM * kI2O_TM + kI2C_TM * fC * kCO_INa_TM + fC * kC2I2_TM * kI2O_TM
        aI = fC * kC2I2_TM * kOI2_TM + fC * kCO_INa_TM * kOI2_TM + kOC_INa_TM * fC * kC2I2_TM
        ' Weight of C: O to C with I2 to C, O to I2 to C, or I2 to O to C.
        aC = kI2C_TM * kOC_INa_TM + kOI2_TM * kI2C_TM + kI2O_TM * kOC_INa_TM
        aSum = aO + aI + aC
        C_TM = (1.0 - Is_TM) * aC / aSum
        O_TM = (1.0 - Is_TM) * aO / aSum
        I2_TM = (1.0 - Is_TM) * aI / aSum

        'LSM
        kOI1_LSM = kOI2_TM
        kI1O_LSM = 0.01
        kI1C_LSM = kI2C_TM
        kC2I1_LSM = kC2I2_TM
        aO = fC * kC2I1_LSM * kI1O_LSM + kI1C_LSM * fC * kCO_INa_TM + kI1O_LSM * fC * kCO_INa_TM
        aI = fC * kC2I1_LSM * kOI1_LSM + kOC_INa_TM * fC * kC2I1_LSM + fC * kCO_INa_TM * kOI1_LSM
        aC = kI1C_LSM * kOC_INa_TM + kOI1_LSM * kI1C_LSM + kI1O_LSM * kOC_INa_TM
        aSum = aO + aI + aC
        ' The late-mode loop fills only what is left after Is_LSM and I2_LSM.
        C_LSM = (1.0 - Is_LSM - I2_LSM) * aC / aSum
        O_LSM = (1.0 - Is_LSM - I2_LSM) * aO / aSum
        I1_LSM = (1.0 - Is_LSM - I2_LSM) * aI / aSum

    End Sub

    Private Sub INasub(ByVal v As Double, GHKNa As Double, GHKK As Double,
                          ByRef INa_TM_Na_cyt As Double, ByRef INa_TM_K_cyt As Double, ByRef INa_LSM_Na_cyt As Double, ByRef INa_LSM_K_cyt As Double)

        'INa TM model flux
        INa_TM_Na_cyt = PNa * (1 - LSMratio) * GHKNa * O_TM
        INa_TM_K_cyt = PNa * (1 - LSMratio) * relativePK_INa * GHKK * O_TM

        'INa LSM model flux
        INa_LSM_Na_cyt = PNa * LSMratio * GHKNa * O_LSM
        INa_LSM_K_cyt = PNa * LSMratio * relativePK_INa * GHKK * O_LSM

    End Sub

#End Region

#Region "Ca Release Unit (L-type Ca channels and Ryanodine receptors)"
    Public Sub CaRU(ByVal vMem As Double, ByVal Fraction As Double, ghkNa As Double, ghkK As Double,
                    ByRef ICaLCa As Double, ByRef ICaLNa As Double, ByRef ICaLK As Double, ByRef Jrel_SR As Double, ByRef Jleak_SR As Double)

        ' The LCC conducts when both its gates are open (first two letters); the RyR conducts when
        ' its letter (third) is open.
        po_LCC = Yooo + Yooc
        po_RyR = Yooo + Ycoo + Ycco + Yoco

        ' Nanodomain Ca must be known before the RyR and LCC Ca-dependent rates below.
        Call CaNanoDomain()

        ' For states with the LCC open, RyR gating uses Ca_ndL0 as trigger and Ca_ndLR as
        ' activating Ca.
        Call RyRkineticsTA(Ca_ndL0, Ca_ndLR, kRoc, kRco)
        kYoooYooc = kRoc
        kYoocYooo = kRco

        ' With the LCC closed, the trigger is bulk junctional Ca and the activator is Ca_nd0R.
        ' These rates are then reused for the Ycco and Yoco pairs, where the LCC is also not
        ' conducting.
        Call RyRkineticsTA(Ca_nd00, Ca_nd0R, kRoc, kRco)
        kYcooYcoc = kRoc
        kYcocYcoo = kRco

        kYccoYccc = kRoc
        kYcccYcco = kRco

        kYocoYocc = kRoc
        kYoccYoco = kRco

        ' Voltage-gate rates depend only on voltage and so are the same for all four pairs that
        ' change the first letter.
        Call LCCVm(vMem, kvco, kvoc)

        kYcooYooo = kvco
        kYoooYcoo = kvoc

        kYcocYooc = kvco
        kYoocYcoc = kvoc

        kYccoYoco = kvco
        kYocoYcco = kvoc

        kYcccYocc = kvco
        kYoccYccc = kvoc

        Dim kco, koc As Double
        ' The Ca gate of the LCC inactivates at a rate proportional to the Ca of the nanodomain
        ' its state implies.
        Call LCCCa(vMem, Ca_ndLR, kco, koc)
        kYoooYoco = koc
        kYocoYooo = kco
        Call LCCCa(vMem, Ca_ndL0, kco, koc)
        kYoocYocc = koc
        kYoccYooc = kco
        Call LCCCa(vMem, Ca_nd0R, kco, koc)
        kYcooYcco = koc
        kYccoYcoo = kco
        Call LCCCa(vMem, Ca_nd00, kco, koc)
        kYcocYccc = koc
        kYcccYcoc = kco

        ' With all 24 rates set, RyRdydt forms the seven derivatives.
        Call RyRdydt()

        ' Junctional LCC currents use the field GHKCa_jnc from NernstGHK and the ATPfactor from
        ' the most recent ICaL4stateAmplitude.
        ICaLCa = Fraction * PCaL * GHKCa_jnc * po_LCC * ATPfactor
        ICaLNa = Fraction * perNa_ICaL * ghkNa * po_LCC * ATPfactor
        ICaLK = Fraction * perK_ICaL * ghkK * po_LCC * ATPfactor

        '      SR rapid release Ca
        Jrel_SR = PRyR * po_RyR * (Cafree_SRrl - Cafree_jnc) * freezeSR

        '      SR leak Ca
        Jleak_SR = PRyR * 0.000063 * 1.5 * (Cafree_SRrl - Cafree_jnc)

    End Sub

#Region "RyR and LCC"
    Private Sub CaNanoDomain()
        ' exp_v2 is evaluated at Vm before the guard below.
        Dim exp_v2 As Double = Math.Exp(-Vm / RTF2)

        ' This guard assigns the module Vm, so the nudged value persists into
        ' MembranePotential and EulerIntegration.
        If Vm > -0.00001 And Vm < 0.00001 Then Vm = 0.00001

        '   NanoDomain Ca Calculations
        Ca_ndLR = (Cafree_jnc + Cafree_SRrl * JRyR / gD_nd + exp_v2 * Cao * JLCC / gD_nd * (Vm / RTF2) / (1.0 - exp_v2)) / (1.0 + JRyR / gD_nd + JLCC / gD_nd * Vm / RTF2 / (1.0 - exp_v2))
        ' Each nanodomain value balances diffusion to bulk junctional Ca (gD_nd) against inflow
        ' from each open channel: RyR from SR Ca, LCC by a GHK term driven by Cao. That is why
        ' Ca_nd00 equals Cafree_jnc.
        Ca_nd0R = (Cafree_jnc + Cafree_SRrl * JRyR / gD_nd) / (1.0 + JRyR / gD_nd)
        Ca_ndL0 = (Cafree_jnc + exp_v2 * Cao * JLCC / gD_nd * (Vm / RTF2) / (1.0 - exp_v2)) / (1.0 + JLCC / gD_nd * Vm / RTF2 / (1.0 - exp_v2))
        Ca_nd00 = Cafree_jnc

        ' In a single-line If every statement after Then belongs to it, so both assignments
        ' depend on fixCaconc. Ca_ndL0 is left as computed.
        If fixCaconc = "true" Then Ca_ndLR = Ca_nd00 : Ca_nd0R = Ca_nd00

    End Sub

    Public Sub RyRkineticsTA(ByVal caT As Double, ByVal caA As Double, ByRef kroc As Double, ByRef krco As Double)

        ' Scales the activated opening rate.
        Const PhosFactor = 7

        ' Km_RyR falls as SR Ca rises, converted to uM: free SR Ca of 0.5 mM gives 152.55 - 60 =
        ' 92.55 uM. At about 1.27 mM or above it would reach zero or below and is set to 1.
        Km_RyR = 152.55 - 0.12 * Cafree_SRrl * 1000 ' mM -> microM
        If Km_RyR <= 0 Then Km_RyR = 1.0

        microMCaT = caT * 1000.0 ' uM
        ' Two-stage gating. The trigger Ca gives factive; with Km 92.55 and 10 uM, krco is about
        ' 0.00177, kroc 2.14 and factive about 0.00083. The final rates then use the activating Ca
        ' scaled by PhosFactor x factive / 3 and kroc / 3. Ca must be positive, because Ca^-0.25
        ' is infinite at zero.
        krco = 0.9 / (1.0 + Math.Pow(Km_RyR / microMCaT, 2.8))
        kroc = 3.8 * Math.Pow(microMCaT, -0.25)
        factive = krco / (krco + kroc)

        microMCaA = caA * 1000 ' uM
        krco = PhosFactor * factive * 0.9 / (1.0 + Math.Pow(Km_RyR / microMCaA, 2.8)) / 3.0
        kroc = 3.8 * Math.Pow(microMCaA, -0.25) / 3

    End Sub

    Public Sub RyRkinetics(ByVal caConc As Double, ByRef kroc As Double, ByRef krco As Double)
        Dim calpha As Double = caConc * 1000
    End Sub

    Private Sub RyRdydt()
        ' Yccc is one minus the others. Each derivative is the inflow from three neighbours minus
        ' the outflow to them, one letter flipping per transition.
        Yccc = 1.0 - (Yooo + Yooc + Ycoo + Ycoc + Ycco + Yoco + Yocc)
        dYooodt = kYoocYooo * Yooc + kYcooYooo * Ycoo + kYocoYooo * Yoco - Yooo * (kYoooYooc + kYoooYcoo + kYoooYoco)
        dYoocdt = kYcocYooc * Ycoc + kYoooYooc * Yooo + kYoccYooc * Yocc - Yooc * (kYoocYcoc + kYoocYooo + kYoocYocc)
        dYcoodt = kYcocYcoo * Ycoc + kYoooYcoo * Yooo + kYccoYcoo * Ycco - Ycoo * (kYcooYcoc + kYcooYooo + kYcooYcco)
        dYcocdt = kYcooYcoc * Ycoo + kYoocYcoc * Yooc + kYcccYcoc * Yccc - Ycoc * (kYcocYcoo + kYcocYooc + kYcocYccc)
        dYccodt = kYcccYcco * Yccc + kYocoYcco * Yoco + kYcooYcco * Ycoo - Ycco * (kYccoYccc + kYccoYoco + kYccoYcoo)
        dYocodt = kYoccYoco * Yocc + kYccoYoco * Ycco + kYoooYoco * Yooo - Yoco * (kYocoYocc + kYocoYcco + kYocoYooo)
        dYoccdt = kYcccYocc * Yccc + kYocoYocc * Yoco + kYoocYocc * Yooc - Yocc * (kYoccYccc + kYoccYoco + kYoccYooc)
    End Sub

    Public Sub LCCCa(ByVal v As Double, ByVal caConc As Double, ByRef kco As Double, ByRef koc As Double)

        ' Ca-dependent inactivation rate, proportional to local Ca over KL and to the voltage term
        ' fVmAct set earlier in ICaL4stateGating.
        koc = caConc / KL * fVmAct / tauLp

        Dim expV As Double = Math.Exp((v + VshiftLCC + 46) / -4.5)

        ' Recovery rate: at very negative v expV is large and the bracket tends to fVmAct + 6; at
        ' depolarized v it tends to fVmAct + 0.135.
        kco = (fVmAct + 6 * (expV + 0.0225) / (expV + 1)) / tauLn

    End Sub

#End Region

#End Region

    Public Sub ICaL4stateGating(ByVal v As Double, ByVal ca_free As Double, ByRef yco As Double, ByRef yoo As Double, ByRef yoc As Double, ByRef dycodt As Double, ByRef dyoodt As Double, ByRef dyocdt As Double)

        ' voltage-dependent transitions between ICaL channel open and closed states
        fVmAct = 1.0 / (5.55 * Math.Exp(-(v + VshiftLCC) / 7) + 0.35 * Math.Exp(-(v + VshiftLCC) / 3500))

        ' Both calls give the same pair, activation fVmAct and deactivation, so the cc-to-oc and
        ' co-to-oo steps share voltage rates.
        LCCVm(Vm, kcooo, kooco)
        LCCVm(Vm, kccoc, koccc)

        ' Like CaNanoDomain, this guard writes the module Vm, and the factor below is taken at
        ' the Vm it leaves.
        If (Vm > -0.00001) And (Vm < 0.00001) Then Vm = 0.000011
        Dim fact As Double = Math.Exp(-Vm / RTF2)

        ' Local Ca next to an open channel, formed like Ca_ndL0 but with gD_free. Open channels
        ' inactivate from this, while closed ones use the bulk ca_free in the first LCCCa call.
        Ca_loc = (ca_free + JLCC / gD_free * Cao * (Vm / RTF2 * fact) / (1.0 - fact)) / (1.0 + JLCC / gD_free * Vm / RTF2 / (1.0 - fact))

        LCCCa(Vm, ca_free, kccco, kcocc)
        LCCCa(Vm, Ca_loc, kocoo, koooc)
        ' The fourth state comes from conservation. Only yoo, with both gates open, conducts in
        ' ICaL4stateAmplitude.
        Dim ycc As Double = 1.0 - (yco + yoo + yoc)

        dycodt = kccco * ycc + kooco * yoo - (kcocc + kcooo) * yco
        dyoodt = kcooo * yco + kocoo * yoc - (kooco + koooc) * yoo
        dyocdt = koooc * yoo + kccoc * ycc - (kocoo + koccc) * yoc

    End Sub

    Public Sub LCCVm(ByVal v As Double, ByRef kco As Double, ByRef koc As Double)

        kco = fVmAct
        ' Deactivation slows as v rises; activation is the shared fVmAct.
        koc = 1.0 / (4.35 * (Math.Exp((v + VshiftLCC) / 15.0)) + 1.35 * (Math.Exp((v + VshiftLCC) / 100.0)))

    End Sub

    Public Sub ICaL4stateAmplitude(ByVal fraction As Double, ByVal pOpen As Double,
                                   ByVal ghkCa As Double, ByVal ghkNa As Double,
                                   ByVal ghkK As Double, ByRef ICaLCa As Double, ByRef ICaLNa As Double, ByRef ICaLK As Double)

        ' inhibition of CaL current by ATP
        ATPfactor = 1.0 / (1.0 + Math.Pow(1.4 / ATPCaL, 3))
        product = pOpen * ATPfactor
        ICaLCa = (fraction * PCaL) * ghkCa * product
        ICaLNa = (fraction * perNa_ICaL) * ghkNa * product
        ICaLK = fraction * perK_ICaL * ghkK * product

    End Sub

#Region "INaK"

    Public Sub INaKsub(ByVal frc As Double, ByVal v As Double, ByVal Nai As Double, ByVal Ki As Double, ByVal MgATP_cyt As Double, ByVal MgADP_cyt As Double,
                       ByRef INaK As Double, ByRef INaK_Na As Double, ByRef INaK_K As Double, ByRef dNATP_NaK As Double,
                       ByVal P1_6 As Double, ByVal P7 As Double, ByVal P8_13 As Double, ByRef dP1_6dt As Double, ByRef dP7dt As Double, ByRef dP8_13dt As Double)

        Dim A, B, C, D, E, F, G, H, eta_1 As Double

        ' Equals v / RTF, since R, tempK and Faraday are the same constants: -80 mV gives -2.995.
        Dim fsum = Faraday * v / (R * tempK)

        Dim KdKe, KdKi As Double
        Dim KdNae As Double = KdNae0_NaK * Math.Exp(dV_Nae_NaK * fsum)
        Dim KdNai As Double = KdNai0_NaK * Math.Exp(dV_Nai_NaK * fsum)
        KdKe = KdKe0_NaK * Math.Exp(dV_Ke_NaK * fsum)
        KdKi = KdKi0_NaK * Math.Exp(dV_Ki_NaK * fsum)

        Dim sigKo, sigKi, ADP_correction, sigNao As Double
        Dim sigNai As Double = Nai / KdNai
        sigNao = Nao / KdNae
        sigKi = Ki / KdKi
        sigKo = Ko / KdKe

        ADP_correction = 0
        eta_1 = ADP_correction * (2.0 * sigKi + 3.0 * sigNai + 1.0)

        ' A and H are the inward-facing forward and reverse steps, which compete Na and K for the
        ' inner sites. E and D do the same for outward sites. G and F are the ATP-dependent steps,
        ' with F driven by Pi and H_cyt.
        A = k1p_NaK * Math.Pow(sigNai, 3) / (Math.Pow(1.0 + sigNai, 3) + Math.Pow(1.0 + sigKi, 2) - 1)
        C = k2p_NaK
        E = k3p_NaK * Math.Pow(sigKo, 2) / (Math.Pow(1.0 + sigNao, 3) + Math.Pow(1.0 + sigKo, 2) - 1)
        G = k4p_NaK * MgATP_cyt / KdMgATP_NaK / (1.0 + MgATP_cyt / KdMgATP_NaK)
        B = k1m_NaK * MgADP_cyt
        D = k2m_NaK * Math.Pow(sigNao, 3) / (Math.Pow(1.0 + sigNao, 3) + Math.Pow(1.0 + sigKo, 2) - 1.0)
        F = k3m_NaK * Pifree_cyt * H_cyt / (1.0 + MgATP_cyt / KdMgATP_NaK)
        H = k4m_NaK * Math.Pow(sigKi, 2) / (Math.Pow(1.0 + sigNai, 3) + Math.Pow(1.0 + sigKi, 2) - 1.0)

        Dim M As Double = 1.0 - P1_6 - P7 - P8_13
        ' Turnover is taken across the single step between P7 and P8_13, which is net forward
        ' minus backward flow.
        Dim vNaK As Double = C * P7 - D * P8_13

        '     INaK
        INaK = frc * ampINaK * vNaK * fNaK

        INaK_Na = stoiNa_NaK * INaK
        INaK_K = stoiK_NaK * INaK

        ' ATP use per step: one ATP per cycle, with the current converted to amount by Cm /
        ' Faraday.
        dNATP_NaK = INaK * Cm / Faraday

        dP1_6dt = -A * P1_6 + B * P7 + G * M - H * P1_6
        dP7dt = -C * P7 + D * P8_13 + A * P1_6 - B * P7
        dP8_13dt = -E * P8_13 + F * M + C * P7 - D * P8_13

    End Sub
#End Region

#Region "IKr"
    Public Sub IKrsub(ByVal v As Double)
        Dim a1 As Double = 1.0 / (35.0 * Math.Exp(-v / 10.5) + 75.0 * Math.Exp(-v / 100.0))
        Dim a2, a3 As Double
        Dim b1 As Double = 1.0 / (470.0 * Math.Exp(v / 8.3) + 220.0 * Math.Exp(v / 29.0))
        a2 = 1.0 / (350.0 * Math.Exp(-v / 10.5) + 300.0 * Math.Exp(-v / 100.0))
        Dim b2 As Double = 1.0 / (1850.0 * Math.Exp(v / 8.3) + 2200.0 * Math.Exp(v / 29.0))
        a3 = 1.0 / (0.015 * Math.Exp(v / 6.0) + 7.0 * Math.Exp(v / 60.0))
        Dim b3 As Double = 1.0 / (0.114 * Math.Exp(-v / 9.2) + 2.3 * Math.Exp(-v / 1000))

        ' Two activation gates weighted 0.6 and 0.4 share one inactivation gate y3.
        pO_IKr = (0.6 * y1_IKr + 0.4 * y2_IKr) * y3_IKr
        Carry(11) = y1_IKr
        Carry(12) = y2_IKr
        Carry(13) = y3_IKr

        ' Ohmic in v - EK, unlike the GHK currents.
        IKr_K_cyt = GIKr * (v - EK) * pO_IKr * scaleIKr

        dy1_IKrdt = a1 * (1 - y1_IKr) - b1 * y1_IKr
        dy2_IKrdt = a2 * (1 - y2_IKr) - b2 * y2_IKr
        dy3_IKrdt = a3 * (1 - y3_IKr) - b3 * y3_IKr

    End Sub
#End Region

#Region "IKs"
    Private Sub VgateIKs(ByVal v As Double, ByVal Ov As Double, ByRef dOvdt As Double)

        Dim Vgate_Ov As Double = 1.0 / (150.0 * Math.Exp(-v / 25.0) + 900.0 * Math.Exp(-v / 200.0))
        Dim Vgate_Cv As Double = 1.0 / (1000.0 * Math.Exp(v / 13.0) + 220.0 * Math.Exp(v / 50.0))
        ' Ov relaxes toward Vgate_Ov / (Vgate_Ov + Vgate_Cv) at the present voltage.
        dOvdt = Vgate_Ov * (1.0 - Ov) - Vgate_Cv * Ov
    End Sub

    Private Sub IKsKyotosub(ByVal caConc As Double, ByVal fraction As Double, ByRef IKs_K As Double, ByRef IKs_Na As Double, ByVal Ov As Double, ByVal C2_IKs As Double, ByVal Oc_IKs As Double, ByRef dOc_IKsdt As Double, ByRef dC2_IKsdt As Double, ByRef pO_IKs As Double)
        Dim Ca_iks As Double
        Dim closed_IKs As Double = 1.0 - C2_IKs - Oc_IKs

        ' The scaled Ca acts as the first-order rate from C2 to the Ca-activated state Oc.
        Ca_iks = caConc * 2.24

        ' Voltage gate squared times a Ca factor that keeps 1% of conductance even with Oc at
        ' zero.
        pO_IKs = Math.Pow(Ov, 2.0) * ((0.99 * Oc_IKs) + 0.01)

        IKs_Na = fraction * perNa_IKs * GHKNa * pO_IKs
        IKs_K = fraction * PKs * GHKK * pO_IKs

        Carry(5) = (0.99 * Oc_IKs) + 0.01

        dOc_IKsdt = Ca_iks * C2_IKs - b2_IKs * Oc_IKs
        dC2_IKsdt = (a3_IKs * closed_IKs) - (b3_IKs * C2_IKs) - (Ca_iks * C2_IKs) + (b2_IKs * Oc_IKs)

    End Sub

#End Region

#Region "I_Kpl"

    Public Sub IKplsub(ByVal v As Double)
        Dim Nernsteffect As Double = 0.16
        ' The power term is fixed, about 0.971, so PK_IKpl is a constant multiple of maxIKpl.
        PK_IKpl = maxIKpl * Math.Pow(0.8333333333333333, Nernsteffect)
        If (v > -0.000001) And (v < 0.000001) Then
            ' v / (1 - exp(-v/13)) tends to 13 as v approaches 0; the guard uses that limit.
            Vrctf_Kpl = 13.0
        Else
            Vrctf_Kpl = v / (1.0 - Math.Exp(-v / 13.0))
        End If

        IKpl_K_cyt = PK_IKpl * Vrctf_Kpl * GHKK
    End Sub

#End Region

#Region "Ito"
    Private Sub IKtoEndosub(ByVal v As Double, ByRef IKto_K As Double, ByRef IKto_Na As Double, ByRef y1_IKto As Double, ByRef y2_IKto As Double, ByRef dy1_IKtodt As Double, ByRef dy2_IKtodt As Double)

        ' The Na permeability is 9% of the K permeability, and both scale the same open
        ' probability y1 x y2.
        pNa_IKto = PKtoEndo * 0.09

        pO_IKto = y1_IKto * y2_IKto
        IKto_Na = pNa_IKto * GHKNa * pO_IKto
        IKto_K = PKtoEndo * GHKK * pO_IKto

        Dim G1_Ito As Double = 1.0 / (9.0 * Math.Exp(-v / 20.0))
        Dim G3_Ito As Double
        Dim G2_Ito As Double = 1.0 / (2.1 * Math.Exp(v / 60.0))
        G3_Ito = 1.0 / (950.0 * Math.Exp(v / 500.0))
        Dim G4_Ito As Double = 1.0 / (40.0 * Math.Exp(-v / 9.0) + 13.0 * Math.Exp(-v / 1000.0))

        ' Activation y1 and inactivation y2 each relax toward their alpha/(alpha + beta) at v.
        dy1_IKtodt = G1_Ito * (1 - y1_IKto) - G2_Ito * y1_IKto
        dy2_IKtodt = G3_Ito * (1 - y2_IKto) - G4_Ito * y2_IKto

    End Sub

    Private Sub IKtoEpisub(ByVal v As Double, ByRef IKto_K As Double, ByRef IKto_Na As Double, ByRef y1_IKto As Double, ByRef y2_IKto As Double, ByRef dy1_IKtodt As Double, ByRef dy2_IKtodt As Double)
        Dim G1_Ito As Double
        Dim G3_Ito As Double
        Dim G2_Ito As Double
        Dim G4_Ito As Double

        Dim pNa_IKto_Epi As Double = PKtoEpi * 0.09
        Dim pO_IKto_Epi As Double = y1_IKto * y2_IKto
        IKto_Na = pNa_IKto_Epi * GHKNa * pO_IKto_Epi
        IKto_K = PKtoEpi * GHKK * pO_IKto_Epi

        G1_Ito = 1.0 / (9.0 * Math.Exp(-v / 20.0))
        G2_Ito = 1.0 / (2.1 * Math.Exp(v / 36.5))

        G3_Ito = 1.0 / (365.0 * Math.Exp(v / 8.65) + 9.4 * Math.Exp(v / 5000.0))
        G4_Ito = 1.0 / (4.0 * Math.Exp(-v / 8.5) + 8.0 * Math.Exp(-v / 5000.0))

        dy1_IKtodt = G1_Ito * (1.0 - y1_IKto) - G2_Ito * y1_IKto
        dy2_IKtodt = G3_Ito * (1.0 - y2_IKto) - G4_Ito * y2_IKto

    End Sub
#End Region

#Region "IK1"
    'Inward rectifier potassium current with Mg and spermine block
    Public Sub IK1sub(ByVal v As Double, ByVal EK As Double, Pbspm As Double, ByRef dPbspmdt As Double)

        ' 90% of channels follow mode 1, with Mg and spermine block; the rest follow mode 2.
        Dim fracMode1 As Double = 0.9
        Dim Prob2, Prob1 As Double
        Dim Kp As Double = 5

        alphaMg = 12.0 * Math.Exp(-0.025 * (v - EK))
        betaMg = 5.6 * Mg_cyt * Math.Exp(0.025 * (v - EK))

        ' Per-subunit probability of no Mg block. For three subunits, po_Mggate is all free, poMg1
        ' one blocked and poMg2 two blocked. These count 2/3 and 1/3 of full conductance in
        ' pO_mode1. At v = EK with Mg_cyt = 4, Prob1 = 12/34.4, about 0.349.
        Prob1 = alphaMg / (alphaMg + betaMg)
        Prob2 = betaMg / (alphaMg + betaMg)

        poMg2 = 3.0 * Prob1 * Prob2 * Prob2
        poMg1 = 3.0 * Prob1 * Prob1 * Prob2

        po_Mggate = Prob1 * Prob1 * Prob1

        ' spermine block rate constants
        alphaSPM = 0.17 * Math.Exp(-0.07 * (v - EK + 1.6 * Mg_cyt)) / (1.0 + 0.01 * Math.Exp(0.12 * (v - EK + 1.6 * Mg_cyt)))
        betaSPM = 0.28 * Kp * Math.Exp(0.15 * (v - EK + 1.6 * Mg_cyt)) / (1.0 + 0.01 * Math.Exp(0.13 * (v - EK + 1.6 * Mg_cyt)))

        ' Spermine binds only to channels with no Mg block, which is why betaSPM is multiplied by
        ' po_Mggate.
        dPbspmdt = betaSPM * po_Mggate * (1.0 - Pbspm) - alphaSPM * Pbspm

        ssPbspm = betaSPM * po_Mggate / (alphaSPM + betaSPM * po_Mggate)
        pO_mode1 = fracMode1 * (1.0 - Pbspm) * (po_Mggate + 2.0 / 3.0 * poMg1 + 1.0 / 3.0 * poMg2)
        If SSIK1kinetics = True Then
            pO_mode1 = fracMode1 * (1.0 - ssPbspm) * (po_Mggate + 2.0 / 3.0 * poMg1 + 1.0 / 3.0 * poMg2)
        End If

        ' The other 10% of channels (1 - fracMode1) follow this mode, with no Mg or spermine block.
        pO_mode2 = (1.0 - fracMode1) / (1.0 + (Kp / (40.0 * Math.Exp(-(v - EK) / 9.1))))

        pO_IK1 = pO_mode1 + pO_mode2

        ' Has no voltage term, so it is the constant 1/(1 + e^-3.833), about 0.979.
        fK_IK1 = 1.0 / (1.0 + Math.Exp(-3.833333333333333))
        IK1_K_cyt = GK1 * (v - EK) * fK_IK1 * pO_IK1 * scale_IK1

    End Sub
#End Region

#Region "Ibg (INSC)"
    Private Sub IbNSCsub()
        ' background sodium current
        IbNSC_Na_cyt = PNa_IbNSC * GHKNa

        ' background potassium current
        IbNSC_K_cyt = PK_IbNSC * GHKK
    End Sub
#End Region

#Region "ILCa"
    Private Sub ILCasub(ByVal Ca As Double, ByVal fraction As Double, ByRef ILCa_Na As Double, ByRef ILCa_K As Double, ByRef pO_LCa As Double)

        ' Hill activation with exponent 3 and half point 0.0012 mM: Ca of 0.0012 gives 0.5, and Ca
        ' of zero gives 0.
        pO_LCa = 1.0 / (1.0 + Math.Pow(0.0012 / Ca, 3))
        ILCa_Na = PNa_ILCa * fraction * GHKNa * pO_LCa
        ILCa_K = perK_ILCa * fraction * GHKK * pO_LCa

    End Sub
#End Region

#Region "IKATP"
    Private Sub IKATPsub(ByVal v As Double)

        'ATP-sensitive K+ current
        gamma_IKTP = 0.033859692232719264
        ' Open probability falls with the square of ATP: ATPt_cyt = 5 mM gives 0.8 / 2501, about
        ' 0.00032.
        pO_IKTP = 0.8 / (1 + (ATPt_cyt / 0.1) ^ 2)
        IKATPK_cyt = GK_IKTP * (v - EK) * pO_IKTP * gamma_IKTP

    End Sub
#End Region

#Region "INCX"

    Public Sub INCXsub(ByVal frc As Double, ByVal v As Double, ByVal Nai As Double, ByVal Cai As Double,
                       ByRef INCX As Double, ByRef INCX_Na As Double, ByRef INCX_Ca As Double, ByVal E1_NCX As Double, ByVal I1_NCX As Double, ByVal I2_NCX As Double,
                       ByRef dE1_NCXdt As Double, ByRef dI1_NCXdt As Double, ByRef dI2_NCXdt As Double)

        Dim Ca_phiIT, B1, A1, B2, A2, A3, np, eta_3, E1, eta_2, eta_1, Ca_phi As Double
        ' Voltage dependence is split by partition_NCX between the two transport directions; at v
        ' = 0 both factors are 1.
        Dim exp_vF_m As Double = Math.Exp(partition_NCX * v / RTF)
        Dim exp_vF_1m As Double = Math.Exp((partition_NCX - 1.0) * v / RTF)

        eta_1 = 1.0 / (1.0 + Math.Pow(KmNao_NCX / Nao, nHNa_NCX) * (1.0 + Cao / KmCao_NCX))
        eta_2 = 1.0 / (1.0 + KmCao_NCX / Cao * (1.0 + Math.Pow(Nao / KmNao_NCX, nHNa_NCX)))

        eta_3 = 1.0 / (1.0 + Math.Pow(KmNai_NCX / Nai, nHNa_NCX) * (1.0 + Cai / KmCai_NCX))
        np = 1.0 / (1.0 + KmCai_NCX / Cai * (1.0 + Math.Pow(Nai / KmNai_NCX, nHNa_NCX)))
        ' Ca activation blends each on/off rate pair. Cai of 0.004 mM gives equal weight to both.
        Ca_phi = Cai / (Cai + Kmact_NCX)
        ' Entry to and exit from the inactivated I1 state are zeroed with fixzero_slowVariable,
        ' which matches the freeze of I1 in EulerIntegration.
        Ca_phiIT = eta_3 * (Ca_phi * a1on_NCX + (1.0 - Ca_phi) * a1off_NCX) * fixzero_slowVariable
        B2 = (Ca_phi * b1on_NCX + (1.0 - Ca_phi) * b1off_NCX) * fixzero_slowVariable
        B1 = Ca_phi * a2on_NCX + (1.0 - Ca_phi) * a2off_NCX
        A2 = Ca_phi * b2on_NCX + (1.0 - Ca_phi) * b2off_NCX
        A1 = exp_vF_1m * eta_1 + k4_NCX * eta_2
        A3 = exp_vF_m * eta_3 + k3_NCX * np

        E1 = 1.0 - E1_NCX - I1_NCX - I2_NCX

        ' Net cycle flux between the two carrier states. The Na part is 3 x INCX and the Ca part
        ' -2 x INCX, so each cycle moves one net charge.
        INCX = frc * ampINCX * (exp_vF_m * eta_3 * E1_NCX - exp_vF_1m * eta_1 * E1)
        INCX_Na = 3.0 * INCX
        INCX_Ca = -2.0 * INCX

        dE1_NCXdt = (E1 * A1) + (I1_NCX * B2) + (I2_NCX * A2) - (E1_NCX * (A3 + Ca_phiIT + B1))
        dI1_NCXdt = (E1_NCX * Ca_phiIT) - (I1_NCX * B2)
        dI2_NCXdt = (E1_NCX * B1) - (I2_NCX * A2)

    End Sub

#End Region

#Region "IPMCA"

    Private Sub IPMCAsub(ByVal frc, ByVal Ca, ByRef IPMCA, ByRef dNATP_PMCA)

        ' Hill uptake with exponent 1.6, reaching half of frc x maxIPMCA at 0.0005 mM Ca.
        IPMCA = (frc * maxIPMCA * (Math.Pow(Ca, 1.6))) / (Math.Pow(KmPMCA, 1.6) + Math.Pow(Ca, 1.6))
        ' ATP use of one ATP per Ca, converting the current with Cm / (2 Faraday).
        dNATP_PMCA = (IPMCA * Cm / 2) / Faraday

    End Sub

#End Region

#Region "Ib(Ca)"
    Private Sub ICabsub(ByVal frc As Double, ByVal GHKCa As Double, ByRef ICab As Double)

        ' background Ca current 
        ICab = PCab * frc * GHKCa

    End Sub
#End Region

#Region "LEAD POTENTIAL"

    Public Sub calculateLeadP()
        Dim i As Integer
        Dim sumLeadP As Double

        ' Before refilling, rows 3 and 5 keep the previous step's conductances and reversal
        ' potentials, and for the pumps row 3 keeps the previous current. On the first call rows 2
        ' and 4 are still zero, so rows 3 and 5 start at zero.
        For i = 1 To 34
            DA(3, i) = DA(2, i)
            DA(5, i) = DA(4, i)
        Next
        DA(3, 35) = DA(1, 35)
        DA(3, 36) = DA(1, 36)
        oldLeadP = LeadP
        FillDarray()

        sumGx = 0
        sumLeadP = 0
        For i = 1 To 34
            sumGx += DA(2, i)
        Next

        ' LeadP is the conductance-weighted mean of reversal potentials minus the pump currents
        ' over sumGx. For two channels with conductance 1 at -90 and +50 mV and no pump current,
        ' LeadP is -20.
        For i = 1 To 34
            DA(7, i) = DA(2, i) * DA(4, i) / sumGx
            sumLeadP += DA(7, i)
        Next
        DA(7, 35) = -DA(1, 35) / sumGx
        sumLeadP += DA(7, 35)
        DA(7, 36) = -DA(1, 36) / sumGx
        sumLeadP += DA(7, 36)
        LeadP = sumLeadP

        SCtbdVLdt = 0
        For i = 1 To 34
            ' Rate of change of each channel's contribution by the product rule: the change in
            ' conductance times its distance from LeadP, plus conductance times the change in
            ' reversal potential, per dt. Row 9 keeps only the second part.
            DA(6, i) = ((DA(2, i) - DA(3, i)) * (DA(4, i) - LeadP) + DA(2, i) * (DA(4, i) - DA(5, i))) / sumGx / dt
            SCtbdVLdt += DA(6, i)
            DA(9, i) = DA(2, i) * (DA(4, i) - DA(5, i)) / sumGx / dt
            DA(8, i) = DA(9, i) / Ctb
        Next
        DA(6, 35) = -(DA(1, 35) - DA(3, 35)) / sumGx / dt
        SCtbdVLdt += DA(6, 35)
        DA(6, 36) = -(DA(1, 36) - DA(3, 36)) / sumGx / dt
        SCtbdVLdt += DA(6, 36)

        ' Uses oldLeadP saved before FillDarray, so this is the change over one call.
        dVLdt = (LeadP - oldLeadP) / dt
    End Sub

    ' Row 1: current, row 2: slope conductance, row 4: reversal potential
    Private Sub FillDarray()
        ' Row 1 is current, row 2 slope conductance and row 4 reversal potential. GHK channels
        ' take the slope from dGHK and use Erev.
        DA(1, 1) = INaT_Na_cyt
        DA(2, 1) = PNa * (1.0 - LSMratio) * O_TM * dGHKNa
        DA(4, 1) = ErevNa
        DA(1, 2) = INaT_K_cyt
        DA(2, 2) = PNa * (1.0 - LSMratio) * relativePK_INa * O_TM * dGHKK
        DA(4, 2) = ErevK
        DA(1, 3) = INaL_Na_cyt
        DA(2, 3) = PNa * LSMratio * O_LSM * dGHKNa
        DA(4, 3) = ErevNa
        DA(1, 4) = INaL_K_cyt
        DA(2, 4) = PNa * LSMratio * relativePK_INa * O_LSM * dGHKK
        DA(4, 4) = ErevK
        DA(1, 5) = ICaLCa_jnc
        DA(2, 5) = FrcCaL_jnc * PCaL * (Yooo + Yooc) * ATPfactor * dGHKCa_jnc
        DA(4, 5) = ErevCa_jnc
        DA(1, 6) = ICaLNa_jnc
        DA(2, 6) = FrcCaL_jnc * perNa_ICaL * (Yooo + Yooc) * ATPfactor * dGHKNa
        DA(4, 6) = ErevNa
        DA(1, 7) = ICaLK_jnc
        DA(2, 7) = FrcCaL_jnc * perK_ICaL * (Yooo + Yooc) * ATPfactor * dGHKK
        DA(4, 7) = ErevK
        DA(1, 8) = ICaLCa_iz
        DA(2, 8) = FrcCaL_iz * PCaL * Yoo_iz * ATPfactor * dGHKCa_iz
        DA(4, 8) = ErevCa_iz
        DA(1, 9) = ICaLNa_iz
        DA(2, 9) = FrcCaL_iz * perNa_ICaL * Yoo_iz * ATPfactor * dGHKNa
        DA(4, 9) = ErevNa
        DA(1, 10) = ICaLK_iz
        DA(2, 10) = FrcCaL_iz * perK_ICaL * Yoo_iz * ATPfactor * dGHKK
        DA(4, 10) = ErevK
        DA(1, 11) = ICaLCa_blk
        DA(2, 11) = FrcCaL_blk * PCaL * Yoo_blk * ATPfactor * dGHKCa_blk
        DA(4, 11) = ErevCa_blk
        DA(1, 12) = ICaLNa_blk
        DA(2, 12) = FrcCaL_blk * perNa_ICaL * Yoo_blk * ATPfactor * dGHKNa
        DA(4, 12) = ErevNa
        DA(1, 13) = ICaLK_blk
        DA(2, 13) = FrcCaL_blk * perK_ICaL * Yoo_blk * ATPfactor * dGHKK
        DA(4, 13) = ErevK
        DA(1, 14) = ICab_iz
        DA(2, 14) = Frc_iz * PCab * dGHKCa_iz
        DA(4, 14) = ErevCa_iz
        DA(1, 15) = ICab_blk
        DA(2, 15) = Frc_blk * PCab * dGHKCa_blk
        DA(4, 15) = ErevCa_blk
        DA(1, 16) = IK1_K_cyt
        DA(2, 16) = GK1 * fK_IK1 * pO_IK1
        DA(4, 16) = EK
        DA(1, 17) = IKr_K_cyt
        DA(2, 17) = GIKr * pO_IKr
        DA(4, 17) = EK
        DA(1, 18) = IKs_K_iz
        DA(2, 18) = Frc_iz * PKs * pO_IKs_iz * dGHKK
        DA(4, 18) = ErevK
        DA(1, 19) = IKs_Na_iz
        DA(2, 19) = Frc_iz * perNa_IKs * pO_IKs_iz * dGHKNa
        DA(4, 19) = ErevNa
        DA(1, 20) = IKs_K_blk
        DA(2, 20) = Frc_blk * PKs * pO_IKs_blk * dGHKK
        DA(4, 20) = ErevK
        DA(1, 21) = IKs_Na_blk
        DA(2, 21) = Frc_blk * perNa_IKs * pO_IKs_blk * dGHKNa
        DA(4, 21) = ErevNa

        DA(1, 22) = IKpl_K_cyt
        ' IKpl has no analytic slope here, so it is differenced at Vm plus or minus dV. The second
        ' call leaves IKpl_K_cyt at its value for Vm - dV.
        IKplsub(Vm + dV)
        Dim IKplMinus As Double
        Dim IKplPlus As Double = IKpl_K_cyt
        IKplsub(Vm - dV)
        IKplMinus = IKpl_K_cyt
        DA(2, 22) = (IKplPlus - IKplMinus) / (2.0 * dV)
        DA(4, 22) = Vm - DA(1, 22) / DA(2, 22)

        DA(1, 23) = IKto_Na_cyt
        DA(2, 23) = pNa_IKto * pO_IKto * dGHKNa
        DA(4, 23) = ErevNa
        DA(1, 24) = IKto_K_cyt
        DA(2, 24) = PKtoEndo * pO_IKto * dGHKK
        DA(4, 24) = ErevK
        DA(1, 25) = IbNSC_K_cyt
        DA(2, 25) = PK_IbNSC * dGHKK
        DA(4, 25) = ErevK
        DA(1, 26) = IbNSC_Na_cyt
        DA(2, 26) = PNa_IbNSC * dGHKNa
        DA(4, 26) = ErevNa
        DA(1, 27) = ILCa_Na_iz
        DA(2, 27) = PNa_ILCa * Frc_iz * pO_LCa_iz * dGHKNa
        DA(4, 27) = ErevNa
        DA(1, 28) = ILCa_K_iz
        DA(2, 28) = perK_ILCa * Frc_iz * pO_LCa_iz * dGHKK
        DA(4, 28) = ErevK
        DA(1, 29) = ILCa_Na_blk
        DA(2, 29) = PNa_ILCa * Frc_blk * pO_LCa_blk * dGHKNa
        DA(4, 29) = ErevNa
        DA(1, 30) = ILCa_K_blk
        DA(2, 30) = perK_ILCa * Frc_blk * pO_LCa_blk * dGHKK
        DA(4, 30) = ErevK
        DA(1, 31) = IKATPK_cyt
        DA(2, 31) = GK_IKTP * gamma_IKTP * pO_IKTP
        DA(4, 31) = EK

        DA(1, 32) = INCX_iz
        ' These calls overwrite the NCX current fields and derivatives with values at Vm - dV. Any
        ' routine reading them after FillDarray sees that perturbed voltage.
        INCXsub(FrcNCX_iz, Vm + dV, Nai, Cafree_iz, INCX_iz, INCXNa_iz, INCXCa_iz, E1NCX_iz, I1NCX_iz, I2NCX_iz, dE1NCX_izdt, dI1NCX_izdt, dI2NCX_izdt)
        Dim INaKMinus, INaKPlus, INCXMinus As Double
        Dim INCXPlus As Double = INCX_iz
        INCXsub(FrcNCX_iz, Vm - dV, Nai, Cafree_iz, INCX_iz, INCXNa_iz, INCXCa_iz, E1NCX_iz, I1NCX_iz, I2NCX_iz, dE1NCX_izdt, dI1NCX_izdt, dI2NCX_izdt)
        INCXMinus = INCX_iz
        DA(2, 32) = (INCXPlus - INCXMinus) / (2.0 * dV)
        DA(4, 32) = Vm - DA(1, 32) / DA(2, 32)

        DA(1, 33) = INCX_blk
        INCXsub(FrcNCX_blk, Vm + dV, Nai, Cafree_blk, INCX_blk, INCXNa_blk, INCXCa_blk, E1NCX_blk, I1NCX_blk, I2NCX_blk, dE1NCX_blkdt, dI1NCX_blkdt, dI2NCX_blkdt)
        INCXPlus = INCX_blk
        INCXsub(FrcNCX_blk, Vm - dV, Nai, Cafree_blk, INCX_blk, INCXNa_blk, INCXCa_blk, E1NCX_blk, I1NCX_blk, I2NCX_blk, dE1NCX_blkdt, dI1NCX_blkdt, dI2NCX_blkdt)
        INCXMinus = INCX_blk
        DA(2, 33) = (INCXPlus - INCXMinus) / (2.0 * dV)
        DA(4, 33) = Vm - DA(1, 33) / DA(2, 33)

        DA(1, 34) = INaK
        ' The same central difference for the pump. INaK, its Na and K parts, dATP_NaK and the
        ' state derivatives are left at Vm - dV.
        INaKsub(1.0, Vm + dV, Nai, Ki, MgATP_cyt, MgADP_cyt, INaK, INaK_Na_cyt, INaK_K_cyt, dATP_NaK, P1_6_NaK, P7_NaK, P8_13_NaK, dP1_6_NaKdt, dP7_NaKdt, dP8_13_NaKdt)
        INaKPlus = INaK
        INaKsub(1.0, Vm - dV, Nai, Ki, MgATP_cyt, MgADP_cyt, INaK, INaK_Na_cyt, INaK_K_cyt, dATP_NaK, P1_6_NaK, P7_NaK, P8_13_NaK, dP1_6_NaKdt, dP7_NaKdt, dP8_13_NaKdt)
        INaKMinus = INaK
        DA(2, 34) = (INaKPlus - INaKMinus) / (2.0 * dV)
        DA(4, 34) = Vm - DA(1, 34) / DA(2, 34)

        ' The PMCA currents have no reversal potential here. calculateLeadP treats them as fixed
        ' currents, subtracted over sumGx.
        DA(1, 35) = IPMCA_Ca_iz
        DA(1, 36) = IPMCA_Ca_blk
    End Sub

#End Region

#Region "CONTRACTION"

    Public Sub Contraction(ByVal mMca As Double)
        ' crsBrLnX is the half-sarcomere length minus the strongly bound distortion. The length
        ' search keeps it fixed while hp changes, so halfSL moves with hp.
        crsBrLnX = halfSL - hp
        TS = TSt - TSCa3 - TSCa3W - TSCa3S - TSS - TSW

        Dim kw As Double
        ' Ca arrives in mM and the binding terms use uM cubed. For example, 0.0001 mM is 0.1 uM,
        ' and its cube is 0.001.
        Dim uMca As Double = mMca * 1000.0
        kw = 28000.0

        ' With hw at hwr the exponent term is 0 and rateg is Za, 0.0023. Distortion of hw from hwr
        ' raises rateg toward Za + Yv.
        rateg = Za + Yv * (1.0 - Math.Exp(-kw * Math.Pow(hw - hwr, 2.0)))
        rategd = Yd + Yc * Math.Pow(halfSL - Lc, 2.0) + Yvd * (1.0 - Math.Exp(-kw * Math.Pow(hw - hwr, 2.0)))

        dTSCa3dt = Yb * TS * Math.Pow(uMca, 3.0) - Zb * TSCa3 + rateg * TSCa3W - ratef * Math.Exp(-convertF * Math.Pow(halfSL - eqvhalfSL, 2.0)) * TSCa3
        dTSCa3Wdt = ratef * Math.Exp(-convertF * Math.Pow(halfSL - eqvhalfSL, 2.0)) * TSCa3 - rateg * TSCa3W + Zp * TSCa3S - Yp * TSCa3W
        dTSCa3Sdt = Yp * TSCa3W - Zp * TSCa3S + Zr * TSS * Math.Pow(uMca, 3.0) - Yr * TSCa3S
        dTSSdt = Yr * TSCa3S - Zr * TSS * Math.Pow(uMca, 3.0) + Zq * TSW - Yq * TSS
        dTSWdt = Yq * TSS - Zq * TSW - rategd * TSW

        dhwdt = -rateB * (hw - hwr)
        dhpdt = -rateB * (hp - hpr)

        ' Ca bound to troponin changes at three Ca per unit, scaled by 1/1000 to match the
        ' troponin term CaBuffblk subtracts.
        JCaTnC_3Ca = 3.0 * (dTSCa3dt + dTSCa3Wdt + dTSCa3Sdt) / 1000.0
        dATP_contraction = RatioATP_contraction * (Yp * TSCa3W + Zq * TSW) * Vol_cyt

        Dim dF, dFold, trialSL, stepH, hpTrial, hwTrial As Double
        ' Otherwise hp and hw are stepped together by 5e-6 in the direction of the force imbalance
        ' until the imbalance changes sign or the trial length exceeds 1.3. The step is then
        ' undone once, leaving the last position before the crossing. The first dF uses Fp and Fb
        ' stored from the previous call.
        If IsoMetric Then
            halfSL = isometricL
        Else
            ' search for the length at which the external force balances the passive and cross-bridge forces
            hpTrial = hp
            hwTrial = hw
            dF = Fext - Fp - Fb
            If dF > 0 Then
                stepH = 0.000005
            Else
                stepH = -0.000005
            End If
            Do
                dFold = dF
                hpTrial += stepH
                hwTrial += stepH
                If dFold = 0 Then
                    Exit Do
                End If
                trialSL = crsBrLnX + hpTrial
                If trialSL > 1.3 Then
                    Exit Do
                End If
                Fp = Ke * Math.Pow(trialSL - L0, 5.0) + Le * (trialSL - L0)
                Fbw = Aw * 3.0 * (TSCa3W + TSW) * hwTrial
                Fbp = Ap * 3.0 * (TSCa3S + TSS) * hpTrial
                Fb = Fbw + Fbp
                dF = Fext - Fp - Fb
            Loop While dF * dFold > 0
            hp = hpTrial - stepH
            hw = hwTrial - stepH
            halfSL = crsBrLnX + hp
        End If

        ' Forces are recomputed at the final length. Fbpeak only ever increases here; nothing in
        ' this class resets it.
        Fb = 3.0 * (Aw * (TSCa3W + TSW) * hw + Ap * (TSCa3S + TSS) * hp)
        Fp = Ke * Math.Pow(halfSL - L0, 5.0) + Le * (halfSL - L0)
        If Fb > Fbpeak Then Fbpeak = Fb
    End Sub

#End Region

#Region "METABOLISM"

    Public Sub dydt_mit()
        ' Charge moved across the inner membrane: 4, 2 and 4 per flux for the three complexes, nA
        ' into the matrix per synthase turnover, plus ANT, leak and K uniporter. It is converted
        ' by Faraday / Cm_mit.
        ddpsidt = (-4.0 * vC1 - 2.0 * vC3 - 4.0 * vC4 + nA * vSN + vANT + vLK + vKuni) * Faraday / Cm_mit
        dATPt_cytdt = (vANT - vCons + vAK + vCK + vglyc) / Vol_cyt
        dADPt_cytdt = (vCons - vANT - 2.0 * vAK - vCK - vglyc) / Vol_cyt
        dPi_cytdt = (vCons - vPiT - vglyc) / Vol_cyt
        dPCr_cytdt = -vCK / Vol_cyt
        dATPt_mitdt = (vSN - vANT) / Vol_mit
        dPi_mitdt = (vPiT - vSN) / Vol_mit
        ' The NADH change is divided by NADbuf_mit, so with the value 5 only one fifth of the net
        ' flux shows as NADH change.
        dNADH_mitdt = (vDH - vC1) / Vol_mit / NADbuf_mit
        dH_mitdt = (-4.0 * vC1 - 2.0 * vC3 - 4.0 * vC4 + nA * vSN + vPiT + vLK + vKHex) / Hbuff_mit / Vol_mit
        dK_mitdt = (vKuni - vKHex) / Vol_mit
        dUQr_mitdt = (vC1 - vC3) / Vol_mit
        dctCrd_mitdt = (vC3 - vC4) * 2.0 / Vol_mit
    End Sub

    Public Sub cytConcentrations()
        ' H is in mM, so dividing by 1000 gives molar; 0.0001 mM gives pH 7.
        pH_cyt = -Math.Log10(H_cyt / 1000.0)
        HBuff_cyt = 10.869565217391305 / H_cyt
        ' Free phosphate falls as pH rises above pKa_Pi. At pH 7 the divisor is 1 + 10^0.2, about
        ' 2.585.
        Pifree_cyt = Pi_cyt / (1.0 + 10.0 ^ (pH_cyt - pKa_Pi))
        AMP_cyt = AXPSUM_cyt - (ATPt_cyt + ADPt_cyt)
        ADPfr_cyt = ADPt_cyt / (1.0 + Mg_cyt / KdADP_cyt)
        MgADP_cyt = ADPt_cyt - ADPfr_cyt
        ATPfr_cyt = ATPt_cyt / (1.0 + Mg_cyt / KdATP_cyt)
        MgATP_cyt = ATPt_cyt - ATPfr_cyt
        Cr_cyt = CrSUM_cyt - PCr_cyt
    End Sub

    Public Sub mitConcentrations()
        pH_mit = -Math.Log10(H_mit / 1000.0)
        Hbuff_mit = 9.56521739130435 / H_mit
        Pifree_mit = Pi_mit / (1.0 + 10.0 ^ (pH_mit - pKa_Pi))
        ADPt_mit = AXPSUM_mit - ATPt_mit
        ADPfr_mit = ADPt_mit / (1.0 + Mg_mit / KdADP_mit)
        MgADP_mit = ADPt_mit - ADPfr_mit
        ATPfr_mit = ATPt_mit / (1.0 + Mg_mit / kdATP_mit)
        MgATP_mit = ATPt_mit - ATPfr_mit
        NAD_mit = NADt_mit - NADH_mit
        ' Redox potentials from the oxidized and reduced amounts: RTF2 for two-electron couples,
        ' RTF for cytochrome c. Both amounts must be positive, or the logarithm is infinite.
        EmNAD_mit = EmNAD0_mit + RTF2 * Math.Log(NAD_mit / NADH_mit)
        UQo_mit = UQt_mit - UQr_mit
        EmUQ_mit = EmUQ0_mit + RTF2 * Math.Log(UQo_mit / UQr_mit)
        ctC_ox_mit = cytCt_mit - ctCrd_mit
        EmcytC_mit = EmctC0_mit + RTF * Math.Log(ctC_ox_mit / ctCrd_mit)
        ' dpH converts the H ratio to mV, and dp combines it with dpsi. The complex and synthase
        ' rates below use dp.
        dpH = RTF * Math.Log(H_cyt / H_mit)
        dp = dpH - dpsi
        EmcytA_mit = EmcytC_mit + dp - dpsi
        ' Reduced cytochrome a follows a Boltzmann of its potential around EmctA0_mit.
        ctA_rd_mit = cytAt_mit / (1.0 + Math.Exp((EmcytA_mit - EmctA0_mit) / RTF))
        ctA_ox_mit = cytAt_mit - ctA_rd_mit
    End Sub

    Public Sub mitRate()
        ' Dehydrogenase slows as NADH rises relative to NAD, with exponent pD_DH.
        vDH = k_DH / Math.Pow(1.0 + Km_DH / (NAD_mit / NADH_mit), pD_DH)
        dG_C1 = EmUQ_mit - EmNAD_mit - dp * 2.0
        vC1 = k_C1 * dG_C1
        dG_C3 = EmcytC_mit - EmUQ_mit - dp * 2.0 - dpsi
        vC3 = k_C3 * dG_C3
        vC4 = k_C4 * ctCrd_mit * ctA_rd_mit * O2_mit / (O2_mit + Km_C4)
        Gamma = Math.Exp(nA * dp / RTF - (dG_SN0 / (R * tempK) + Math.Log(1000.0 * ATPt_mit / (ADPt_mit * Pi_mit))))
        ' (Gamma - 1)/(Gamma + 1) equals tanh(ln Gamma / 2). Synthase flux therefore stays between
        ' -k_SN and +k_SN, and its sign follows whether nA x dp exceeds the phosphorylation
        ' energy.
        vSN = k_SN * (Gamma - 1.0) / (Gamma + 1.0)
        vLK = k_LK1 * (Math.Exp(k_LK2 * dp) - 1.0)
        ' ANT compares the ADP fraction of free nucleotides on each side, with dpsi split by fANT
        ' between the two sides.
        Dim ADPfrac_cyt As Double = ADPfr_cyt / (ADPfr_cyt + ATPfr_cyt * Math.Exp((1.0 - fANT) * dpsi / RTF))
        Dim ADPfrac_mit As Double = ADPfr_mit / (ADPfr_mit + ATPfr_mit * Math.Exp(-fANT * dpsi / RTF))
        vANT = k_ANT / (1.0 + Km_ANT / ADPfr_cyt) * (ADPfrac_cyt - ADPfrac_mit)
        vPiT = k_PiT * (Pifree_cyt * H_cyt - Pifree_mit * H_mit)
        ' Electrodiffusive K flux, with half of dpsi applied to each side. K/H exchange below is
        ' voltage-independent.
        vKuni = k_Kuni * (Ki * Math.Exp(-dpsi / RTF / 2.0) - K_mit * Math.Exp(dpsi / RTF / 2.0))
        vKHex = k_KHex * (K_mit * H_cyt - Ki * H_mit)
    End Sub

    Public Sub cytRate()
        ' Total ATP use from the NaK pump, both PMCA parts, SERCA and cross-bridges, all computed
        ' earlier in the step.
        vCons = dATP_NaK + dATP_PMCA_blk + dATP_PMCA_iz + dATP_SERCA + dATP_contraction
        vCK = kCKf * ADPt_cyt * PCr_cyt * H_cyt - kCKb * ATPt_cyt * Cr_cyt
        vAK = kAKf * ADPfr_cyt * MgADP_cyt - kAKb * MgATP_cyt * AMP_cyt
        vEFF = kEFF * (7.0 - pH_cyt)
        ' Glycolytic supply is tied to mitochondrial dehydrogenase at 20%.
        vglyc = 0.2 * vDH
    End Sub

#End Region

#Region "STEADY STATES"

    ''' <summary>
    ''' Holds I1_NCX fixed and puts the other three states at steady state of the chain E1 &lt;-&gt;
    ''' E1_NCX &lt;-&gt; I2 (A1 forward, A3 back, B1 on, A2 off). The weights are A2 x A3, A1 x A2
    ''' and A1 x B1. E1_NCX and I2_NCX come back through the ByRef arguments.
    ''' </summary>
    Public Sub calculateNCXSteadyState(ByVal frc As Double, ByVal v As Double, ByVal Nai As Double, ByVal Cai As Double,
                       ByRef INCX As Double, ByRef INCX_Na As Double, ByRef INCX_Ca As Double, ByRef E1_NCX As Double, ByVal I1_NCX As Double, ByRef I2_NCX As Double,
                       ByRef dE1_NCXdt As Double, ByRef dI1_NCXdt As Double, ByRef dI2_NCXdt As Double)

        Dim Ca_phiIT, B1, A1, B2, A2, A3, np, eta_3, E1, eta_2, eta_1, Ca_phi As Double
        Dim exp_vF_m As Double = Math.Exp(partition_NCX * v / RTF)
        Dim exp_vF_1m As Double = Math.Exp((partition_NCX - 1.0) * v / RTF)

        eta_1 = 1.0 / (1.0 + Math.Pow(KmNao_NCX / Nao, nHNa_NCX) * (1.0 + Cao / KmCao_NCX))
        eta_2 = 1.0 / (1.0 + KmCao_NCX / Cao * (1.0 + Math.Pow(Nao / KmNao_NCX, nHNa_NCX)))

        eta_3 = 1.0 / (1.0 + Math.Pow(KmNai_NCX / Nai, nHNa_NCX) * (1.0 + Cai / KmCai_NCX))
        np = 1.0 / (1.0 + KmCai_NCX / Cai * (1.0 + Math.Pow(Nai / KmNai_NCX, nHNa_NCX)))
        Ca_phi = Cai / (Cai + Kmact_NCX)
        Ca_phiIT = eta_3 * (Ca_phi * a1on_NCX + (1.0 - Ca_phi) * a1off_NCX) * fixzero_slowVariable
        B2 = (Ca_phi * b1on_NCX + (1.0 - Ca_phi) * b1off_NCX) * fixzero_slowVariable
        B1 = Ca_phi * a2on_NCX + (1.0 - Ca_phi) * a2off_NCX
        A2 = Ca_phi * b2on_NCX + (1.0 - Ca_phi) * b2off_NCX
        A1 = exp_vF_1m * eta_1 + k4_NCX * eta_2
        A3 = exp_vF_m * eta_3 + k3_NCX * np

        E1 = 1.0 - E1_NCX - I1_NCX - I2_NCX
        I2_NCX = (1.0 - I1_NCX) * A1 * B1 / (A1 * B1 + A1 * A2 + A2 * A3)
        E1_NCX = (1.0 - I1_NCX) * A1 * A2 / (A1 * B1 + A1 * A2 + A2 * A3)
        E1 = (1.0 - I1_NCX) * A2 * A3 / (A1 * B1 + A1 * A2 + A2 * A3)

    End Sub

    ''' <summary>
    ''' Same steady-state solve as calculateSteadyStateINa, but the slow fractions come from inactTM
    ''' and inactLSM instead of the fields. For the late mode a single inactLSM replaces Is_LSM +
    ''' I2_LSM.
    ''' </summary>
    Public Sub calculateINaSteadyState(ByVal v As Double, ByVal inactTM As Double, ByVal inactLSM As Double)

        Dim aO, aI, aC, aSum, fC, kC2I1_LSM, kC2I2_TM As Double
        Dim kCO_INa_TM As Double = 1.0 / (0.0025 * (Math.Exp(v / -8.0)) + 0.15 * (Math.Exp(v / -100.0)))
        Dim kI1C_LSM, kI1O_LSM, kI2C_TM, kI2O_TM As Double
        Dim kOC_INa_TM As Double = 1.0 / (30.0 * (Math.Exp(v / 12.0)) + 0.53 * (Math.Exp(v / 50.0)))
        Dim kOI1_LSM As Double
        Dim kOI2_TM As Double = 1.0 / (0.0433 * (Math.Exp(v / -27.0)) + 0.34 * (Math.Exp(v / -2000.0)))
        kI2O_TM = 0.0001312
        kC2I2_TM = 1.0 / (1.0 + (kI2O_TM * kOC_INa_TM / kOI2_TM / kCO_INa_TM))
        kI2C_TM = 1.0 - kC2I2_TM
        fC = 1.0 / (1.0 + Math.Exp((v + 44.1) / -6.27))

        'Transition model
        aO = fC * kCO_INa_TM * kI2O_TM + kI2C_TM * fC * kCO_INa_TM + fC * kC2I2_TM * kI2O_TM
        aI = fC * kC2I2_TM * kOI2_TM + fC * kCO_INa_TM * kOI2_TM + kOC_INa_TM * fC * kC2I2_TM
        aC = kI2C_TM * kOC_INa_TM + kOI2_TM * kI2C_TM + kI2O_TM * kOC_INa_TM
        aSum = aO + aI + aC
        C_TM = (1.0 - inactTM) * aC / aSum
        O_TM = (1.0 - inactTM) * aO / aSum
        I2_TM = (1.0 - inactTM) * aI / aSum

        'LSM
        kOI1_LSM = kOI2_TM
        kI1O_LSM = 0.01
        kI1C_LSM = kI2C_TM
        kC2I1_LSM = kC2I2_TM
        aO = fC * kC2I1_LSM * kI1O_LSM + kI1C_LSM * fC * kCO_INa_TM + kI1O_LSM * fC * kCO_INa_TM
        aI = fC * kC2I1_LSM * kOI1_LSM + kOC_INa_TM * fC * kC2I1_LSM + fC * kCO_INa_TM * kOI1_LSM
        aC = kI1C_LSM * kOC_INa_TM + kOI1_LSM * kI1C_LSM + kI1O_LSM * kOC_INa_TM
        aSum = aO + aI + aC
        C_LSM = (1.0 - inactLSM) * aC / aSum
        O_LSM = (1.0 - inactLSM) * aO / aSum
        I1_LSM = (1.0 - inactLSM) * aI / aSum

    End Sub

#End Region

End Class
