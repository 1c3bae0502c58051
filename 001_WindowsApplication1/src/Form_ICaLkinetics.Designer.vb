<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_ICaLkinetics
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
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtvalueE = New System.Windows.Forms.TextBox()
        Me.pbGate6 = New System.Windows.Forms.PictureBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtvalueD = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtvalueA = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtvalueC = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtvalueB = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtShift = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtF = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtE = New System.Windows.Forms.TextBox()
        Me.pbTau = New System.Windows.Forms.PictureBox()
        Me.pbSS = New System.Windows.Forms.PictureBox()
        Me.pbKD = New System.Windows.Forms.PictureBox()
        Me.pbVgate = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtH = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtG = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txttauR = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSF = New System.Windows.Forms.TextBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.ButtonEnd = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        CType(Me.pbGate6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbKD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVgate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 702)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(12, 12)
        Me.Label12.TabIndex = 134
        Me.Label12.Text = "E"
        '
        'txtvalueE
        '
        Me.txtvalueE.Location = New System.Drawing.Point(66, 702)
        Me.txtvalueE.Name = "txtvalueE"
        Me.txtvalueE.Size = New System.Drawing.Size(45, 19)
        Me.txtvalueE.TabIndex = 133
        Me.txtvalueE.Text = "0.02"
        '
        'pbGate6
        '
        Me.pbGate6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbGate6.Location = New System.Drawing.Point(117, 390)
        Me.pbGate6.Name = "pbGate6"
        Me.pbGate6.Size = New System.Drawing.Size(432, 372)
        Me.pbGate6.TabIndex = 132
        Me.pbGate6.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(5, 343)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(13, 12)
        Me.Label11.TabIndex = 131
        Me.Label11.Text = "D"
        '
        'txtvalueD
        '
        Me.txtvalueD.Location = New System.Drawing.Point(62, 340)
        Me.txtvalueD.Name = "txtvalueD"
        Me.txtvalueD.Size = New System.Drawing.Size(45, 19)
        Me.txtvalueD.TabIndex = 130
        Me.txtvalueD.Text = "10000"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 257)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 12)
        Me.Label10.TabIndex = 129
        Me.Label10.Text = "A"
        '
        'txtvalueA
        '
        Me.txtvalueA.Location = New System.Drawing.Point(62, 254)
        Me.txtvalueA.Name = "txtvalueA"
        Me.txtvalueA.Size = New System.Drawing.Size(45, 19)
        Me.txtvalueA.TabIndex = 128
        Me.txtvalueA.Text = "15360"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(5, 318)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 12)
        Me.Label9.TabIndex = 127
        Me.Label9.Text = "C"
        '
        'txtvalueC
        '
        Me.txtvalueC.Location = New System.Drawing.Point(62, 315)
        Me.txtvalueC.Name = "txtvalueC"
        Me.txtvalueC.Size = New System.Drawing.Size(45, 19)
        Me.txtvalueC.TabIndex = 126
        Me.txtvalueC.Text = "200"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 282)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 12)
        Me.Label8.TabIndex = 125
        Me.Label8.Text = "B"
        '
        'txtvalueB
        '
        Me.txtvalueB.Location = New System.Drawing.Point(62, 279)
        Me.txtvalueB.Name = "txtvalueB"
        Me.txtvalueB.Size = New System.Drawing.Size(45, 19)
        Me.txtvalueB.TabIndex = 124
        Me.txtvalueB.Text = "10"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(51, 12)
        Me.Label7.TabIndex = 123
        Me.Label7.Text = "Vm-shift"
        '
        'txtShift
        '
        Me.txtShift.Location = New System.Drawing.Point(62, 213)
        Me.txtShift.Name = "txtShift"
        Me.txtShift.Size = New System.Drawing.Size(45, 19)
        Me.txtShift.TabIndex = 122
        Me.txtShift.Text = "10"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 393)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 12)
        Me.Label5.TabIndex = 121
        Me.Label5.Text = "F"
        '
        'txtF
        '
        Me.txtF.Location = New System.Drawing.Point(50, 390)
        Me.txtF.Name = "txtF"
        Me.txtF.Size = New System.Drawing.Size(57, 19)
        Me.txtF.TabIndex = 120
        Me.txtF.Text = "-5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 368)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 12)
        Me.Label6.TabIndex = 119
        Me.Label6.Text = "E"
        '
        'txtE
        '
        Me.txtE.Location = New System.Drawing.Point(50, 365)
        Me.txtE.Name = "txtE"
        Me.txtE.Size = New System.Drawing.Size(57, 19)
        Me.txtE.TabIndex = 118
        Me.txtE.Text = "80000"
        '
        'pbTau
        '
        Me.pbTau.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbTau.Location = New System.Drawing.Point(555, 391)
        Me.pbTau.Name = "pbTau"
        Me.pbTau.Size = New System.Drawing.Size(432, 372)
        Me.pbTau.TabIndex = 117
        Me.pbTau.TabStop = False
        '
        'pbSS
        '
        Me.pbSS.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbSS.Location = New System.Drawing.Point(993, 13)
        Me.pbSS.Name = "pbSS"
        Me.pbSS.Size = New System.Drawing.Size(432, 372)
        Me.pbSS.TabIndex = 116
        Me.pbSS.TabStop = False
        '
        'pbKD
        '
        Me.pbKD.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbKD.Location = New System.Drawing.Point(555, 13)
        Me.pbKD.Name = "pbKD"
        Me.pbKD.Size = New System.Drawing.Size(432, 372)
        Me.pbKD.TabIndex = 115
        Me.pbKD.TabStop = False
        '
        'pbVgate
        '
        Me.pbVgate.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbVgate.Location = New System.Drawing.Point(117, 12)
        Me.pbVgate.Name = "pbVgate"
        Me.pbVgate.Size = New System.Drawing.Size(432, 372)
        Me.pbVgate.TabIndex = 114
        Me.pbVgate.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 443)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 12)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "H"
        '
        'txtH
        '
        Me.txtH.Location = New System.Drawing.Point(50, 440)
        Me.txtH.Name = "txtH"
        Me.txtH.Size = New System.Drawing.Size(57, 19)
        Me.txtH.TabIndex = 112
        Me.txtH.Text = "-2000"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 418)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 12)
        Me.Label3.TabIndex = 111
        Me.Label3.Text = "G"
        '
        'txtG
        '
        Me.txtG.Location = New System.Drawing.Point(50, 415)
        Me.txtG.Name = "txtG"
        Me.txtG.Size = New System.Drawing.Size(57, 19)
        Me.txtG.TabIndex = 110
        Me.txtG.Text = "200"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "tauR"
        '
        'txttauR
        '
        Me.txttauR.Location = New System.Drawing.Point(52, 159)
        Me.txttauR.Name = "txttauR"
        Me.txttauR.Size = New System.Drawing.Size(57, 19)
        Me.txttauR.TabIndex = 108
        Me.txttauR.Text = "2.43"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 483)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 12)
        Me.Label1.TabIndex = 107
        Me.Label1.Text = "ScalingF"
        '
        'txtSF
        '
        Me.txtSF.Location = New System.Drawing.Point(71, 480)
        Me.txtSF.Name = "txtSF"
        Me.txtSF.Size = New System.Drawing.Size(30, 19)
        Me.txtSF.TabIndex = 106
        Me.txtSF.Text = "1"
        '
        'ButtonStart
        '
        Me.ButtonStart.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonStart.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStart.Location = New System.Drawing.Point(14, 12)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(81, 41)
        Me.ButtonStart.TabIndex = 103
        Me.ButtonStart.Text = "Start"
        Me.ButtonStart.UseVisualStyleBackColor = False
        '
        'ButtonEnd
        '
        Me.ButtonEnd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonEnd.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEnd.Location = New System.Drawing.Point(14, 59)
        Me.ButtonEnd.Name = "ButtonEnd"
        Me.ButtonEnd.Size = New System.Drawing.Size(81, 41)
        Me.ButtonEnd.TabIndex = 104
        Me.ButtonEnd.Text = "End"
        Me.ButtonEnd.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(66, 739)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(45, 19)
        Me.TextBox1.TabIndex = 135
        Me.TextBox1.Text = "0.02"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.White
        Me.Label13.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(117, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(33, 32)
        Me.Label13.TabIndex = 136
        Me.Label13.Text = "A"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.White
        Me.Label14.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(555, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 32)
        Me.Label14.TabIndex = 137
        Me.Label14.Text = "B"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.White
        Me.Label15.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(995, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 32)
        Me.Label15.TabIndex = 138
        Me.Label15.Text = "C"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.White
        Me.Label16.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(117, 390)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 32)
        Me.Label16.TabIndex = 139
        Me.Label16.Text = "D"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(754, 394)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(151, 12)
        Me.Label17.TabIndex = 140
        Me.Label17.Text = "619 ms (Pelzman et al 1998)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.White
        Me.Label18.Font = New System.Drawing.Font("Verdana", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(560, 390)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 32)
        Me.Label18.TabIndex = 141
        Me.Label18.Text = "E"
        '
        'Form_ICaLkinetics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1478, 775)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtvalueE)
        Me.Controls.Add(Me.pbGate6)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtvalueD)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtvalueA)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtvalueC)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtvalueB)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtShift)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtF)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtE)
        Me.Controls.Add(Me.pbTau)
        Me.Controls.Add(Me.pbSS)
        Me.Controls.Add(Me.pbKD)
        Me.Controls.Add(Me.pbVgate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtH)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtG)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txttauR)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSF)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Name = "Form_ICaLkinetics"
        Me.Text = "Form2"
        CType(Me.pbGate6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbKD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVgate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtvalueE As System.Windows.Forms.TextBox
    Friend WithEvents pbGate6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtvalueD As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtvalueA As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtvalueC As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtvalueB As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtShift As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtF As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtE As System.Windows.Forms.TextBox
    Friend WithEvents pbTau As System.Windows.Forms.PictureBox
    Friend WithEvents pbSS As System.Windows.Forms.PictureBox
    Friend WithEvents pbKD As System.Windows.Forms.PictureBox
    Friend WithEvents pbVgate As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtH As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtG As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txttauR As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSF As System.Windows.Forms.TextBox
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents ButtonEnd As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
End Class
