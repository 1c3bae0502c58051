<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_VmClampIV
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.chkYoco = New System.Windows.Forms.CheckBox()
        Me.chkYcco = New System.Windows.Forms.CheckBox()
        Me.chkYcoo = New System.Windows.Forms.CheckBox()
        Me.chkYooo = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.chkIV = New System.Windows.Forms.CheckBox()
        Me.cbAddCaNa = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtI1I2 = New System.Windows.Forms.TextBox()
        Me.cbFreezeSR = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtNaplus = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCaplus = New System.Windows.Forms.TextBox()
        Me.cbfreezeM = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbFreezeSlowV = New System.Windows.Forms.CheckBox()
        Me.txtTfreeze = New System.Windows.Forms.TextBox()
        Me.pb6 = New System.Windows.Forms.PictureBox()
        Me.cbErase = New System.Windows.Forms.Button()
        Me.pbGate1 = New System.Windows.Forms.PictureBox()
        Me.pbConcentration = New System.Windows.Forms.PictureBox()
        Me.pbCurrent = New System.Windows.Forms.PictureBox()
        Me.cbReset = New System.Windows.Forms.Button()
        Me.pbVm = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtRatioBS = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.rbBlinkS = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPoffset = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPonset = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtVhold = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVtest = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtInterval = New System.Windows.Forms.TextBox()
        Me.chkIsometric = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txthalfSL = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtFext = New System.Windows.Forms.TextBox()
        Me.chkPlot = New System.Windows.Forms.CheckBox()
        Me.chkFwrite = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStimulus = New System.Windows.Forms.TextBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.ButtonEnd = New System.Windows.Forms.Button()
        Me.chkYxxi = New System.Windows.Forms.CheckBox()
        Me.chkYxxc = New System.Windows.Forms.CheckBox()
        Me.chkycci = New System.Windows.Forms.CheckBox()
        Me.chkyccc = New System.Windows.Forms.CheckBox()
        Me.chkycoi = New System.Windows.Forms.CheckBox()
        Me.chkycoc = New System.Windows.Forms.CheckBox()
        Me.chkyoci = New System.Windows.Forms.CheckBox()
        Me.chkyocc = New System.Windows.Forms.CheckBox()
        Me.chkyooi = New System.Windows.Forms.CheckBox()
        Me.chkYooc = New System.Windows.Forms.CheckBox()
        Me.pbGate2 = New System.Windows.Forms.PictureBox()
        Me.pbGate9 = New System.Windows.Forms.PictureBox()
        Me.pbGate8 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pbCajnc = New System.Windows.Forms.PictureBox()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConcentration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbGate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGate9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGate8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCajnc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkYoco
        '
        Me.chkYoco.AutoSize = True
        Me.chkYoco.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYoco.Location = New System.Drawing.Point(828, 777)
        Me.chkYoco.Name = "chkYoco"
        Me.chkYoco.Size = New System.Drawing.Size(66, 22)
        Me.chkYoco.TabIndex = 101
        Me.chkYoco.Text = "Yoco"
        Me.chkYoco.UseVisualStyleBackColor = True
        '
        'chkYcco
        '
        Me.chkYcco.AutoSize = True
        Me.chkYcco.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYcco.Location = New System.Drawing.Point(921, 777)
        Me.chkYcco.Name = "chkYcco"
        Me.chkYcco.Size = New System.Drawing.Size(64, 22)
        Me.chkYcco.TabIndex = 100
        Me.chkYcco.Text = "Ycco"
        Me.chkYcco.UseVisualStyleBackColor = True
        '
        'chkYcoo
        '
        Me.chkYcoo.AutoSize = True
        Me.chkYcoo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYcoo.Location = New System.Drawing.Point(725, 777)
        Me.chkYcoo.Name = "chkYcoo"
        Me.chkYcoo.Size = New System.Drawing.Size(66, 22)
        Me.chkYcoo.TabIndex = 99
        Me.chkYcoo.Text = "Ycoo"
        Me.chkYcoo.UseVisualStyleBackColor = True
        '
        'chkYooo
        '
        Me.chkYooo.AutoSize = True
        Me.chkYooo.Checked = True
        Me.chkYooo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYooo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYooo.Location = New System.Drawing.Point(621, 779)
        Me.chkYooo.Name = "chkYooo"
        Me.chkYooo.Size = New System.Drawing.Size(68, 22)
        Me.chkYooo.TabIndex = 98
        Me.chkYooo.Text = "Yooo"
        Me.chkYooo.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox2)
        Me.GroupBox3.Controls.Add(Me.TextBox1)
        Me.GroupBox3.Controls.Add(Me.chkIV)
        Me.GroupBox3.Controls.Add(Me.cbAddCaNa)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtI1I2)
        Me.GroupBox3.Controls.Add(Me.cbFreezeSR)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.TxtNaplus)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtCaplus)
        Me.GroupBox3.Controls.Add(Me.cbfreezeM)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.cbFreezeSlowV)
        Me.GroupBox3.Controls.Add(Me.txtTfreeze)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 452)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(210, 307)
        Me.GroupBox3.TabIndex = 96
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "EAD / DAD"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(9, 262)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(85, 19)
        Me.TextBox2.TabIndex = 195
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(103, 262)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(85, 19)
        Me.TextBox1.TabIndex = 194
        '
        'chkIV
        '
        Me.chkIV.AutoSize = True
        Me.chkIV.Location = New System.Drawing.Point(13, 226)
        Me.chkIV.Name = "chkIV"
        Me.chkIV.Size = New System.Drawing.Size(73, 16)
        Me.chkIV.TabIndex = 191
        Me.chkIV.Text = "I-V curve"
        Me.chkIV.UseVisualStyleBackColor = True
        '
        'cbAddCaNa
        '
        Me.cbAddCaNa.AutoSize = True
        Me.cbAddCaNa.Location = New System.Drawing.Point(10, 125)
        Me.cbAddCaNa.Name = "cbAddCaNa"
        Me.cbAddCaNa.Size = New System.Drawing.Size(82, 16)
        Me.cbAddCaNa.TabIndex = 193
        Me.cbAddCaNa.Text = "Add Ca/Na"
        Me.cbAddCaNa.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 16)
        Me.Label15.TabIndex = 192
        Me.Label15.Text = "scale I1I2"
        '
        'txtI1I2
        '
        Me.txtI1I2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtI1I2.Location = New System.Drawing.Point(106, 18)
        Me.txtI1I2.Name = "txtI1I2"
        Me.txtI1I2.Size = New System.Drawing.Size(85, 27)
        Me.txtI1I2.TabIndex = 191
        Me.txtI1I2.Text = "1"
        '
        'cbFreezeSR
        '
        Me.cbFreezeSR.AutoSize = True
        Me.cbFreezeSR.Location = New System.Drawing.Point(13, 204)
        Me.cbFreezeSR.Name = "cbFreezeSR"
        Me.cbFreezeSR.Size = New System.Drawing.Size(74, 16)
        Me.cbFreezeSR.TabIndex = 190
        Me.cbFreezeSR.Text = "freeze SR"
        Me.cbFreezeSR.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(18, 174)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 16)
        Me.Label18.TabIndex = 185
        Me.Label18.Text = "+[Na]i (mM)"
        '
        'TxtNaplus
        '
        Me.TxtNaplus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNaplus.Location = New System.Drawing.Point(121, 169)
        Me.TxtNaplus.Name = "TxtNaplus"
        Me.TxtNaplus.Size = New System.Drawing.Size(68, 27)
        Me.TxtNaplus.TabIndex = 184
        Me.TxtNaplus.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(18, 144)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 16)
        Me.Label16.TabIndex = 183
        Me.Label16.Text = "+[Ca]sr (mM)"
        '
        'txtCaplus
        '
        Me.txtCaplus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaplus.Location = New System.Drawing.Point(121, 139)
        Me.txtCaplus.Name = "txtCaplus"
        Me.txtCaplus.Size = New System.Drawing.Size(68, 27)
        Me.txtCaplus.TabIndex = 182
        Me.txtCaplus.Text = "0"
        '
        'cbfreezeM
        '
        Me.cbfreezeM.AutoSize = True
        Me.cbfreezeM.Location = New System.Drawing.Point(11, 100)
        Me.cbfreezeM.Name = "cbfreezeM"
        Me.cbfreezeM.Size = New System.Drawing.Size(115, 16)
        Me.cbfreezeM.TabIndex = 189
        Me.cbfreezeM.Text = "freeze Membrane "
        Me.cbfreezeM.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(27, 78)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 12)
        Me.Label17.TabIndex = 186
        Me.Label17.Text = "Time to freeze"
        '
        'cbFreezeSlowV
        '
        Me.cbFreezeSlowV.AutoSize = True
        Me.cbFreezeSlowV.Location = New System.Drawing.Point(11, 58)
        Me.cbFreezeSlowV.Name = "cbFreezeSlowV"
        Me.cbFreezeSlowV.Size = New System.Drawing.Size(102, 16)
        Me.cbFreezeSlowV.TabIndex = 188
        Me.cbFreezeSlowV.Text = "Freeze kinetics"
        Me.cbFreezeSlowV.UseVisualStyleBackColor = True
        '
        'txtTfreeze
        '
        Me.txtTfreeze.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTfreeze.Location = New System.Drawing.Point(121, 75)
        Me.txtTfreeze.Name = "txtTfreeze"
        Me.txtTfreeze.Size = New System.Drawing.Size(74, 19)
        Me.txtTfreeze.TabIndex = 187
        Me.txtTfreeze.Text = "200"
        '
        'pb6
        '
        Me.pb6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pb6.Location = New System.Drawing.Point(1012, 475)
        Me.pb6.Name = "pb6"
        Me.pb6.Size = New System.Drawing.Size(391, 425)
        Me.pb6.TabIndex = 95
        Me.pb6.TabStop = False
        '
        'cbErase
        '
        Me.cbErase.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbErase.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbErase.Location = New System.Drawing.Point(93, 48)
        Me.cbErase.Name = "cbErase"
        Me.cbErase.Size = New System.Drawing.Size(81, 35)
        Me.cbErase.TabIndex = 94
        Me.cbErase.Text = "Erase"
        Me.cbErase.UseVisualStyleBackColor = False
        '
        'pbGate1
        '
        Me.pbGate1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbGate1.Location = New System.Drawing.Point(615, 12)
        Me.pbGate1.Name = "pbGate1"
        Me.pbGate1.Size = New System.Drawing.Size(391, 223)
        Me.pbGate1.TabIndex = 92
        Me.pbGate1.TabStop = False
        '
        'pbConcentration
        '
        Me.pbConcentration.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbConcentration.Location = New System.Drawing.Point(220, 392)
        Me.pbConcentration.Name = "pbConcentration"
        Me.pbConcentration.Size = New System.Drawing.Size(391, 176)
        Me.pbConcentration.TabIndex = 88
        Me.pbConcentration.TabStop = False
        '
        'pbCurrent
        '
        Me.pbCurrent.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbCurrent.Location = New System.Drawing.Point(220, 144)
        Me.pbCurrent.Name = "pbCurrent"
        Me.pbCurrent.Size = New System.Drawing.Size(392, 242)
        Me.pbCurrent.TabIndex = 87
        Me.pbCurrent.TabStop = False
        '
        'cbReset
        '
        Me.cbReset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbReset.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReset.Location = New System.Drawing.Point(6, 48)
        Me.cbReset.Name = "cbReset"
        Me.cbReset.Size = New System.Drawing.Size(81, 35)
        Me.cbReset.TabIndex = 90
        Me.cbReset.Text = "Reset"
        Me.cbReset.UseVisualStyleBackColor = False
        '
        'pbVm
        '
        Me.pbVm.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbVm.Location = New System.Drawing.Point(220, 10)
        Me.pbVm.Name = "pbVm"
        Me.pbVm.Size = New System.Drawing.Size(392, 128)
        Me.pbVm.TabIndex = 86
        Me.pbVm.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtRatioBS)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.rbBlinkS)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtPoffset)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtPonset)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtVhold)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtVtest)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtInterval)
        Me.GroupBox1.Controls.Add(Me.chkIsometric)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txthalfSL)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtFext)
        Me.GroupBox1.Controls.Add(Me.chkPlot)
        Me.GroupBox1.Controls.Add(Me.chkFwrite)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtStimulus)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(209, 357)
        Me.GroupBox1.TabIndex = 85
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "protocol"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(4, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 16)
        Me.Label12.TabIndex = 138
        Me.Label12.Text = "ratioBS (0.5)="
        '
        'txtRatioBS
        '
        Me.txtRatioBS.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtRatioBS.Location = New System.Drawing.Point(112, 40)
        Me.txtRatioBS.Name = "txtRatioBS"
        Me.txtRatioBS.Size = New System.Drawing.Size(50, 23)
        Me.txtRatioBS.TabIndex = 137
        Me.txtRatioBS.Text = "0.7"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.RadioButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton2.Location = New System.Drawing.Point(102, 18)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(104, 22)
        Me.RadioButton2.TabIndex = 136
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "rbNoBlink"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'rbBlinkS
        '
        Me.rbBlinkS.AutoSize = True
        Me.rbBlinkS.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.rbBlinkS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbBlinkS.Location = New System.Drawing.Point(2, 18)
        Me.rbBlinkS.Name = "rbBlinkS"
        Me.rbBlinkS.Size = New System.Drawing.Size(92, 22)
        Me.rbBlinkS.TabIndex = 135
        Me.rbBlinkS.Text = "rbBlinkS"
        Me.rbBlinkS.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 251)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Pulse offset (ms)"
        '
        'txtPoffset
        '
        Me.txtPoffset.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoffset.Location = New System.Drawing.Point(147, 244)
        Me.txtPoffset.Name = "txtPoffset"
        Me.txtPoffset.Size = New System.Drawing.Size(43, 23)
        Me.txtPoffset.TabIndex = 38
        Me.txtPoffset.Text = "60"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 225)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 16)
        Me.Label11.TabIndex = 37
        Me.Label11.Text = "Pulse onset (ms)"
        '
        'txtPonset
        '
        Me.txtPonset.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPonset.Location = New System.Drawing.Point(147, 218)
        Me.txtPonset.Name = "txtPonset"
        Me.txtPonset.Size = New System.Drawing.Size(43, 23)
        Me.txtPonset.TabIndex = 36
        Me.txtPonset.Text = "10"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(11, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 16)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Vhold (mV)"
        '
        'txtVhold
        '
        Me.txtVhold.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVhold.Location = New System.Drawing.Point(147, 161)
        Me.txtVhold.Name = "txtVhold"
        Me.txtVhold.Size = New System.Drawing.Size(42, 23)
        Me.txtVhold.TabIndex = 31
        Me.txtVhold.Text = "-50"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(11, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 16)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Vtest (mV)"
        '
        'txtVtest
        '
        Me.txtVtest.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVtest.Location = New System.Drawing.Point(147, 188)
        Me.txtVtest.Name = "txtVtest"
        Me.txtVtest.Size = New System.Drawing.Size(42, 23)
        Me.txtVtest.TabIndex = 29
        Me.txtVtest.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 132)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 16)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Interval (ms)"
        '
        'txtInterval
        '
        Me.txtInterval.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.Location = New System.Drawing.Point(147, 132)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(43, 23)
        Me.txtInterval.TabIndex = 27
        Me.txtInterval.Text = "200"
        '
        'chkIsometric
        '
        Me.chkIsometric.AutoSize = True
        Me.chkIsometric.Checked = True
        Me.chkIsometric.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsometric.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsometric.Location = New System.Drawing.Point(12, 275)
        Me.chkIsometric.Name = "chkIsometric"
        Me.chkIsometric.Size = New System.Drawing.Size(102, 20)
        Me.chkIsometric.TabIndex = 26
        Me.chkIsometric.Text = "Isometric C"
        Me.chkIsometric.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(11, 298)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 16)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "isometric L (um)"
        '
        'txthalfSL
        '
        Me.txthalfSL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthalfSL.Location = New System.Drawing.Point(150, 289)
        Me.txthalfSL.Name = "txthalfSL"
        Me.txthalfSL.Size = New System.Drawing.Size(49, 23)
        Me.txthalfSL.TabIndex = 24
        Me.txthalfSL.Text = "0.95"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 319)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 16)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Load (mN/mm-2)"
        '
        'txtFext
        '
        Me.txtFext.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFext.Location = New System.Drawing.Point(150, 319)
        Me.txtFext.Name = "txtFext"
        Me.txtFext.Size = New System.Drawing.Size(49, 23)
        Me.txtFext.TabIndex = 22
        Me.txtFext.Text = "10"
        '
        'chkPlot
        '
        Me.chkPlot.AutoSize = True
        Me.chkPlot.Checked = True
        Me.chkPlot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlot.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlot.Location = New System.Drawing.Point(6, 88)
        Me.chkPlot.Name = "chkPlot"
        Me.chkPlot.Size = New System.Drawing.Size(97, 20)
        Me.chkPlot.TabIndex = 21
        Me.chkPlot.Text = "Plot Points"
        Me.chkPlot.UseVisualStyleBackColor = True
        '
        'chkFwrite
        '
        Me.chkFwrite.AutoSize = True
        Me.chkFwrite.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFwrite.Location = New System.Drawing.Point(6, 68)
        Me.chkFwrite.Name = "chkFwrite"
        Me.chkFwrite.Size = New System.Drawing.Size(99, 20)
        Me.chkFwrite.TabIndex = 20
        Me.chkFwrite.Text = "replace file"
        Me.chkFwrite.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Stimulus (pA)"
        '
        'txtStimulus
        '
        Me.txtStimulus.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStimulus.Location = New System.Drawing.Point(147, 106)
        Me.txtStimulus.Name = "txtStimulus"
        Me.txtStimulus.Size = New System.Drawing.Size(43, 23)
        Me.txtStimulus.TabIndex = 1
        Me.txtStimulus.Text = "-12"
        '
        'ButtonStart
        '
        Me.ButtonStart.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonStart.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStart.Location = New System.Drawing.Point(6, 6)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(81, 41)
        Me.ButtonStart.TabIndex = 84
        Me.ButtonStart.Text = "Start"
        Me.ButtonStart.UseVisualStyleBackColor = False
        '
        'ButtonEnd
        '
        Me.ButtonEnd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonEnd.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEnd.Location = New System.Drawing.Point(93, 6)
        Me.ButtonEnd.Name = "ButtonEnd"
        Me.ButtonEnd.Size = New System.Drawing.Size(81, 41)
        Me.ButtonEnd.TabIndex = 89
        Me.ButtonEnd.Text = "End"
        Me.ButtonEnd.UseVisualStyleBackColor = False
        '
        'chkYxxi
        '
        Me.chkYxxi.AutoSize = True
        Me.chkYxxi.Checked = True
        Me.chkYxxi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYxxi.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYxxi.Location = New System.Drawing.Point(447, 786)
        Me.chkYxxi.Name = "chkYxxi"
        Me.chkYxxi.Size = New System.Drawing.Size(61, 22)
        Me.chkYxxi.TabIndex = 111
        Me.chkYxxi.Text = "Yxxi"
        Me.chkYxxi.UseVisualStyleBackColor = True
        '
        'chkYxxc
        '
        Me.chkYxxc.AutoSize = True
        Me.chkYxxc.Checked = True
        Me.chkYxxc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYxxc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYxxc.Location = New System.Drawing.Point(517, 786)
        Me.chkYxxc.Name = "chkYxxc"
        Me.chkYxxc.Size = New System.Drawing.Size(64, 22)
        Me.chkYxxc.TabIndex = 110
        Me.chkYxxc.Text = "Yxxc"
        Me.chkYxxc.UseVisualStyleBackColor = True
        '
        'chkycci
        '
        Me.chkycci.AutoSize = True
        Me.chkycci.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkycci.Location = New System.Drawing.Point(923, 828)
        Me.chkycci.Name = "chkycci"
        Me.chkycci.Size = New System.Drawing.Size(59, 22)
        Me.chkycci.TabIndex = 109
        Me.chkycci.Text = "Ycci"
        Me.chkycci.UseVisualStyleBackColor = True
        '
        'chkyccc
        '
        Me.chkyccc.AutoSize = True
        Me.chkyccc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkyccc.Location = New System.Drawing.Point(923, 803)
        Me.chkyccc.Name = "chkyccc"
        Me.chkyccc.Size = New System.Drawing.Size(62, 22)
        Me.chkyccc.TabIndex = 108
        Me.chkyccc.Text = "Yccc"
        Me.chkyccc.UseVisualStyleBackColor = True
        '
        'chkycoi
        '
        Me.chkycoi.AutoSize = True
        Me.chkycoi.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkycoi.Location = New System.Drawing.Point(727, 828)
        Me.chkycoi.Name = "chkycoi"
        Me.chkycoi.Size = New System.Drawing.Size(61, 22)
        Me.chkycoi.TabIndex = 107
        Me.chkycoi.Text = "Ycoi"
        Me.chkycoi.UseVisualStyleBackColor = True
        '
        'chkycoc
        '
        Me.chkycoc.AutoSize = True
        Me.chkycoc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkycoc.Location = New System.Drawing.Point(727, 803)
        Me.chkycoc.Name = "chkycoc"
        Me.chkycoc.Size = New System.Drawing.Size(64, 22)
        Me.chkycoc.TabIndex = 106
        Me.chkycoc.Text = "Ycoc"
        Me.chkycoc.UseVisualStyleBackColor = True
        '
        'chkyoci
        '
        Me.chkyoci.AutoSize = True
        Me.chkyoci.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkyoci.Location = New System.Drawing.Point(833, 828)
        Me.chkyoci.Name = "chkyoci"
        Me.chkyoci.Size = New System.Drawing.Size(61, 22)
        Me.chkyoci.TabIndex = 105
        Me.chkyoci.Text = "Yoci"
        Me.chkyoci.UseVisualStyleBackColor = True
        '
        'chkyocc
        '
        Me.chkyocc.AutoSize = True
        Me.chkyocc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkyocc.Location = New System.Drawing.Point(830, 803)
        Me.chkyocc.Name = "chkyocc"
        Me.chkyocc.Size = New System.Drawing.Size(64, 22)
        Me.chkyocc.TabIndex = 104
        Me.chkyocc.Text = "Yocc"
        Me.chkyocc.UseVisualStyleBackColor = True
        '
        'chkyooi
        '
        Me.chkyooi.AutoSize = True
        Me.chkyooi.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkyooi.Location = New System.Drawing.Point(623, 828)
        Me.chkyooi.Name = "chkyooi"
        Me.chkyooi.Size = New System.Drawing.Size(63, 22)
        Me.chkyooi.TabIndex = 103
        Me.chkyooi.Text = "Yooi"
        Me.chkyooi.UseVisualStyleBackColor = True
        '
        'chkYooc
        '
        Me.chkYooc.AutoSize = True
        Me.chkYooc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYooc.Location = New System.Drawing.Point(623, 803)
        Me.chkYooc.Name = "chkYooc"
        Me.chkYooc.Size = New System.Drawing.Size(66, 22)
        Me.chkYooc.TabIndex = 102
        Me.chkYooc.Text = "Yooc"
        Me.chkYooc.UseVisualStyleBackColor = True
        '
        'pbGate2
        '
        Me.pbGate2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbGate2.Location = New System.Drawing.Point(615, 241)
        Me.pbGate2.Name = "pbGate2"
        Me.pbGate2.Size = New System.Drawing.Size(391, 223)
        Me.pbGate2.TabIndex = 112
        Me.pbGate2.TabStop = False
        '
        'pbGate9
        '
        Me.pbGate9.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbGate9.Location = New System.Drawing.Point(1012, 241)
        Me.pbGate9.Name = "pbGate9"
        Me.pbGate9.Size = New System.Drawing.Size(391, 223)
        Me.pbGate9.TabIndex = 113
        Me.pbGate9.TabStop = False
        '
        'pbGate8
        '
        Me.pbGate8.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbGate8.Location = New System.Drawing.Point(1012, 12)
        Me.pbGate8.Name = "pbGate8"
        Me.pbGate8.Size = New System.Drawing.Size(391, 223)
        Me.pbGate8.TabIndex = 114
        Me.pbGate8.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(1321, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 18)
        Me.Label5.TabIndex = 118
        Me.Label5.Text = "ycco"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label6.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(1333, 308)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 18)
        Me.Label6.TabIndex = 119
        Me.Label6.Text = "yoco"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label7.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(937, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(47, 18)
        Me.Label7.TabIndex = 120
        Me.Label7.Text = "yooo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label10.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(937, 308)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(45, 18)
        Me.Label10.TabIndex = 121
        Me.Label10.Text = "ycoo"
        '
        'pbCajnc
        '
        Me.pbCajnc.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbCajnc.Location = New System.Drawing.Point(615, 470)
        Me.pbCajnc.Name = "pbCajnc"
        Me.pbCajnc.Size = New System.Drawing.Size(391, 223)
        Me.pbCajnc.TabIndex = 122
        Me.pbCajnc.TabStop = False
        '
        'Form_VmClampIV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1413, 1013)
        Me.Controls.Add(Me.pbCajnc)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.pbGate8)
        Me.Controls.Add(Me.pbGate9)
        Me.Controls.Add(Me.pb6)
        Me.Controls.Add(Me.pbGate2)
        Me.Controls.Add(Me.chkYxxi)
        Me.Controls.Add(Me.chkYxxc)
        Me.Controls.Add(Me.chkycci)
        Me.Controls.Add(Me.chkyccc)
        Me.Controls.Add(Me.chkycoi)
        Me.Controls.Add(Me.chkycoc)
        Me.Controls.Add(Me.chkyoci)
        Me.Controls.Add(Me.chkyocc)
        Me.Controls.Add(Me.chkyooi)
        Me.Controls.Add(Me.chkYooc)
        Me.Controls.Add(Me.chkYoco)
        Me.Controls.Add(Me.chkYcco)
        Me.Controls.Add(Me.chkYcoo)
        Me.Controls.Add(Me.chkYooo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cbErase)
        Me.Controls.Add(Me.pbGate1)
        Me.Controls.Add(Me.pbConcentration)
        Me.Controls.Add(Me.pbCurrent)
        Me.Controls.Add(Me.cbReset)
        Me.Controls.Add(Me.pbVm)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Name = "Form_VmClampIV"
        Me.Text = "Form6"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConcentration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbGate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGate9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGate8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCajnc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkYoco As System.Windows.Forms.CheckBox
    Friend WithEvents chkYcco As System.Windows.Forms.CheckBox
    Friend WithEvents chkYcoo As System.Windows.Forms.CheckBox
    Friend WithEvents chkYooo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIV As System.Windows.Forms.CheckBox
    Friend WithEvents cbAddCaNa As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtI1I2 As System.Windows.Forms.TextBox
    Friend WithEvents cbFreezeSR As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TxtNaplus As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCaplus As System.Windows.Forms.TextBox
    Friend WithEvents cbfreezeM As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cbFreezeSlowV As System.Windows.Forms.CheckBox
    Friend WithEvents txtTfreeze As System.Windows.Forms.TextBox
    Friend WithEvents pb6 As System.Windows.Forms.PictureBox
    Friend WithEvents cbErase As System.Windows.Forms.Button
    Friend WithEvents pbGate1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbConcentration As System.Windows.Forms.PictureBox
    Friend WithEvents pbCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents cbReset As System.Windows.Forms.Button
    Friend WithEvents pbVm As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents chkIsometric As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txthalfSL As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFext As System.Windows.Forms.TextBox
    Friend WithEvents chkPlot As System.Windows.Forms.CheckBox
    Friend WithEvents chkFwrite As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStimulus As System.Windows.Forms.TextBox
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents ButtonEnd As System.Windows.Forms.Button
    Friend WithEvents chkYxxi As System.Windows.Forms.CheckBox
    Friend WithEvents chkYxxc As System.Windows.Forms.CheckBox
    Friend WithEvents chkycci As System.Windows.Forms.CheckBox
    Friend WithEvents chkyccc As System.Windows.Forms.CheckBox
    Friend WithEvents chkycoi As System.Windows.Forms.CheckBox
    Friend WithEvents chkycoc As System.Windows.Forms.CheckBox
    Friend WithEvents chkyoci As System.Windows.Forms.CheckBox
    Friend WithEvents chkyocc As System.Windows.Forms.CheckBox
    Friend WithEvents chkyooi As System.Windows.Forms.CheckBox
    Friend WithEvents chkYooc As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVhold As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVtest As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents pbGate2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbGate9 As System.Windows.Forms.PictureBox
    Friend WithEvents pbGate8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPoffset As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPonset As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents pbCajnc As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtRatioBS As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBlinkS As System.Windows.Forms.RadioButton
End Class
