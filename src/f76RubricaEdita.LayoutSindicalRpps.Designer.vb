Partial Friend Class f76RubricaEdita
	Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaEdita))
        Me.Label31_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_001.Location = New System.Drawing.Point(11, 51)
        Me.Label31_001.Name = "Label31_001"
        Me.Label31_001.Size = New System.Drawing.Size(89, 13)
        Me.Label31_001.TabIndex = 96
        Me.Label31_001.Text = "Nro. do Processo"
        Me.Label31_000.AutoSize = True
        Me.Label31_000.BackColor = System.Drawing.SystemColors.Control
        Me.Label31_000.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label31_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31_000.Location = New System.Drawing.Point(11, 27)
        Me.Label31_000.Name = "Label31_000"
        Me.Label31_000.Size = New System.Drawing.Size(89, 13)
        Me.Label31_000.TabIndex = 93
        Me.Label31_000.Text = "Nro. do Processo"
        Me.SSTab2_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage3.Controls.Add(Me.Frame8)
        Me.SSTab2_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage3.Name = "SSTab2_TabPage3"
        Me.SSTab2_TabPage3.Size = New System.Drawing.Size(477, 313)
        Me.SSTab2_TabPage3.TabIndex = 3
        Me.SSTab2_TabPage3.Text = "Contr. Sindical "
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.txESProcContrSind1)
        Me.Frame8.Controls.Add(Me.txESProcContrSind9)
        Me.Frame8.Controls.Add(Me.cmdPlst_036)
        Me.Frame8.Controls.Add(Me.txESProcContrSind8)
        Me.Frame8.Controls.Add(Me.cmdPlst_035)
        Me.Frame8.Controls.Add(Me.txESProcContrSind7)
        Me.Frame8.Controls.Add(Me.cmdPlst_034)
        Me.Frame8.Controls.Add(Me.txESProcContrSind6)
        Me.Frame8.Controls.Add(Me.cmdPlst_033)
        Me.Frame8.Controls.Add(Me.txESProcContrSind5)
        Me.Frame8.Controls.Add(Me.cmdPlst_032)
        Me.Frame8.Controls.Add(Me.txESProcContrSind4)
        Me.Frame8.Controls.Add(Me.cmdPlst_031)
        Me.Frame8.Controls.Add(Me.txESProcContrSind3)
        Me.Frame8.Controls.Add(Me.cmdPlst_030)
        Me.Frame8.Controls.Add(Me.txESProcContrSind2)
        Me.Frame8.Controls.Add(Me.cmdPlst_029)
        Me.Frame8.Controls.Add(Me.cmdPlst_028)
        Me.Frame8.Controls.Add(Me.txESProcContrSind)
        Me.Frame8.Controls.Add(Me.cmdPlst_009)
        Me.Frame8.Controls.Add(Me.Label57)
        Me.Frame8.Controls.Add(Me.Label56)
        Me.Frame8.Controls.Add(Me.Label55)
        Me.Frame8.Controls.Add(Me.Label54)
        Me.Frame8.Controls.Add(Me.Label53)
        Me.Frame8.Controls.Add(Me.Label52)
        Me.Frame8.Controls.Add(Me.Label51)
        Me.Frame8.Controls.Add(Me.Label50)
        Me.Frame8.Controls.Add(Me.Label49)
        Me.Frame8.Controls.Add(Me.Label32)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(12, 12)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(449, 269)
        Me.Frame8.TabIndex = 121
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Processo Contribuição Sindical  (Processos da Empresa Logada)"
        Me.txESProcContrSind1.Enabled = False
        Me.txESProcContrSind1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind1.Location = New System.Drawing.Point(104, 48)
        Me.txESProcContrSind1.Name = "txESProcContrSind1"
        Me.txESProcContrSind1.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind1.TabIndex = 342
        Me.txESProcContrSind9.Enabled = False
        Me.txESProcContrSind9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind9.Location = New System.Drawing.Point(104, 240)
        Me.txESProcContrSind9.Name = "txESProcContrSind9"
        Me.txESProcContrSind9.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind9.TabIndex = 149
        Me.cmdPlst_036.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_036.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_036.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_036.Location = New System.Drawing.Point(296, 239)
        Me.cmdPlst_036.Name = "cmdPlst_036"
        Me.cmdPlst_036.Picture = CType(resources.GetObject("cmdPlst_036.Picture"), System.Drawing.Image)
        Me.cmdPlst_036.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_036.TabIndex = 148
        Me.cmdPlst_036.Text = "..."
        Me.cmdPlst_036.UseVisualStyleBackColor = False
        Me.txESProcContrSind8.Enabled = False
        Me.txESProcContrSind8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind8.Location = New System.Drawing.Point(104, 216)
        Me.txESProcContrSind8.Name = "txESProcContrSind8"
        Me.txESProcContrSind8.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind8.TabIndex = 146
        Me.cmdPlst_035.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_035.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_035.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_035.Location = New System.Drawing.Point(296, 215)
        Me.cmdPlst_035.Name = "cmdPlst_035"
        Me.cmdPlst_035.Picture = CType(resources.GetObject("cmdPlst_035.Picture"), System.Drawing.Image)
        Me.cmdPlst_035.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_035.TabIndex = 145
        Me.cmdPlst_035.Text = "..."
        Me.cmdPlst_035.UseVisualStyleBackColor = False
        Me.txESProcContrSind7.Enabled = False
        Me.txESProcContrSind7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind7.Location = New System.Drawing.Point(104, 192)
        Me.txESProcContrSind7.Name = "txESProcContrSind7"
        Me.txESProcContrSind7.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind7.TabIndex = 143
        Me.cmdPlst_034.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_034.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_034.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_034.Location = New System.Drawing.Point(296, 191)
        Me.cmdPlst_034.Name = "cmdPlst_034"
        Me.cmdPlst_034.Picture = CType(resources.GetObject("cmdPlst_034.Picture"), System.Drawing.Image)
        Me.cmdPlst_034.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_034.TabIndex = 142
        Me.cmdPlst_034.Text = "..."
        Me.cmdPlst_034.UseVisualStyleBackColor = False
        Me.txESProcContrSind6.Enabled = False
        Me.txESProcContrSind6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind6.Location = New System.Drawing.Point(104, 168)
        Me.txESProcContrSind6.Name = "txESProcContrSind6"
        Me.txESProcContrSind6.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind6.TabIndex = 140
        Me.cmdPlst_033.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_033.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_033.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_033.Location = New System.Drawing.Point(296, 167)
        Me.cmdPlst_033.Name = "cmdPlst_033"
        Me.cmdPlst_033.Picture = CType(resources.GetObject("cmdPlst_033.Picture"), System.Drawing.Image)
        Me.cmdPlst_033.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_033.TabIndex = 139
        Me.cmdPlst_033.Text = "..."
        Me.cmdPlst_033.UseVisualStyleBackColor = False
        Me.txESProcContrSind5.Enabled = False
        Me.txESProcContrSind5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind5.Location = New System.Drawing.Point(104, 144)
        Me.txESProcContrSind5.Name = "txESProcContrSind5"
        Me.txESProcContrSind5.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind5.TabIndex = 137
        Me.cmdPlst_032.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_032.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_032.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_032.Location = New System.Drawing.Point(296, 143)
        Me.cmdPlst_032.Name = "cmdPlst_032"
        Me.cmdPlst_032.Picture = CType(resources.GetObject("cmdPlst_032.Picture"), System.Drawing.Image)
        Me.cmdPlst_032.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_032.TabIndex = 136
        Me.cmdPlst_032.Text = "..."
        Me.cmdPlst_032.UseVisualStyleBackColor = False
        Me.txESProcContrSind4.Enabled = False
        Me.txESProcContrSind4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind4.Location = New System.Drawing.Point(104, 120)
        Me.txESProcContrSind4.Name = "txESProcContrSind4"
        Me.txESProcContrSind4.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind4.TabIndex = 134
        Me.cmdPlst_031.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_031.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_031.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_031.Location = New System.Drawing.Point(296, 119)
        Me.cmdPlst_031.Name = "cmdPlst_031"
        Me.cmdPlst_031.Picture = CType(resources.GetObject("cmdPlst_031.Picture"), System.Drawing.Image)
        Me.cmdPlst_031.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_031.TabIndex = 133
        Me.cmdPlst_031.Text = "..."
        Me.cmdPlst_031.UseVisualStyleBackColor = False
        Me.txESProcContrSind3.Enabled = False
        Me.txESProcContrSind3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind3.Location = New System.Drawing.Point(104, 96)
        Me.txESProcContrSind3.Name = "txESProcContrSind3"
        Me.txESProcContrSind3.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind3.TabIndex = 131
        Me.cmdPlst_030.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_030.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_030.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_030.Location = New System.Drawing.Point(296, 95)
        Me.cmdPlst_030.Name = "cmdPlst_030"
        Me.cmdPlst_030.Picture = CType(resources.GetObject("cmdPlst_030.Picture"), System.Drawing.Image)
        Me.cmdPlst_030.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_030.TabIndex = 130
        Me.cmdPlst_030.Text = "..."
        Me.cmdPlst_030.UseVisualStyleBackColor = False
        Me.txESProcContrSind2.Enabled = False
        Me.txESProcContrSind2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind2.Location = New System.Drawing.Point(104, 72)
        Me.txESProcContrSind2.Name = "txESProcContrSind2"
        Me.txESProcContrSind2.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind2.TabIndex = 128
        Me.cmdPlst_029.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_029.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_029.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_029.Location = New System.Drawing.Point(296, 71)
        Me.cmdPlst_029.Name = "cmdPlst_029"
        Me.cmdPlst_029.Picture = CType(resources.GetObject("cmdPlst_029.Picture"), System.Drawing.Image)
        Me.cmdPlst_029.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_029.TabIndex = 127
        Me.cmdPlst_029.Text = "..."
        Me.cmdPlst_029.UseVisualStyleBackColor = False
        Me.cmdPlst_028.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_028.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_028.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_028.Location = New System.Drawing.Point(296, 47)
        Me.cmdPlst_028.Name = "cmdPlst_028"
        Me.cmdPlst_028.Picture = CType(resources.GetObject("cmdPlst_028.Picture"), System.Drawing.Image)
        Me.cmdPlst_028.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_028.TabIndex = 125
        Me.cmdPlst_028.Text = "..."
        Me.cmdPlst_028.UseVisualStyleBackColor = False
        Me.txESProcContrSind.Enabled = False
        Me.txESProcContrSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcContrSind.Location = New System.Drawing.Point(104, 24)
        Me.txESProcContrSind.Name = "txESProcContrSind"
        Me.txESProcContrSind.Size = New System.Drawing.Size(189, 20)
        Me.txESProcContrSind.TabIndex = 123
        Me.cmdPlst_009.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_009.Location = New System.Drawing.Point(296, 23)
        Me.cmdPlst_009.Name = "cmdPlst_009"
        Me.cmdPlst_009.Picture = CType(resources.GetObject("cmdPlst_009.Picture"), System.Drawing.Image)
        Me.cmdPlst_009.Size = New System.Drawing.Size(26, 22)
        Me.cmdPlst_009.TabIndex = 122
        Me.cmdPlst_009.Text = "..."
        Me.cmdPlst_009.UseVisualStyleBackColor = False
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.SystemColors.Control
        Me.Label57.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(11, 243)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(89, 13)
        Me.Label57.TabIndex = 150
        Me.Label57.Text = "Nro. do Processo"
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(11, 219)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(89, 13)
        Me.Label56.TabIndex = 147
        Me.Label56.Text = "Nro. do Processo"
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(11, 195)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(89, 13)
        Me.Label55.TabIndex = 144
        Me.Label55.Text = "Nro. do Processo"
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.SystemColors.Control
        Me.Label54.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(11, 171)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(89, 13)
        Me.Label54.TabIndex = 141
        Me.Label54.Text = "Nro. do Processo"
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(11, 147)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(89, 13)
        Me.Label53.TabIndex = 138
        Me.Label53.Text = "Nro. do Processo"
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(11, 123)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(89, 13)
        Me.Label52.TabIndex = 135
        Me.Label52.Text = "Nro. do Processo"
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(11, 99)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(89, 13)
        Me.Label51.TabIndex = 132
        Me.Label51.Text = "Nro. do Processo"
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(11, 75)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(89, 13)
        Me.Label50.TabIndex = 129
        Me.Label50.Text = "Nro. do Processo"
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(11, 51)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(89, 13)
        Me.Label49.TabIndex = 126
        Me.Label49.Text = "Nro. do Processo"
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.BackStyle = VBLibrary.VB6BackStyleConstants.vbBSTransparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(11, 27)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 13)
        Me.Label32.TabIndex = 124
        Me.Label32.Text = "Nro. do Processo"
        Me.SSTab2_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage4.Controls.Add(Me.Frame28)
        Me.SSTab2_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage4.Name = "SSTab2_TabPage4"
        Me.SSTab2_TabPage4.Size = New System.Drawing.Size(477, 313)
        Me.SSTab2_TabPage4.TabIndex = 4
        Me.SSTab2_TabPage4.Text = "Contr. RPPS"
        Me.Frame28.BackColor = System.Drawing.SystemColors.Control
        Me.Frame28.Controls.Add(Me.Frame36)
        Me.Frame28.Controls.Add(Me.Frame35)
        Me.Frame28.Controls.Add(Me.Frame34)
        Me.Frame28.Controls.Add(Me.Frame33)
        Me.Frame28.Controls.Add(Me.Frame32)
        Me.Frame28.Controls.Add(Me.Frame31)
        Me.Frame28.Controls.Add(Me.Frame30)
        Me.Frame28.Controls.Add(Me.txESProcRPPS7)
        Me.Frame28.Controls.Add(Me.cmdPlst_059)
        Me.Frame28.Controls.Add(Me.txESProcRPPS6)
        Me.Frame28.Controls.Add(Me.cmdPlst_058)
        Me.Frame28.Controls.Add(Me.txESProcRPPS5)
        Me.Frame28.Controls.Add(Me.cmdPlst_057)
        Me.Frame28.Controls.Add(Me.txESProcRPPS4)
        Me.Frame28.Controls.Add(Me.cmdPlst_056)
        Me.Frame28.Controls.Add(Me.txESProcRPPS3)
        Me.Frame28.Controls.Add(Me.cmdPlst_055)
        Me.Frame28.Controls.Add(Me.txESProcRPPS2)
        Me.Frame28.Controls.Add(Me.cmdPlst_054)
        Me.Frame28.Controls.Add(Me.txESProcRPPS1)
        Me.Frame28.Controls.Add(Me.cmdPlst_053)
        Me.Frame28.Controls.Add(Me.txESProcRPPS)
        Me.Frame28.Controls.Add(Me.Frame29)
        Me.Frame28.Controls.Add(Me.cmdPlst_052)
        Me.Frame28.Controls.Add(Me.Label29_023)
        Me.Frame28.Controls.Add(Me.Label29_022)
        Me.Frame28.Controls.Add(Me.Label29_021)
        Me.Frame28.Controls.Add(Me.Label29_020)
        Me.Frame28.Controls.Add(Me.Label29_019)
        Me.Frame28.Controls.Add(Me.Label29_018)
        Me.Frame28.Controls.Add(Me.Label29_017)
        Me.Frame28.Controls.Add(Me.Label29_016)
        Me.Frame28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame28.Location = New System.Drawing.Point(12, 12)
        Me.Frame28.Name = "Frame28"
        Me.Frame28.Size = New System.Drawing.Size(449, 249)
        Me.Frame28.TabIndex = 315
        Me.Frame28.TabStop = False
        Me.Frame28.Text = "Processo Contribuição Previdenciária/Extensão da Decisão  (Processos Empresa Logad" &
    "a)"
        Me.Frame36.BackColor = System.Drawing.SystemColors.Control
        Me.Frame36.Controls.Add(Me.opESProc7RPPSContr_000)
        Me.Frame36.Controls.Add(Me.opESProc7RPPSContr_001)
        Me.Frame36.Controls.Add(Me.opESProc7RPPSContr_002)
        Me.Frame36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame36.Location = New System.Drawing.Point(276, 212)
        Me.Frame36.Name = "Frame36"
        Me.Frame36.Size = New System.Drawing.Size(167, 30)
        Me.Frame36.TabIndex = 369
        Me.Frame36.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame36, "Extensão da Decisão Contribuições")
        Me.opESProc7RPPSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc7RPPSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc7RPPSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc7RPPSContr_000.Location = New System.Drawing.Point(8, 11)
        Me.opESProc7RPPSContr_000.Name = "opESProc7RPPSContr_000"
        Me.opESProc7RPPSContr_000.Size = New System.Drawing.Size(40, 15)
        Me.opESProc7RPPSContr_000.TabIndex = 372
        Me.opESProc7RPPSContr_000.TabStop = True
        Me.opESProc7RPPSContr_000.Text = "EP"
        Me.ToolTip1.SetToolTip(Me.opESProc7RPPSContr_000, "Contribuição Previdenciária do Ente Público")
        Me.opESProc7RPPSContr_000.UseVisualStyleBackColor = False
        Me.opESProc7RPPSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc7RPPSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc7RPPSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc7RPPSContr_001.Location = New System.Drawing.Point(48, 10)
        Me.opESProc7RPPSContr_001.Name = "opESProc7RPPSContr_001"
        Me.opESProc7RPPSContr_001.Size = New System.Drawing.Size(67, 17)
        Me.opESProc7RPPSContr_001.TabIndex = 371
        Me.opESProc7RPPSContr_001.TabStop = True
        Me.opESProc7RPPSContr_001.Text = "EP+Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc7RPPSContr_001, "Contribuição Previdenciária do Ente Público + Descontada dos Segurados")
        Me.opESProc7RPPSContr_001.UseVisualStyleBackColor = False
        Me.opESProc7RPPSContr_002.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc7RPPSContr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc7RPPSContr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc7RPPSContr_002.Location = New System.Drawing.Point(115, 10)
        Me.opESProc7RPPSContr_002.Name = "opESProc7RPPSContr_002"
        Me.opESProc7RPPSContr_002.Size = New System.Drawing.Size(48, 17)
        Me.opESProc7RPPSContr_002.TabIndex = 370
        Me.opESProc7RPPSContr_002.TabStop = True
        Me.opESProc7RPPSContr_002.Text = "Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc7RPPSContr_002, "PatronalContribuição Previdenciária Descontada dos Segurados")
        Me.opESProc7RPPSContr_002.UseVisualStyleBackColor = False
        Me.Frame35.BackColor = System.Drawing.SystemColors.Control
        Me.Frame35.Controls.Add(Me.opESProc6RPPSContr_002)
        Me.Frame35.Controls.Add(Me.opESProc6RPPSContr_001)
        Me.Frame35.Controls.Add(Me.opESProc6RPPSContr_000)
        Me.Frame35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame35.Location = New System.Drawing.Point(276, 184)
        Me.Frame35.Name = "Frame35"
        Me.Frame35.Size = New System.Drawing.Size(167, 29)
        Me.Frame35.TabIndex = 365
        Me.Frame35.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame35, "Extensão da Decisão Contribuições")
        Me.opESProc6RPPSContr_002.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc6RPPSContr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc6RPPSContr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc6RPPSContr_002.Location = New System.Drawing.Point(115, 10)
        Me.opESProc6RPPSContr_002.Name = "opESProc6RPPSContr_002"
        Me.opESProc6RPPSContr_002.Size = New System.Drawing.Size(48, 17)
        Me.opESProc6RPPSContr_002.TabIndex = 368
        Me.opESProc6RPPSContr_002.TabStop = True
        Me.opESProc6RPPSContr_002.Text = "Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc6RPPSContr_002, "PatronalContribuição Previdenciária Descontada dos Segurados")
        Me.opESProc6RPPSContr_002.UseVisualStyleBackColor = False
        Me.opESProc6RPPSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc6RPPSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc6RPPSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc6RPPSContr_001.Location = New System.Drawing.Point(48, 10)
        Me.opESProc6RPPSContr_001.Name = "opESProc6RPPSContr_001"
        Me.opESProc6RPPSContr_001.Size = New System.Drawing.Size(67, 17)
        Me.opESProc6RPPSContr_001.TabIndex = 367
        Me.opESProc6RPPSContr_001.TabStop = True
        Me.opESProc6RPPSContr_001.Text = "EP+Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc6RPPSContr_001, "Contribuição Previdenciária do Ente Público + Descontada dos Segurados")
        Me.opESProc6RPPSContr_001.UseVisualStyleBackColor = False
        Me.opESProc6RPPSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc6RPPSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc6RPPSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc6RPPSContr_000.Location = New System.Drawing.Point(8, 11)
        Me.opESProc6RPPSContr_000.Name = "opESProc6RPPSContr_000"
        Me.opESProc6RPPSContr_000.Size = New System.Drawing.Size(40, 15)
        Me.opESProc6RPPSContr_000.TabIndex = 366
        Me.opESProc6RPPSContr_000.TabStop = True
        Me.opESProc6RPPSContr_000.Text = "EP"
        Me.ToolTip1.SetToolTip(Me.opESProc6RPPSContr_000, "Contribuição Previdenciária do Ente Público")
        Me.opESProc6RPPSContr_000.UseVisualStyleBackColor = False
        Me.Frame34.BackColor = System.Drawing.SystemColors.Control
        Me.Frame34.Controls.Add(Me.opESProc5RPPSContr_000)
        Me.Frame34.Controls.Add(Me.opESProc5RPPSContr_001)
        Me.Frame34.Controls.Add(Me.opESProc5RPPSContr_002)
        Me.Frame34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame34.Location = New System.Drawing.Point(276, 156)
        Me.Frame34.Name = "Frame34"
        Me.Frame34.Size = New System.Drawing.Size(167, 29)
        Me.Frame34.TabIndex = 361
        Me.Frame34.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame34, "Extensão da Decisão Contribuições")
        Me.opESProc5RPPSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc5RPPSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc5RPPSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc5RPPSContr_000.Location = New System.Drawing.Point(8, 11)
        Me.opESProc5RPPSContr_000.Name = "opESProc5RPPSContr_000"
        Me.opESProc5RPPSContr_000.Size = New System.Drawing.Size(40, 15)
        Me.opESProc5RPPSContr_000.TabIndex = 364
        Me.opESProc5RPPSContr_000.TabStop = True
        Me.opESProc5RPPSContr_000.Text = "EP"
        Me.ToolTip1.SetToolTip(Me.opESProc5RPPSContr_000, "Contribuição Previdenciária do Ente Público")
        Me.opESProc5RPPSContr_000.UseVisualStyleBackColor = False
        Me.opESProc5RPPSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc5RPPSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc5RPPSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc5RPPSContr_001.Location = New System.Drawing.Point(48, 10)
        Me.opESProc5RPPSContr_001.Name = "opESProc5RPPSContr_001"
        Me.opESProc5RPPSContr_001.Size = New System.Drawing.Size(67, 17)
        Me.opESProc5RPPSContr_001.TabIndex = 363
        Me.opESProc5RPPSContr_001.TabStop = True
        Me.opESProc5RPPSContr_001.Text = "EP+Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc5RPPSContr_001, "Contribuição Previdenciária do Ente Público + Descontada dos Segurados")
        Me.opESProc5RPPSContr_001.UseVisualStyleBackColor = False
        Me.opESProc5RPPSContr_002.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc5RPPSContr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc5RPPSContr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc5RPPSContr_002.Location = New System.Drawing.Point(115, 10)
        Me.opESProc5RPPSContr_002.Name = "opESProc5RPPSContr_002"
        Me.opESProc5RPPSContr_002.Size = New System.Drawing.Size(48, 17)
        Me.opESProc5RPPSContr_002.TabIndex = 362
        Me.opESProc5RPPSContr_002.TabStop = True
        Me.opESProc5RPPSContr_002.Text = "Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc5RPPSContr_002, "PatronalContribuição Previdenciária Descontada dos Segurados")
        Me.opESProc5RPPSContr_002.UseVisualStyleBackColor = False
        Me.Frame33.BackColor = System.Drawing.SystemColors.Control
        Me.Frame33.Controls.Add(Me.opESProc4RPPSContr_002)
        Me.Frame33.Controls.Add(Me.opESProc4RPPSContr_001)
        Me.Frame33.Controls.Add(Me.opESProc4RPPSContr_000)
        Me.Frame33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame33.Location = New System.Drawing.Point(276, 128)
        Me.Frame33.Name = "Frame33"
        Me.Frame33.Size = New System.Drawing.Size(167, 29)
        Me.Frame33.TabIndex = 357
        Me.Frame33.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame33, "Extensão da Decisão Contribuições")
        Me.opESProc4RPPSContr_002.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc4RPPSContr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc4RPPSContr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc4RPPSContr_002.Location = New System.Drawing.Point(115, 10)
        Me.opESProc4RPPSContr_002.Name = "opESProc4RPPSContr_002"
        Me.opESProc4RPPSContr_002.Size = New System.Drawing.Size(48, 17)
        Me.opESProc4RPPSContr_002.TabIndex = 360
        Me.opESProc4RPPSContr_002.TabStop = True
        Me.opESProc4RPPSContr_002.Text = "Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc4RPPSContr_002, "PatronalContribuição Previdenciária Descontada dos Segurados")
        Me.opESProc4RPPSContr_002.UseVisualStyleBackColor = False
        Me.opESProc4RPPSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc4RPPSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc4RPPSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc4RPPSContr_001.Location = New System.Drawing.Point(48, 10)
        Me.opESProc4RPPSContr_001.Name = "opESProc4RPPSContr_001"
        Me.opESProc4RPPSContr_001.Size = New System.Drawing.Size(67, 17)
        Me.opESProc4RPPSContr_001.TabIndex = 359
        Me.opESProc4RPPSContr_001.TabStop = True
        Me.opESProc4RPPSContr_001.Text = "EP+Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc4RPPSContr_001, "Contribuição Previdenciária do Ente Público + Descontada dos Segurados")
        Me.opESProc4RPPSContr_001.UseVisualStyleBackColor = False
        Me.opESProc4RPPSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc4RPPSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc4RPPSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc4RPPSContr_000.Location = New System.Drawing.Point(8, 11)
        Me.opESProc4RPPSContr_000.Name = "opESProc4RPPSContr_000"
        Me.opESProc4RPPSContr_000.Size = New System.Drawing.Size(40, 15)
        Me.opESProc4RPPSContr_000.TabIndex = 358
        Me.opESProc4RPPSContr_000.TabStop = True
        Me.opESProc4RPPSContr_000.Text = "EP"
        Me.ToolTip1.SetToolTip(Me.opESProc4RPPSContr_000, "Contribuição Previdenciária do Ente Público")
        Me.opESProc4RPPSContr_000.UseVisualStyleBackColor = False
        Me.Frame32.BackColor = System.Drawing.SystemColors.Control
        Me.Frame32.Controls.Add(Me.opESProc3RPPSContr_000)
        Me.Frame32.Controls.Add(Me.opESProc3RPPSContr_001)
        Me.Frame32.Controls.Add(Me.opESProc3RPPSContr_002)
        Me.Frame32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame32.Location = New System.Drawing.Point(276, 100)
        Me.Frame32.Name = "Frame32"
        Me.Frame32.Size = New System.Drawing.Size(167, 29)
        Me.Frame32.TabIndex = 353
        Me.Frame32.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame32, "Extensão da Decisão Contribuições")
        Me.opESProc3RPPSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc3RPPSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc3RPPSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc3RPPSContr_000.Location = New System.Drawing.Point(8, 11)
        Me.opESProc3RPPSContr_000.Name = "opESProc3RPPSContr_000"
        Me.opESProc3RPPSContr_000.Size = New System.Drawing.Size(40, 15)
        Me.opESProc3RPPSContr_000.TabIndex = 356
        Me.opESProc3RPPSContr_000.TabStop = True
        Me.opESProc3RPPSContr_000.Text = "EP"
        Me.ToolTip1.SetToolTip(Me.opESProc3RPPSContr_000, "Contribuição Previdenciária do Ente Público")
        Me.opESProc3RPPSContr_000.UseVisualStyleBackColor = False
        Me.opESProc3RPPSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc3RPPSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc3RPPSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc3RPPSContr_001.Location = New System.Drawing.Point(48, 10)
        Me.opESProc3RPPSContr_001.Name = "opESProc3RPPSContr_001"
        Me.opESProc3RPPSContr_001.Size = New System.Drawing.Size(67, 17)
        Me.opESProc3RPPSContr_001.TabIndex = 355
        Me.opESProc3RPPSContr_001.TabStop = True
        Me.opESProc3RPPSContr_001.Text = "EP+Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc3RPPSContr_001, "Contribuição Previdenciária do Ente Público + Descontada dos Segurados")
        Me.opESProc3RPPSContr_001.UseVisualStyleBackColor = False
        Me.opESProc3RPPSContr_002.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc3RPPSContr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc3RPPSContr_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc3RPPSContr_002.Location = New System.Drawing.Point(115, 10)
        Me.opESProc3RPPSContr_002.Name = "opESProc3RPPSContr_002"
        Me.opESProc3RPPSContr_002.Size = New System.Drawing.Size(48, 17)
        Me.opESProc3RPPSContr_002.TabIndex = 354
        Me.opESProc3RPPSContr_002.TabStop = True
        Me.opESProc3RPPSContr_002.Text = "Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc3RPPSContr_002, "PatronalContribuição Previdenciária Descontada dos Segurados")
        Me.opESProc3RPPSContr_002.UseVisualStyleBackColor = False
        Me.Frame31.BackColor = System.Drawing.SystemColors.Control
        Me.Frame31.Controls.Add(Me.opESProc2RPPSContr_002)
        Me.Frame31.Controls.Add(Me.opESProc2RPPSContr_001)
        Me.Frame31.Controls.Add(Me.opESProc2RPPSContr_000)
    End Sub
End Class
