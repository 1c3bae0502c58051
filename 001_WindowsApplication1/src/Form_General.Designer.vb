<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_General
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_General))
        Me.txtCm = New System.Windows.Forms.TextBox
        Me.pbconcentration2 = New System.Windows.Forms.PictureBox
        Me.chkYoco = New System.Windows.Forms.CheckBox
        Me.chkYcco = New System.Windows.Forms.CheckBox
        Me.chkYcoo = New System.Windows.Forms.CheckBox
        Me.chkYxxi = New System.Windows.Forms.CheckBox
        Me.chkYxxc = New System.Windows.Forms.CheckBox
        Me.chkyccc = New System.Windows.Forms.CheckBox
        Me.chkycoc = New System.Windows.Forms.CheckBox
        Me.chkyocc = New System.Windows.Forms.CheckBox
        Me.chkYooc = New System.Windows.Forms.CheckBox
        Me.chkYooo = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtIKramp = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtfNaK = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtI1I2 = New System.Windows.Forms.TextBox
        Me.pb6 = New System.Windows.Forms.PictureBox
        Me.cbErase = New System.Windows.Forms.Button
        Me.pbBuffer = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtFluxR = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtFluxL = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtATP = New System.Windows.Forms.TextBox
        Me.txt = New System.Windows.Forms.Label
        Me.txtCarest = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtVrest = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtVmaxpl = New System.Windows.Forms.TextBox
        Me.txtRep = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtCajnc = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCaSR = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCapeak = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFbmax = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCaiz = New System.Windows.Forms.TextBox
        Me.txtVm = New System.Windows.Forms.TextBox
        Me.txtCa_ndLR = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNai = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtAPD = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.pbConcentration1 = New System.Windows.Forms.PictureBox
        Me.pbCurrento = New System.Windows.Forms.PictureBox
        Me.cbReset = New System.Windows.Forms.Button
        Me.pbVm = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkBS = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtRatioBS = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtInterval = New System.Windows.Forms.TextBox
        Me.chkIsometric = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txthalfSL = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtFext = New System.Windows.Forms.TextBox
        Me.chkPlot = New System.Windows.Forms.CheckBox
        Me.chkFwrite = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtRepeat = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtStimulus = New System.Windows.Forms.TextBox
        Me.ButtonStart = New System.Windows.Forms.Button
        Me.ButtonEnd = New System.Windows.Forms.Button
        Me.pbcurrenti = New System.Windows.Forms.PictureBox
        CType(Me.pbconcentration2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbBuffer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbConcentration1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCurrento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbcurrenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCm
        '
        resources.ApplyResources(Me.txtCm, "txtCm")
        Me.txtCm.Name = "txtCm"
        '
        'pbconcentration2
        '
        Me.pbconcentration2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.pbconcentration2, "pbconcentration2")
        Me.pbconcentration2.Name = "pbconcentration2"
        Me.pbconcentration2.TabStop = False
        '
        'chkYoco
        '
        resources.ApplyResources(Me.chkYoco, "chkYoco")
        Me.chkYoco.Name = "chkYoco"
        Me.chkYoco.UseVisualStyleBackColor = True
        '
        'chkYcco
        '
        resources.ApplyResources(Me.chkYcco, "chkYcco")
        Me.chkYcco.Name = "chkYcco"
        Me.chkYcco.UseVisualStyleBackColor = True
        '
        'chkYcoo
        '
        resources.ApplyResources(Me.chkYcoo, "chkYcoo")
        Me.chkYcoo.Name = "chkYcoo"
        Me.chkYcoo.UseVisualStyleBackColor = True
        '
        'chkYxxi
        '
        resources.ApplyResources(Me.chkYxxi, "chkYxxi")
        Me.chkYxxi.Checked = True
        Me.chkYxxi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYxxi.Name = "chkYxxi"
        Me.chkYxxi.UseVisualStyleBackColor = True
        '
        'chkYxxc
        '
        resources.ApplyResources(Me.chkYxxc, "chkYxxc")
        Me.chkYxxc.Checked = True
        Me.chkYxxc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYxxc.Name = "chkYxxc"
        Me.chkYxxc.UseVisualStyleBackColor = True
        '
        'chkyccc
        '
        resources.ApplyResources(Me.chkyccc, "chkyccc")
        Me.chkyccc.Name = "chkyccc"
        Me.chkyccc.UseVisualStyleBackColor = True
        '
        'chkycoc
        '
        resources.ApplyResources(Me.chkycoc, "chkycoc")
        Me.chkycoc.Name = "chkycoc"
        Me.chkycoc.UseVisualStyleBackColor = True
        '
        'chkyocc
        '
        resources.ApplyResources(Me.chkyocc, "chkyocc")
        Me.chkyocc.Name = "chkyocc"
        Me.chkyocc.UseVisualStyleBackColor = True
        '
        'chkYooc
        '
        resources.ApplyResources(Me.chkYooc, "chkYooc")
        Me.chkYooc.Name = "chkYooc"
        Me.chkYooc.UseVisualStyleBackColor = True
        '
        'chkYooo
        '
        resources.ApplyResources(Me.chkYooo, "chkYooo")
        Me.chkYooo.Checked = True
        Me.chkYooo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYooo.Name = "chkYooo"
        Me.chkYooo.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.txtIKramp)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtfNaK)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.txtI1I2)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'txtIKramp
        '
        resources.ApplyResources(Me.txtIKramp, "txtIKramp")
        Me.txtIKramp.Name = "txtIKramp"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'txtfNaK
        '
        resources.ApplyResources(Me.txtfNaK, "txtfNaK")
        Me.txtfNaK.Name = "txtfNaK"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'txtI1I2
        '
        resources.ApplyResources(Me.txtI1I2, "txtI1I2")
        Me.txtI1I2.Name = "txtI1I2"
        '
        'pb6
        '
        Me.pb6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.pb6, "pb6")
        Me.pb6.Name = "pb6"
        Me.pb6.TabStop = False
        '
        'cbErase
        '
        Me.cbErase.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.cbErase, "cbErase")
        Me.cbErase.Name = "cbErase"
        Me.cbErase.UseVisualStyleBackColor = False
        '
        'pbBuffer
        '
        Me.pbBuffer.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.pbBuffer, "pbBuffer")
        Me.pbBuffer.Name = "pbBuffer"
        Me.pbBuffer.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.txtFluxR)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.txtFluxL)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.txtATP)
        Me.GroupBox2.Controls.Add(Me.txt)
        Me.GroupBox2.Controls.Add(Me.txtCarest)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtVrest)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.txtVmaxpl)
        Me.GroupBox2.Controls.Add(Me.txtRep)
        Me.GroupBox2.Controls.Add(Me.Label20)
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
        Me.GroupBox2.Controls.Add(Me.txtVm)
        Me.GroupBox2.Controls.Add(Me.txtCa_ndLR)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtNai)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtAPD)
        Me.GroupBox2.Controls.Add(Me.Label4)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'txtFluxR
        '
        resources.ApplyResources(Me.txtFluxR, "txtFluxR")
        Me.txtFluxR.Name = "txtFluxR"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'txtFluxL
        '
        resources.ApplyResources(Me.txtFluxL, "txtFluxL")
        Me.txtFluxL.Name = "txtFluxL"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'txtATP
        '
        resources.ApplyResources(Me.txtATP, "txtATP")
        Me.txtATP.Name = "txtATP"
        '
        'txt
        '
        resources.ApplyResources(Me.txt, "txt")
        Me.txt.Name = "txt"
        '
        'txtCarest
        '
        resources.ApplyResources(Me.txtCarest, "txtCarest")
        Me.txtCarest.Name = "txtCarest"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'txtVrest
        '
        resources.ApplyResources(Me.txtVrest, "txtVrest")
        Me.txtVrest.Name = "txtVrest"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'txtVmaxpl
        '
        resources.ApplyResources(Me.txtVmaxpl, "txtVmaxpl")
        Me.txtVmaxpl.Name = "txtVmaxpl"
        '
        'txtRep
        '
        resources.ApplyResources(Me.txtRep, "txtRep")
        Me.txtRep.Name = "txtRep"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'txtCajnc
        '
        resources.ApplyResources(Me.txtCajnc, "txtCajnc")
        Me.txtCajnc.Name = "txtCajnc"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtCaSR
        '
        resources.ApplyResources(Me.txtCaSR, "txtCaSR")
        Me.txtCaSR.Name = "txtCaSR"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'txtCapeak
        '
        resources.ApplyResources(Me.txtCapeak, "txtCapeak")
        Me.txtCapeak.Name = "txtCapeak"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtFbmax
        '
        resources.ApplyResources(Me.txtFbmax, "txtFbmax")
        Me.txtFbmax.Name = "txtFbmax"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'txtCaiz
        '
        resources.ApplyResources(Me.txtCaiz, "txtCaiz")
        Me.txtCaiz.Name = "txtCaiz"
        '
        'txtVm
        '
        resources.ApplyResources(Me.txtVm, "txtVm")
        Me.txtVm.Name = "txtVm"
        '
        'txtCa_ndLR
        '
        resources.ApplyResources(Me.txtCa_ndLR, "txtCa_ndLR")
        Me.txtCa_ndLR.Name = "txtCa_ndLR"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'txtNai
        '
        resources.ApplyResources(Me.txtNai, "txtNai")
        Me.txtNai.Name = "txtNai"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'txtAPD
        '
        resources.ApplyResources(Me.txtAPD, "txtAPD")
        Me.txtAPD.Name = "txtAPD"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'pbConcentration1
        '
        Me.pbConcentration1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.pbConcentration1, "pbConcentration1")
        Me.pbConcentration1.Name = "pbConcentration1"
        Me.pbConcentration1.TabStop = False
        '
        'pbCurrento
        '
        Me.pbCurrento.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.pbCurrento, "pbCurrento")
        Me.pbCurrento.Name = "pbCurrento"
        Me.pbCurrento.TabStop = False
        '
        'cbReset
        '
        Me.cbReset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.cbReset, "cbReset")
        Me.cbReset.Name = "cbReset"
        Me.cbReset.UseVisualStyleBackColor = False
        '
        'pbVm
        '
        Me.pbVm.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.pbVm, "pbVm")
        Me.pbVm.Name = "pbVm"
        Me.pbVm.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.chkBS)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.txtRatioBS)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtInterval)
        Me.GroupBox1.Controls.Add(Me.chkIsometric)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtCm)
        Me.GroupBox1.Controls.Add(Me.txthalfSL)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtFext)
        Me.GroupBox1.Controls.Add(Me.chkPlot)
        Me.GroupBox1.Controls.Add(Me.chkFwrite)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtRepeat)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtStimulus)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'chkBS
        '
        resources.ApplyResources(Me.chkBS, "chkBS")
        Me.chkBS.Name = "chkBS"
        Me.chkBS.UseVisualStyleBackColor = True
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'txtRatioBS
        '
        resources.ApplyResources(Me.txtRatioBS, "txtRatioBS")
        Me.txtRatioBS.Name = "txtRatioBS"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtInterval
        '
        resources.ApplyResources(Me.txtInterval, "txtInterval")
        Me.txtInterval.Name = "txtInterval"
        '
        'chkIsometric
        '
        resources.ApplyResources(Me.chkIsometric, "chkIsometric")
        Me.chkIsometric.Name = "chkIsometric"
        Me.chkIsometric.UseVisualStyleBackColor = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txthalfSL
        '
        resources.ApplyResources(Me.txthalfSL, "txthalfSL")
        Me.txthalfSL.Name = "txthalfSL"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'txtFext
        '
        resources.ApplyResources(Me.txtFext, "txtFext")
        Me.txtFext.Name = "txtFext"
        '
        'chkPlot
        '
        resources.ApplyResources(Me.chkPlot, "chkPlot")
        Me.chkPlot.Checked = True
        Me.chkPlot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlot.Name = "chkPlot"
        Me.chkPlot.UseVisualStyleBackColor = True
        '
        'chkFwrite
        '
        resources.ApplyResources(Me.chkFwrite, "chkFwrite")
        Me.chkFwrite.Name = "chkFwrite"
        Me.chkFwrite.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtRepeat
        '
        resources.ApplyResources(Me.txtRepeat, "txtRepeat")
        Me.txtRepeat.Name = "txtRepeat"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtStimulus
        '
        resources.ApplyResources(Me.txtStimulus, "txtStimulus")
        Me.txtStimulus.Name = "txtStimulus"
        '
        'ButtonStart
        '
        Me.ButtonStart.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.ButtonStart, "ButtonStart")
        Me.ButtonStart.ForeColor = System.Drawing.Color.Red
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.UseVisualStyleBackColor = False
        '
        'ButtonEnd
        '
        Me.ButtonEnd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.ButtonEnd, "ButtonEnd")
        Me.ButtonEnd.Name = "ButtonEnd"
        Me.ButtonEnd.UseVisualStyleBackColor = False
        '
        'pbcurrenti
        '
        Me.pbcurrenti.BackColor = System.Drawing.SystemColors.ButtonHighlight
        resources.ApplyResources(Me.pbcurrenti, "pbcurrenti")
        Me.pbcurrenti.Name = "pbcurrenti"
        Me.pbcurrenti.TabStop = False
        '
        'Form_General
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pbcurrenti)
        Me.Controls.Add(Me.pbconcentration2)
        Me.Controls.Add(Me.chkYoco)
        Me.Controls.Add(Me.chkYcco)
        Me.Controls.Add(Me.chkYcoo)
        Me.Controls.Add(Me.chkYxxi)
        Me.Controls.Add(Me.chkYxxc)
        Me.Controls.Add(Me.chkyccc)
        Me.Controls.Add(Me.chkycoc)
        Me.Controls.Add(Me.chkyocc)
        Me.Controls.Add(Me.chkYooc)
        Me.Controls.Add(Me.chkYooo)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.pb6)
        Me.Controls.Add(Me.cbErase)
        Me.Controls.Add(Me.pbBuffer)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.pbConcentration1)
        Me.Controls.Add(Me.cbReset)
        Me.Controls.Add(Me.pbVm)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Controls.Add(Me.pbCurrento)
        Me.Name = "Form_General"
        CType(Me.pbconcentration2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbConcentration1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCurrento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbcurrenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCm As System.Windows.Forms.TextBox
    Friend WithEvents pbconcentration2 As System.Windows.Forms.PictureBox
    Friend WithEvents chkYoco As System.Windows.Forms.CheckBox
    Friend WithEvents chkYcco As System.Windows.Forms.CheckBox
    Friend WithEvents chkYcoo As System.Windows.Forms.CheckBox
    Friend WithEvents chkYxxi As System.Windows.Forms.CheckBox
    Friend WithEvents chkYxxc As System.Windows.Forms.CheckBox
    Friend WithEvents chkyccc As System.Windows.Forms.CheckBox
    Friend WithEvents chkycoc As System.Windows.Forms.CheckBox
    Friend WithEvents chkyocc As System.Windows.Forms.CheckBox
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
    Friend WithEvents pbCurrento As System.Windows.Forms.PictureBox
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
    Friend WithEvents txtRep As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtVrest As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtVmaxpl As System.Windows.Forms.TextBox
    Friend WithEvents txt As System.Windows.Forms.Label
    Friend WithEvents txtCarest As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtIKramp As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtATP As System.Windows.Forms.TextBox
    Friend WithEvents pbcurrenti As System.Windows.Forms.PictureBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtFluxR As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtFluxL As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtRatioBS As System.Windows.Forms.TextBox
    Friend WithEvents chkBS As System.Windows.Forms.CheckBox

End Class
