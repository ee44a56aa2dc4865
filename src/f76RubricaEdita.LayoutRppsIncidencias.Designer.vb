Partial Friend Class f76RubricaEdita
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaEdita))
		Me.Frame31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame31.Location = New System.Drawing.Point(276, 72)
		Me.Frame31.Name = "Frame31"
		Me.Frame31.Size = New System.Drawing.Size(167, 29)
		Me.Frame31.TabIndex = 349
		Me.Frame31.TabStop = False
		Me.ToolTip1.SetToolTip(Me.Frame31, "Extensão da Decisão Contribuições")
		Me.opESProc2RPPSContr_002.BackColor = System.Drawing.SystemColors.Control
		Me.opESProc2RPPSContr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opESProc2RPPSContr_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opESProc2RPPSContr_002.Location = New System.Drawing.Point(115, 10)
		Me.opESProc2RPPSContr_002.Name = "opESProc2RPPSContr_002"
		Me.opESProc2RPPSContr_002.Size = New System.Drawing.Size(48, 17)
		Me.opESProc2RPPSContr_002.TabIndex = 352
		Me.opESProc2RPPSContr_002.TabStop = True
		Me.opESProc2RPPSContr_002.Text = "Seg."
		Me.ToolTip1.SetToolTip(Me.opESProc2RPPSContr_002, "PatronalContribuição Previdenciária Descontada dos Segurados")
		Me.opESProc2RPPSContr_002.UseVisualStyleBackColor = False
		Me.opESProc2RPPSContr_001.BackColor = System.Drawing.SystemColors.Control
		Me.opESProc2RPPSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opESProc2RPPSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opESProc2RPPSContr_001.Location = New System.Drawing.Point(48, 10)
		Me.opESProc2RPPSContr_001.Name = "opESProc2RPPSContr_001"
		Me.opESProc2RPPSContr_001.Size = New System.Drawing.Size(67, 17)
		Me.opESProc2RPPSContr_001.TabIndex = 351
		Me.opESProc2RPPSContr_001.TabStop = True
		Me.opESProc2RPPSContr_001.Text = "EP+Seg."
		Me.ToolTip1.SetToolTip(Me.opESProc2RPPSContr_001, "Contribuição Previdenciária do Ente Público + Descontada dos Segurados")
		Me.opESProc2RPPSContr_001.UseVisualStyleBackColor = False
		Me.opESProc2RPPSContr_000.BackColor = System.Drawing.SystemColors.Control
		Me.opESProc2RPPSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opESProc2RPPSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opESProc2RPPSContr_000.Location = New System.Drawing.Point(8, 11)
		Me.opESProc2RPPSContr_000.Name = "opESProc2RPPSContr_000"
		Me.opESProc2RPPSContr_000.Size = New System.Drawing.Size(40, 15)
		Me.opESProc2RPPSContr_000.TabIndex = 350
		Me.opESProc2RPPSContr_000.TabStop = True
		Me.opESProc2RPPSContr_000.Text = "EP"
		Me.ToolTip1.SetToolTip(Me.opESProc2RPPSContr_000, "Contribuição Previdenciária do Ente Público")
		Me.opESProc2RPPSContr_000.UseVisualStyleBackColor = False
		Me.Frame30.BackColor = System.Drawing.SystemColors.Control
		Me.Frame30.Controls.Add(Me.opESProc1RPPSContr_000)
		Me.Frame30.Controls.Add(Me.opESProc1RPPSContr_001)
		Me.Frame30.Controls.Add(Me.opESProc1RPPSContr_002)
		Me.Frame30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame30.Location = New System.Drawing.Point(276, 44)
		Me.Frame30.Name = "Frame30"
		Me.Frame30.Size = New System.Drawing.Size(167, 29)
		Me.Frame30.TabIndex = 345
		Me.Frame30.TabStop = False
		Me.ToolTip1.SetToolTip(Me.Frame30, "Extensão da Decisão Contribuições")
		Me.opESProc1RPPSContr_000.BackColor = System.Drawing.SystemColors.Control
		Me.opESProc1RPPSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opESProc1RPPSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opESProc1RPPSContr_000.Location = New System.Drawing.Point(8, 11)
		Me.opESProc1RPPSContr_000.Name = "opESProc1RPPSContr_000"
		Me.opESProc1RPPSContr_000.Size = New System.Drawing.Size(40, 15)
		Me.opESProc1RPPSContr_000.TabIndex = 348
		Me.opESProc1RPPSContr_000.TabStop = True
		Me.opESProc1RPPSContr_000.Text = "EP"
		Me.ToolTip1.SetToolTip(Me.opESProc1RPPSContr_000, "Contribuição Previdenciária do Ente Público")
		Me.opESProc1RPPSContr_000.UseVisualStyleBackColor = False
		Me.opESProc1RPPSContr_001.BackColor = System.Drawing.SystemColors.Control
		Me.opESProc1RPPSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opESProc1RPPSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opESProc1RPPSContr_001.Location = New System.Drawing.Point(48, 10)
		Me.opESProc1RPPSContr_001.Name = "opESProc1RPPSContr_001"
		Me.opESProc1RPPSContr_001.Size = New System.Drawing.Size(67, 17)
		Me.opESProc1RPPSContr_001.TabIndex = 347
		Me.opESProc1RPPSContr_001.TabStop = True
		Me.opESProc1RPPSContr_001.Text = "EP+Seg."
		Me.ToolTip1.SetToolTip(Me.opESProc1RPPSContr_001, "Contribuição Previdenciária do Ente Público + Descontada dos Segurados")
		Me.opESProc1RPPSContr_001.UseVisualStyleBackColor = False
		Me.opESProc1RPPSContr_002.BackColor = System.Drawing.SystemColors.Control
		Me.opESProc1RPPSContr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opESProc1RPPSContr_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opESProc1RPPSContr_002.Location = New System.Drawing.Point(115, 10)
		Me.opESProc1RPPSContr_002.Name = "opESProc1RPPSContr_002"
		Me.opESProc1RPPSContr_002.Size = New System.Drawing.Size(48, 17)
		Me.opESProc1RPPSContr_002.TabIndex = 346
		Me.opESProc1RPPSContr_002.TabStop = True
		Me.opESProc1RPPSContr_002.Text = "Seg."
		Me.ToolTip1.SetToolTip(Me.opESProc1RPPSContr_002, "PatronalContribuição Previdenciária Descontada dos Segurados")
		Me.opESProc1RPPSContr_002.UseVisualStyleBackColor = False
		Me.txESProcRPPS7.Enabled = False
		Me.txESProcRPPS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESProcRPPS7.Location = New System.Drawing.Point(84, 220)
		Me.txESProcRPPS7.Name = "txESProcRPPS7"
		Me.txESProcRPPS7.Size = New System.Drawing.Size(165, 20)
		Me.txESProcRPPS7.TabIndex = 333
		Me.cmdPlst_059.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_059.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_059.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_059.Location = New System.Drawing.Point(252, 219)
		Me.cmdPlst_059.Name = "cmdPlst_059"
		Me.cmdPlst_059.Picture = CType(resources.GetObject("cmdPlst_059.Picture"), System.Drawing.Image)
		Me.cmdPlst_059.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_059.TabIndex = 332
		Me.cmdPlst_059.Text = "..."
		Me.cmdPlst_059.UseVisualStyleBackColor = False
		Me.txESProcRPPS6.Enabled = False
		Me.txESProcRPPS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESProcRPPS6.Location = New System.Drawing.Point(84, 192)
		Me.txESProcRPPS6.Name = "txESProcRPPS6"
		Me.txESProcRPPS6.Size = New System.Drawing.Size(165, 20)
		Me.txESProcRPPS6.TabIndex = 331
		Me.cmdPlst_058.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_058.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_058.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_058.Location = New System.Drawing.Point(252, 191)
		Me.cmdPlst_058.Name = "cmdPlst_058"
		Me.cmdPlst_058.Picture = CType(resources.GetObject("cmdPlst_058.Picture"), System.Drawing.Image)
		Me.cmdPlst_058.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_058.TabIndex = 330
		Me.cmdPlst_058.Text = "..."
		Me.cmdPlst_058.UseVisualStyleBackColor = False
		Me.txESProcRPPS5.Enabled = False
		Me.txESProcRPPS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESProcRPPS5.Location = New System.Drawing.Point(84, 164)
		Me.txESProcRPPS5.Name = "txESProcRPPS5"
		Me.txESProcRPPS5.Size = New System.Drawing.Size(165, 20)
		Me.txESProcRPPS5.TabIndex = 329
		Me.cmdPlst_057.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_057.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_057.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_057.Location = New System.Drawing.Point(252, 163)
		Me.cmdPlst_057.Name = "cmdPlst_057"
		Me.cmdPlst_057.Picture = CType(resources.GetObject("cmdPlst_057.Picture"), System.Drawing.Image)
		Me.cmdPlst_057.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_057.TabIndex = 328
		Me.cmdPlst_057.Text = "..."
		Me.cmdPlst_057.UseVisualStyleBackColor = False
		Me.txESProcRPPS4.Enabled = False
		Me.txESProcRPPS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESProcRPPS4.Location = New System.Drawing.Point(84, 136)
		Me.txESProcRPPS4.Name = "txESProcRPPS4"
		Me.txESProcRPPS4.Size = New System.Drawing.Size(165, 20)
		Me.txESProcRPPS4.TabIndex = 327
		Me.cmdPlst_056.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_056.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_056.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_056.Location = New System.Drawing.Point(252, 135)
		Me.cmdPlst_056.Name = "cmdPlst_056"
		Me.cmdPlst_056.Picture = CType(resources.GetObject("cmdPlst_056.Picture"), System.Drawing.Image)
		Me.cmdPlst_056.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_056.TabIndex = 326
		Me.cmdPlst_056.Text = "..."
		Me.cmdPlst_056.UseVisualStyleBackColor = False
		Me.txESProcRPPS3.Enabled = False
		Me.txESProcRPPS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESProcRPPS3.Location = New System.Drawing.Point(84, 108)
		Me.txESProcRPPS3.Name = "txESProcRPPS3"
		Me.txESProcRPPS3.Size = New System.Drawing.Size(165, 20)
		Me.txESProcRPPS3.TabIndex = 325
		Me.cmdPlst_055.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_055.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_055.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_055.Location = New System.Drawing.Point(252, 107)
		Me.cmdPlst_055.Name = "cmdPlst_055"
		Me.cmdPlst_055.Picture = CType(resources.GetObject("cmdPlst_055.Picture"), System.Drawing.Image)
		Me.cmdPlst_055.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_055.TabIndex = 324
		Me.cmdPlst_055.Text = "..."
		Me.cmdPlst_055.UseVisualStyleBackColor = False
		Me.txESProcRPPS2.Enabled = False
		Me.txESProcRPPS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESProcRPPS2.Location = New System.Drawing.Point(84, 80)
		Me.txESProcRPPS2.Name = "txESProcRPPS2"
		Me.txESProcRPPS2.Size = New System.Drawing.Size(165, 20)
		Me.txESProcRPPS2.TabIndex = 323
		Me.cmdPlst_054.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_054.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_054.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_054.Location = New System.Drawing.Point(252, 79)
		Me.cmdPlst_054.Name = "cmdPlst_054"
		Me.cmdPlst_054.Picture = CType(resources.GetObject("cmdPlst_054.Picture"), System.Drawing.Image)
		Me.cmdPlst_054.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_054.TabIndex = 322
		Me.cmdPlst_054.Text = "..."
		Me.cmdPlst_054.UseVisualStyleBackColor = False
		Me.txESProcRPPS1.Enabled = False
		Me.txESProcRPPS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESProcRPPS1.Location = New System.Drawing.Point(84, 52)
		Me.txESProcRPPS1.Name = "txESProcRPPS1"
		Me.txESProcRPPS1.Size = New System.Drawing.Size(165, 20)
		Me.txESProcRPPS1.TabIndex = 321
		Me.cmdPlst_053.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_053.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_053.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_053.Location = New System.Drawing.Point(252, 51)
		Me.cmdPlst_053.Name = "cmdPlst_053"
		Me.cmdPlst_053.Picture = CType(resources.GetObject("cmdPlst_053.Picture"), System.Drawing.Image)
		Me.cmdPlst_053.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_053.TabIndex = 320
		Me.cmdPlst_053.Text = "..."
		Me.cmdPlst_053.UseVisualStyleBackColor = False
		Me.txESProcRPPS.Enabled = False
		Me.txESProcRPPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESProcRPPS.Location = New System.Drawing.Point(84, 24)
		Me.txESProcRPPS.Name = "txESProcRPPS"
		Me.txESProcRPPS.Size = New System.Drawing.Size(165, 20)
		Me.txESProcRPPS.TabIndex = 319
		Me.Frame29.BackColor = System.Drawing.SystemColors.Control
		Me.Frame29.Controls.Add(Me.opESProcRPPSContr_002)
		Me.Frame29.Controls.Add(Me.opESProcRPPSContr_001)
		Me.Frame29.Controls.Add(Me.opESProcRPPSContr_000)
		Me.Frame29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame29.Location = New System.Drawing.Point(276, 16)
		Me.Frame29.Name = "Frame29"
		Me.Frame29.Size = New System.Drawing.Size(167, 29)
		Me.Frame29.TabIndex = 317
		Me.Frame29.TabStop = False
		Me.ToolTip1.SetToolTip(Me.Frame29, "Extensão da Decisão Contribuições")
		Me.opESProcRPPSContr_002.BackColor = System.Drawing.SystemColors.Control
		Me.opESProcRPPSContr_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opESProcRPPSContr_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opESProcRPPSContr_002.Location = New System.Drawing.Point(115, 10)
		Me.opESProcRPPSContr_002.Name = "opESProcRPPSContr_002"
		Me.opESProcRPPSContr_002.Size = New System.Drawing.Size(48, 17)
		Me.opESProcRPPSContr_002.TabIndex = 344
		Me.opESProcRPPSContr_002.TabStop = True
		Me.opESProcRPPSContr_002.Text = "Seg."
		Me.ToolTip1.SetToolTip(Me.opESProcRPPSContr_002, "PatronalContribuição Previdenciária Descontada dos Segurados")
		Me.opESProcRPPSContr_002.UseVisualStyleBackColor = False
		Me.opESProcRPPSContr_001.BackColor = System.Drawing.SystemColors.Control
		Me.opESProcRPPSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opESProcRPPSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opESProcRPPSContr_001.Location = New System.Drawing.Point(48, 10)
		Me.opESProcRPPSContr_001.Name = "opESProcRPPSContr_001"
		Me.opESProcRPPSContr_001.Size = New System.Drawing.Size(67, 17)
		Me.opESProcRPPSContr_001.TabIndex = 343
		Me.opESProcRPPSContr_001.TabStop = True
		Me.opESProcRPPSContr_001.Text = "EP+Seg."
		Me.ToolTip1.SetToolTip(Me.opESProcRPPSContr_001, "Contribuição Previdenciária do Ente Público + Descontada dos Segurados")
		Me.opESProcRPPSContr_001.UseVisualStyleBackColor = False
		Me.opESProcRPPSContr_000.BackColor = System.Drawing.SystemColors.Control
		Me.opESProcRPPSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opESProcRPPSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opESProcRPPSContr_000.Location = New System.Drawing.Point(8, 10)
		Me.opESProcRPPSContr_000.Name = "opESProcRPPSContr_000"
		Me.opESProcRPPSContr_000.Size = New System.Drawing.Size(39, 17)
		Me.opESProcRPPSContr_000.TabIndex = 318
		Me.opESProcRPPSContr_000.TabStop = True
		Me.opESProcRPPSContr_000.Text = "EP"
		Me.ToolTip1.SetToolTip(Me.opESProcRPPSContr_000, "Contribuição Previdenciária do Ente Público")
		Me.opESProcRPPSContr_000.UseVisualStyleBackColor = False
		Me.cmdPlst_052.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_052.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_052.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_052.Location = New System.Drawing.Point(252, 23)
		Me.cmdPlst_052.Name = "cmdPlst_052"
		Me.cmdPlst_052.Picture = CType(resources.GetObject("cmdPlst_052.Picture"), System.Drawing.Image)
		Me.cmdPlst_052.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_052.TabIndex = 316
		Me.cmdPlst_052.Text = "..."
		Me.cmdPlst_052.UseVisualStyleBackColor = False
		Me.Label29_023.AutoSize = True
		Me.Label29_023.BackColor = System.Drawing.SystemColors.Control
		Me.Label29_023.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29_023.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29_023.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29_023.Location = New System.Drawing.Point(8, 220)
		Me.Label29_023.Name = "Label29_023"
		Me.Label29_023.Size = New System.Drawing.Size(74, 13)
		Me.Label29_023.TabIndex = 341
		Me.Label29_023.Text = "Nro. Processo"
		Me.Label29_022.AutoSize = True
		Me.Label29_022.BackColor = System.Drawing.SystemColors.Control
		Me.Label29_022.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29_022.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29_022.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29_022.Location = New System.Drawing.Point(8, 192)
		Me.Label29_022.Name = "Label29_022"
		Me.Label29_022.Size = New System.Drawing.Size(74, 13)
		Me.Label29_022.TabIndex = 340
		Me.Label29_022.Text = "Nro. Processo"
		Me.Label29_021.AutoSize = True
		Me.Label29_021.BackColor = System.Drawing.SystemColors.Control
		Me.Label29_021.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29_021.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29_021.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29_021.Location = New System.Drawing.Point(8, 164)
		Me.Label29_021.Name = "Label29_021"
		Me.Label29_021.Size = New System.Drawing.Size(74, 13)
		Me.Label29_021.TabIndex = 339
		Me.Label29_021.Text = "Nro. Processo"
		Me.Label29_020.AutoSize = True
		Me.Label29_020.BackColor = System.Drawing.SystemColors.Control
		Me.Label29_020.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29_020.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29_020.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29_020.Location = New System.Drawing.Point(8, 136)
		Me.Label29_020.Name = "Label29_020"
		Me.Label29_020.Size = New System.Drawing.Size(74, 13)
		Me.Label29_020.TabIndex = 338
		Me.Label29_020.Text = "Nro. Processo"
		Me.Label29_019.AutoSize = True
		Me.Label29_019.BackColor = System.Drawing.SystemColors.Control
		Me.Label29_019.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29_019.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29_019.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29_019.Location = New System.Drawing.Point(8, 108)
		Me.Label29_019.Name = "Label29_019"
		Me.Label29_019.Size = New System.Drawing.Size(74, 13)
		Me.Label29_019.TabIndex = 337
		Me.Label29_019.Text = "Nro. Processo"
		Me.Label29_018.AutoSize = True
		Me.Label29_018.BackColor = System.Drawing.SystemColors.Control
		Me.Label29_018.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29_018.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29_018.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29_018.Location = New System.Drawing.Point(8, 80)
		Me.Label29_018.Name = "Label29_018"
		Me.Label29_018.Size = New System.Drawing.Size(74, 13)
		Me.Label29_018.TabIndex = 336
		Me.Label29_018.Text = "Nro. Processo"
		Me.Label29_017.AutoSize = True
		Me.Label29_017.BackColor = System.Drawing.SystemColors.Control
		Me.Label29_017.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29_017.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29_017.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29_017.Location = New System.Drawing.Point(8, 52)
		Me.Label29_017.Name = "Label29_017"
		Me.Label29_017.Size = New System.Drawing.Size(74, 13)
		Me.Label29_017.TabIndex = 335
		Me.Label29_017.Text = "Nro. Processo"
		Me.Label29_016.AutoSize = True
		Me.Label29_016.BackColor = System.Drawing.SystemColors.Control
		Me.Label29_016.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label29_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29_016.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29_016.Location = New System.Drawing.Point(8, 24)
		Me.Label29_016.Name = "Label29_016"
		Me.Label29_016.Size = New System.Drawing.Size(74, 13)
		Me.Label29_016.TabIndex = 334
		Me.Label29_016.Text = "Nro. Processo"
		Me.SSTab2_TabPage5.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab2_TabPage5.Controls.Add(Me.Frame18)
		Me.SSTab2_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2_TabPage5.Location = New System.Drawing.Point(4, 24)
		Me.SSTab2_TabPage5.Name = "SSTab2_TabPage5"
		Me.SSTab2_TabPage5.Size = New System.Drawing.Size(465, 313)
		Me.SSTab2_TabPage5.TabIndex = 5
		Me.SSTab2_TabPage5.Text = "Incidências Processos"
		Me.Frame18.BackColor = System.Drawing.SystemColors.Control
		Me.Frame18.Controls.Add(Me.cbESContrSindProc)
		Me.Frame18.Controls.Add(Me.cbESFGTSProc)
		Me.Frame18.Controls.Add(Me.cbESIRRFProc)
		Me.Frame18.Controls.Add(Me.cbESINSSProc)
		Me.Frame18.Controls.Add(Me.cbESContrCPRPProc)
		Me.Frame18.Controls.Add(Me.Label66)
		Me.Frame18.Controls.Add(Me.Label67)
		Me.Frame18.Controls.Add(Me.Label68)
		Me.Frame18.Controls.Add(Me.Label69)
		Me.Frame18.Controls.Add(Me.Label70)
		Me.Frame18.Controls.Add(Me.Label79)
		Me.Frame18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame18.Location = New System.Drawing.Point(12, 12)
		Me.Frame18.Name = "Frame18"
		Me.Frame18.Size = New System.Drawing.Size(449, 289)
		Me.Frame18.TabIndex = 303
		Me.Frame18.TabStop = False
		Me.Frame18.Text = "Definição de Incidências para Processos"
		Me.cbESContrSindProc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESContrSindProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESContrSindProc.Location = New System.Drawing.Point(8, 160)
		Me.cbESContrSindProc.Name = "cbESContrSindProc"
		Me.cbESContrSindProc.Size = New System.Drawing.Size(433, 21)
		Me.cbESContrSindProc.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESContrSindProc.TabIndex = 308
		Me.cbESFGTSProc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESFGTSProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESFGTSProc.Location = New System.Drawing.Point(8, 120)
		Me.cbESFGTSProc.Name = "cbESFGTSProc"
		Me.cbESFGTSProc.Size = New System.Drawing.Size(433, 21)
		Me.cbESFGTSProc.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESFGTSProc.TabIndex = 307
		Me.cbESIRRFProc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESIRRFProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESIRRFProc.Location = New System.Drawing.Point(8, 80)
		Me.cbESIRRFProc.Name = "cbESIRRFProc"
		Me.cbESIRRFProc.Size = New System.Drawing.Size(433, 21)
		Me.cbESIRRFProc.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESIRRFProc.TabIndex = 306
		Me.cbESINSSProc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESINSSProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESINSSProc.Location = New System.Drawing.Point(8, 40)
		Me.cbESINSSProc.Name = "cbESINSSProc"
		Me.cbESINSSProc.Size = New System.Drawing.Size(433, 21)
		Me.cbESINSSProc.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESINSSProc.TabIndex = 305
		Me.cbESContrCPRPProc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESContrCPRPProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESContrCPRPProc.Location = New System.Drawing.Point(8, 200)
		Me.cbESContrCPRPProc.Name = "cbESContrCPRPProc"
		Me.cbESContrCPRPProc.Size = New System.Drawing.Size(433, 21)
		Me.cbESContrCPRPProc.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbESContrCPRPProc.TabIndex = 304
		Me.Label66.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label66.BackColor = System.Drawing.SystemColors.Window
		Me.Label66.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label66.ForeColor = System.Drawing.Color.Blue
		Me.Label66.Location = New System.Drawing.Point(8, 240)
		Me.Label66.Name = "Label66"
		Me.Label66.Size = New System.Drawing.Size(435, 43)
		Me.Label66.TabIndex = 314
		Me.Label66.Text = "Códigos de incidências utilizados para a rubrica em caso de existirem processos c" & _
	"adastrados, não havendo processo cadastrado para a rubrica é utilizado a incidên" & _
	"cia padrão."
		Me.Label67.AutoSize = True
		Me.Label67.BackColor = System.Drawing.SystemColors.Control
		Me.Label67.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label67.Location = New System.Drawing.Point(8, 144)
		Me.Label67.Name = "Label67"
		Me.Label67.Size = New System.Drawing.Size(174, 13)
		Me.Label67.TabIndex = 313
		Me.Label67.Text = "Incidência Tributária Contr. Sindical"
		Me.Label68.AutoSize = True
		Me.Label68.BackColor = System.Drawing.SystemColors.Control
		Me.Label68.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label68.Location = New System.Drawing.Point(8, 104)
		Me.Label68.Name = "Label68"
		Me.Label68.Size = New System.Drawing.Size(134, 13)
		Me.Label68.TabIndex = 312
		Me.Label68.Text = "Incidência Tributária FGTS"
		Me.Label69.AutoSize = True
		Me.Label69.BackColor = System.Drawing.SystemColors.Control
		Me.Label69.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label69.Location = New System.Drawing.Point(8, 64)
		Me.Label69.Name = "Label69"
		Me.Label69.Size = New System.Drawing.Size(131, 13)
		Me.Label69.TabIndex = 311
		Me.Label69.Text = "Incidência Tributária IRRF"
		Me.Label70.AutoSize = True
		Me.Label70.BackColor = System.Drawing.SystemColors.Control
		Me.Label70.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label70.Location = New System.Drawing.Point(8, 24)
		Me.Label70.Name = "Label70"
		Me.Label70.Size = New System.Drawing.Size(194, 13)
		Me.Label70.TabIndex = 310
		Me.Label70.Text = "Incidência Tributária Previdência Social"
		Me.Label79.AutoSize = True
		Me.Label79.BackColor = System.Drawing.SystemColors.Control
		Me.Label79.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label79.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label79.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label79.Location = New System.Drawing.Point(8, 184)
		Me.Label79.Name = "Label79"
		Me.Label79.Size = New System.Drawing.Size(190, 13)
		Me.Label79.TabIndex = 309
		Me.Label79.Text = "Incidência Tributária RPPS/Reg.Militar"
		Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbFilial.Location = New System.Drawing.Point(116, 12)
		Me.cbFilial.Name = "cbFilial"
		Me.cbFilial.Size = New System.Drawing.Size(357, 21)
		Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
		Me.cbFilial.TabIndex = 48
		Me.Label34.AutoSize = True
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(16, 12)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(102, 13)
		Me.Label34.TabIndex = 47
		Me.Label34.Text = "Matriz/Responsável"
		Me.Shape2.BorderColor = System.Drawing.Color.Red
		Me.Shape2.Container = Me.Frame16
		Me.Shape2.Height = 495.0!
		Me.Shape2.Left = 120.0!
		Me.Shape2.Name = "Shape2"
		Me.Shape2.Name6 = "Shape2"
		Me.Shape2.ParentForm = Me
		Me.Shape2.Top = 3120.0!
		Me.Shape2.Width = 2895.0!
		Me.txDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDenom.Location = New System.Drawing.Point(108, 120)
		Me.txDenom.MaxLength = 40
		Me.txDenom.Name = "txDenom"
		Me.txDenom.Size = New System.Drawing.Size(385, 20)
		Me.txDenom.TabIndex = 1
		Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodRub.Location = New System.Drawing.Point(108, 96)
		Me.txCodRub.MaxLength = 4
		Me.txCodRub.Name = "txCodRub"
		Me.txCodRub.Size = New System.Drawing.Size(55, 20)
		Me.txCodRub.TabIndex = 0
		Me.txCodRub.Text = " "
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.AutoRedraw = True
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(528, 39)
		Me.CRTBAR1.TabIndex = 33
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(36, 120)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(73, 13)
		Me.Label2.TabIndex = 19
		Me.Label2.Text = "Denominação"
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(12, 95)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(95, 13)
		Me.Label1.TabIndex = 18
		Me.Label1.Text = "Código da Rubrica"
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(528, 563)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.cmdPlst_005)
		Me.Controls.Add(Me.cmdGrupoRubricas)
		Me.Controls.Add(Me.cmdIncidencias)
		Me.Controls.Add(Me.cmdFolhas)
		Me.Controls.Add(Me.cmdBases)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.txDenom)
		Me.Controls.Add(Me.txCodRub)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.HelpContextID = 60102100
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(378, 88)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76RubricaEdita"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Rubricas"
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		Me.Frame16.ResumeLayout(False)
		Me.Frame16.PerformLayout()
		Me.frAdmPublica.ResumeLayout(False)
		Me.Frame38.ResumeLayout(False)
		Me.frDivCHDia.ResumeLayout(False)
		Me.frESInformativa.ResumeLayout(False)
		Me.SSTab1_TabPage1.ResumeLayout(False)
		Me.frEnqRFx.ResumeLayout(False)
		Me.frRateio.ResumeLayout(False)
		Me.frRateio.PerformLayout()
		Me.SSTab1_TabPage2.ResumeLayout(False)
		Me.SSTab1_TabPage2.PerformLayout()
		Me.frOpImp.ResumeLayout(False)
		Me.SSTab1_TabPage3.ResumeLayout(False)
		Me.Frame17.ResumeLayout(False)
		Me.Frame17.PerformLayout()
		Me.SSTab1_TabPage4.ResumeLayout(False)
		Me.SSTab1_TabPage4.PerformLayout()
		Me.Frame10.ResumeLayout(False)
		Me.Frame13.ResumeLayout(False)
		Me.Frame13.PerformLayout()
		Me.Frame14.ResumeLayout(False)
		Me.Frame14.PerformLayout()
		Me.Frame15.ResumeLayout(False)
		Me.SSTab1_TabPage5.ResumeLayout(False)
		Me.SSTab1_TabPage5.PerformLayout()
		CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab2.ResumeLayout(False)
		Me.SSTab2_TabPage0.ResumeLayout(False)
		CType(Me.SSTab3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab3.ResumeLayout(False)
		Me.SSTab3_TabPage0.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.frESProcINSSContr.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me.Frame7.ResumeLayout(False)
		Me.Frame9.ResumeLayout(False)
		Me.Frame11.ResumeLayout(False)
		Me.Frame12.ResumeLayout(False)
		Me.SSTab3_TabPage1.ResumeLayout(False)
		Me.Frame19.ResumeLayout(False)
		Me.Frame19.PerformLayout()
		Me.Frame27.ResumeLayout(False)
		Me.Frame26.ResumeLayout(False)
		Me.Frame25.ResumeLayout(False)
		Me.Frame24.ResumeLayout(False)
		Me.Frame23.ResumeLayout(False)
		Me.Frame22.ResumeLayout(False)
		Me.Frame21.ResumeLayout(False)
		Me.Frame20.ResumeLayout(False)
		Me.SSTab2_TabPage1.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.SSTab2_TabPage2.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me.SSTab2_TabPage3.ResumeLayout(False)
		Me.Frame8.ResumeLayout(False)
		Me.Frame8.PerformLayout()
		Me.SSTab2_TabPage4.ResumeLayout(False)
		Me.Frame28.ResumeLayout(False)
		Me.Frame28.PerformLayout()
		Me.Frame36.ResumeLayout(False)
		Me.Frame35.ResumeLayout(False)
		Me.Frame34.ResumeLayout(False)
		Me.Frame33.ResumeLayout(False)
		Me.Frame32.ResumeLayout(False)
		Me.Frame31.ResumeLayout(False)
		Me.Frame30.ResumeLayout(False)
		Me.Frame29.ResumeLayout(False)
		Me.SSTab2_TabPage5.ResumeLayout(False)
		Me.Frame18.ResumeLayout(False)
		Me.Frame18.PerformLayout()
		CType(Me.Shape2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
