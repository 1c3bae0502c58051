<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.pbconcentration2 = New System.Windows.Forms.PictureBox()
        Me.chkYoco = New System.Windows.Forms.CheckBox()
        Me.chkYcco = New System.Windows.Forms.CheckBox()
        Me.chkYcoo = New System.Windows.Forms.CheckBox()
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
        Me.chkYooo = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtfNaK = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtI1I2 = New System.Windows.Forms.TextBox()
        Me.pb6 = New System.Windows.Forms.PictureBox()
        Me.cbErase = New System.Windows.Forms.Button()
        Me.pbBuffer = New System.Windows.Forms.PictureBox()
        Me.pbGate = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtCajnc = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtCaSR = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtCapeak = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFbmax = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtCaiz = New System.Windows.Forms.TextBox()
        Me.txtCa_ndLR = New System.Windows.Forms.TextBox()
        Me.txtVm = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNai = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAPD = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pbConcentration1 = New System.Windows.Forms.PictureBox()
        Me.pbCurrent = New System.Windows.Forms.PictureBox()
        Me.cbReset = New System.Windows.Forms.Button()
        Me.pbVm = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtInterval = New System.Windows.Forms.TextBox()
        Me.chkIsometric = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txthalfSL = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtFext = New System.Windows.Forms.TextBox()
        Me.chkPlot = New System.Windows.Forms.CheckBox()
        Me.chkFwrite = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRepeat = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStimulus = New System.Windows.Forms.TextBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.ButtonEnd = New System.Windows.Forms.Button()
        CType(Me.pbconcentration2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbGate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbConcentration1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label19.Location = New System.Drawing.Point(680, 79)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(59, 12)
        Me.Label19.TabIndex = 122
        Me.Label19.Text = "blue; close"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Label18.Location = New System.Drawing.Point(680, 55)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(51, 12)
        Me.Label18.TabIndex = 121
        Me.Label18.Text = "red; open"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(1094, 806)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(102, 19)
        Me.TextBox3.TabIndex = 120
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(986, 806)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(102, 19)
        Me.TextBox2.TabIndex = 119
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(878, 806)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(102, 19)
        Me.TextBox1.TabIndex = 118
        '
        'pbconcentration2
        '
        Me.pbconcentration2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbconcentration2.Location = New System.Drawing.Point(523, 331)
        Me.pbconcentration2.Name = "pbconcentration2"
        Me.pbconcentration2.Size = New System.Drawing.Size(297, 264)
        Me.pbconcentration2.TabIndex = 117
        Me.pbconcentration2.TabStop = False
        '
        'chkYoco
        '
        Me.chkYoco.AutoSize = True
        Me.chkYoco.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYoco.Location = New System.Drawing.Point(683, 794)
        Me.chkYoco.Name = "chkYoco"
        Me.chkYoco.Size = New System.Drawing.Size(66, 22)
        Me.chkYoco.TabIndex = 116
        Me.chkYoco.Text = "Yoco"
        Me.chkYoco.UseVisualStyleBackColor = True
        '
        'chkYcco
        '
        Me.chkYcco.AutoSize = True
        Me.chkYcco.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYcco.Location = New System.Drawing.Point(776, 794)
        Me.chkYcco.Name = "chkYcco"
        Me.chkYcco.Size = New System.Drawing.Size(64, 22)
        Me.chkYcco.TabIndex = 115
        Me.chkYcco.Text = "Ycco"
        Me.chkYcco.UseVisualStyleBackColor = True
        '
        'chkYcoo
        '
        Me.chkYcoo.AutoSize = True
        Me.chkYcoo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYcoo.Location = New System.Drawing.Point(580, 794)
        Me.chkYcoo.Name = "chkYcoo"
        Me.chkYcoo.Size = New System.Drawing.Size(66, 22)
        Me.chkYcoo.TabIndex = 114
        Me.chkYcoo.Text = "Ycoo"
        Me.chkYcoo.UseVisualStyleBackColor = True
        '
        'chkYxxi
        '
        Me.chkYxxi.AutoSize = True
        Me.chkYxxi.Checked = True
        Me.chkYxxi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYxxi.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYxxi.Location = New System.Drawing.Point(300, 801)
        Me.chkYxxi.Name = "chkYxxi"
        Me.chkYxxi.Size = New System.Drawing.Size(61, 22)
        Me.chkYxxi.TabIndex = 113
        Me.chkYxxi.Text = "Yxxi"
        Me.chkYxxi.UseVisualStyleBackColor = True
        '
        'chkYxxc
        '
        Me.chkYxxc.AutoSize = True
        Me.chkYxxc.Checked = True
        Me.chkYxxc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYxxc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYxxc.Location = New System.Drawing.Point(370, 801)
        Me.chkYxxc.Name = "chkYxxc"
        Me.chkYxxc.Size = New System.Drawing.Size(64, 22)
        Me.chkYxxc.TabIndex = 112
        Me.chkYxxc.Text = "Yxxc"
        Me.chkYxxc.UseVisualStyleBackColor = True
        '
        'chkycci
        '
        Me.chkycci.AutoSize = True
        Me.chkycci.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkycci.Location = New System.Drawing.Point(776, 843)
        Me.chkycci.Name = "chkycci"
        Me.chkycci.Size = New System.Drawing.Size(59, 22)
        Me.chkycci.TabIndex = 111
        Me.chkycci.Text = "Ycci"
        Me.chkycci.UseVisualStyleBackColor = True
        '
        'chkyccc
        '
        Me.chkyccc.AutoSize = True
        Me.chkyccc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkyccc.Location = New System.Drawing.Point(776, 818)
        Me.chkyccc.Name = "chkyccc"
        Me.chkyccc.Size = New System.Drawing.Size(62, 22)
        Me.chkyccc.TabIndex = 110
        Me.chkyccc.Text = "Yccc"
        Me.chkyccc.UseVisualStyleBackColor = True
        '
        'chkycoi
        '
        Me.chkycoi.AutoSize = True
        Me.chkycoi.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkycoi.Location = New System.Drawing.Point(580, 843)
        Me.chkycoi.Name = "chkycoi"
        Me.chkycoi.Size = New System.Drawing.Size(61, 22)
        Me.chkycoi.TabIndex = 109
        Me.chkycoi.Text = "Ycoi"
        Me.chkycoi.UseVisualStyleBackColor = True
        '
        'chkycoc
        '
        Me.chkycoc.AutoSize = True
        Me.chkycoc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkycoc.Location = New System.Drawing.Point(580, 818)
        Me.chkycoc.Name = "chkycoc"
        Me.chkycoc.Size = New System.Drawing.Size(64, 22)
        Me.chkycoc.TabIndex = 108
        Me.chkycoc.Text = "Ycoc"
        Me.chkycoc.UseVisualStyleBackColor = True
        '
        'chkyoci
        '
        Me.chkyoci.AutoSize = True
        Me.chkyoci.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkyoci.Location = New System.Drawing.Point(686, 843)
        Me.chkyoci.Name = "chkyoci"
        Me.chkyoci.Size = New System.Drawing.Size(61, 22)
        Me.chkyoci.TabIndex = 107
        Me.chkyoci.Text = "Yoci"
        Me.chkyoci.UseVisualStyleBackColor = True
        '
        'chkyocc
        '
        Me.chkyocc.AutoSize = True
        Me.chkyocc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkyocc.Location = New System.Drawing.Point(683, 818)
        Me.chkyocc.Name = "chkyocc"
        Me.chkyocc.Size = New System.Drawing.Size(64, 22)
        Me.chkyocc.TabIndex = 106
        Me.chkyocc.Text = "Yocc"
        Me.chkyocc.UseVisualStyleBackColor = True
        '
        'chkyooi
        '
        Me.chkyooi.AutoSize = True
        Me.chkyooi.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkyooi.Location = New System.Drawing.Point(476, 843)
        Me.chkyooi.Name = "chkyooi"
        Me.chkyooi.Size = New System.Drawing.Size(63, 22)
        Me.chkyooi.TabIndex = 105
        Me.chkyooi.Text = "Yooi"
        Me.chkyooi.UseVisualStyleBackColor = True
        '
        'chkYooc
        '
        Me.chkYooc.AutoSize = True
        Me.chkYooc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYooc.Location = New System.Drawing.Point(476, 818)
        Me.chkYooc.Name = "chkYooc"
        Me.chkYooc.Size = New System.Drawing.Size(66, 22)
        Me.chkYooc.TabIndex = 104
        Me.chkYooc.Text = "Yooc"
        Me.chkYooc.UseVisualStyleBackColor = True
        '
        'chkYooo
        '
        Me.chkYooo.AutoSize = True
        Me.chkYooo.Checked = True
        Me.chkYooo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYooo.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYooo.Location = New System.Drawing.Point(476, 796)
        Me.chkYooo.Name = "chkYooo"
        Me.chkYooo.Size = New System.Drawing.Size(68, 22)
        Me.chkYooo.TabIndex = 103
        Me.chkYooo.Text = "Yooo"
        Me.chkYooo.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtfNaK)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtI1I2)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 359)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(210, 97)
        Me.GroupBox3.TabIndex = 102
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "EAD / DAD"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(11, 58)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 16)
        Me.Label17.TabIndex = 194
        Me.Label17.Text = "Scale Na/K"
        '
        'txtfNaK
        '
        Me.txtfNaK.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfNaK.Location = New System.Drawing.Point(107, 53)
        Me.txtfNaK.Name = "txtfNaK"
        Me.txtfNaK.Size = New System.Drawing.Size(85, 27)
        Me.txtfNaK.TabIndex = 193
        Me.txtfNaK.Text = "1"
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
        'pb6
        '
        Me.pb6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pb6.Location = New System.Drawing.Point(1126, 12)
        Me.pb6.Name = "pb6"
        Me.pb6.Size = New System.Drawing.Size(391, 779)
        Me.pb6.TabIndex = 101
        Me.pb6.TabStop = False
        '
        'cbErase
        '
        Me.cbErase.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbErase.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbErase.Location = New System.Drawing.Point(92, 56)
        Me.cbErase.Name = "cbErase"
        Me.cbErase.Size = New System.Drawing.Size(81, 35)
        Me.cbErase.TabIndex = 100
        Me.cbErase.Text = "Erase"
        Me.cbErase.UseVisualStyleBackColor = False
        '
        'pbBuffer
        '
        Me.pbBuffer.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbBuffer.Location = New System.Drawing.Point(523, 601)
        Me.pbBuffer.Name = "pbBuffer"
        Me.pbBuffer.Size = New System.Drawing.Size(297, 190)
        Me.pbBuffer.TabIndex = 99
        Me.pbBuffer.TabStop = False
        '
        'pbGate
        '
        Me.pbGate.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbGate.Location = New System.Drawing.Point(523, 12)
        Me.pbGate.Name = "pbGate"
        Me.pbGate.Size = New System.Drawing.Size(297, 313)
        Me.pbGate.TabIndex = 98
        Me.pbGate.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtCajnc)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.txtCaSR)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtCapeak)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtFbmax)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtCaiz)
        Me.GroupBox2.Controls.Add(Me.txtCa_ndLR)
        Me.GroupBox2.Controls.Add(Me.txtVm)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtNai)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtAPD)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 462)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(207, 338)
        Me.GroupBox2.TabIndex = 97
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Results"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(9, 116)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 16)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Ca_jnc"
        '
        'txtCajnc
        '
        Me.txtCajnc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCajnc.Location = New System.Drawing.Point(75, 111)
        Me.txtCajnc.Name = "txtCajnc"
        Me.txtCajnc.Size = New System.Drawing.Size(126, 27)
        Me.txtCajnc.TabIndex = 30
        Me.txtCajnc.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 252)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 12)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "Ca_SRrel"
        '
        'txtCaSR
        '
        Me.txtCaSR.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaSR.Location = New System.Drawing.Point(75, 244)
        Me.txtCaSR.Name = "txtCaSR"
        Me.txtCaSR.Size = New System.Drawing.Size(126, 27)
        Me.txtCaSR.TabIndex = 28
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(9, 182)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 16)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Ca_blk"
        '
        'txtCapeak
        '
        Me.txtCapeak.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCapeak.Location = New System.Drawing.Point(75, 176)
        Me.txtCapeak.Name = "txtCapeak"
        Me.txtCapeak.Size = New System.Drawing.Size(126, 27)
        Me.txtCapeak.TabIndex = 26
        Me.txtCapeak.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 283)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 12)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Fb max"
        '
        'txtFbmax
        '
        Me.txtFbmax.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFbmax.Location = New System.Drawing.Point(75, 275)
        Me.txtFbmax.Name = "txtFbmax"
        Me.txtFbmax.Size = New System.Drawing.Size(126, 27)
        Me.txtFbmax.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 148)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 16)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Ca_iz"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 206)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 12)
        Me.Label12.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 221)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(35, 12)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Ca_nd"
        '
        'txtCaiz
        '
        Me.txtCaiz.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCaiz.Location = New System.Drawing.Point(75, 143)
        Me.txtCaiz.Name = "txtCaiz"
        Me.txtCaiz.Size = New System.Drawing.Size(126, 27)
        Me.txtCaiz.TabIndex = 19
        Me.txtCaiz.Text = "0"
        '
        'txtCa_ndLR
        '
        Me.txtCa_ndLR.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCa_ndLR.Location = New System.Drawing.Point(75, 213)
        Me.txtCa_ndLR.Name = "txtCa_ndLR"
        Me.txtCa_ndLR.Size = New System.Drawing.Size(126, 27)
        Me.txtCa_ndLR.TabIndex = 18
        '
        'txtVm
        '
        Me.txtVm.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVm.Location = New System.Drawing.Point(75, 16)
        Me.txtVm.Name = "txtVm"
        Me.txtVm.Size = New System.Drawing.Size(126, 27)
        Me.txtVm.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "max. rate"
        '
        'txtNai
        '
        Me.txtNai.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNai.Location = New System.Drawing.Point(75, 78)
        Me.txtNai.Name = "txtNai"
        Me.txtNai.Size = New System.Drawing.Size(126, 27)
        Me.txtNai.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "APD90"
        '
        'txtAPD
        '
        Me.txtAPD.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAPD.Location = New System.Drawing.Point(75, 45)
        Me.txtAPD.Name = "txtAPD"
        Me.txtAPD.Size = New System.Drawing.Size(126, 27)
        Me.txtAPD.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 16)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Nai_blk"
        '
        'pbConcentration1
        '
        Me.pbConcentration1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbConcentration1.Location = New System.Drawing.Point(825, 12)
        Me.pbConcentration1.Name = "pbConcentration1"
        Me.pbConcentration1.Size = New System.Drawing.Size(297, 779)
        Me.pbConcentration1.TabIndex = 94
        Me.pbConcentration1.TabStop = False
        '
        'pbCurrent
        '
        Me.pbCurrent.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbCurrent.Location = New System.Drawing.Point(220, 384)
        Me.pbCurrent.Name = "pbCurrent"
        Me.pbCurrent.Size = New System.Drawing.Size(298, 405)
        Me.pbCurrent.TabIndex = 93
        Me.pbCurrent.TabStop = False
        '
        'cbReset
        '
        Me.cbReset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbReset.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReset.Location = New System.Drawing.Point(5, 56)
        Me.cbReset.Name = "cbReset"
        Me.cbReset.Size = New System.Drawing.Size(81, 35)
        Me.cbReset.TabIndex = 96
        Me.cbReset.Text = "Reset"
        Me.cbReset.UseVisualStyleBackColor = False
        '
        'pbVm
        '
        Me.pbVm.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbVm.Location = New System.Drawing.Point(220, 12)
        Me.pbVm.Name = "pbVm"
        Me.pbVm.Size = New System.Drawing.Size(298, 368)
        Me.pbVm.TabIndex = 92
        Me.pbVm.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtInterval)
        Me.GroupBox1.Controls.Add(Me.chkIsometric)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txthalfSL)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtFext)
        Me.GroupBox1.Controls.Add(Me.chkPlot)
        Me.GroupBox1.Controls.Add(Me.chkFwrite)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtRepeat)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtStimulus)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(209, 256)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Simulation"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(94, 16)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Interval (ms)"
        '
        'txtInterval
        '
        Me.txtInterval.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInterval.Location = New System.Drawing.Point(122, 98)
        Me.txtInterval.Name = "txtInterval"
        Me.txtInterval.Size = New System.Drawing.Size(68, 27)
        Me.txtInterval.TabIndex = 27
        Me.txtInterval.Text = "800"
        '
        'chkIsometric
        '
        Me.chkIsometric.AutoSize = True
        Me.chkIsometric.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIsometric.Location = New System.Drawing.Point(11, 162)
        Me.chkIsometric.Name = "chkIsometric"
        Me.chkIsometric.Size = New System.Drawing.Size(105, 20)
        Me.chkIsometric.TabIndex = 26
        Me.chkIsometric.Text = "Isometric C"
        Me.chkIsometric.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 194)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "isometric L (um)"
        '
        'txthalfSL
        '
        Me.txthalfSL.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthalfSL.Location = New System.Drawing.Point(128, 185)
        Me.txthalfSL.Name = "txthalfSL"
        Me.txthalfSL.Size = New System.Drawing.Size(68, 27)
        Me.txthalfSL.TabIndex = 24
        Me.txthalfSL.Text = "0.91"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 215)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Load (mN/mm-2)"
        '
        'txtFext
        '
        Me.txtFext.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFext.Location = New System.Drawing.Point(128, 215)
        Me.txtFext.Name = "txtFext"
        Me.txtFext.Size = New System.Drawing.Size(68, 27)
        Me.txtFext.TabIndex = 22
        Me.txtFext.Text = "5"
        '
        'chkPlot
        '
        Me.chkPlot.AutoSize = True
        Me.chkPlot.Checked = True
        Me.chkPlot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlot.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlot.Location = New System.Drawing.Point(6, 40)
        Me.chkPlot.Name = "chkPlot"
        Me.chkPlot.Size = New System.Drawing.Size(116, 22)
        Me.chkPlot.TabIndex = 21
        Me.chkPlot.Text = "Plot Points"
        Me.chkPlot.UseVisualStyleBackColor = True
        '
        'chkFwrite
        '
        Me.chkFwrite.AutoSize = True
        Me.chkFwrite.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFwrite.Location = New System.Drawing.Point(6, 18)
        Me.chkFwrite.Name = "chkFwrite"
        Me.chkFwrite.Size = New System.Drawing.Size(118, 22)
        Me.chkFwrite.TabIndex = 20
        Me.chkFwrite.Text = "replace file"
        Me.chkFwrite.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Repeat "
        '
        'txtRepeat
        '
        Me.txtRepeat.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepeat.Location = New System.Drawing.Point(122, 131)
        Me.txtRepeat.Name = "txtRepeat"
        Me.txtRepeat.Size = New System.Drawing.Size(68, 27)
        Me.txtRepeat.TabIndex = 3
        Me.txtRepeat.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Stimulus (pA)"
        '
        'txtStimulus
        '
        Me.txtStimulus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStimulus.Location = New System.Drawing.Point(122, 66)
        Me.txtStimulus.Name = "txtStimulus"
        Me.txtStimulus.Size = New System.Drawing.Size(68, 27)
        Me.txtStimulus.TabIndex = 1
        Me.txtStimulus.Text = "-12"
        '
        'ButtonStart
        '
        Me.ButtonStart.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonStart.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStart.Location = New System.Drawing.Point(5, 9)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(81, 41)
        Me.ButtonStart.TabIndex = 91
        Me.ButtonStart.Text = "Start"
        Me.ButtonStart.UseVisualStyleBackColor = False
        '
        'ButtonEnd
        '
        Me.ButtonEnd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonEnd.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEnd.Location = New System.Drawing.Point(92, 9)
        Me.ButtonEnd.Name = "ButtonEnd"
        Me.ButtonEnd.Size = New System.Drawing.Size(81, 41)
        Me.ButtonEnd.TabIndex = 95
        Me.ButtonEnd.Text = "End"
        Me.ButtonEnd.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1686, 950)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.pbconcentration2)
        Me.Controls.Add(Me.chkYoco)
        Me.Controls.Add(Me.chkYcco)
        Me.Controls.Add(Me.chkYcoo)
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
        Me.Controls.Add(Me.chkYooo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.pb6)
        Me.Controls.Add(Me.cbErase)
        Me.Controls.Add(Me.pbBuffer)
        Me.Controls.Add(Me.pbGate)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.pbConcentration1)
        Me.Controls.Add(Me.pbCurrent)
        Me.Controls.Add(Me.cbReset)
        Me.Controls.Add(Me.pbVm)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.pbconcentration2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbGate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbConcentration1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents pbconcentration2 As System.Windows.Forms.PictureBox
    Friend WithEvents chkYoco As System.Windows.Forms.CheckBox
    Friend WithEvents chkYcco As System.Windows.Forms.CheckBox
    Friend WithEvents chkYcoo As System.Windows.Forms.CheckBox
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
    Friend WithEvents chkYooo As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtfNaK As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtI1I2 As System.Windows.Forms.TextBox
    Friend WithEvents pb6 As System.Windows.Forms.PictureBox
    Friend WithEvents cbErase As System.Windows.Forms.Button
    Friend WithEvents pbBuffer As System.Windows.Forms.PictureBox
    Friend WithEvents pbGate As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtCajnc As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCaSR As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCapeak As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtFbmax As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCaiz As System.Windows.Forms.TextBox
    Friend WithEvents txtCa_ndLR As System.Windows.Forms.TextBox
    Friend WithEvents txtVm As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNai As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAPD As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pbConcentration1 As System.Windows.Forms.PictureBox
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRepeat As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStimulus As System.Windows.Forms.TextBox
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents ButtonEnd As System.Windows.Forms.Button

End Class
