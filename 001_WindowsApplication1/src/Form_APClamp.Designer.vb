<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_APClamp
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
        Me.pb6 = New System.Windows.Forms.PictureBox()
        Me.cbErase = New System.Windows.Forms.Button()
        Me.pbNormal = New System.Windows.Forms.PictureBox()
        Me.pbCurrent = New System.Windows.Forms.PictureBox()
        Me.cbReset = New System.Windows.Forms.Button()
        Me.pbVm = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtPoffset = New System.Windows.Forms.TextBox()
        Me.chkCaclamp = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtVhold = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtVtest = New System.Windows.Forms.TextBox()
        Me.chkIsometric = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkPlot = New System.Windows.Forms.CheckBox()
        Me.chkFwrite = New System.Windows.Forms.CheckBox()
        Me.txthalfSL = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPonset = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtFext = New System.Windows.Forms.TextBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.ButtonEnd = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtmaxICaL = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.pbNCX = New System.Windows.Forms.PictureBox()
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbNormal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbNCX, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pb6
        '
        Me.pb6.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pb6.Location = New System.Drawing.Point(1455, 844)
        Me.pb6.Name = "pb6"
        Me.pb6.Size = New System.Drawing.Size(117, 96)
        Me.pb6.TabIndex = 125
        Me.pb6.TabStop = False
        '
        'cbErase
        '
        Me.cbErase.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbErase.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbErase.Location = New System.Drawing.Point(95, 75)
        Me.cbErase.Name = "cbErase"
        Me.cbErase.Size = New System.Drawing.Size(81, 35)
        Me.cbErase.TabIndex = 124
        Me.cbErase.Text = "Erase"
        Me.cbErase.UseVisualStyleBackColor = False
        '
        'pbNormal
        '
        Me.pbNormal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbNormal.Location = New System.Drawing.Point(588, 5)
        Me.pbNormal.Name = "pbNormal"
        Me.pbNormal.Size = New System.Drawing.Size(390, 250)
        Me.pbNormal.TabIndex = 123
        Me.pbNormal.TabStop = False
        '
        'pbCurrent
        '
        Me.pbCurrent.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbCurrent.Location = New System.Drawing.Point(588, 261)
        Me.pbCurrent.Name = "pbCurrent"
        Me.pbCurrent.Size = New System.Drawing.Size(390, 420)
        Me.pbCurrent.TabIndex = 118
        Me.pbCurrent.TabStop = False
        '
        'cbReset
        '
        Me.cbReset.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cbReset.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbReset.Location = New System.Drawing.Point(8, 75)
        Me.cbReset.Name = "cbReset"
        Me.cbReset.Size = New System.Drawing.Size(81, 35)
        Me.cbReset.TabIndex = 121
        Me.cbReset.Text = "Reset"
        Me.cbReset.UseVisualStyleBackColor = False
        '
        'pbVm
        '
        Me.pbVm.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbVm.Location = New System.Drawing.Point(191, 5)
        Me.pbVm.Name = "pbVm"
        Me.pbVm.Size = New System.Drawing.Size(390, 250)
        Me.pbVm.TabIndex = 117
        Me.pbVm.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtPoffset)
        Me.GroupBox1.Controls.Add(Me.chkCaclamp)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtVhold)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtVtest)
        Me.GroupBox1.Controls.Add(Me.chkIsometric)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.chkPlot)
        Me.GroupBox1.Controls.Add(Me.chkFwrite)
        Me.GroupBox1.Controls.Add(Me.txthalfSL)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtPonset)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtFext)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 116)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(179, 348)
        Me.GroupBox1.TabIndex = 116
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "protocol"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(0, 151)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(121, 16)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Pulse offset (ms)"
        '
        'txtPoffset
        '
        Me.txtPoffset.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPoffset.Location = New System.Drawing.Point(123, 146)
        Me.txtPoffset.Name = "txtPoffset"
        Me.txtPoffset.Size = New System.Drawing.Size(47, 23)
        Me.txtPoffset.TabIndex = 34
        Me.txtPoffset.Text = "320"
        '
        'chkCaclamp
        '
        Me.chkCaclamp.AutoSize = True
        Me.chkCaclamp.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCaclamp.Location = New System.Drawing.Point(15, 269)
        Me.chkCaclamp.Name = "chkCaclamp"
        Me.chkCaclamp.Size = New System.Drawing.Size(102, 22)
        Me.chkCaclamp.TabIndex = 33
        Me.chkCaclamp.Text = "Ca clamp"
        Me.chkCaclamp.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(50, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 13)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "Vhold (mV)"
        '
        'txtVhold
        '
        Me.txtVhold.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVhold.Location = New System.Drawing.Point(123, 61)
        Me.txtVhold.Name = "txtVhold"
        Me.txtVhold.Size = New System.Drawing.Size(47, 23)
        Me.txtVhold.TabIndex = 31
        Me.txtVhold.Text = "-50"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(50, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Vtest (mV)"
        '
        'txtVtest
        '
        Me.txtVtest.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVtest.Location = New System.Drawing.Point(123, 88)
        Me.txtVtest.Name = "txtVtest"
        Me.txtVtest.Size = New System.Drawing.Size(47, 23)
        Me.txtVtest.TabIndex = 29
        Me.txtVtest.Text = "10"
        '
        'chkIsometric
        '
        Me.chkIsometric.AutoSize = True
        Me.chkIsometric.Checked = True
        Me.chkIsometric.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIsometric.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkIsometric.Location = New System.Drawing.Point(17, 182)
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
        Me.Label8.Location = New System.Drawing.Point(16, 205)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "isometric L (um)"
        '
        'chkPlot
        '
        Me.chkPlot.AutoSize = True
        Me.chkPlot.Checked = True
        Me.chkPlot.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlot.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPlot.Location = New System.Drawing.Point(6, 32)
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
        Me.chkFwrite.Location = New System.Drawing.Point(6, 13)
        Me.chkFwrite.Name = "chkFwrite"
        Me.chkFwrite.Size = New System.Drawing.Size(99, 20)
        Me.chkFwrite.TabIndex = 20
        Me.chkFwrite.Text = "replace file"
        Me.chkFwrite.UseVisualStyleBackColor = True
        '
        'txthalfSL
        '
        Me.txthalfSL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txthalfSL.Location = New System.Drawing.Point(123, 199)
        Me.txthalfSL.Name = "txthalfSL"
        Me.txthalfSL.Size = New System.Drawing.Size(47, 23)
        Me.txthalfSL.TabIndex = 24
        Me.txthalfSL.Text = "0.95"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(0, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Pulse onset (ms)"
        '
        'txtPonset
        '
        Me.txtPonset.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPonset.Location = New System.Drawing.Point(123, 120)
        Me.txtPonset.Name = "txtPonset"
        Me.txtPonset.Size = New System.Drawing.Size(47, 23)
        Me.txtPonset.TabIndex = 3
        Me.txtPonset.Text = "20"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 226)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(106, 13)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Load (mN/mm-2)"
        '
        'txtFext
        '
        Me.txtFext.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFext.Location = New System.Drawing.Point(123, 225)
        Me.txtFext.Name = "txtFext"
        Me.txtFext.Size = New System.Drawing.Size(47, 23)
        Me.txtFext.TabIndex = 22
        Me.txtFext.Text = "10"
        '
        'ButtonStart
        '
        Me.ButtonStart.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonStart.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStart.Location = New System.Drawing.Point(8, 28)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(81, 41)
        Me.ButtonStart.TabIndex = 115
        Me.ButtonStart.Text = "Start"
        Me.ButtonStart.UseVisualStyleBackColor = False
        '
        'ButtonEnd
        '
        Me.ButtonEnd.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ButtonEnd.Font = New System.Drawing.Font("Verdana", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonEnd.Location = New System.Drawing.Point(95, 28)
        Me.ButtonEnd.Name = "ButtonEnd"
        Me.ButtonEnd.Size = New System.Drawing.Size(81, 41)
        Me.ButtonEnd.TabIndex = 120
        Me.ButtonEnd.Text = "End"
        Me.ButtonEnd.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 13)
        Me.Label7.TabIndex = 143
        Me.Label7.Text = "max ICaL"
        '
        'txtmaxICaL
        '
        Me.txtmaxICaL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtmaxICaL.Location = New System.Drawing.Point(84, 18)
        Me.txtmaxICaL.Name = "txtmaxICaL"
        Me.txtmaxICaL.Size = New System.Drawing.Size(86, 23)
        Me.txtmaxICaL.TabIndex = 142
        Me.txtmaxICaL.Text = "0"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtmaxICaL)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Location = New System.Drawing.Point(7, 479)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(179, 88)
        Me.GroupBox2.TabIndex = 144
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Results"
        '
        'pbNCX
        '
        Me.pbNCX.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.pbNCX.Location = New System.Drawing.Point(192, 261)
        Me.pbNCX.Name = "pbNCX"
        Me.pbNCX.Size = New System.Drawing.Size(390, 420)
        Me.pbNCX.TabIndex = 145
        Me.pbNCX.TabStop = False
        '
        'Form_APClamp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.pbNCX)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.pb6)
        Me.Controls.Add(Me.cbErase)
        Me.Controls.Add(Me.pbNormal)
        Me.Controls.Add(Me.pbCurrent)
        Me.Controls.Add(Me.cbReset)
        Me.Controls.Add(Me.pbVm)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ButtonStart)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Name = "VmClampNCX"
        Me.Text = "Form1"
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbNormal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbVm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbNCX, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pb6 As System.Windows.Forms.PictureBox
    Friend WithEvents cbErase As System.Windows.Forms.Button
    Friend WithEvents pbNormal As System.Windows.Forms.PictureBox
    Friend WithEvents pbCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents cbReset As System.Windows.Forms.Button
    Friend WithEvents pbVm As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVhold As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtVtest As System.Windows.Forms.TextBox
    Friend WithEvents chkIsometric As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txthalfSL As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFext As System.Windows.Forms.TextBox
    Friend WithEvents chkPlot As System.Windows.Forms.CheckBox
    Friend WithEvents chkFwrite As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPonset As System.Windows.Forms.TextBox
    Friend WithEvents ButtonStart As System.Windows.Forms.Button
    Friend WithEvents ButtonEnd As System.Windows.Forms.Button
    Friend WithEvents chkCaclamp As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPoffset As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtmaxICaL As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents pbNCX As System.Windows.Forms.PictureBox
End Class
