<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_EADDAD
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtscaleIK1 = New System.Windows.Forms.TextBox()
        Me.chkIK1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbAddCaNa = New System.Windows.Forms.CheckBox()
        Me.txtscaleIKr = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtI1I2 = New System.Windows.Forms.TextBox()
        Me.cbFreezeSR = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TxtNaplus = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCaplus = New System.Windows.Forms.TextBox()
        Me.cbfreezeM = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cbFreezeINaL = New System.Windows.Forms.CheckBox()
        Me.txtTfreeze = New System.Windows.Forms.TextBox()
        Me.cbErase = New System.Windows.Forms.Button()
        Me.pbCurrent = New System.Windows.Forms.PictureBox()
        Me.cbReset = New System.Windows.Forms.Button()
        Me.pbVm = New System.Windows.Forms.PictureBox()
        Me.txtIKramp = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDuration = New System.Windows.Forms.TextBox()
        Me.chkFreezeMit = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtRepeat = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStimulus = New System.Windows.Forms.TextBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.ButtonEnd = New System.Windows.Forms.Button()
        Me.PB7 = New System.Windows.Forms.PictureBox()
        Me.pbConcentrationa = New System.Windows.Forms.PictureBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtINaLavl = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtATPi = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txtIKramp.SuspendLayout()
        CType(Me.PB7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConcentrationa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtscaleIK1)
        Me.GroupBox3.Controls.Add(Me.chkIK1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.cbAddCaNa)
        Me.GroupBox3.Controls.Add(Me.txtscaleIKr)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtI1I2)
        Me.GroupBox3.Controls.Add(Me.cbFreezeSR)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.TxtNaplus)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtCaplus)
        Me.GroupBox3.Controls.Add(Me.cbfreezeM)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.cbFreezeINaL)
        Me.GroupBox3.Controls.Add(Me.txtTfreeze)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 266)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(164, 338)
        Me.GroupBox3.TabIndex = 49
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "EAD / DAD"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(4, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 16)
        Me.Label12.TabIndex = 195
        Me.Label12.Text = "IK1 scale"
        '
        'txtscaleIK1
        '
        Me.txtscaleIK1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscaleIK1.Location = New System.Drawing.Point(90, 43)
        Me.txtscaleIK1.Name = "txtscaleIK1"
        Me.txtscaleIK1.Size = New System.Drawing.Size(44, 27)
        Me.txtscaleIK1.TabIndex = 194
        Me.txtscaleIK1.Text = "1"
        '
        'chkIK1
        '
        Me.chkIK1.AutoSize = True
        Me.chkIK1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIK1.Location = New System.Drawing.Point(0, 15)
        Me.chkIK1.Name = "chkIK1"
        Me.chkIK1.Size = New System.Drawing.Size(159, 22)
        Me.chkIK1.TabIndex = 60
        Me.chkIK1.Text = "use IK1 sskinetics"
        Me.chkIK1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "IKr scale"
        '
        'cbAddCaNa
        '
        Me.cbAddCaNa.AutoSize = True
        Me.cbAddCaNa.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbAddCaNa.Location = New System.Drawing.Point(9, 227)
        Me.cbAddCaNa.Name = "cbAddCaNa"
        Me.cbAddCaNa.Size = New System.Drawing.Size(97, 20)
        Me.cbAddCaNa.TabIndex = 193
        Me.cbAddCaNa.Text = "Add Ca/Na"
        Me.cbAddCaNa.UseVisualStyleBackColor = True
        '
        'txtscaleIKr
        '
        Me.txtscaleIKr.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscaleIKr.Location = New System.Drawing.Point(89, 72)
        Me.txtscaleIKr.Name = "txtscaleIKr"
        Me.txtscaleIKr.Size = New System.Drawing.Size(44, 27)
        Me.txtscaleIKr.TabIndex = 29
        Me.txtscaleIKr.Text = "1"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(10, 106)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 16)
        Me.Label15.TabIndex = 192
        Me.Label15.Text = "scale I1I2"
        '
        'txtI1I2
        '
        Me.txtI1I2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtI1I2.Location = New System.Drawing.Point(89, 101)
        Me.txtI1I2.Name = "txtI1I2"
        Me.txtI1I2.Size = New System.Drawing.Size(46, 27)
        Me.txtI1I2.TabIndex = 191
        Me.txtI1I2.Text = "1"
        '
        'cbFreezeSR
        '
        Me.cbFreezeSR.AutoSize = True
        Me.cbFreezeSR.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFreezeSR.Location = New System.Drawing.Point(2, 315)
        Me.cbFreezeSR.Name = "cbFreezeSR"
        Me.cbFreezeSR.Size = New System.Drawing.Size(90, 20)
        Me.cbFreezeSR.TabIndex = 190
        Me.cbFreezeSR.Text = "freeze SR"
        Me.cbFreezeSR.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(0, 285)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 16)
        Me.Label18.TabIndex = 185
        Me.Label18.Text = "+[Na]i (mM)"
        '
        'TxtNaplus
        '
        Me.TxtNaplus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtNaplus.Location = New System.Drawing.Point(118, 280)
        Me.TxtNaplus.Name = "TxtNaplus"
        Me.TxtNaplus.Size = New System.Drawing.Size(47, 27)
        Me.TxtNaplus.TabIndex = 184
        Me.TxtNaplus.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(0, 255)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(118, 16)
        Me.Label16.TabIndex = 183
        Me.Label16.Text = "+[Ca]SRup (mM)"
        '
        'txtCaplus
        '
        Me.txtCaplus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaplus.Location = New System.Drawing.Point(118, 250)
        Me.txtCaplus.Name = "txtCaplus"
        Me.txtCaplus.Size = New System.Drawing.Size(47, 27)
        Me.txtCaplus.TabIndex = 182
        Me.txtCaplus.Text = "0"
        '
        'cbfreezeM
        '
        Me.cbfreezeM.AutoSize = True
        Me.cbfreezeM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbfreezeM.Location = New System.Drawing.Point(3, 205)
        Me.cbfreezeM.Name = "cbfreezeM"
        Me.cbfreezeM.Size = New System.Drawing.Size(145, 20)
        Me.cbfreezeM.TabIndex = 189
        Me.cbfreezeM.Text = "freeze Membrane "
        Me.cbfreezeM.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(-1, 159)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 16)
        Me.Label17.TabIndex = 186
        Me.Label17.Text = "Time to freeze"
        '
        'cbFreezeINaL
        '
        Me.cbFreezeINaL.AutoSize = True
        Me.cbFreezeINaL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFreezeINaL.Location = New System.Drawing.Point(11, 137)
        Me.cbFreezeINaL.Name = "cbFreezeINaL"
        Me.cbFreezeINaL.Size = New System.Drawing.Size(110, 20)
        Me.cbFreezeINaL.TabIndex = 188
        Me.cbFreezeINaL.Text = "Freeze INaL "
        Me.cbFreezeINaL.UseVisualStyleBackColor = True
        '
        'txtTfreeze
        '
        Me.txtTfreeze.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtTfreeze.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTfreeze.Location = New System.Drawing.Point(105, 156)
        Me.txtTfreeze.Name = "txtTfreeze"
        Me.txtTfreeze.Size = New System.Drawing.Size(40, 23)
        Me.txtTfreeze.TabIndex = 187
        Me.txtTfreeze.Text = "200"
        '
        'cbErase
        '
        Me.cbErase.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbErase.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbErase.Location = New System.Drawing.Point(89, 49)
        Me.cbErase.Name = "cbErase"
        Me.cbErase.Size = New System.Drawing.Size(81, 35)
        Me.cbErase.TabIndex = 48
        Me.cbErase.Text = "Erase"
        Me.cbErase.UseVisualStyleBackColor = False
        '
        'pbCurrent
        '
        Me.pbCurrent.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbCurrent.Location = New System.Drawing.Point(588, 473)
        Me.pbCurrent.Name = "pbCurrent"
        Me.pbCurrent.Size = New System.Drawing.Size(410, 224)
        Me.pbCurrent.TabIndex = 41
        Me.pbCurrent.TabStop = False
        '
        'cbReset
        '
        Me.cbReset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbReset.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReset.Location = New System.Drawing.Point(4, 48)
        Me.cbReset.Name = "cbReset"
        Me.cbReset.Size = New System.Drawing.Size(81, 35)
        Me.cbReset.TabIndex = 44
        Me.cbReset.Text = "Reset"
        Me.cbReset.UseVisualStyleBackColor = False
        '
        'pbVm
        '
        Me.pbVm.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbVm.Location = New System.Drawing.Point(172, 7)
        Me.pbVm.Name = "pbVm"
        Me.pbVm.Size = New System.Drawing.Size(410, 463)
        Me.pbVm.TabIndex = 40
        Me.pbVm.TabStop = False
        '
        'txtIKramp
        '
        Me.txtIKramp.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtIKramp.Controls.Add(Me.Label8)
        Me.txtIKramp.Controls.Add(Me.txtDuration)
        Me.txtIKramp.Controls.Add(Me.chkFreezeMit)
        Me.txtIKramp.Controls.Add(Me.Label29)
        Me.txtIKramp.Controls.Add(Me.Label13)
        Me.txtIKramp.Controls.Add(Me.txtRepeat)
        Me.txtIKramp.Controls.Add(Me.Label1)
        Me.txtIKramp.Controls.Add(Me.txtStimulus)
        Me.txtIKramp.Location = New System.Drawing.Point(5, 89)
        Me.txtIKramp.Name = "txtIKramp"
        Me.txtIKramp.Size = New System.Drawing.Size(164, 170)
        Me.txtIKramp.TabIndex = 39
        Me.txtIKramp.TabStop = False
        Me.txtIKramp.Text = "Simulation"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(146, 16)
        Me.Label8.TabIndex = 192
        Me.Label8.Text = "Sweep duration (ms)"
        '
        'txtDuration
        '
        Me.txtDuration.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDuration.Location = New System.Drawing.Point(105, 108)
        Me.txtDuration.Name = "txtDuration"
        Me.txtDuration.Size = New System.Drawing.Size(55, 27)
        Me.txtDuration.TabIndex = 191
        Me.txtDuration.Text = "1600"
        '
        'chkFreezeMit
        '
        Me.chkFreezeMit.AutoSize = True
        Me.chkFreezeMit.Checked = True
        Me.chkFreezeMit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFreezeMit.Location = New System.Drawing.Point(5, 41)
        Me.chkFreezeMit.Name = "chkFreezeMit"
        Me.chkFreezeMit.Size = New System.Drawing.Size(156, 16)
        Me.chkFreezeMit.TabIndex = 190
        Me.chkFreezeMit.Text = "freeze Energy metabolism"
        Me.chkFreezeMit.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(4, 19)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(91, 16)
        Me.Label29.TabIndex = 162
        Me.Label29.Text = "default start"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(5, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 16)
        Me.Label13.TabIndex = 161
        Me.Label13.Text = "Repeat sweeps"
        '
        'txtRepeat
        '
        Me.txtRepeat.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepeat.Location = New System.Drawing.Point(113, 61)
        Me.txtRepeat.Name = "txtRepeat"
        Me.txtRepeat.Size = New System.Drawing.Size(46, 27)
        Me.txtRepeat.TabIndex = 160
        Me.txtRepeat.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 144)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Stimulus (pA)"
        '
        'txtStimulus
        '
        Me.txtStimulus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStimulus.Location = New System.Drawing.Point(114, 139)
        Me.txtStimulus.Name = "txtStimulus"
        Me.txtStimulus.Size = New System.Drawing.Size(46, 27)
        Me.txtStimulus.TabIndex = 1
        Me.txtStimulus.Text = "-11"
        '
        'ButtonStart
        '
        Me.ButtonStart.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonStart.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStart.ForeColor = System.Drawing.Color.Red
        Me.ButtonStart.Location = New System.Drawing.Point(4, 5)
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
        Me.ButtonEnd.Location = New System.Drawing.Point(88, 6)
        Me.ButtonEnd.Name = "ButtonEnd"
        Me.ButtonEnd.Size = New System.Drawing.Size(81, 41)
        Me.ButtonEnd.TabIndex = 43
        Me.ButtonEnd.Text = "End"
        Me.ButtonEnd.UseVisualStyleBackColor = False
        '
        'PB7
        '
        Me.PB7.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PB7.Location = New System.Drawing.Point(172, 473)
        Me.PB7.Name = "PB7"
        Me.PB7.Size = New System.Drawing.Size(410, 224)
        Me.PB7.TabIndex = 50
        Me.PB7.TabStop = False
        '
        'pbConcentrationa
        '
        Me.pbConcentrationa.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbConcentrationa.Location = New System.Drawing.Point(588, 7)
        Me.pbConcentrationa.Name = "pbConcentrationa"
        Me.pbConcentrationa.Size = New System.Drawing.Size(410, 463)
        Me.pbConcentrationa.TabIndex = 56
        Me.pbConcentrationa.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(330, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 23)
        Me.Label14.TabIndex = 193
        Me.Label14.Text = "Vm (mV)"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.White
        Me.Label19.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(334, 477)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(206, 23)
        Me.Label19.TabIndex = 194
        Me.Label19.Text = "INaL available state "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(752, 469)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(136, 23)
        Me.Label20.TabIndex = 195
        Me.Label20.Text = "INaL (pA/pF)"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.White
        Me.Label21.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(641, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(168, 23)
        Me.Label21.TabIndex = 196
        Me.Label21.Text = "[Ca] SRup (mM)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(490, 452)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 18)
        Me.Label3.TabIndex = 200
        Me.Label3.Text = "Time (ms)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(490, 679)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 18)
        Me.Label4.TabIndex = 201
        Me.Label4.Text = "Time (ms)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(887, 679)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(92, 18)
        Me.Label5.TabIndex = 202
        Me.Label5.Text = "Time (ms)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(904, 444)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 18)
        Me.Label6.TabIndex = 203
        Me.Label6.Text = "Time (ms)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1496, 837)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 18)
        Me.Label10.TabIndex = 206
        Me.Label10.Text = "Time (ms)"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtINaLavl)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.txtATPi)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 610)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(169, 96)
        Me.GroupBox1.TabIndex = 208
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Results"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 189
        Me.Label7.Text = "INaL gate"
        '
        'txtINaLavl
        '
        Me.txtINaLavl.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtINaLavl.Location = New System.Drawing.Point(85, 49)
        Me.txtINaLavl.Name = "txtINaLavl"
        Me.txtINaLavl.Size = New System.Drawing.Size(68, 27)
        Me.txtINaLavl.TabIndex = 188
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(3, 19)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(73, 16)
        Me.Label24.TabIndex = 187
        Me.Label24.Text = "ATP (mM)"
        '
        'txtATPi
        '
        Me.txtATPi.BackColor = System.Drawing.Color.White
        Me.txtATPi.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtATPi.Location = New System.Drawing.Point(84, 14)
        Me.txtATPi.Name = "txtATPi"
        Me.txtATPi.Size = New System.Drawing.Size(68, 27)
        Me.txtATPi.TabIndex = 186
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.White
        Me.Label30.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(171, 4)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(33, 32)
        Me.Label30.TabIndex = 214
        Me.Label30.Text = "A"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(171, 470)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(34, 32)
        Me.Label31.TabIndex = 215
        Me.Label31.Text = "B"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.White
        Me.Label32.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(588, 4)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(34, 32)
        Me.Label32.TabIndex = 216
        Me.Label32.Text = "C"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.White
        Me.Label33.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(588, 471)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(36, 32)
        Me.Label33.TabIndex = 217
        Me.Label33.Text = "D"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(815, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(158, 23)
        Me.Label9.TabIndex = 218
        Me.Label9.Text = "[Ca] SRrl (mM)"
        '
        'Form_EADDAD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.pbConcentrationa)
        Me.Controls.Add(Me.pbCurrent)
        Me.Controls.Add(Me.PB7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.cbErase)
        Me.Controls.Add(Me.cbReset)
        Me.Controls.Add(Me.pbVm)
        Me.Controls.Add(Me.txtIKramp)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Name = "Form_EADDAD"
        Me.Text = "Form4"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txtIKramp.ResumeLayout(False)
        Me.txtIKramp.PerformLayout()
        CType(Me.PB7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConcentrationa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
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
    Friend WithEvents cbFreezeINaL As System.Windows.Forms.CheckBox
    Friend WithEvents txtTfreeze As System.Windows.Forms.TextBox
    Friend WithEvents cbErase As System.Windows.Forms.Button
    Friend WithEvents pbCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents cbReset As System.Windows.Forms.Button
    Friend WithEvents pbVm As System.Windows.Forms.PictureBox
    Friend WithEvents txtIKramp As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStimulus As System.Windows.Forms.TextBox
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents ButtonEnd As System.Windows.Forms.Button
    Friend WithEvents PB7 As System.Windows.Forms.PictureBox
    Friend WithEvents pbConcentrationa As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtscaleIKr As System.Windows.Forms.TextBox
    Friend WithEvents chkIK1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtscaleIK1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRepeat As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtATPi As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents chkFreezeMit As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtINaLavl As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtDuration As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
