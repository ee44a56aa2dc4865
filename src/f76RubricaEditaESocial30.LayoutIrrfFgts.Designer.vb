Partial Class f76RubricaEditaESocial30
    Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaEditaESocial30))
        opESProc8INSSContr_001.Text = "Patr. + Seg."
        ToolTip1.SetToolTip(opESProc8INSSContr_001, "Patronal + Segurados")
        opESProc8INSSContr_001.UseVisualStyleBackColor = False
        cmdPlst_044.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_044.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_044.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_044.Location = New System.Drawing.Point(264, 23)
        cmdPlst_044.Name = "cmdPlst_044"
        cmdPlst_044.Picture = CType(resources.GetObject("cmdPlst_044.Picture"), System.Drawing.Image)
        cmdPlst_044.Size = New System.Drawing.Size(24, 22)
        cmdPlst_044.TabIndex = 252
        cmdPlst_044.Text = "..."
        cmdPlst_044.UseVisualStyleBackColor = False
        Label29_015.AutoSize = True
        Label29_015.BackColor = System.Drawing.SystemColors.Control
        Label29_015.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label29_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29_015.ForeColor = System.Drawing.SystemColors.ControlText
        Label29_015.Location = New System.Drawing.Point(4, 223)
        Label29_015.Name = "Label29_015"
        Label29_015.Size = New System.Drawing.Size(89, 13)
        Label29_015.TabIndex = 299
        Label29_015.Text = "Nro. do Processo"
        Label29_014.AutoSize = True
        Label29_014.BackColor = System.Drawing.SystemColors.Control
        Label29_014.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label29_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29_014.ForeColor = System.Drawing.SystemColors.ControlText
        Label29_014.Location = New System.Drawing.Point(4, 195)
        Label29_014.Name = "Label29_014"
        Label29_014.Size = New System.Drawing.Size(89, 13)
        Label29_014.TabIndex = 298
        Label29_014.Text = "Nro. do Processo"
        Label29_013.AutoSize = True
        Label29_013.BackColor = System.Drawing.SystemColors.Control
        Label29_013.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label29_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29_013.ForeColor = System.Drawing.SystemColors.ControlText
        Label29_013.Location = New System.Drawing.Point(4, 167)
        Label29_013.Name = "Label29_013"
        Label29_013.Size = New System.Drawing.Size(89, 13)
        Label29_013.TabIndex = 297
        Label29_013.Text = "Nro. do Processo"
        Label29_012.AutoSize = True
        Label29_012.BackColor = System.Drawing.SystemColors.Control
        Label29_012.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label29_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29_012.ForeColor = System.Drawing.SystemColors.ControlText
        Label29_012.Location = New System.Drawing.Point(4, 139)
        Label29_012.Name = "Label29_012"
        Label29_012.Size = New System.Drawing.Size(89, 13)
        Label29_012.TabIndex = 296
        Label29_012.Text = "Nro. do Processo"
        Label29_011.AutoSize = True
        Label29_011.BackColor = System.Drawing.SystemColors.Control
        Label29_011.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label29_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29_011.ForeColor = System.Drawing.SystemColors.ControlText
        Label29_011.Location = New System.Drawing.Point(4, 111)
        Label29_011.Name = "Label29_011"
        Label29_011.Size = New System.Drawing.Size(89, 13)
        Label29_011.TabIndex = 295
        Label29_011.Text = "Nro. do Processo"
        Label29_010.AutoSize = True
        Label29_010.BackColor = System.Drawing.SystemColors.Control
        Label29_010.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label29_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29_010.ForeColor = System.Drawing.SystemColors.ControlText
        Label29_010.Location = New System.Drawing.Point(4, 83)
        Label29_010.Name = "Label29_010"
        Label29_010.Size = New System.Drawing.Size(89, 13)
        Label29_010.TabIndex = 294
        Label29_010.Text = "Nro. do Processo"
        Label29_009.AutoSize = True
        Label29_009.BackColor = System.Drawing.SystemColors.Control
        Label29_009.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label29_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29_009.ForeColor = System.Drawing.SystemColors.ControlText
        Label29_009.Location = New System.Drawing.Point(4, 55)
        Label29_009.Name = "Label29_009"
        Label29_009.Size = New System.Drawing.Size(89, 13)
        Label29_009.TabIndex = 293
        Label29_009.Text = "Nro. do Processo"
        Label29_008.AutoSize = True
        Label29_008.BackColor = System.Drawing.SystemColors.Control
        Label29_008.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label29_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29_008.ForeColor = System.Drawing.SystemColors.ControlText
        Label29_008.Location = New System.Drawing.Point(4, 27)
        Label29_008.Name = "Label29_008"
        Label29_008.Size = New System.Drawing.Size(89, 13)
        Label29_008.TabIndex = 292
        Label29_008.Text = "Nro. do Processo"
        SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
        SSTab2_TabPage1.Controls.Add(Frame4)
        SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
        SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        SSTab2_TabPage1.Size = New System.Drawing.Size(477, 313)
        SSTab2_TabPage1.TabIndex = 1
        SSTab2_TabPage1.Text = "IRRF"
        Frame4.BackColor = System.Drawing.SystemColors.Control
        Frame4.Controls.Add(txESProcIRRF9)
        Frame4.Controls.Add(cmdPlst_018)
        Frame4.Controls.Add(txESProcIRRF8)
        Frame4.Controls.Add(cmdPlst_017)
        Frame4.Controls.Add(txESProcIRRF7)
        Frame4.Controls.Add(cmdPlst_016)
        Frame4.Controls.Add(txESProcIRRF6)
        Frame4.Controls.Add(cmdPlst_015)
        Frame4.Controls.Add(txESProcIRRF5)
        Frame4.Controls.Add(cmdPlst_014)
        Frame4.Controls.Add(txESProcIRRF4)
        Frame4.Controls.Add(cmdPlst_013)
        Frame4.Controls.Add(txESProcIRRF3)
        Frame4.Controls.Add(cmdPlst_012)
        Frame4.Controls.Add(txESProcIRRF2)
        Frame4.Controls.Add(cmdPlst_011)
        Frame4.Controls.Add(txESProcIRRF1)
        Frame4.Controls.Add(cmdPlst_010)
        Frame4.Controls.Add(txESProcIRRF)
        Frame4.Controls.Add(cmdPlst_006)
        Frame4.Controls.Add(Label30_009)
        Frame4.Controls.Add(Label30_008)
        Frame4.Controls.Add(Label30_007)
        Frame4.Controls.Add(Label30_006)
        Frame4.Controls.Add(Label30_005)
        Frame4.Controls.Add(Label30_004)
        Frame4.Controls.Add(Label30_003)
        Frame4.Controls.Add(Label30_002)
        Frame4.Controls.Add(Label30_001)
        Frame4.Controls.Add(Label30_000)
        Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Frame4.Location = New System.Drawing.Point(12, 12)
        Frame4.Name = "Frame4"
        Frame4.Size = New System.Drawing.Size(449, 269)
        Frame4.TabIndex = 59
        Frame4.TabStop = False
        Frame4.Text = "Processos IRRF  (Processos da Empresa Logada)"
        txESProcIRRF9.Enabled = False
        txESProcIRRF9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF9.Location = New System.Drawing.Point(104, 240)
        txESProcIRRF9.Name = "txESProcIRRF9"
        txESProcIRRF9.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF9.TabIndex = 88
        cmdPlst_018.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_018.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_018.Location = New System.Drawing.Point(296, 239)
        cmdPlst_018.Name = "cmdPlst_018"
        cmdPlst_018.Picture = CType(resources.GetObject("cmdPlst_018.Picture"), System.Drawing.Image)
        cmdPlst_018.Size = New System.Drawing.Size(26, 22)
        cmdPlst_018.TabIndex = 87
        cmdPlst_018.Text = "..."
        cmdPlst_018.UseVisualStyleBackColor = False
        txESProcIRRF8.Enabled = False
        txESProcIRRF8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF8.Location = New System.Drawing.Point(104, 216)
        txESProcIRRF8.Name = "txESProcIRRF8"
        txESProcIRRF8.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF8.TabIndex = 85
        cmdPlst_017.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_017.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_017.Location = New System.Drawing.Point(296, 215)
        cmdPlst_017.Name = "cmdPlst_017"
        cmdPlst_017.Picture = CType(resources.GetObject("cmdPlst_017.Picture"), System.Drawing.Image)
        cmdPlst_017.Size = New System.Drawing.Size(26, 22)
        cmdPlst_017.TabIndex = 84
        cmdPlst_017.Text = "..."
        cmdPlst_017.UseVisualStyleBackColor = False
        txESProcIRRF7.Enabled = False
        txESProcIRRF7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF7.Location = New System.Drawing.Point(104, 192)
        txESProcIRRF7.Name = "txESProcIRRF7"
        txESProcIRRF7.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF7.TabIndex = 82
        cmdPlst_016.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_016.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_016.Location = New System.Drawing.Point(296, 191)
        cmdPlst_016.Name = "cmdPlst_016"
        cmdPlst_016.Picture = CType(resources.GetObject("cmdPlst_016.Picture"), System.Drawing.Image)
        cmdPlst_016.Size = New System.Drawing.Size(26, 22)
        cmdPlst_016.TabIndex = 81
        cmdPlst_016.Text = "..."
        cmdPlst_016.UseVisualStyleBackColor = False
        txESProcIRRF6.Enabled = False
        txESProcIRRF6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF6.Location = New System.Drawing.Point(104, 168)
        txESProcIRRF6.Name = "txESProcIRRF6"
        txESProcIRRF6.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF6.TabIndex = 79
        cmdPlst_015.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_015.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_015.Location = New System.Drawing.Point(296, 167)
        cmdPlst_015.Name = "cmdPlst_015"
        cmdPlst_015.Picture = CType(resources.GetObject("cmdPlst_015.Picture"), System.Drawing.Image)
        cmdPlst_015.Size = New System.Drawing.Size(26, 22)
        cmdPlst_015.TabIndex = 78
        cmdPlst_015.Text = "..."
        cmdPlst_015.UseVisualStyleBackColor = False
        txESProcIRRF5.Enabled = False
        txESProcIRRF5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF5.Location = New System.Drawing.Point(104, 144)
        txESProcIRRF5.Name = "txESProcIRRF5"
        txESProcIRRF5.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF5.TabIndex = 76
        cmdPlst_014.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_014.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_014.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_014.Location = New System.Drawing.Point(296, 143)
        cmdPlst_014.Name = "cmdPlst_014"
        cmdPlst_014.Picture = CType(resources.GetObject("cmdPlst_014.Picture"), System.Drawing.Image)
        cmdPlst_014.Size = New System.Drawing.Size(26, 22)
        cmdPlst_014.TabIndex = 75
        cmdPlst_014.Text = "..."
        cmdPlst_014.UseVisualStyleBackColor = False
        txESProcIRRF4.Enabled = False
        txESProcIRRF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF4.Location = New System.Drawing.Point(104, 120)
        txESProcIRRF4.Name = "txESProcIRRF4"
        txESProcIRRF4.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF4.TabIndex = 73
        cmdPlst_013.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_013.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_013.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_013.Location = New System.Drawing.Point(296, 119)
        cmdPlst_013.Name = "cmdPlst_013"
        cmdPlst_013.Picture = CType(resources.GetObject("cmdPlst_013.Picture"), System.Drawing.Image)
        cmdPlst_013.Size = New System.Drawing.Size(26, 22)
        cmdPlst_013.TabIndex = 72
        cmdPlst_013.Text = "..."
        cmdPlst_013.UseVisualStyleBackColor = False
        txESProcIRRF3.Enabled = False
        txESProcIRRF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF3.Location = New System.Drawing.Point(104, 96)
        txESProcIRRF3.Name = "txESProcIRRF3"
        txESProcIRRF3.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF3.TabIndex = 70
        cmdPlst_012.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_012.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_012.Location = New System.Drawing.Point(296, 95)
        cmdPlst_012.Name = "cmdPlst_012"
        cmdPlst_012.Picture = CType(resources.GetObject("cmdPlst_012.Picture"), System.Drawing.Image)
        cmdPlst_012.Size = New System.Drawing.Size(26, 22)
        cmdPlst_012.TabIndex = 69
        cmdPlst_012.Text = "..."
        cmdPlst_012.UseVisualStyleBackColor = False
        txESProcIRRF2.Enabled = False
        txESProcIRRF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF2.Location = New System.Drawing.Point(104, 72)
        txESProcIRRF2.Name = "txESProcIRRF2"
        txESProcIRRF2.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF2.TabIndex = 67
        cmdPlst_011.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_011.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_011.Location = New System.Drawing.Point(296, 71)
        cmdPlst_011.Name = "cmdPlst_011"
        cmdPlst_011.Picture = CType(resources.GetObject("cmdPlst_011.Picture"), System.Drawing.Image)
        cmdPlst_011.Size = New System.Drawing.Size(26, 22)
        cmdPlst_011.TabIndex = 66
        cmdPlst_011.Text = "..."
        cmdPlst_011.UseVisualStyleBackColor = False
        txESProcIRRF1.Enabled = False
        txESProcIRRF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF1.Location = New System.Drawing.Point(104, 48)
        txESProcIRRF1.Name = "txESProcIRRF1"
        txESProcIRRF1.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF1.TabIndex = 64
        cmdPlst_010.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_010.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_010.Location = New System.Drawing.Point(296, 47)
        cmdPlst_010.Name = "cmdPlst_010"
        cmdPlst_010.Picture = CType(resources.GetObject("cmdPlst_010.Picture"), System.Drawing.Image)
        cmdPlst_010.Size = New System.Drawing.Size(26, 22)
        cmdPlst_010.TabIndex = 63
        cmdPlst_010.Text = "..."
        cmdPlst_010.UseVisualStyleBackColor = False
        txESProcIRRF.Enabled = False
        txESProcIRRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcIRRF.Location = New System.Drawing.Point(104, 24)
        txESProcIRRF.Name = "txESProcIRRF"
        txESProcIRRF.Size = New System.Drawing.Size(189, 20)
        txESProcIRRF.TabIndex = 61
        cmdPlst_006.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_006.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_006.Location = New System.Drawing.Point(296, 23)
        cmdPlst_006.Name = "cmdPlst_006"
        cmdPlst_006.Picture = CType(resources.GetObject("cmdPlst_006.Picture"), System.Drawing.Image)
        cmdPlst_006.Size = New System.Drawing.Size(26, 22)
        cmdPlst_006.TabIndex = 60
        cmdPlst_006.Text = "..."
        cmdPlst_006.UseVisualStyleBackColor = False
        Label30_009.AutoSize = True
        Label30_009.BackColor = System.Drawing.SystemColors.Control
        Label30_009.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_009.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_009.Location = New System.Drawing.Point(11, 243)
        Label30_009.Name = "Label30_009"
        Label30_009.Size = New System.Drawing.Size(89, 13)
        Label30_009.TabIndex = 89
        Label30_009.Text = "Nro. do Processo"
        Label30_008.AutoSize = True
        Label30_008.BackColor = System.Drawing.SystemColors.Control
        Label30_008.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_008.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_008.Location = New System.Drawing.Point(11, 219)
        Label30_008.Name = "Label30_008"
        Label30_008.Size = New System.Drawing.Size(89, 13)
        Label30_008.TabIndex = 86
        Label30_008.Text = "Nro. do Processo"
        Label30_007.AutoSize = True
        Label30_007.BackColor = System.Drawing.SystemColors.Control
        Label30_007.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_007.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_007.Location = New System.Drawing.Point(11, 195)
        Label30_007.Name = "Label30_007"
        Label30_007.Size = New System.Drawing.Size(89, 13)
        Label30_007.TabIndex = 83
        Label30_007.Text = "Nro. do Processo"
        Label30_006.AutoSize = True
        Label30_006.BackColor = System.Drawing.SystemColors.Control
        Label30_006.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_006.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_006.Location = New System.Drawing.Point(11, 171)
        Label30_006.Name = "Label30_006"
        Label30_006.Size = New System.Drawing.Size(89, 13)
        Label30_006.TabIndex = 80
        Label30_006.Text = "Nro. do Processo"
        Label30_005.AutoSize = True
        Label30_005.BackColor = System.Drawing.SystemColors.Control
        Label30_005.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_005.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_005.Location = New System.Drawing.Point(11, 147)
        Label30_005.Name = "Label30_005"
        Label30_005.Size = New System.Drawing.Size(89, 13)
        Label30_005.TabIndex = 77
        Label30_005.Text = "Nro. do Processo"
        Label30_004.AutoSize = True
        Label30_004.BackColor = System.Drawing.SystemColors.Control
        Label30_004.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_004.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_004.Location = New System.Drawing.Point(11, 123)
        Label30_004.Name = "Label30_004"
        Label30_004.Size = New System.Drawing.Size(89, 13)
        Label30_004.TabIndex = 74
        Label30_004.Text = "Nro. do Processo"
        Label30_003.AutoSize = True
        Label30_003.BackColor = System.Drawing.SystemColors.Control
        Label30_003.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_003.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_003.Location = New System.Drawing.Point(11, 99)
        Label30_003.Name = "Label30_003"
        Label30_003.Size = New System.Drawing.Size(89, 13)
        Label30_003.TabIndex = 71
        Label30_003.Text = "Nro. do Processo"
        Label30_002.AutoSize = True
        Label30_002.BackColor = System.Drawing.SystemColors.Control
        Label30_002.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_002.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_002.Location = New System.Drawing.Point(11, 75)
        Label30_002.Name = "Label30_002"
        Label30_002.Size = New System.Drawing.Size(89, 13)
        Label30_002.TabIndex = 68
        Label30_002.Text = "Nro. do Processo"
        Label30_001.AutoSize = True
        Label30_001.BackColor = System.Drawing.SystemColors.Control
        Label30_001.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_001.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_001.Location = New System.Drawing.Point(11, 51)
        Label30_001.Name = "Label30_001"
        Label30_001.Size = New System.Drawing.Size(89, 13)
        Label30_001.TabIndex = 65
        Label30_001.Text = "Nro. do Processo"
        Label30_000.AutoSize = True
        Label30_000.BackColor = System.Drawing.SystemColors.Control
        Label30_000.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label30_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30_000.ForeColor = System.Drawing.SystemColors.ControlText
        Label30_000.Location = New System.Drawing.Point(11, 27)
        Label30_000.Name = "Label30_000"
        Label30_000.Size = New System.Drawing.Size(89, 13)
        Label30_000.TabIndex = 62
        Label30_000.Text = "Nro. do Processo"
        SSTab2_TabPage2.BackColor = System.Drawing.SystemColors.Control
        SSTab2_TabPage2.Controls.Add(Frame6)
        SSTab2_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        SSTab2_TabPage2.Location = New System.Drawing.Point(4, 24)
        SSTab2_TabPage2.Name = "SSTab2_TabPage2"
        SSTab2_TabPage2.Size = New System.Drawing.Size(477, 313)
        SSTab2_TabPage2.TabIndex = 2
        SSTab2_TabPage2.Text = "FGTS"
        Frame6.BackColor = System.Drawing.SystemColors.Control
        Frame6.Controls.Add(txESProcFGTS9)
        Frame6.Controls.Add(cmdPlst_027)
        Frame6.Controls.Add(txESProcFGTS8)
        Frame6.Controls.Add(cmdPlst_026)
        Frame6.Controls.Add(txESProcFGTS7)
        Frame6.Controls.Add(cmdPlst_025)
        Frame6.Controls.Add(txESProcFGTS6)
        Frame6.Controls.Add(cmdPlst_024)
        Frame6.Controls.Add(txESProcFGTS5)
        Frame6.Controls.Add(cmdPlst_023)
        Frame6.Controls.Add(txESProcFGTS4)
        Frame6.Controls.Add(cmdPlst_022)
        Frame6.Controls.Add(txESProcFGTS3)
        Frame6.Controls.Add(cmdPlst_021)
        Frame6.Controls.Add(txESProcFGTS2)
        Frame6.Controls.Add(cmdPlst_020)
        Frame6.Controls.Add(txESProcFGTS1)
        Frame6.Controls.Add(cmdPlst_019)
        Frame6.Controls.Add(txESProcFGTS)
        Frame6.Controls.Add(cmdPlst_008)
        Frame6.Controls.Add(Label31_009)
        Frame6.Controls.Add(Label31_008)
        Frame6.Controls.Add(Label31_007)
        Frame6.Controls.Add(Label31_006)
        Frame6.Controls.Add(Label31_005)
        Frame6.Controls.Add(Label31_004)
        Frame6.Controls.Add(Label31_003)
        Frame6.Controls.Add(Label31_002)
        Frame6.Controls.Add(Label31_001)
        Frame6.Controls.Add(Label31_000)
        Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Frame6.Location = New System.Drawing.Point(12, 12)
        Frame6.Name = "Frame6"
        Frame6.Size = New System.Drawing.Size(449, 269)
        Frame6.TabIndex = 90
        Frame6.TabStop = False
        Frame6.Text = "Processo FGTS  (Processos da Empresa Logada)"
        txESProcFGTS9.Enabled = False
        txESProcFGTS9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS9.Location = New System.Drawing.Point(104, 240)
        txESProcFGTS9.Name = "txESProcFGTS9"
        txESProcFGTS9.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS9.TabIndex = 119
        cmdPlst_027.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_027.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_027.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_027.Location = New System.Drawing.Point(296, 239)
        cmdPlst_027.Name = "cmdPlst_027"
        cmdPlst_027.Picture = CType(resources.GetObject("cmdPlst_027.Picture"), System.Drawing.Image)
        cmdPlst_027.Size = New System.Drawing.Size(26, 22)
        cmdPlst_027.TabIndex = 118
        cmdPlst_027.Text = "..."
        cmdPlst_027.UseVisualStyleBackColor = False
        txESProcFGTS8.Enabled = False
        txESProcFGTS8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS8.Location = New System.Drawing.Point(104, 216)
        txESProcFGTS8.Name = "txESProcFGTS8"
        txESProcFGTS8.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS8.TabIndex = 116
        cmdPlst_026.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_026.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_026.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_026.Location = New System.Drawing.Point(296, 215)
        cmdPlst_026.Name = "cmdPlst_026"
        cmdPlst_026.Picture = CType(resources.GetObject("cmdPlst_026.Picture"), System.Drawing.Image)
        cmdPlst_026.Size = New System.Drawing.Size(26, 22)
        cmdPlst_026.TabIndex = 115
        cmdPlst_026.Text = "..."
        cmdPlst_026.UseVisualStyleBackColor = False
        txESProcFGTS7.Enabled = False
        txESProcFGTS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS7.Location = New System.Drawing.Point(104, 192)
        txESProcFGTS7.Name = "txESProcFGTS7"
        txESProcFGTS7.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS7.TabIndex = 113
        cmdPlst_025.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_025.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_025.Location = New System.Drawing.Point(296, 191)
        cmdPlst_025.Name = "cmdPlst_025"
        cmdPlst_025.Picture = CType(resources.GetObject("cmdPlst_025.Picture"), System.Drawing.Image)
        cmdPlst_025.Size = New System.Drawing.Size(26, 22)
        cmdPlst_025.TabIndex = 112
        cmdPlst_025.Text = "..."
        cmdPlst_025.UseVisualStyleBackColor = False
        txESProcFGTS6.Enabled = False
        txESProcFGTS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS6.Location = New System.Drawing.Point(104, 168)
        txESProcFGTS6.Name = "txESProcFGTS6"
        txESProcFGTS6.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS6.TabIndex = 110
        cmdPlst_024.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_024.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_024.Location = New System.Drawing.Point(296, 167)
        cmdPlst_024.Name = "cmdPlst_024"
        cmdPlst_024.Picture = CType(resources.GetObject("cmdPlst_024.Picture"), System.Drawing.Image)
        cmdPlst_024.Size = New System.Drawing.Size(26, 22)
        cmdPlst_024.TabIndex = 109
        cmdPlst_024.Text = "..."
        cmdPlst_024.UseVisualStyleBackColor = False
        txESProcFGTS5.Enabled = False
        txESProcFGTS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS5.Location = New System.Drawing.Point(104, 144)
        txESProcFGTS5.Name = "txESProcFGTS5"
        txESProcFGTS5.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS5.TabIndex = 107
        cmdPlst_023.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_023.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_023.Location = New System.Drawing.Point(296, 143)
        cmdPlst_023.Name = "cmdPlst_023"
        cmdPlst_023.Picture = CType(resources.GetObject("cmdPlst_023.Picture"), System.Drawing.Image)
        cmdPlst_023.Size = New System.Drawing.Size(26, 22)
        cmdPlst_023.TabIndex = 106
        cmdPlst_023.Text = "..."
        cmdPlst_023.UseVisualStyleBackColor = False
        txESProcFGTS4.Enabled = False
        txESProcFGTS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS4.Location = New System.Drawing.Point(104, 120)
        txESProcFGTS4.Name = "txESProcFGTS4"
        txESProcFGTS4.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS4.TabIndex = 104
        cmdPlst_022.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_022.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_022.Location = New System.Drawing.Point(296, 119)
        cmdPlst_022.Name = "cmdPlst_022"
        cmdPlst_022.Picture = CType(resources.GetObject("cmdPlst_022.Picture"), System.Drawing.Image)
        cmdPlst_022.Size = New System.Drawing.Size(26, 22)
        cmdPlst_022.TabIndex = 103
        cmdPlst_022.Text = "..."
        cmdPlst_022.UseVisualStyleBackColor = False
        txESProcFGTS3.Enabled = False
        txESProcFGTS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS3.Location = New System.Drawing.Point(104, 96)
        txESProcFGTS3.Name = "txESProcFGTS3"
        txESProcFGTS3.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS3.TabIndex = 101
        cmdPlst_021.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_021.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_021.Location = New System.Drawing.Point(296, 95)
        cmdPlst_021.Name = "cmdPlst_021"
        cmdPlst_021.Picture = CType(resources.GetObject("cmdPlst_021.Picture"), System.Drawing.Image)
        cmdPlst_021.Size = New System.Drawing.Size(26, 22)
        cmdPlst_021.TabIndex = 100
        cmdPlst_021.Text = "..."
        cmdPlst_021.UseVisualStyleBackColor = False
        txESProcFGTS2.Enabled = False
        txESProcFGTS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS2.Location = New System.Drawing.Point(104, 72)
        txESProcFGTS2.Name = "txESProcFGTS2"
        txESProcFGTS2.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS2.TabIndex = 98
        cmdPlst_020.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_020.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_020.Location = New System.Drawing.Point(296, 71)
        cmdPlst_020.Name = "cmdPlst_020"
        cmdPlst_020.Picture = CType(resources.GetObject("cmdPlst_020.Picture"), System.Drawing.Image)
        cmdPlst_020.Size = New System.Drawing.Size(26, 22)
        cmdPlst_020.TabIndex = 97
        cmdPlst_020.Text = "..."
        cmdPlst_020.UseVisualStyleBackColor = False
        txESProcFGTS1.Enabled = False
        txESProcFGTS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS1.Location = New System.Drawing.Point(104, 48)
        txESProcFGTS1.Name = "txESProcFGTS1"
        txESProcFGTS1.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS1.TabIndex = 95
        cmdPlst_019.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_019.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_019.Location = New System.Drawing.Point(296, 47)
        cmdPlst_019.Name = "cmdPlst_019"
        cmdPlst_019.Picture = CType(resources.GetObject("cmdPlst_019.Picture"), System.Drawing.Image)
        cmdPlst_019.Size = New System.Drawing.Size(26, 22)
        cmdPlst_019.TabIndex = 94
        cmdPlst_019.Text = "..."
        cmdPlst_019.UseVisualStyleBackColor = False
        txESProcFGTS.Enabled = False
        txESProcFGTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txESProcFGTS.Location = New System.Drawing.Point(104, 24)
        txESProcFGTS.Name = "txESProcFGTS"
        txESProcFGTS.Size = New System.Drawing.Size(189, 20)
        txESProcFGTS.TabIndex = 92
        cmdPlst_008.BackColor = System.Drawing.SystemColors.Control
        cmdPlst_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        cmdPlst_008.ForeColor = System.Drawing.SystemColors.ControlText
        cmdPlst_008.Location = New System.Drawing.Point(296, 23)
        cmdPlst_008.Name = "cmdPlst_008"
        cmdPlst_008.Picture = CType(resources.GetObject("cmdPlst_008.Picture"), System.Drawing.Image)
        cmdPlst_008.Size = New System.Drawing.Size(26, 22)
        cmdPlst_008.TabIndex = 91
        cmdPlst_008.Text = "..."
        cmdPlst_008.UseVisualStyleBackColor = False
        Label31_009.AutoSize = True
        Label31_009.BackColor = System.Drawing.SystemColors.Control
        Label31_009.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label31_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31_009.ForeColor = System.Drawing.SystemColors.ControlText
        Label31_009.Location = New System.Drawing.Point(11, 243)
        Label31_009.Name = "Label31_009"
        Label31_009.Size = New System.Drawing.Size(89, 13)
        Label31_009.TabIndex = 120
        Label31_009.Text = "Nro. do Processo"
        Label31_008.AutoSize = True
        Label31_008.BackColor = System.Drawing.SystemColors.Control
        Label31_008.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label31_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31_008.ForeColor = System.Drawing.SystemColors.ControlText
        Label31_008.Location = New System.Drawing.Point(11, 219)
        Label31_008.Name = "Label31_008"
        Label31_008.Size = New System.Drawing.Size(89, 13)
        Label31_008.TabIndex = 117
        Label31_008.Text = "Nro. do Processo"
        Label31_007.AutoSize = True
        Label31_007.BackColor = System.Drawing.SystemColors.Control
        Label31_007.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Label31_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31_007.ForeColor = System.Drawing.SystemColors.ControlText
        Label31_007.Location = New System.Drawing.Point(11, 195)
        Label31_007.Name = "Label31_007"
        Label31_007.Size = New System.Drawing.Size(89, 13)
        Label31_007.TabIndex = 114
        Label31_007.Text = "Nro. do Processo"
        Label31_006.AutoSize = True
        Label31_006.BackColor = System.Drawing.SystemColors.Control
    End Sub

End Class
