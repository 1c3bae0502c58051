''' <summary>
''' Moves values at indices 0 to 97 of a Double array between a text file, the array itself and
''' named fields of Model. GetInitialValuesfromFile fills the array from one value per line and
''' falls back to built-in constants if reading fails. FromYtoN copies chosen slots into Model,
''' FromNtoY copies them back, and WriteOnFile saves the array in the layout the reader expects. The
''' fallback, FromYtoN and FromNtoY use the same slot set, so a slot added or moved in one must
''' change in all three; slots such as 1, 9, 10 and 13 appear in none.
''' </summary>
Public Class Calculate


    ''legge 98 variabili da file. Il file deve essere senza intestazione. Il file puo essere fatto su excel.
    Public Sub GetInitialValuesfromFile(ByVal FileName As String, ByVal Nvar As Long, ByRef mery() As Double)
        ' Any runtime error jumps to L0. Causes include a missing file, fewer than Nvar lines
        ' (LineInput reaching end of file), text that does not convert to Double, or Nvar larger
        ' than the array. Slots read before the error stay set unless L0 overwrites them.
        On Error GoTo L0
        Dim fileno As Integer
        ' FreeFile returns an unused file number, so this handle does not clash with other files
        ' opened through FileOpen.
        fileno = FreeFile()
        FileOpen(fileno, FileName, OpenMode.Input)
        Dim i As Integer
        Dim s As String
        Dim v() As String
        ' Reads exactly Nvar lines into indices 0 to Nvar - 1. With Nvar = 98 that is indices 0 to
        ' 97, so mery needs an upper bound of at least 97. Nvar = 0 gives an empty range and reads
        ' nothing, and lines after the Nvar-th are ignored.
        For i = 0 To Nvar - 1
            s = LineInput(fileno)
            v = Split(s, ",")
            ' Only the text before the first comma is kept: a line "0.1076,x" stores 0.1076, and a
            ' line with no comma uses the whole line. The String-to-Double assignment relies on
            ' implicit conversion and drops into L0 when the text is not numeric.
            mery(i) = v(0)
        Next
        ' FileClose with no argument closes every file opened through FileOpen, not only fileno.
        FileClose()
        ' Exit Sub stops a successful read from falling through into the fallback assignments
        ' below.
        Exit Sub
L0:
        FileClose()
        ' The fallback fills exactly the slots that FromYtoN reads. Gap slots such as 1, 9 and 10
        ' are left as they were. No error is passed to the caller, so it cannot tell built-in
        ' values from file values.
        mery(0) = -91.4842592257338#
        mery(2) = 0.107626260609003#
        mery(3) = 0.000215024520670193#
        mery(4) = 0.00162675157122683#
        mery(5) = 0.0298010564949607#
        mery(6) = 0.0105572202540875#
        mery(7) = 0.216765907763695#
        mery(8) = 0.0944694565406807#
        mery(11) = 6.53829003735429#
        mery(12) = 139.392421200705#
        mery(14) = 0.246927715204914#
        mery(15) = 0.105257395947307#
        mery(16) = 0.109554947801622#
        mery(17) = 0.557819179732214#
        mery(18) = 1.90530717681189#
        mery(20) = 0.000000706763125636216#
        mery(21) = 0.0117901551519542#
        mery(22) = 0.304643085606764#
        mery(23) = 0.00000295128317936892#
        mery(24) = 0.00254180365867853#
        mery(25) = 0.0118419840607154#
        mery(26) = 0.303722946300286#
        mery(28) = 0.868068746359666#
        mery(29) = 0.0000000377845785068239#
        mery(30) = 0.000000248611699641291#
        mery(31) = 0.868920719611918#
        mery(32) = 0.0000000375405764974683#
        mery(33) = 0.000000248855701650647#
        mery(35) = 0.0000000389311514988574#
        mery(36) = 0.0000000267400033916338#
        mery(38) = 0.000153371726077457#
        mery(39) = 0.25041431732403#
        mery(41) = 0.0000233678621513836#
        mery(43) = 0.00000000000669430590163917#
        mery(44) = 0.0000000109279725733241#
        mery(47) = 0.0000443138963496668#
        mery(48) = 0.00229117211942938#
        mery(49) = 0.999356106040665#
        mery(51) = 0.00497756531984281#
        mery(52) = 0.00973408455701742#
        mery(53) = 0.039386898318616#
        mery(54) = 0.00985409444556777#
        mery(55) = 0.00870174961212485#
        mery(57) = 0.000524992237919906#
        mery(58) = 0.526182069972302#
        mery(60) = 0.595787522325249#
        mery(62) = 0.293146700025771#
        mery(63) = 0.135869614986926#
        mery(64) = 0.570031181043302#
        mery(65) = 0.103757410597508#
        mery(66) = 0.208433822074277#
        mery(67) = 0.68760269256959#
        mery(69) = 0.503635551079571#
        mery(70) = 0.0808098453202945#
        mery(71) = 0.18339702852737#
        mery(73) = 1.09849999999951#
        mery(74) = 0.035924459126208#
        mery(75) = 4.96378949276848#
        mery(77) = 0.00744175865932938#
        mery(78) = 0.000289100838947443#
        mery(79) = 0.00011863402531726#
        mery(80) = 0.000618442757596775#
        mery(81) = 0.000345793789521055#
        mery(82) = 0.000100000000000001#
        mery(83) = 0.00600000000000004#
        mery(85) = 6.67701543987464#
        mery(86) = 0.0227671477707#
        mery(87) = 0.381130087573153#
        mery(88) = 13.9261301893242#
        mery(90) = 6.20328024045349#
        mery(91) = 2.23625256468335#
        mery(92) = 1.60566548407208#
        mery(93) = 0.0000285579652594013#
        mery(94) = 117.80018539511#
        mery(95) = 0.201994111666095#
        mery(96) = 0.0448941156153114#
        ' Index 97 is the highest slot written anywhere in this class, matching the last value the
        ' loop reads when Nvar is 98.
        mery(97) = -159.077387598919#

    End Sub


    ''' <summary>
    ''' Writes the first Nvar elements, one per line, in the same order GetInitialValuesfromFile
    ''' reads them, so a saved file loads back with the same Nvar.
    ''' </summary>
    Public Sub WriteOnFile(ByVal FileName As String, ByVal Nvar As Long, ByVal mery() As Double)
        Dim fileno As Integer
        fileno = FreeFile()
        ' OpenMode.Output creates the file or replaces its existing content.
        FileOpen(fileno, FileName, OpenMode.Output)
        Dim i As Integer
        For i = 0 To Nvar - 1
            ' PrintLine puts the CStr text of the value and a comma on one line. The reader splits
            ' at that comma and keeps only the part before it.
            PrintLine(fileno, CStr(mery(i)), ",")
        Next
        ' Unlike the reader, this routine has no error handler, so a failure to open or write
        ' reaches the caller.
        FileClose()

    End Sub


    ''' <summary>
    ''' Copies array slots into Model's fields and only reads the array. Call it after the array
    ''' holds real values, for example after GetInitialValuesfromFile; otherwise Model gets whatever
    ''' the slots hold, such as zero for a freshly dimensioned array.
    ''' </summary>
    Public Sub FromYtoN(ByVal mery() As Double)
        ' Slot 0 maps to Vm; slot 1 has no field and is skipped.
        Model.Vm = mery(0)
        Model.TnChCa = mery(2)
        Model.CaMCa = mery(3)
        Model.bufferSRCa = mery(4)
        Model.Lb_jnc = mery(5)
        Model.Lb_iz = mery(6)
        Model.Hb_jnc = mery(7)
        Model.Hb_iz = mery(8)
        Model.Nai = mery(11)
        Model.Ki = mery(12)
        Model.Catot_jnc = mery(14)
        Model.Catot_iz = mery(15)
        Model.Catot_blk = mery(16)
        Model.Ca_SRup = mery(17)
        Model.Catot_SRrl = mery(18)
        Model.O_TM = mery(20)
        Model.I2_TM = mery(21)
        Model.Is_TM = mery(22)
        Model.O_LSM = mery(23)
        Model.I1_LSM = mery(24)
        Model.I2_LSM = mery(25)
        Model.Is_LSM = mery(26)
        Model.Yco_iz = mery(28)
        Model.Yoc_iz = mery(29)
        Model.Yoo_iz = mery(30)
        Model.Yco_blk = mery(31)
        Model.Yoc_blk = mery(32)
        Model.Yoo_blk = mery(33)
        Model.Yooo = mery(35)
        Model.Yooc = mery(36)
        Model.Ycoo = mery(38)
        Model.Ycoc = mery(39)
        Model.Ycco = mery(41)
        Model.Yoco = mery(43)
        Model.Yocc = mery(44)
        Model.y1_IKr = mery(47)
        Model.y2_IKr = mery(48)
        Model.y3_IKr = mery(49)
        Model.Ov_IKs = mery(51)
        Model.C2IKs_iz = mery(52)
        Model.OcIKs_iz = mery(53)
        Model.C2IKs_blk = mery(54)
        Model.OcIKs_blk = mery(55)
        Model.y1_IKto = mery(57)
        Model.y2_IKto = mery(58)
        Model.Pbspm = mery(60)
        Model.E1NCX_iz = mery(62)
        Model.I1NCX_iz = mery(63)
        Model.I2NCX_iz = mery(64)
        Model.E1NCX_blk = mery(65)
        Model.I1NCX_blk = mery(66)
        Model.I2NCX_blk = mery(67)
        Model.P1_6_NaK = mery(69)
        Model.P7_NaK = mery(70)
        Model.P8_13_NaK = mery(71)
        Model.halfSL = mery(73)
        Model.Fb = mery(74)
        Model.Fp = mery(75)
        Model.TSCa3 = mery(77)
        Model.TSCa3W = mery(78)
        Model.TSCa3S = mery(79)
        Model.TSS = mery(80)
        Model.TSW = mery(81)
        Model.hw = mery(82)
        Model.hp = mery(83)
        Model.ATPt_cyt = mery(85)
        Model.ADPt_cyt = mery(86)
        Model.Pi_cyt = mery(87)
        Model.PCr_cyt = mery(88)
        Model.ATPt_mit = mery(90)
        Model.Pi_mit = mery(91)
        Model.NADH_mit = mery(92)
        Model.H_mit = mery(93)
        Model.K_mit = mery(94)
        Model.UQr_mit = mery(95)
        Model.ctCrd_mit = mery(96)
        Model.dpsi = mery(97)

    End Sub

    'ex y
    Public Sub FromNtoY(ByRef mery() As Double)
        ' Mirrors FromYtoN: each slot written here is the one FromYtoN reads for the same field,
        ' so values survive a round trip through Model in matching positions. Gap slots are not
        ' written and keep their previous contents, which WriteOnFile then saves unchanged.
        mery(0) = Model.Vm
        mery(2) = Model.TnChCa
        mery(3) = Model.CaMCa
        mery(4) = Model.bufferSRCa
        mery(5) = Model.Lb_jnc
        mery(6) = Model.Lb_iz
        mery(7) = Model.Hb_jnc
        mery(8) = Model.Hb_iz
        mery(11) = Model.Nai
        mery(12) = Model.Ki
        mery(14) = Model.Catot_jnc
        mery(15) = Model.Catot_iz
        mery(16) = Model.Catot_blk
        mery(17) = Model.Ca_SRup
        mery(18) = Model.Catot_SRrl
        mery(20) = Model.O_TM
        mery(21) = Model.I2_TM
        mery(22) = Model.Is_TM
        mery(23) = Model.O_LSM
        mery(24) = Model.I1_LSM
        mery(25) = Model.I2_LSM
        mery(26) = Model.Is_LSM
        mery(28) = Model.Yco_iz
        mery(29) = Model.Yoc_iz
        mery(30) = Model.Yoo_iz
        mery(31) = Model.Yco_blk
        mery(32) = Model.Yoc_blk
        mery(33) = Model.Yoo_blk
        mery(35) = Model.Yooo
        mery(36) = Model.Yooc
        mery(38) = Model.Ycoo
        mery(39) = Model.Ycoc
        mery(41) = Model.Ycco
        mery(43) = Model.Yoco
        mery(44) = Model.Yocc
        mery(47) = Model.y1_IKr
        mery(48) = Model.y2_IKr
        mery(49) = Model.y3_IKr
        mery(51) = Model.Ov_IKs
        mery(52) = Model.C2IKs_iz
        mery(53) = Model.OcIKs_iz
        mery(54) = Model.C2IKs_blk
        mery(55) = Model.OcIKs_blk
        mery(57) = Model.y1_IKto
        mery(58) = Model.y2_IKto
        mery(60) = Model.Pbspm
        mery(62) = Model.E1NCX_iz
        mery(63) = Model.I1NCX_iz
        mery(64) = Model.I2NCX_iz
        mery(65) = Model.E1NCX_blk
        mery(66) = Model.I1NCX_blk
        mery(67) = Model.I2NCX_blk
        mery(69) = Model.P1_6_NaK
        mery(70) = Model.P7_NaK
        mery(71) = Model.P8_13_NaK
        mery(73) = Model.halfSL
        mery(74) = Model.Fb
        mery(75) = Model.Fp
        mery(77) = Model.TSCa3
        mery(78) = Model.TSCa3W
        mery(79) = Model.TSCa3S
        mery(80) = Model.TSS
        mery(81) = Model.TSW
        mery(82) = Model.hw
        mery(83) = Model.hp
        mery(85) = Model.ATPt_cyt
        mery(86) = Model.ADPt_cyt
        mery(87) = Model.Pi_cyt
        mery(88) = Model.PCr_cyt
        mery(90) = Model.ATPt_mit
        mery(91) = Model.Pi_mit
        mery(92) = Model.NADH_mit
        mery(93) = Model.H_mit
        mery(94) = Model.K_mit
        mery(95) = Model.UQr_mit
        mery(96) = Model.ctCrd_mit
        ' Slot 97 is the last slot, so this array needs an upper bound of at least 97 or the
        ' assignment raises an index error.
        mery(97) = Model.dpsi

    End Sub

End Class
