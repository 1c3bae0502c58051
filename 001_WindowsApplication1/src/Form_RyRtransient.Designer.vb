<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_RyRtransient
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
        Me.cbErase = New System.Windows.Forms.Button()
        Me.cbReset = New System.Windows.Forms.Button()
        Me.pbVm = New System.Windows.Forms.PictureBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.ButtonEnd = New System.Windows.Forms.Button()
        Me.pbCand = New System.Windows.Forms.PictureBox()
        Me.pbpO = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRatioBS = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.rbBlinkS = New System.Windows.Forms.RadioButton()
        Me.chkIsometric = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txthalfSL = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtFext = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStimulus = New System.Windows.Forms.TextBox()
        Me.pbCasr = New System.Windows.Forms.PictureBox()
        Me.pbRate = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbpO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbCasr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cbErase
        '
        Me.cbErase.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbErase.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbErase.Location = New System.Drawing.Point(90, 56)
        Me.cbErase.Name = "cbErase"
        Me.cbErase.Size = New System.Drawing.Size(81, 35)
        Me.cbErase.TabIndex = 105
        Me.cbErase.Text = "Erase"
        Me.cbErase.UseVisualStyleBackColor = False
        '
        'cbReset
        '
        Me.cbReset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbReset.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReset.Location = New System.Drawing.Point(3, 56)
        Me.cbReset.Name = "cbReset"
        Me.cbReset.Size = New System.Drawing.Size(81, 35)
        Me.cbReset.TabIndex = 104
        Me.cbReset.Text = "Reset"
        Me.cbReset.UseVisualStyleBackColor = False
        '
        'pbVm
        '
        Me.pbVm.BackColor = System.Drawing.Color.White
        Me.pbVm.Location = New System.Drawing.Point(218, 7)
        Me.pbVm.Name = "pbVm"
        Me.pbVm.Size = New System.Drawing.Size(700, 240)
        Me.pbVm.TabIndex = 102
        Me.pbVm.TabStop = False
        '
        'ButtonStart
        '
        Me.ButtonStart.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonStart.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStart.Location = New System.Drawing.Point(3, 9)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(81, 41)
        Me.ButtonStart.TabIndex = 101
        Me.ButtonStart.Text = "Start"
        Me.ButtonStart.UseVisualStyleBackColor = False
        '
        'ButtonEnd
        '
        Me.ButtonEnd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonEnd.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEnd.Location = New System.Drawing.Point(90, 9)
        Me.ButtonEnd.Name = "ButtonEnd"
        Me.ButtonEnd.Size = New System.Drawing.Size(81, 41)
        Me.ButtonEnd.TabIndex = 103
        Me.ButtonEnd.Text = "End"
        Me.ButtonEnd.UseVisualStyleBackColor = False
        '
        'pbCand
        '
        Me.pbCand.BackColor = System.Drawing.Color.White
        Me.pbCand.Location = New System.Drawing.Point(218, 619)
        Me.pbCand.Name = "pbCand"
        Me.pbCand.Size = New System.Drawing.Size(700, 500)
        Me.pbCand.TabIndex = 106
        Me.pbCand.TabStop = False
        '
        'pbpO
        '
        Me.pbpO.BackColor = System.Drawing.Color.White
        Me.pbpO.Location = New System.Drawing.Point(924, 316)
        Me.pbpO.Name = "pbpO"
        Me.pbpO.Size = New System.Drawing.Size(700, 803)
        Me.pbpO.TabIndex = 107
        Me.pbpO.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtRatioBS)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.rbBlinkS)
        Me.GroupBox1.Controls.Add(Me.chkIsometric)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txthalfSL)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtFext)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtStimulus)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 127)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(209, 246)
        Me.GroupBox1.TabIndex = 108
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Simulation"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(7, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 16)
        Me.Label5.TabIndex = 130
        Me.Label5.Text = "ratioBS (0.5)="
        '
        'txtRatioBS
        '
        Me.txtRatioBS.Font = New System.Drawing.Font("Verdana", 9.75!)
        Me.txtRatioBS.Location = New System.Drawing.Point(115, 50)
        Me.txtRatioBS.Name = "txtRatioBS"
        Me.txtRatioBS.Size = New System.Drawing.Size(50, 23)
        Me.txtRatioBS.TabIndex = 129
        Me.txtRatioBS.Text = "0.7"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.RadioButton2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadioButton2.Location = New System.Drawing.Point(105, 28)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(104, 22)
        Me.RadioButton2.TabIndex = 128
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "rbNoBlink"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'rbBlinkS
        '
        Me.rbBlinkS.AutoSize = True
        Me.rbBlinkS.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.rbBlinkS.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rbBlinkS.Location = New System.Drawing.Point(5, 28)
        Me.rbBlinkS.Name = "rbBlinkS"
        Me.rbBlinkS.Size = New System.Drawing.Size(92, 22)
        Me.rbBlinkS.TabIndex = 127
        Me.rbBlinkS.Text = "rbBlinkS"
        Me.rbBlinkS.UseVisualStyleBackColor = True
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
        Me.txthalfSL.Location = New System.Drawing.Point(110, 185)
        Me.txthalfSL.Name = "txthalfSL"
        Me.txthalfSL.Size = New System.Drawing.Size(48, 27)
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
        Me.txtFext.Location = New System.Drawing.Point(110, 215)
        Me.txtFext.Name = "txtFext"
        Me.txtFext.Size = New System.Drawing.Size(48, 27)
        Me.txtFext.TabIndex = 22
        Me.txtFext.Text = "5"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(97, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Stimulus (pA)"
        '
        'txtStimulus
        '
        Me.txtStimulus.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStimulus.Location = New System.Drawing.Point(110, 93)
        Me.txtStimulus.Name = "txtStimulus"
        Me.txtStimulus.Size = New System.Drawing.Size(48, 27)
        Me.txtStimulus.TabIndex = 1
        Me.txtStimulus.Text = "-12"
        '
        'pbCasr
        '
        Me.pbCasr.BackColor = System.Drawing.Color.White
        Me.pbCasr.Location = New System.Drawing.Point(218, 253)
        Me.pbCasr.Name = "pbCasr"
        Me.pbCasr.Size = New System.Drawing.Size(700, 360)
        Me.pbCasr.TabIndex = 109
        Me.pbCasr.TabStop = False
        '
        'pbRate
        '
        Me.pbRate.BackColor = System.Drawing.Color.White
        Me.pbRate.Location = New System.Drawing.Point(924, 10)
        Me.pbRate.Name = "pbRate"
        Me.pbRate.Size = New System.Drawing.Size(700, 300)
        Me.pbRate.TabIndex = 116
        Me.pbRate.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(219, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 32)
        Me.Label13.TabIndex = 122
        Me.Label13.Text = "A"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(219, 253)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 32)
        Me.Label15.TabIndex = 123
        Me.Label15.Text = "B"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(219, 619)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 32)
        Me.Label16.TabIndex = 123
        Me.Label16.Text = "C"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(924, 10)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 32)
        Me.Label17.TabIndex = 124
        Me.Label17.Text = "D"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(928, 321)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 32)
        Me.Label18.TabIndex = 125
        Me.Label18.Text = "E"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(848, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 33)
        Me.Label2.TabIndex = 126
        Me.Label2.Text = "Vm"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(745, 264)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(162, 33)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "[Ca2+]SRrl"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(770, 634)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 33)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "[Ca2+]nd"
        '
        'Form_RyRtransient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1627, 1157)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cbErase)
        Me.Controls.Add(Me.cbReset)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Controls.Add(Me.pbVm)
        Me.Controls.Add(Me.pbCasr)
        Me.Controls.Add(Me.pbCand)
        Me.Controls.Add(Me.pbRate)
        Me.Controls.Add(Me.pbpO)
        Me.Name = "Form_RyRtransient"
        Me.Text = "Form1"
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbpO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pbCasr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbErase As System.Windows.Forms.Button
    Friend WithEvents cbReset As System.Windows.Forms.Button
    Friend WithEvents pbVm As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents ButtonEnd As System.Windows.Forms.Button
    Friend WithEvents pbCand As System.Windows.Forms.PictureBox
    Friend WithEvents pbpO As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkIsometric As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txthalfSL As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFext As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStimulus As System.Windows.Forms.TextBox
    Friend WithEvents pbCasr As System.Windows.Forms.PictureBox
    Friend WithEvents pbRate As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbBlinkS As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRatioBS As System.Windows.Forms.TextBox

End Class
