<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_scaleI1I2
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkIK1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbAddCaNa = New System.Windows.Forms.CheckBox()
        Me.txtIKr = New System.Windows.Forms.TextBox()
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
        Me.cbErase = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtCaSR = New System.Windows.Forms.TextBox()
        Me.txtIs_LSM = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCai = New System.Windows.Forms.TextBox()
        Me.pbCurrent = New System.Windows.Forms.PictureBox()
        Me.cbReset = New System.Windows.Forms.Button()
        Me.pbVm = New System.Windows.Forms.PictureBox()
        Me.txtIKramp = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtRatioBS = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.rbBlinkS = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtInterval = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStimulus = New System.Windows.Forms.TextBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.ButtonEnd = New System.Windows.Forms.Button()
        Me.PB7 = New System.Windows.Forms.PictureBox()
        Me.pbpbspm = New System.Windows.Forms.PictureBox()
        Me.pbconcentrationb = New System.Windows.Forms.PictureBox()
        Me.pbConcentrationa = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txtIKramp.SuspendLayout()
        CType(Me.PB7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbpbspm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbconcentrationb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConcentrationa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkIK1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cbAddCaNa)
        Me.GroupBox3.Controls.Add(Me.txtIKr)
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
        Me.GroupBox3.Location = New System.Drawing.Point(6, 252)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(168, 288)
        Me.GroupBox3.TabIndex = 49
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "EAD / DAD"
        '
        'chkIK1
        '
        Me.chkIK1.AutoSize = True
        Me.chkIK1.Location = New System.Drawing.Point(5, 18)
        Me.chkIK1.Name = "chkIK1"
        Me.chkIK1.Size = New System.Drawing.Size(118, 16)
        Me.chkIK1.TabIndex = 60
        Me.chkIK1.Text = "use IK1 sskinetics"
        Me.chkIK1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "IKr amp"
        '
        'cbAddCaNa
        '
        Me.cbAddCaNa.AutoSize = True
        Me.cbAddCaNa.Location = New System.Drawing.Point(10, 186)
        Me.cbAddCaNa.Name = "cbAddCaNa"
        Me.cbAddCaNa.Size = New System.Drawing.Size(82, 16)
        Me.cbAddCaNa.TabIndex = 193
        Me.cbAddCaNa.Text = "Add Ca/Na"
        Me.cbAddCaNa.UseVisualStyleBackColor = True
        '
        'txtIKr
        '
        Me.txtIKr.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIKr.Location = New System.Drawing.Point(91, 46)
        Me.txtIKr.Name = "txtIKr"
        Me.txtIKr.Size = New System.Drawing.Size(68, 27)
        Me.txtIKr.TabIndex = 29
        Me.txtIKr.Text = "1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 84)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 16)
        Me.Label15.TabIndex = 192
        Me.Label15.Text = "scale I1I2"
        '
        'txtI1I2
        '
        Me.txtI1I2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtI1I2.Location = New System.Drawing.Point(89, 79)
        Me.txtI1I2.Name = "txtI1I2"
        Me.txtI1I2.Size = New System.Drawing.Size(70, 27)
        Me.txtI1I2.TabIndex = 191
        Me.txtI1I2.Text = "1"
        '
        'cbFreezeSR
        '
        Me.cbFreezeSR.AutoSize = True
        Me.cbFreezeSR.Location = New System.Drawing.Point(13, 265)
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
        Me.Label18.Location = New System.Drawing.Point(13, 235)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 16)
        Me.Label18.TabIndex = 185
        Me.Label18.Text = "+[Na]i (mM)"
        '
        'TxtNaplus
        '
        Me.TxtNaplus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNaplus.Location = New System.Drawing.Point(115, 230)
        Me.TxtNaplus.Name = "TxtNaplus"
        Me.TxtNaplus.Size = New System.Drawing.Size(47, 27)
        Me.TxtNaplus.TabIndex = 184
        Me.TxtNaplus.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 205)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 16)
        Me.Label16.TabIndex = 183
        Me.Label16.Text = "+[Ca]sr (mM)"
        '
        'txtCaplus
        '
        Me.txtCaplus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaplus.Location = New System.Drawing.Point(115, 200)
        Me.txtCaplus.Name = "txtCaplus"
        Me.txtCaplus.Size = New System.Drawing.Size(47, 27)
        Me.txtCaplus.TabIndex = 182
        Me.txtCaplus.Text = "0"
        '
        'cbfreezeM
        '
        Me.cbfreezeM.AutoSize = True
        Me.cbfreezeM.Location = New System.Drawing.Point(11, 161)
        Me.cbfreezeM.Name = "cbfreezeM"
        Me.cbfreezeM.Size = New System.Drawing.Size(115, 16)
        Me.cbfreezeM.TabIndex = 189
        Me.cbfreezeM.Text = "freeze Membrane "
        Me.cbfreezeM.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(27, 139)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(79, 12)
        Me.Label17.TabIndex = 186
        Me.Label17.Text = "Time to freeze"
        '
        'cbFreezeSlowV
        '
        Me.cbFreezeSlowV.AutoSize = True
        Me.cbFreezeSlowV.Location = New System.Drawing.Point(11, 119)
        Me.cbFreezeSlowV.Name = "cbFreezeSlowV"
        Me.cbFreezeSlowV.Size = New System.Drawing.Size(102, 16)
        Me.cbFreezeSlowV.TabIndex = 188
        Me.cbFreezeSlowV.Text = "Freeze kinetics"
        Me.cbFreezeSlowV.UseVisualStyleBackColor = True
        '
        'txtTfreeze
        '
        Me.txtTfreeze.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTfreeze.Location = New System.Drawing.Point(121, 136)
        Me.txtTfreeze.Name = "txtTfreeze"
        Me.txtTfreeze.Size = New System.Drawing.Size(40, 19)
        Me.txtTfreeze.TabIndex = 187
        Me.txtTfreeze.Text = "200"
        '
        'cbErase
        '
        Me.cbErase.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbErase.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbErase.Location = New System.Drawing.Point(93, 53)
        Me.cbErase.Name = "cbErase"
        Me.cbErase.Size = New System.Drawing.Size(81, 35)
        Me.cbErase.TabIndex = 48
        Me.cbErase.Text = "Erase"
        Me.cbErase.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtCaSR)
        Me.GroupBox2.Controls.Add(Me.txtIs_LSM)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtCai)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 548)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(165, 145)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Results"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 86)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 16)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "CaSR ="
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 206)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 12)
        Me.Label12.TabIndex = 21
        '
        'txtCaSR
        '
        Me.txtCaSR.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaSR.Location = New System.Drawing.Point(75, 81)
        Me.txtCaSR.Name = "txtCaSR"
        Me.txtCaSR.Size = New System.Drawing.Size(81, 27)
        Me.txtCaSR.TabIndex = 19
        Me.txtCaSR.Text = "0"
        '
        'txtIs_LSM
        '
        Me.txtIs_LSM.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIs_LSM.Location = New System.Drawing.Point(75, 16)
        Me.txtIs_LSM.Name = "txtIs_LSM"
        Me.txtIs_LSM.Size = New System.Drawing.Size(81, 27)
        Me.txtIs_LSM.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(4, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Is_LSM"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "APD90"
        '
        'txtCai
        '
        Me.txtCai.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCai.Location = New System.Drawing.Point(75, 49)
        Me.txtCai.Name = "txtCai"
        Me.txtCai.Size = New System.Drawing.Size(81, 27)
        Me.txtCai.TabIndex = 7
        '
        'pbCurrent
        '
        Me.pbCurrent.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbCurrent.Location = New System.Drawing.Point(182, 474)
        Me.pbCurrent.Name = "pbCurrent"
        Me.pbCurrent.Size = New System.Drawing.Size(399, 232)
        Me.pbCurrent.TabIndex = 41
        Me.pbCurrent.TabStop = False
        '
        'cbReset
        '
        Me.cbReset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbReset.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReset.Location = New System.Drawing.Point(6, 53)
        Me.cbReset.Name = "cbReset"
        Me.cbReset.Size = New System.Drawing.Size(81, 35)
        Me.cbReset.TabIndex = 44
        Me.cbReset.Text = "Reset"
        Me.cbReset.UseVisualStyleBackColor = False
        '
        'pbVm
        '
        Me.pbVm.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbVm.Location = New System.Drawing.Point(181, 7)
        Me.pbVm.Name = "pbVm"
        Me.pbVm.Size = New System.Drawing.Size(400, 252)
        Me.pbVm.TabIndex = 40
        Me.pbVm.TabStop = False
        '
        'txtIKramp
        '
        Me.txtIKramp.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtIKramp.Controls.Add(Me.Label8)
        Me.txtIKramp.Controls.Add(Me.txtRatioBS)
        Me.txtIKramp.Controls.Add(Me.RadioButton2)
        Me.txtIKramp.Controls.Add(Me.rbBlinkS)
        Me.txtIKramp.Controls.Add(Me.Label9)
        Me.txtIKramp.Controls.Add(Me.txtInterval)
        Me.txtIKramp.Controls.Add(Me.Label1)
        Me.txtIKramp.Controls.Add(Me.txtStimulus)
        Me.txtIKramp.Location = New System.Drawing.Point(5, 94)
        Me.txtIKramp.Name = "txtIKramp"
        Me.txtIKramp.Size = New System.Drawing.Size(169, 152)
        Me.txtIKramp.TabIndex = 39
        Me.txtIKramp.TabStop = False
        Me.txtIKramp.Text = "Simulation"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(4, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 16)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "ratioBS (0.5)="
        '
        'txtRatioBS
        '
        Me.txtRatioBS.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtRatioBS.Location = New System.Drawing.Point(112, 65)
        Me.txtRatioBS.Name = "txtRatioBS"
        Me.txtRatioBS.Size = New System.Drawing.Size(50, 23)
        Me.txtRatioBS.TabIndex = 133
        Me.txtRatioBS.Text = "0.7"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.RadioButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton2.Location = New System.Drawing.Point(2, 35)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(104, 22)
        Me.RadioButton2.TabIndex = 132
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "rbNoBlink"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'rbBlinkS
        '
        Me.rbBlinkS.AutoSize = True
        Me.rbBlinkS.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.rbBlinkS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbBlinkS.Location = New System.Drawing.Point(2, 12)
        Me.rbBlinkS.Name = "rbBlinkS"
        Me.rbBlinkS.Size = New System.Drawing.Size(92, 22)
        Me.rbBlinkS.TabIndex = 131
        Me.rbBlinkS.Text = "rbBlinkS"
        Me.rbBlinkS.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 16)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Interval (ms)"
        '
        'txtInterval
        '
        Me.txtInterval.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.Location = New System.Drawing.Point(108, 120)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(54, 27)
        Me.txtInterval.TabIndex = 27
        Me.txtInterval.Text = "3000"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Stimulus (pA)"
        '
        'txtStimulus
        '
        Me.txtStimulus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStimulus.Location = New System.Drawing.Point(114, 91)
        Me.txtStimulus.Name = "txtStimulus"
        Me.txtStimulus.Size = New System.Drawing.Size(48, 27)
        Me.txtStimulus.TabIndex = 1
        Me.txtStimulus.Text = "-12"
        '
        'ButtonStart
        '
        Me.ButtonStart.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonStart.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStart.ForeColor = System.Drawing.Color.Red
        Me.ButtonStart.Location = New System.Drawing.Point(6, 6)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(81, 41)
        Me.ButtonStart.TabIndex = 38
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
        Me.ButtonEnd.TabIndex = 43
        Me.ButtonEnd.Text = "End"
        Me.ButtonEnd.UseVisualStyleBackColor = False
        '
        'PB7
        '
        Me.PB7.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PB7.Location = New System.Drawing.Point(182, 265)
        Me.PB7.Name = "PB7"
        Me.PB7.Size = New System.Drawing.Size(399, 204)
        Me.PB7.TabIndex = 50
        Me.PB7.TabStop = False
        '
        'pbpbspm
        '
        Me.pbpbspm.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbpbspm.Location = New System.Drawing.Point(590, 476)
        Me.pbpbspm.Name = "pbpbspm"
        Me.pbpbspm.Size = New System.Drawing.Size(400, 230)
        Me.pbpbspm.TabIndex = 51
        Me.pbpbspm.TabStop = False
        '
        'pbconcentrationb
        '
        Me.pbconcentrationb.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbconcentrationb.Location = New System.Drawing.Point(589, 264)
        Me.pbconcentrationb.Name = "pbconcentrationb"
        Me.pbconcentrationb.Size = New System.Drawing.Size(400, 205)
        Me.pbconcentrationb.TabIndex = 59
        Me.pbconcentrationb.TabStop = False
        '
        'pbConcentrationa
        '
        Me.pbConcentrationa.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbConcentrationa.Location = New System.Drawing.Point(588, 8)
        Me.pbConcentrationa.Name = "pbConcentrationa"
        Me.pbConcentrationa.Size = New System.Drawing.Size(400, 251)
        Me.pbConcentrationa.TabIndex = 56
        Me.pbConcentrationa.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(343, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 18)
        Me.Label14.TabIndex = 193
        Me.Label14.Text = "Vm (mV)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(343, 265)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(124, 18)
        Me.Label19.TabIndex = 194
        Me.Label19.Text = "INaL I1 state "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(343, 474)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 18)
        Me.Label20.TabIndex = 195
        Me.Label20.Text = "INaL (pA)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(768, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(129, 18)
        Me.Label21.TabIndex = 196
        Me.Label21.Text = "[Ca] SRrl (mM)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.White
        Me.Label22.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(768, 264)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(115, 18)
        Me.Label22.TabIndex = 197
        Me.Label22.Text = "[Ca] jnc, cyt "
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.White
        Me.Label23.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(768, 473)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(65, 18)
        Me.Label23.TabIndex = 198
        Me.Label23.Text = "pO IK1"
        '
        'Form_scaleI1I2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.pbconcentrationb)
        Me.Controls.Add(Me.pbConcentrationa)
        Me.Controls.Add(Me.pbpbspm)
        Me.Controls.Add(Me.pbCurrent)
        Me.Controls.Add(Me.PB7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cbErase)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cbReset)
        Me.Controls.Add(Me.pbVm)
        Me.Controls.Add(Me.txtIKramp)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Name = "Form_scaleI1I2"
        Me.Text = "Form4"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txtIKramp.ResumeLayout(False)
        Me.txtIKramp.PerformLayout()
        CType(Me.PB7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbpbspm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbconcentrationb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConcentrationa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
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
    Friend WithEvents cbErase As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtCaSR As System.Windows.Forms.TextBox
    Friend WithEvents txtIs_LSM As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCai As System.Windows.Forms.TextBox
    Friend WithEvents pbCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents cbReset As System.Windows.Forms.Button
    Friend WithEvents pbVm As System.Windows.Forms.PictureBox
    Friend WithEvents txtIKramp As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtInterval As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStimulus As System.Windows.Forms.TextBox
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents ButtonEnd As System.Windows.Forms.Button
    Friend WithEvents PB7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbpbspm As System.Windows.Forms.PictureBox
    Friend WithEvents pbconcentrationb As System.Windows.Forms.PictureBox
    Friend WithEvents pbConcentrationa As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIKr As System.Windows.Forms.TextBox
    Friend WithEvents chkIK1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRatioBS As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBlinkS As System.Windows.Forms.RadioButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label

End Class
