''' <summary>
''' The members of the cell that only the experiment forms of this program use.
''' </summary>
Partial Public Class HuVECII

    Public BlinkS As Boolean
    ''' <summary>
    ''' DefaultValues sets none of these six fields or BlinkS, so a new cell holds 0 and False in
    ''' them until a form writes them.
    ''' </summary>
    Public ratioBS, testV, Vrest, Vmaxpl, Carest_blk, fixedkco As Double

    ''' <summary>
    ''' A new cell starts at rest, as the forms that never call DefaultValues expect.
    ''' </summary>
    Public Sub New()
        ' This runs after any field initializers, so these values win over them. An object
        ' initializer such as New HuVECII With {.Vm = 0} runs after this and wins over
        ' DefaultValues, and the tests rely on that.
        DefaultValues()
    End Sub

    ''' <summary>
    ''' One step of the cell, integrated with the dt given.
    ''' </summary>
    Public Sub ModelCell(ByVal sweepTime As Double, ByVal dt As Double)
        ' Forwards to the four-argument overload and takes its middle two arguments from the
        ' cell's own ItestOn and ItestOff fields, so a caller sets those fields rather than
        ' passing them.
        ModelCell(sweepTime, ItestOn, ItestOff, dt)
    End Sub

    ''' <summary>
    ''' Does exactly what the two-argument ModelCell does, so both names lead to the same step.
    ''' </summary>
    Public Sub ConvIntegration(ByVal sweepTime As Double, ByVal dt As Double)
        ModelCell(sweepTime, dt)
    End Sub

    ''' <summary>
    ''' The resting state: the defaults of the other program's Calculate, slot by slot.
    ''' </summary>
    Public Sub DefaultValues()
        ' Every value is a Double literal. The tests repeat some of them exactly: restVm in
        ' HuVECIITests, its Nai and ATPt_cyt checks, and the 6.677 that a form test expects on
        ' screen. A change here must be matched there.
        Vm = -91.4842592257338#
        TnChCa = 0.107626260609003#
        CaMCa = 0.000215024520670193#
        bufferSRCa = 0.00162675157122683#
        Lb_jnc = 0.0298010564949607#
        Lb_iz = 0.0105572202540875#
        Hb_jnc = 0.216765907763695#
        Hb_iz = 0.0944694565406807#
        Nai = 6.53829003735429#
        Ki = 139.392421200705#
        Catot_jnc = 0.246927715204914#
        Catot_iz = 0.105257395947307#
        Catot_blk = 0.109554947801622#
        Ca_SRup = 0.557819179732214#
        Catot_SRrl = 1.90530717681189#
        O_TM = 0.000000706763125636216#
        I2_TM = 0.0117901551519542#
        Is_TM = 0.304643085606764#
        O_LSM = 0.00000295128317936892#
        I1_LSM = 0.00254180365867853#
        I2_LSM = 0.0118419840607154#
        Is_LSM = 0.303722946300286#
        Yco_iz = 0.868068746359666#
        Yoc_iz = 0.0000000377845785068239#
        Yoo_iz = 0.000000248611699641291#
        Yco_blk = 0.868920719611918#
        Yoc_blk = 0.0000000375405764974683#
        Yoo_blk = 0.000000248855701650647#
        Yooo = 0.0000000389311514988574#
        Yooc = 0.0000000267400033916338#
        Ycoo = 0.000153371726077457#
        Ycoc = 0.25041431732403#
        Ycco = 0.0000233678621513836#
        Yoco = 0.00000000000669430590163917#
        Yocc = 0.0000000109279725733241#
        y1_IKr = 0.0000443138963496668#
        y2_IKr = 0.00229117211942938#
        y3_IKr = 0.999356106040665#
        Ov_IKs = 0.00497756531984281#
        C2IKs_iz = 0.00973408455701742#
        OcIKs_iz = 0.039386898318616#
        C2IKs_blk = 0.00985409444556777#
        OcIKs_blk = 0.00870174961212485#
        y1_IKto = 0.000524992237919906#
        y2_IKto = 0.526182069972302#
        Pbspm = 0.595787522325249#
        E1NCX_iz = 0.293146700025771#
        I1NCX_iz = 0.135869614986926#
        I2NCX_iz = 0.570031181043302#
        E1NCX_blk = 0.103757410597508#
        I1NCX_blk = 0.208433822074277#
        I2NCX_blk = 0.68760269256959#
        P1_6_NaK = 0.503635551079571#
        P7_NaK = 0.0808098453202945#
        P8_13_NaK = 0.18339702852737#
        halfSL = 1.09849999999951#
        Fb = 0.035924459126208#
        Fp = 4.96378949276848#
        TSCa3 = 0.00744175865932938#
        TSCa3W = 0.000289100838947443#
        TSCa3S = 0.00011863402531726#
        TSS = 0.000618442757596775#
        TSW = 0.000345793789521055#
        hw = 0.000100000000000001#
        hp = 0.00600000000000004#
        ATPt_cyt = 6.67701543987464#
        ADPt_cyt = 0.0227671477707#
        Pi_cyt = 0.381130087573153#
        PCr_cyt = 13.9261301893242#
        ATPt_mit = 6.20328024045349#
        Pi_mit = 2.23625256468335#
        NADH_mit = 1.60566548407208#
        H_mit = 0.0000285579652594013#
        K_mit = 117.80018539511#
        UQr_mit = 0.201994111666095#
        ctCrd_mit = 0.0448941156153114#
        ' The constructor calls this, but any state slot left out of this list keeps whatever the
        ' cell held before, so calling it again does not reset that slot.
        dpsi = -159.077387598919#
    End Sub

End Class
