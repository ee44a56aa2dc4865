Partial Class f76RubricaEdita
    Inherits VBLibrary.VB6Form

    'Do not modify the contents using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5() 
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaEdita))
        Me.Label29_012.TabIndex = 296
        Me.Label29_012.Text = "Nro. do Processo"
        Me.Label29_011.AutoSize = True
        Me.Label29_011.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_011.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label29_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_011.Location = New System.Drawing.Point(4, 111)
        Me.Label29_011.Name = "Label29_011"
        Me.Label29_011.Size = New System.Drawing.Size(89, 13)
        Me.Label29_011.TabIndex = 295
        Me.Label29_011.Text = "Nro. do Processo"
        Me.Label29_010.AutoSize = True
        Me.Label29_010.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_010.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label29_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_010.Location = New System.Drawing.Point(4, 83)
        Me.Label29_010.Name = "Label29_010"
        Me.Label29_010.Size = New System.Drawing.Size(89, 13)
        Me.Label29_010.TabIndex = 294
        Me.Label29_010.Text = "Nro. do Processo"
        Me.Label29_009.AutoSize = True
        Me.Label29_009.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_009.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label29_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_009.Location = New System.Drawing.Point(4, 55)
        Me.Label29_009.Name = "Label29_009"
        Me.Label29_009.Size = New System.Drawing.Size(89, 13)
        Me.Label29_009.TabIndex = 293
        Me.Label29_009.Text = "Nro. do Processo"
        Me.Label29_008.AutoSize = True
        Me.Label29_008.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_008.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label29_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_008.Location = New System.Drawing.Point(4, 27)
        Me.Label29_008.Name = "Label29_008"
        Me.Label29_008.Size = New System.Drawing.Size(89, 13)
        Me.Label29_008.TabIndex = 292
        Me.Label29_008.Text = "Nro. do Processo"
        Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage1.Controls.Add(Me.Frame4)
        Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        Me.SSTab2_TabPage1.Size = New System.Drawing.Size(477, 313)
        Me.SSTab2_TabPage1.TabIndex = 1
        Me.SSTab2_TabPage1.Text = "IRRF"
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txESProcIRRF9)
        Me.Frame4.Controls.Add(Me.cmdPlst_018)
        Me.Frame4.Controls.Add(Me.txESProcIRRF8)
        Me.Frame4.Controls.Add(Me.cmdPlst_017)
        Me.Frame4.Controls.Add(Me.txESProcIRRF7)
        Me.Frame4.Controls.Add(Me.cmdPlst_016)
        Me.Frame4.Controls.Add(Me.txESProcIRRF6)
        Me.Frame4.Controls.Add(Me.cmdPlst_015)
        Me.Frame4.Controls.Add(Me.txESProcIRRF5)
        Me.Frame4.Controls.Add(Me.cmdPlst_014)
        Me.Frame4.Controls.Add(Me.txESProcIRRF4)
        Me.Frame4.Controls.Add(Me.cmdPlst_013)
        Me.Frame4.Controls.Add(Me.txESProcIRRF3)
        Me.Frame4.Controls.Add(Me.cmdPlst_012)
        Me.Frame4.Controls.Add(Me.txESProcIRRF2)
        Me.Frame4.Controls.Add(Me.cmdPlst_011)
        Me.Frame4.Controls.Add(Me.txESProcIRRF1)
        Me.Frame4.Controls.Add(Me.cmdPlst_010)
        Me.Frame4.Controls.Add(Me.txESProcIRRF)
        Me.Frame4.Controls.Add(Me.cmdPlst_006)
        Me.Frame4.Controls.Add(Me.Label30_009)
        Me.Frame4.Controls.Add(Me.Label30_008)
        Me.Frame4.Controls.Add(Me.Label30_007)
        Me.Frame4.Controls.Add(Me.Label30_006)
        Me.Frame4.Controls.Add(Me.Label30_005)
        Me.Frame4.Controls.Add(Me.Label30_004)
        Me.Frame4.Controls.Add(Me.Label30_003)
        Me.Frame4.Controls.Add(Me.Label30_002)
        Me.Frame4.Controls.Add(Me.Label30_001)
        Me.Frame4.Controls.Add(Me.Label30_000)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(12, 12)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(449, 269)
        Me.Frame4.TabIndex = 59
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Processos IRRF  (Processos da Empresa Logada)"
        Me.txESProcIRRF9.Enabled = False
        Me.txESProcIRRF9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF9.Location = New System.Drawing.Point(104, 240)
        Me.txESProcIRRF9.Name = "txESProcIRRF9"
        Me.txESProcIRRF9.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF9.TabIndex = 88
        Me.cmdPlst_018.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_018.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_018.Location = New System.Drawing.Point(296, 239)
        Me.cmdPlst_018.Name = "cmdPlst_018"
        Me.cmdPlst_018.Picture = CType(resources.GetObject("cmdPlst_018.Picture"),System.Drawing.Image)
        Me.cmdPlst_018.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_018.TabIndex = 87
        Me.cmdPlst_018.Text = "..."
        Me.cmdPlst_018.UseVisualStyleBackColor = false
        Me.txESProcIRRF8.Enabled = False
        Me.txESProcIRRF8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF8.Location = New System.Drawing.Point(104, 216)
        Me.txESProcIRRF8.Name = "txESProcIRRF8"
        Me.txESProcIRRF8.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF8.TabIndex = 85
        Me.cmdPlst_017.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_017.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_017.Location = New System.Drawing.Point(296, 215)
        Me.cmdPlst_017.Name = "cmdPlst_017"
        Me.cmdPlst_017.Picture = CType(resources.GetObject("cmdPlst_017.Picture"),System.Drawing.Image)
        Me.cmdPlst_017.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_017.TabIndex = 84
        Me.cmdPlst_017.Text = "..."
        Me.cmdPlst_017.UseVisualStyleBackColor = false
        Me.txESProcIRRF7.Enabled = False
        Me.txESProcIRRF7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF7.Location = New System.Drawing.Point(104, 192)
        Me.txESProcIRRF7.Name = "txESProcIRRF7"
        Me.txESProcIRRF7.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF7.TabIndex = 82
        Me.cmdPlst_016.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_016.Location = New System.Drawing.Point(296, 191)
        Me.cmdPlst_016.Name = "cmdPlst_016"
        Me.cmdPlst_016.Picture = CType(resources.GetObject("cmdPlst_016.Picture"),System.Drawing.Image)
        Me.cmdPlst_016.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_016.TabIndex = 81
        Me.cmdPlst_016.Text = "..."
        Me.cmdPlst_016.UseVisualStyleBackColor = false
        Me.txESProcIRRF6.Enabled = False
        Me.txESProcIRRF6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF6.Location = New System.Drawing.Point(104, 168)
        Me.txESProcIRRF6.Name = "txESProcIRRF6"
        Me.txESProcIRRF6.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF6.TabIndex = 79
        Me.cmdPlst_015.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_015.Location = New System.Drawing.Point(296, 167)
        Me.cmdPlst_015.Name = "cmdPlst_015"
        Me.cmdPlst_015.Picture = CType(resources.GetObject("cmdPlst_015.Picture"),System.Drawing.Image)
        Me.cmdPlst_015.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_015.TabIndex = 78
        Me.cmdPlst_015.Text = "..."
        Me.cmdPlst_015.UseVisualStyleBackColor = false
        Me.txESProcIRRF5.Enabled = False
        Me.txESProcIRRF5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF5.Location = New System.Drawing.Point(104, 144)
        Me.txESProcIRRF5.Name = "txESProcIRRF5"
        Me.txESProcIRRF5.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF5.TabIndex = 76
        Me.cmdPlst_014.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_014.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_014.Location = New System.Drawing.Point(296, 143)
        Me.cmdPlst_014.Name = "cmdPlst_014"
        Me.cmdPlst_014.Picture = CType(resources.GetObject("cmdPlst_014.Picture"),System.Drawing.Image)
        Me.cmdPlst_014.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_014.TabIndex = 75
        Me.cmdPlst_014.Text = "..."
        Me.cmdPlst_014.UseVisualStyleBackColor = false
        Me.txESProcIRRF4.Enabled = False
        Me.txESProcIRRF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF4.Location = New System.Drawing.Point(104, 120)
        Me.txESProcIRRF4.Name = "txESProcIRRF4"
        Me.txESProcIRRF4.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF4.TabIndex = 73
        Me.cmdPlst_013.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_013.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_013.Location = New System.Drawing.Point(296, 119)
        Me.cmdPlst_013.Name = "cmdPlst_013"
        Me.cmdPlst_013.Picture = CType(resources.GetObject("cmdPlst_013.Picture"),System.Drawing.Image)
        Me.cmdPlst_013.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_013.TabIndex = 72
        Me.cmdPlst_013.Text = "..."
        Me.cmdPlst_013.UseVisualStyleBackColor = false
        Me.txESProcIRRF3.Enabled = False
        Me.txESProcIRRF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF3.Location = New System.Drawing.Point(104, 96)
        Me.txESProcIRRF3.Name = "txESProcIRRF3"
        Me.txESProcIRRF3.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF3.TabIndex = 70
        Me.cmdPlst_012.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_012.Location = New System.Drawing.Point(296, 95)
        Me.cmdPlst_012.Name = "cmdPlst_012"
        Me.cmdPlst_012.Picture = CType(resources.GetObject("cmdPlst_012.Picture"),System.Drawing.Image)
        Me.cmdPlst_012.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_012.TabIndex = 69
        Me.cmdPlst_012.Text = "..."
        Me.cmdPlst_012.UseVisualStyleBackColor = false
        Me.txESProcIRRF2.Enabled = False
        Me.txESProcIRRF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF2.Location = New System.Drawing.Point(104, 72)
        Me.txESProcIRRF2.Name = "txESProcIRRF2"
        Me.txESProcIRRF2.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF2.TabIndex = 67
        Me.cmdPlst_011.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_011.Location = New System.Drawing.Point(296, 71)
        Me.cmdPlst_011.Name = "cmdPlst_011"
        Me.cmdPlst_011.Picture = CType(resources.GetObject("cmdPlst_011.Picture"),System.Drawing.Image)
        Me.cmdPlst_011.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_011.TabIndex = 66
        Me.cmdPlst_011.Text = "..."
        Me.cmdPlst_011.UseVisualStyleBackColor = false
        Me.txESProcIRRF1.Enabled = False
        Me.txESProcIRRF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF1.Location = New System.Drawing.Point(104, 48)
        Me.txESProcIRRF1.Name = "txESProcIRRF1"
        Me.txESProcIRRF1.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF1.TabIndex = 64
        Me.cmdPlst_010.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_010.Location = New System.Drawing.Point(296, 47)
        Me.cmdPlst_010.Name = "cmdPlst_010"
        Me.cmdPlst_010.Picture = CType(resources.GetObject("cmdPlst_010.Picture"),System.Drawing.Image)
        Me.cmdPlst_010.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_010.TabIndex = 63
        Me.cmdPlst_010.Text = "..."
        Me.cmdPlst_010.UseVisualStyleBackColor = false
        Me.txESProcIRRF.Enabled = False
        Me.txESProcIRRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcIRRF.Location = New System.Drawing.Point(104, 24)
        Me.txESProcIRRF.Name = "txESProcIRRF"
        Me.txESProcIRRF.Size = New System.Drawing.Size(189, 20)
        Me.txESProcIRRF.TabIndex = 61
        Me.cmdPlst_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_006.Location = New System.Drawing.Point(296, 23)
        Me.cmdPlst_006.Name = "cmdPlst_006"
        Me.cmdPlst_006.Picture = CType(resources.GetObject("cmdPlst_006.Picture"),System.Drawing.Image)
        Me.cmdPlst_006.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_006.TabIndex = 60
        Me.cmdPlst_006.Text = "..."
        Me.cmdPlst_006.UseVisualStyleBackColor = false
        Me.Label30_009.AutoSize = True
        Me.Label30_009.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_009.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_009.Location = New System.Drawing.Point(11, 243)
        Me.Label30_009.Name = "Label30_009"
        Me.Label30_009.Size = New System.Drawing.Size(89, 13)
        Me.Label30_009.TabIndex = 89
        Me.Label30_009.Text = "Nro. do Processo"
        Me.Label30_008.AutoSize = True
        Me.Label30_008.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_008.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_008.Location = New System.Drawing.Point(11, 219)
        Me.Label30_008.Name = "Label30_008"
        Me.Label30_008.Size = New System.Drawing.Size(89, 13)
        Me.Label30_008.TabIndex = 86
        Me.Label30_008.Text = "Nro. do Processo"
        Me.Label30_007.AutoSize = True
        Me.Label30_007.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_007.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_007.Location = New System.Drawing.Point(11, 195)
        Me.Label30_007.Name = "Label30_007"
        Me.Label30_007.Size = New System.Drawing.Size(89, 13)
        Me.Label30_007.TabIndex = 83
        Me.Label30_007.Text = "Nro. do Processo"
        Me.Label30_006.AutoSize = True
        Me.Label30_006.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_006.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_006.Location = New System.Drawing.Point(11, 171)
        Me.Label30_006.Name = "Label30_006"
        Me.Label30_006.Size = New System.Drawing.Size(89, 13)
        Me.Label30_006.TabIndex = 80
        Me.Label30_006.Text = "Nro. do Processo"
        Me.Label30_005.AutoSize = True
        Me.Label30_005.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_005.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_005.Location = New System.Drawing.Point(11, 147)
        Me.Label30_005.Name = "Label30_005"
        Me.Label30_005.Size = New System.Drawing.Size(89, 13)
        Me.Label30_005.TabIndex = 77
        Me.Label30_005.Text = "Nro. do Processo"
        Me.Label30_004.AutoSize = True
        Me.Label30_004.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_004.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_004.Location = New System.Drawing.Point(11, 123)
        Me.Label30_004.Name = "Label30_004"
        Me.Label30_004.Size = New System.Drawing.Size(89, 13)
        Me.Label30_004.TabIndex = 74
        Me.Label30_004.Text = "Nro. do Processo"
        Me.Label30_003.AutoSize = True
        Me.Label30_003.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_003.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_003.Location = New System.Drawing.Point(11, 99)
        Me.Label30_003.Name = "Label30_003"
        Me.Label30_003.Size = New System.Drawing.Size(89, 13)
        Me.Label30_003.TabIndex = 71
        Me.Label30_003.Text = "Nro. do Processo"
        Me.Label30_002.AutoSize = True
        Me.Label30_002.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_002.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_002.Location = New System.Drawing.Point(11, 75)
        Me.Label30_002.Name = "Label30_002"
        Me.Label30_002.Size = New System.Drawing.Size(89, 13)
        Me.Label30_002.TabIndex = 68
        Me.Label30_002.Text = "Nro. do Processo"
        Me.Label30_001.AutoSize = True
        Me.Label30_001.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_001.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_001.Location = New System.Drawing.Point(11, 51)
        Me.Label30_001.Name = "Label30_001"
        Me.Label30_001.Size = New System.Drawing.Size(89, 13)
        Me.Label30_001.TabIndex = 65
        Me.Label30_001.Text = "Nro. do Processo"
        Me.Label30_000.AutoSize = True
        Me.Label30_000.BackColor = System.Drawing.SystemColors.Control
        Me.Label30_000.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label30_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30_000.Location = New System.Drawing.Point(11, 27)
        Me.Label30_000.Name = "Label30_000"
        Me.Label30_000.Size = New System.Drawing.Size(89, 13)
        Me.Label30_000.TabIndex = 62
        Me.Label30_000.Text = "Nro. do Processo"
        Me.SSTab2_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage2.Controls.Add(Me.Frame6)
        Me.SSTab2_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage2.Name = "SSTab2_TabPage2"
        Me.SSTab2_TabPage2.Size = New System.Drawing.Size(477, 313)
        Me.SSTab2_TabPage2.TabIndex = 2
        Me.SSTab2_TabPage2.Text = "FGTS"
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.txESProcFGTS9)
        Me.Frame6.Controls.Add(Me.cmdPlst_027)
        Me.Frame6.Controls.Add(Me.txESProcFGTS8)
        Me.Frame6.Controls.Add(Me.cmdPlst_026)
        Me.Frame6.Controls.Add(Me.txESProcFGTS7)
        Me.Frame6.Controls.Add(Me.cmdPlst_025)
        Me.Frame6.Controls.Add(Me.txESProcFGTS6)
        Me.Frame6.Controls.Add(Me.cmdPlst_024)
        Me.Frame6.Controls.Add(Me.txESProcFGTS5)
        Me.Frame6.Controls.Add(Me.cmdPlst_023)
        Me.Frame6.Controls.Add(Me.txESProcFGTS4)
        Me.Frame6.Controls.Add(Me.cmdPlst_022)
        Me.Frame6.Controls.Add(Me.txESProcFGTS3)
        Me.Frame6.Controls.Add(Me.cmdPlst_021)
        Me.Frame6.Controls.Add(Me.txESProcFGTS2)
        Me.Frame6.Controls.Add(Me.cmdPlst_020)
        Me.Frame6.Controls.Add(Me.txESProcFGTS1)
        Me.Frame6.Controls.Add(Me.cmdPlst_019)
        Me.Frame6.Controls.Add(Me.txESProcFGTS)
        Me.Frame6.Controls.Add(Me.cmdPlst_008)
        Me.Frame6.Controls.Add(Me.Label31_009)
        Me.Frame6.Controls.Add(Me.Label31_008)
        Me.Frame6.Controls.Add(Me.Label31_007)
        Me.Frame6.Controls.Add(Me.Label31_006)
        Me.Frame6.Controls.Add(Me.Label31_005)
        Me.Frame6.Controls.Add(Me.Label31_004)
        Me.Frame6.Controls.Add(Me.Label31_003)
        Me.Frame6.Controls.Add(Me.Label31_002)
        Me.Frame6.Controls.Add(Me.Label31_001)
        Me.Frame6.Controls.Add(Me.Label31_000)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(12, 12)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(449, 269)
        Me.Frame6.TabIndex = 90
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Processo FGTS  (Processos da Empresa Logada)"
        Me.txESProcFGTS9.Enabled = False
        Me.txESProcFGTS9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS9.Location = New System.Drawing.Point(104, 240)
        Me.txESProcFGTS9.Name = "txESProcFGTS9"
        Me.txESProcFGTS9.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS9.TabIndex = 119
        Me.cmdPlst_027.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_027.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_027.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_027.Location = New System.Drawing.Point(296, 239)
        Me.cmdPlst_027.Name = "cmdPlst_027"
        Me.cmdPlst_027.Picture = CType(resources.GetObject("cmdPlst_027.Picture"),System.Drawing.Image)
        Me.cmdPlst_027.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_027.TabIndex = 118
        Me.cmdPlst_027.Text = "..."
        Me.cmdPlst_027.UseVisualStyleBackColor = false
        Me.txESProcFGTS8.Enabled = False
        Me.txESProcFGTS8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS8.Location = New System.Drawing.Point(104, 216)
        Me.txESProcFGTS8.Name = "txESProcFGTS8"
        Me.txESProcFGTS8.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS8.TabIndex = 116
        Me.cmdPlst_026.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_026.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_026.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_026.Location = New System.Drawing.Point(296, 215)
        Me.cmdPlst_026.Name = "cmdPlst_026"
        Me.cmdPlst_026.Picture = CType(resources.GetObject("cmdPlst_026.Picture"),System.Drawing.Image)
        Me.cmdPlst_026.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_026.TabIndex = 115
        Me.cmdPlst_026.Text = "..."
        Me.cmdPlst_026.UseVisualStyleBackColor = false
        Me.txESProcFGTS7.Enabled = False
        Me.txESProcFGTS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS7.Location = New System.Drawing.Point(104, 192)
        Me.txESProcFGTS7.Name = "txESProcFGTS7"
        Me.txESProcFGTS7.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS7.TabIndex = 113
        Me.cmdPlst_025.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_025.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_025.Location = New System.Drawing.Point(296, 191)
        Me.cmdPlst_025.Name = "cmdPlst_025"
        Me.cmdPlst_025.Picture = CType(resources.GetObject("cmdPlst_025.Picture"),System.Drawing.Image)
        Me.cmdPlst_025.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_025.TabIndex = 112
        Me.cmdPlst_025.Text = "..."
        Me.cmdPlst_025.UseVisualStyleBackColor = false
        Me.txESProcFGTS6.Enabled = False
        Me.txESProcFGTS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS6.Location = New System.Drawing.Point(104, 168)
        Me.txESProcFGTS6.Name = "txESProcFGTS6"
        Me.txESProcFGTS6.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS6.TabIndex = 110
        Me.cmdPlst_024.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_024.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_024.Location = New System.Drawing.Point(296, 167)
        Me.cmdPlst_024.Name = "cmdPlst_024"
        Me.cmdPlst_024.Picture = CType(resources.GetObject("cmdPlst_024.Picture"),System.Drawing.Image)
        Me.cmdPlst_024.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_024.TabIndex = 109
        Me.cmdPlst_024.Text = "..."
        Me.cmdPlst_024.UseVisualStyleBackColor = false
        Me.txESProcFGTS5.Enabled = False
        Me.txESProcFGTS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS5.Location = New System.Drawing.Point(104, 144)
        Me.txESProcFGTS5.Name = "txESProcFGTS5"
        Me.txESProcFGTS5.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS5.TabIndex = 107
        Me.cmdPlst_023.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_023.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_023.Location = New System.Drawing.Point(296, 143)
        Me.cmdPlst_023.Name = "cmdPlst_023"
        Me.cmdPlst_023.Picture = CType(resources.GetObject("cmdPlst_023.Picture"),System.Drawing.Image)
        Me.cmdPlst_023.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_023.TabIndex = 106
        Me.cmdPlst_023.Text = "..."
        Me.cmdPlst_023.UseVisualStyleBackColor = false
        Me.txESProcFGTS4.Enabled = False
        Me.txESProcFGTS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS4.Location = New System.Drawing.Point(104, 120)
        Me.txESProcFGTS4.Name = "txESProcFGTS4"
        Me.txESProcFGTS4.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS4.TabIndex = 104
        Me.cmdPlst_022.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_022.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_022.Location = New System.Drawing.Point(296, 119)
        Me.cmdPlst_022.Name = "cmdPlst_022"
        Me.cmdPlst_022.Picture = CType(resources.GetObject("cmdPlst_022.Picture"),System.Drawing.Image)
        Me.cmdPlst_022.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_022.TabIndex = 103
        Me.cmdPlst_022.Text = "..."
        Me.cmdPlst_022.UseVisualStyleBackColor = false
        Me.txESProcFGTS3.Enabled = False
        Me.txESProcFGTS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS3.Location = New System.Drawing.Point(104, 96)
        Me.txESProcFGTS3.Name = "txESProcFGTS3"
        Me.txESProcFGTS3.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS3.TabIndex = 101
        Me.cmdPlst_021.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_021.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_021.Location = New System.Drawing.Point(296, 95)
        Me.cmdPlst_021.Name = "cmdPlst_021"
        Me.cmdPlst_021.Picture = CType(resources.GetObject("cmdPlst_021.Picture"),System.Drawing.Image)
        Me.cmdPlst_021.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_021.TabIndex = 100
        Me.cmdPlst_021.Text = "..."
        Me.cmdPlst_021.UseVisualStyleBackColor = false
        Me.txESProcFGTS2.Enabled = False
        Me.txESProcFGTS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS2.Location = New System.Drawing.Point(104, 72)
        Me.txESProcFGTS2.Name = "txESProcFGTS2"
        Me.txESProcFGTS2.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS2.TabIndex = 98
        Me.cmdPlst_020.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_020.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_020.Location = New System.Drawing.Point(296, 71)
        Me.cmdPlst_020.Name = "cmdPlst_020"
        Me.cmdPlst_020.Picture = CType(resources.GetObject("cmdPlst_020.Picture"),System.Drawing.Image)
        Me.cmdPlst_020.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_020.TabIndex = 97
        Me.cmdPlst_020.Text = "..."
        Me.cmdPlst_020.UseVisualStyleBackColor = false
        Me.txESProcFGTS1.Enabled = False
        Me.txESProcFGTS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS1.Location = New System.Drawing.Point(104, 48)
        Me.txESProcFGTS1.Name = "txESProcFGTS1"
        Me.txESProcFGTS1.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS1.TabIndex = 95
        Me.cmdPlst_019.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_019.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_019.Location = New System.Drawing.Point(296, 47)
        Me.cmdPlst_019.Name = "cmdPlst_019"
        Me.cmdPlst_019.Picture = CType(resources.GetObject("cmdPlst_019.Picture"),System.Drawing.Image)
        Me.cmdPlst_019.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_019.TabIndex = 94
        Me.cmdPlst_019.Text = "..."
        Me.cmdPlst_019.UseVisualStyleBackColor = false
        Me.txESProcFGTS.Enabled = False
        Me.txESProcFGTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcFGTS.Location = New System.Drawing.Point(104, 24)
        Me.txESProcFGTS.Name = "txESProcFGTS"
        Me.txESProcFGTS.Size = New System.Drawing.Size(189, 20)
        Me.txESProcFGTS.TabIndex = 92
        Me.cmdPlst_008.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_008.Location = New System.Drawing.Point(296, 23)
        Me.cmdPlst_008.Name = "cmdPlst_008"
        Me.cmdPlst_008.Picture = CType(resources.GetObject("cmdPlst_008.Picture"),System.Drawing.Image)
        Me.cmdPlst_008.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_008.TabIndex = 91
        Me.cmdPlst_008.Text = "..."
        Me.cmdPlst_008.UseVisualStyleBackColor = false
        Me.Label31_009.AutoSize = True
        Me.Label31_009.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_009.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label31_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_009.Location = New System.Drawing.Point(11, 243)
        Me.Label31_009.Name = "Label31_009"
        Me.Label31_009.Size = New System.Drawing.Size(89, 13)
        Me.Label31_009.TabIndex = 120
        Me.Label31_009.Text = "Nro. do Processo"
        Me.Label31_008.AutoSize = True
        Me.Label31_008.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_008.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label31_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_008.Location = New System.Drawing.Point(11, 219)
        Me.Label31_008.Name = "Label31_008"
        Me.Label31_008.Size = New System.Drawing.Size(89, 13)
        Me.Label31_008.TabIndex = 117
        Me.Label31_008.Text = "Nro. do Processo"
        Me.Label31_007.AutoSize = True
        Me.Label31_007.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_007.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label31_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_007.Location = New System.Drawing.Point(11, 195)
        Me.Label31_007.Name = "Label31_007"
        Me.Label31_007.Size = New System.Drawing.Size(89, 13)
        Me.Label31_007.TabIndex = 114
        Me.Label31_007.Text = "Nro. do Processo"
        Me.Label31_006.AutoSize = True
        Me.Label31_006.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_006.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label31_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_006.Location = New System.Drawing.Point(11, 171)
        Me.Label31_006.Name = "Label31_006"
        Me.Label31_006.Size = New System.Drawing.Size(89, 13)
        Me.Label31_006.TabIndex = 111
        Me.Label31_006.Text = "Nro. do Processo"
        Me.Label31_005.AutoSize = True
        Me.Label31_005.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_005.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label31_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_005.Location = New System.Drawing.Point(11, 147)
        Me.Label31_005.Name = "Label31_005"
        Me.Label31_005.Size = New System.Drawing.Size(89, 13)
        Me.Label31_005.TabIndex = 108
        Me.Label31_005.Text = "Nro. do Processo"
        Me.Label31_004.AutoSize = True
        Me.Label31_004.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_004.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label31_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_004.Location = New System.Drawing.Point(11, 123)
        Me.Label31_004.Name = "Label31_004"
        Me.Label31_004.Size = New System.Drawing.Size(89, 13)
        Me.Label31_004.TabIndex = 105
        Me.Label31_004.Text = "Nro. do Processo"
        Me.Label31_003.AutoSize = True
        Me.Label31_003.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_003.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label31_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_003.Location = New System.Drawing.Point(11, 99)
        Me.Label31_003.Name = "Label31_003"
        Me.Label31_003.Size = New System.Drawing.Size(89, 13)
        Me.Label31_003.TabIndex = 102
        Me.Label31_003.Text = "Nro. do Processo"
        Me.Label31_002.AutoSize = True
        Me.Label31_002.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_002.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
        Me.Label31_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_002.Location = New System.Drawing.Point(11, 75)
        Me.Label31_002.Name = "Label31_002"
        Me.Label31_002.Size = New System.Drawing.Size(89, 13)
        Me.Label31_002.TabIndex = 99
        Me.Label31_002.Text = "Nro. do Processo"
        Me.Label31_001.AutoSize = True
        Me.Label31_001.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_001.BackStyle = VBLibrary.VB6BackStyleConstants.VB6BackTransparent
    End Sub 
End Class
