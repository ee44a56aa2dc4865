Partial Class f76RubricaEditaESocial30
        Inherits VBLibrary.VB6Form

    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.   
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaEditaESocial30))
        Me.cmdPlst_042.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_042.TabIndex = 212
        Me.cmdPlst_042.Text = "..."
        Me.cmdPlst_042.UseVisualStyleBackColor = False
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.opESProc6INSSContr_000)
        Me.Frame11.Controls.Add(Me.opESProc6INSSContr_001)
        Me.Frame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(289, 185)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Size = New System.Drawing.Size(143, 29)
        Me.Frame11.TabIndex = 209
        Me.Frame11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame11, "Extensão da Decisão Contribuições")
        Me.opESProc6INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc6INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc6INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc6INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc6INSSContr_000.Name = "opESProc6INSSContr_000"
        Me.opESProc6INSSContr_000.Size = New System.Drawing.Size(47, 16)
        Me.opESProc6INSSContr_000.TabIndex = 211
        Me.opESProc6INSSContr_000.TabStop = True
        Me.opESProc6INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc6INSSContr_000, "Patronal")
        Me.opESProc6INSSContr_000.UseVisualStyleBackColor = False
        Me.opESProc6INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc6INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc6INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc6INSSContr_001.Location = New System.Drawing.Point(55, 10)
        Me.opESProc6INSSContr_001.Name = "opESProc6INSSContr_001"
        Me.opESProc6INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc6INSSContr_001.TabIndex = 210
        Me.opESProc6INSSContr_001.TabStop = True
        Me.opESProc6INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc6INSSContr_001, "Patronal + Segurados")
        Me.opESProc6INSSContr_001.UseVisualStyleBackColor = False
        Me.txESProcINSS6.Enabled = False
        Me.txESProcINSS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS6.Location = New System.Drawing.Point(96, 192)
        Me.txESProcINSS6.Name = "txESProcINSS6"
        Me.txESProcINSS6.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS6.TabIndex = 208
        Me.cmdPlst_043.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_043.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_043.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_043.Location = New System.Drawing.Point(264, 219)
        Me.cmdPlst_043.Name = "cmdPlst_043"
        Me.cmdPlst_043.Picture = CType(resources.GetObject("cmdPlst_043.Picture"), System.Drawing.Image)
        Me.cmdPlst_043.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_043.TabIndex = 207
        Me.cmdPlst_043.Text = "..."
        Me.cmdPlst_043.UseVisualStyleBackColor = False
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me.opESProc7INSSContr_000)
        Me.Frame12.Controls.Add(Me.opESProc7INSSContr_001)
        Me.Frame12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Location = New System.Drawing.Point(289, 213)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.Size = New System.Drawing.Size(143, 29)
        Me.Frame12.TabIndex = 204
        Me.Frame12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame12, "Extensão da Decisão Contribuições")
        Me.opESProc7INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc7INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc7INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc7INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc7INSSContr_000.Name = "opESProc7INSSContr_000"
        Me.opESProc7INSSContr_000.Size = New System.Drawing.Size(47, 16)
        Me.opESProc7INSSContr_000.TabIndex = 206
        Me.opESProc7INSSContr_000.TabStop = True
        Me.opESProc7INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc7INSSContr_000, "Patronal")
        Me.opESProc7INSSContr_000.UseVisualStyleBackColor = False
        Me.opESProc7INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc7INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc7INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc7INSSContr_001.Location = New System.Drawing.Point(55, 10)
        Me.opESProc7INSSContr_001.Name = "opESProc7INSSContr_001"
        Me.opESProc7INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc7INSSContr_001.TabIndex = 205
        Me.opESProc7INSSContr_001.TabStop = True
        Me.opESProc7INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc7INSSContr_001, "Patronal + Segurados")
        Me.opESProc7INSSContr_001.UseVisualStyleBackColor = False
        Me.txESProcINSS7.Enabled = False
        Me.txESProcINSS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS7.Location = New System.Drawing.Point(96, 220)
        Me.txESProcINSS7.Name = "txESProcINSS7"
        Me.txESProcINSS7.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS7.TabIndex = 203
        Me.Label29_000.AutoSize = True
        Me.Label29_000.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_000.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_000.Location = New System.Drawing.Point(4, 27)
        Me.Label29_000.Name = "Label29_000"
        Me.Label29_000.Size = New System.Drawing.Size(89, 13)
        Me.Label29_000.TabIndex = 250
        Me.Label29_000.Text = "Nro. do Processo"
        Me.Label29_001.AutoSize = True
        Me.Label29_001.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_001.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_001.Location = New System.Drawing.Point(4, 55)
        Me.Label29_001.Name = "Label29_001"
        Me.Label29_001.Size = New System.Drawing.Size(89, 13)
        Me.Label29_001.TabIndex = 249
        Me.Label29_001.Text = "Nro. do Processo"
        Me.Label29_002.AutoSize = True
        Me.Label29_002.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_002.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_002.Location = New System.Drawing.Point(4, 83)
        Me.Label29_002.Name = "Label29_002"
        Me.Label29_002.Size = New System.Drawing.Size(89, 13)
        Me.Label29_002.TabIndex = 248
        Me.Label29_002.Text = "Nro. do Processo"
        Me.Label29_003.AutoSize = True
        Me.Label29_003.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_003.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_003.Location = New System.Drawing.Point(4, 111)
        Me.Label29_003.Name = "Label29_003"
        Me.Label29_003.Size = New System.Drawing.Size(89, 13)
        Me.Label29_003.TabIndex = 247
        Me.Label29_003.Text = "Nro. do Processo"
        Me.Label29_004.AutoSize = True
        Me.Label29_004.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_004.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_004.Location = New System.Drawing.Point(4, 139)
        Me.Label29_004.Name = "Label29_004"
        Me.Label29_004.Size = New System.Drawing.Size(89, 13)
        Me.Label29_004.TabIndex = 246
        Me.Label29_004.Text = "Nro. do Processo"
        Me.Label29_005.AutoSize = True
        Me.Label29_005.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_005.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_005.Location = New System.Drawing.Point(4, 167)
        Me.Label29_005.Name = "Label29_005"
        Me.Label29_005.Size = New System.Drawing.Size(89, 13)
        Me.Label29_005.TabIndex = 245
        Me.Label29_005.Text = "Nro. do Processo"
        Me.Label29_006.AutoSize = True
        Me.Label29_006.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_006.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_006.Location = New System.Drawing.Point(4, 195)
        Me.Label29_006.Name = "Label29_006"
        Me.Label29_006.Size = New System.Drawing.Size(89, 13)
        Me.Label29_006.TabIndex = 244
        Me.Label29_006.Text = "Nro. do Processo"
        Me.Label29_007.AutoSize = True
        Me.Label29_007.BackColor = System.Drawing.SystemColors.Control
        Me.Label29_007.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label29_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29_007.Location = New System.Drawing.Point(4, 223)
        Me.Label29_007.Name = "Label29_007"
        Me.Label29_007.Size = New System.Drawing.Size(89, 13)
        Me.Label29_007.TabIndex = 243
        Me.Label29_007.Text = "Nro. do Processo"
        Me.SSTab3_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab3_TabPage1.Controls.Add(Me.Frame19)
        Me.SSTab3_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab3_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab3_TabPage1.Name = "SSTab3_TabPage1"
        Me.SSTab3_TabPage1.Size = New System.Drawing.Size(459, 277)
        Me.SSTab3_TabPage1.TabIndex = 1
        Me.SSTab3_TabPage1.Text = "Processos Contribuição Previdenciária"
        Me.Frame19.BackColor = System.Drawing.SystemColors.Control
        Me.Frame19.Controls.Add(Me.txESProcINSS15)
        Me.Frame19.Controls.Add(Me.Frame27)
        Me.Frame19.Controls.Add(Me.cmdPlst_051)
        Me.Frame19.Controls.Add(Me.txESProcINSS14)
        Me.Frame19.Controls.Add(Me.Frame26)
        Me.Frame19.Controls.Add(Me.cmdPlst_050)
        Me.Frame19.Controls.Add(Me.txESProcINSS13)
        Me.Frame19.Controls.Add(Me.Frame25)
        Me.Frame19.Controls.Add(Me.cmdPlst_049)
        Me.Frame19.Controls.Add(Me.txESProcINSS12)
        Me.Frame19.Controls.Add(Me.Frame24)
        Me.Frame19.Controls.Add(Me.cmdPlst_048)
        Me.Frame19.Controls.Add(Me.txESProcINSS11)
        Me.Frame19.Controls.Add(Me.Frame23)
        Me.Frame19.Controls.Add(Me.cmdPlst_047)
        Me.Frame19.Controls.Add(Me.txESProcINSS10)
        Me.Frame19.Controls.Add(Me.Frame22)
        Me.Frame19.Controls.Add(Me.cmdPlst_046)
        Me.Frame19.Controls.Add(Me.txESProcINSS9)
        Me.Frame19.Controls.Add(Me.Frame21)
        Me.Frame19.Controls.Add(Me.cmdPlst_045)
        Me.Frame19.Controls.Add(Me.txESProcINSS8)
        Me.Frame19.Controls.Add(Me.Frame20)
        Me.Frame19.Controls.Add(Me.cmdPlst_044)
        Me.Frame19.Controls.Add(Me.Label29_015)
        Me.Frame19.Controls.Add(Me.Label29_014)
        Me.Frame19.Controls.Add(Me.Label29_013)
        Me.Frame19.Controls.Add(Me.Label29_012)
        Me.Frame19.Controls.Add(Me.Label29_011)
        Me.Frame19.Controls.Add(Me.Label29_010)
        Me.Frame19.Controls.Add(Me.Label29_009)
        Me.Frame19.Controls.Add(Me.Label29_008)
        Me.Frame19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame19.Location = New System.Drawing.Point(12, 8)
        Me.Frame19.Name = "Frame19"
        Me.Frame19.Size = New System.Drawing.Size(437, 249)
        Me.Frame19.TabIndex = 251
        Me.Frame19.TabStop = False
        Me.Frame19.Text = "Processo Contribuição Previdenciária/Extensão da Decisão  (Processos Emp Logada)"
        Me.txESProcINSS15.Enabled = False
        Me.txESProcINSS15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS15.Location = New System.Drawing.Point(96, 220)
        Me.txESProcINSS15.Name = "txESProcINSS15"
        Me.txESProcINSS15.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS15.TabIndex = 291
        Me.Frame27.BackColor = System.Drawing.SystemColors.Control
        Me.Frame27.Controls.Add(Me.opESProc15INSSContr_001)
        Me.Frame27.Controls.Add(Me.opESProc15INSSContr_000)
        Me.Frame27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame27.Location = New System.Drawing.Point(289, 213)
        Me.Frame27.Name = "Frame27"
        Me.Frame27.Size = New System.Drawing.Size(144, 29)
        Me.Frame27.TabIndex = 288
        Me.Frame27.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame27, "Extensão da Decisão Contribuições")
        Me.opESProc15INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc15INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc15INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc15INSSContr_001.Location = New System.Drawing.Point(57, 9)
        Me.opESProc15INSSContr_001.Name = "opESProc15INSSContr_001"
        Me.opESProc15INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc15INSSContr_001.TabIndex = 290
        Me.opESProc15INSSContr_001.TabStop = True
        Me.opESProc15INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc15INSSContr_001, "Patronal + Segurados")
        Me.opESProc15INSSContr_001.UseVisualStyleBackColor = False
        Me.opESProc15INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc15INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc15INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc15INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc15INSSContr_000.Name = "opESProc15INSSContr_000"
        Me.opESProc15INSSContr_000.Size = New System.Drawing.Size(49, 17)
        Me.opESProc15INSSContr_000.TabIndex = 289
        Me.opESProc15INSSContr_000.TabStop = True
        Me.opESProc15INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc15INSSContr_000, "Patronal")
        Me.opESProc15INSSContr_000.UseVisualStyleBackColor = False
        Me.cmdPlst_051.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_051.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_051.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_051.Location = New System.Drawing.Point(264, 219)
        Me.cmdPlst_051.Name = "cmdPlst_051"
        Me.cmdPlst_051.Picture = CType(resources.GetObject("cmdPlst_051.Picture"), System.Drawing.Image)
        Me.cmdPlst_051.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_051.TabIndex = 287
        Me.cmdPlst_051.Text = "..."
        Me.cmdPlst_051.UseVisualStyleBackColor = False
        Me.txESProcINSS14.Enabled = False
        Me.txESProcINSS14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS14.Location = New System.Drawing.Point(96, 192)
        Me.txESProcINSS14.Name = "txESProcINSS14"
        Me.txESProcINSS14.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS14.TabIndex = 286
        Me.Frame26.BackColor = System.Drawing.SystemColors.Control
        Me.Frame26.Controls.Add(Me.opESProc14INSSContr_001)
        Me.Frame26.Controls.Add(Me.opESProc14INSSContr_000)
        Me.Frame26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame26.Location = New System.Drawing.Point(289, 185)
        Me.Frame26.Name = "Frame26"
        Me.Frame26.Size = New System.Drawing.Size(144, 29)
        Me.Frame26.TabIndex = 283
        Me.Frame26.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame26, "Extensão da Decisão Contribuições")
        Me.opESProc14INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc14INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc14INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc14INSSContr_001.Location = New System.Drawing.Point(57, 9)
        Me.opESProc14INSSContr_001.Name = "opESProc14INSSContr_001"
        Me.opESProc14INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc14INSSContr_001.TabIndex = 285
        Me.opESProc14INSSContr_001.TabStop = True
        Me.opESProc14INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc14INSSContr_001, "Patronal + Segurados")
        Me.opESProc14INSSContr_001.UseVisualStyleBackColor = False
        Me.opESProc14INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc14INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc14INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc14INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc14INSSContr_000.Name = "opESProc14INSSContr_000"
        Me.opESProc14INSSContr_000.Size = New System.Drawing.Size(49, 17)
        Me.opESProc14INSSContr_000.TabIndex = 284
        Me.opESProc14INSSContr_000.TabStop = True
        Me.opESProc14INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc14INSSContr_000, "Patronal")
        Me.opESProc14INSSContr_000.UseVisualStyleBackColor = False
        Me.cmdPlst_050.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_050.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_050.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_050.Location = New System.Drawing.Point(264, 191)
        Me.cmdPlst_050.Name = "cmdPlst_050"
        Me.cmdPlst_050.Picture = CType(resources.GetObject("cmdPlst_050.Picture"), System.Drawing.Image)
        Me.cmdPlst_050.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_050.TabIndex = 282
        Me.cmdPlst_050.Text = "..."
        Me.cmdPlst_050.UseVisualStyleBackColor = False
        Me.txESProcINSS13.Enabled = False
        Me.txESProcINSS13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS13.Location = New System.Drawing.Point(96, 164)
        Me.txESProcINSS13.Name = "txESProcINSS13"
        Me.txESProcINSS13.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS13.TabIndex = 281
        Me.Frame25.BackColor = System.Drawing.SystemColors.Control
        Me.Frame25.Controls.Add(Me.opESProc13INSSContr_001)
        Me.Frame25.Controls.Add(Me.opESProc13INSSContr_000)
        Me.Frame25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame25.Location = New System.Drawing.Point(289, 157)
        Me.Frame25.Name = "Frame25"
        Me.Frame25.Size = New System.Drawing.Size(144, 29)
        Me.Frame25.TabIndex = 278
        Me.Frame25.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame25, "Extensão da Decisão Contribuições")
        Me.opESProc13INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc13INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc13INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc13INSSContr_001.Location = New System.Drawing.Point(57, 9)
        Me.opESProc13INSSContr_001.Name = "opESProc13INSSContr_001"
        Me.opESProc13INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc13INSSContr_001.TabIndex = 280
        Me.opESProc13INSSContr_001.TabStop = True
        Me.opESProc13INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc13INSSContr_001, "Patronal + Segurados")
        Me.opESProc13INSSContr_001.UseVisualStyleBackColor = False
        Me.opESProc13INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc13INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc13INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc13INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc13INSSContr_000.Name = "opESProc13INSSContr_000"
        Me.opESProc13INSSContr_000.Size = New System.Drawing.Size(49, 17)
        Me.opESProc13INSSContr_000.TabIndex = 279
        Me.opESProc13INSSContr_000.TabStop = True
        Me.opESProc13INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc13INSSContr_000, "Patronal")
        Me.opESProc13INSSContr_000.UseVisualStyleBackColor = False
        Me.cmdPlst_049.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_049.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_049.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_049.Location = New System.Drawing.Point(264, 163)
        Me.cmdPlst_049.Name = "cmdPlst_049"
        Me.cmdPlst_049.Picture = CType(resources.GetObject("cmdPlst_049.Picture"), System.Drawing.Image)
        Me.cmdPlst_049.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_049.TabIndex = 277
        Me.cmdPlst_049.Text = "..."
        Me.cmdPlst_049.UseVisualStyleBackColor = False
        Me.txESProcINSS12.Enabled = False
        Me.txESProcINSS12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS12.Location = New System.Drawing.Point(96, 136)
        Me.txESProcINSS12.Name = "txESProcINSS12"
        Me.txESProcINSS12.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS12.TabIndex = 276
        Me.Frame24.BackColor = System.Drawing.SystemColors.Control
        Me.Frame24.Controls.Add(Me.opESProc12INSSContr_001)
        Me.Frame24.Controls.Add(Me.opESProc12INSSContr_000)
        Me.Frame24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame24.Location = New System.Drawing.Point(289, 129)
        Me.Frame24.Name = "Frame24"
        Me.Frame24.Size = New System.Drawing.Size(144, 29)
        Me.Frame24.TabIndex = 273
        Me.Frame24.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame24, "Extensão da Decisão Contribuições")
        Me.opESProc12INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc12INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc12INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc12INSSContr_001.Location = New System.Drawing.Point(57, 9)
        Me.opESProc12INSSContr_001.Name = "opESProc12INSSContr_001"
        Me.opESProc12INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc12INSSContr_001.TabIndex = 275
        Me.opESProc12INSSContr_001.TabStop = True
        Me.opESProc12INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc12INSSContr_001, "Patronal + Segurados")
        Me.opESProc12INSSContr_001.UseVisualStyleBackColor = False
        Me.opESProc12INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc12INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc12INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc12INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc12INSSContr_000.Name = "opESProc12INSSContr_000"
        Me.opESProc12INSSContr_000.Size = New System.Drawing.Size(49, 17)
        Me.opESProc12INSSContr_000.TabIndex = 274
        Me.opESProc12INSSContr_000.TabStop = True
        Me.opESProc12INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc12INSSContr_000, "Patronal")
        Me.opESProc12INSSContr_000.UseVisualStyleBackColor = False
        Me.cmdPlst_048.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_048.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_048.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_048.Location = New System.Drawing.Point(264, 135)
        Me.cmdPlst_048.Name = "cmdPlst_048"
        Me.cmdPlst_048.Picture = CType(resources.GetObject("cmdPlst_048.Picture"), System.Drawing.Image)
        Me.cmdPlst_048.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_048.TabIndex = 272
        Me.cmdPlst_048.Text = "..."
        Me.cmdPlst_048.UseVisualStyleBackColor = False
        Me.txESProcINSS11.Enabled = False
        Me.txESProcINSS11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS11.Location = New System.Drawing.Point(96, 108)
        Me.txESProcINSS11.Name = "txESProcINSS11"
        Me.txESProcINSS11.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS11.TabIndex = 271
        Me.Frame23.BackColor = System.Drawing.SystemColors.Control
        Me.Frame23.Controls.Add(Me.opESProc11INSSContr_001)
        Me.Frame23.Controls.Add(Me.opESProc11INSSContr_000)
        Me.Frame23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame23.Location = New System.Drawing.Point(289, 101)
        Me.Frame23.Name = "Frame23"
        Me.Frame23.Size = New System.Drawing.Size(144, 29)
        Me.Frame23.TabIndex = 268
        Me.Frame23.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame23, "Extensão da Decisão Contribuições")
        Me.opESProc11INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc11INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc11INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc11INSSContr_001.Location = New System.Drawing.Point(57, 9)
        Me.opESProc11INSSContr_001.Name = "opESProc11INSSContr_001"
        Me.opESProc11INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc11INSSContr_001.TabIndex = 270
        Me.opESProc11INSSContr_001.TabStop = True
        Me.opESProc11INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc11INSSContr_001, "Patronal + Segurados")
        Me.opESProc11INSSContr_001.UseVisualStyleBackColor = False
        Me.opESProc11INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc11INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc11INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc11INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc11INSSContr_000.Name = "opESProc11INSSContr_000"
        Me.opESProc11INSSContr_000.Size = New System.Drawing.Size(49, 17)
        Me.opESProc11INSSContr_000.TabIndex = 269
        Me.opESProc11INSSContr_000.TabStop = True
        Me.opESProc11INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc11INSSContr_000, "Patronal")
        Me.opESProc11INSSContr_000.UseVisualStyleBackColor = False
        Me.cmdPlst_047.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_047.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_047.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_047.Location = New System.Drawing.Point(264, 107)
        Me.cmdPlst_047.Name = "cmdPlst_047"
        Me.cmdPlst_047.Picture = CType(resources.GetObject("cmdPlst_047.Picture"), System.Drawing.Image)
        Me.cmdPlst_047.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_047.TabIndex = 267
        Me.cmdPlst_047.Text = "..."
        Me.cmdPlst_047.UseVisualStyleBackColor = False
        Me.txESProcINSS10.Enabled = False
        Me.txESProcINSS10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS10.Location = New System.Drawing.Point(96, 80)
        Me.txESProcINSS10.Name = "txESProcINSS10"
        Me.txESProcINSS10.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS10.TabIndex = 266
        Me.Frame22.BackColor = System.Drawing.SystemColors.Control
        Me.Frame22.Controls.Add(Me.opESProc10INSSContr_000)
        Me.Frame22.Controls.Add(Me.opESProc10INSSContr_001)
        Me.Frame22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame22.Location = New System.Drawing.Point(289, 73)
        Me.Frame22.Name = "Frame22"
        Me.Frame22.Size = New System.Drawing.Size(144, 29)
        Me.Frame22.TabIndex = 263
        Me.Frame22.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame22, "Extensão da Decisão Contribuições")
        Me.opESProc10INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc10INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc10INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc10INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc10INSSContr_000.Name = "opESProc10INSSContr_000"
        Me.opESProc10INSSContr_000.Size = New System.Drawing.Size(49, 17)
        Me.opESProc10INSSContr_000.TabIndex = 265
        Me.opESProc10INSSContr_000.TabStop = True
        Me.opESProc10INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc10INSSContr_000, "Patronal")
        Me.opESProc10INSSContr_000.UseVisualStyleBackColor = False
        Me.opESProc10INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc10INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc10INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc10INSSContr_001.Location = New System.Drawing.Point(57, 9)
        Me.opESProc10INSSContr_001.Name = "opESProc10INSSContr_001"
        Me.opESProc10INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc10INSSContr_001.TabIndex = 264
        Me.opESProc10INSSContr_001.TabStop = True
        Me.opESProc10INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc10INSSContr_001, "Patronal + Segurados")
        Me.opESProc10INSSContr_001.UseVisualStyleBackColor = False
        Me.cmdPlst_046.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_046.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_046.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_046.Location = New System.Drawing.Point(264, 79)
        Me.cmdPlst_046.Name = "cmdPlst_046"
        Me.cmdPlst_046.Picture = CType(resources.GetObject("cmdPlst_046.Picture"), System.Drawing.Image)
        Me.cmdPlst_046.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_046.TabIndex = 262
        Me.cmdPlst_046.Text = "..."
        Me.cmdPlst_046.UseVisualStyleBackColor = False
        Me.txESProcINSS9.Enabled = False
        Me.txESProcINSS9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS9.Location = New System.Drawing.Point(96, 52)
        Me.txESProcINSS9.Name = "txESProcINSS9"
        Me.txESProcINSS9.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS9.TabIndex = 261
        Me.Frame21.BackColor = System.Drawing.SystemColors.Control
        Me.Frame21.Controls.Add(Me.opESProc9INSSContr_001)
        Me.Frame21.Controls.Add(Me.opESProc9INSSContr_000)
        Me.Frame21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame21.Location = New System.Drawing.Point(289, 45)
        Me.Frame21.Name = "Frame21"
        Me.Frame21.Size = New System.Drawing.Size(144, 29)
        Me.Frame21.TabIndex = 258
        Me.Frame21.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame21, "Extensão da Decisão Contribuições")
        Me.opESProc9INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc9INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc9INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc9INSSContr_001.Location = New System.Drawing.Point(57, 9)
        Me.opESProc9INSSContr_001.Name = "opESProc9INSSContr_001"
        Me.opESProc9INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc9INSSContr_001.TabIndex = 260
        Me.opESProc9INSSContr_001.TabStop = True
        Me.opESProc9INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc9INSSContr_001, "Patronal + Segurados")
        Me.opESProc9INSSContr_001.UseVisualStyleBackColor = False
        Me.opESProc9INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc9INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc9INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc9INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc9INSSContr_000.Name = "opESProc9INSSContr_000"
        Me.opESProc9INSSContr_000.Size = New System.Drawing.Size(49, 17)
        Me.opESProc9INSSContr_000.TabIndex = 259
        Me.opESProc9INSSContr_000.TabStop = True
        Me.opESProc9INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc9INSSContr_000, "Patronal")
        Me.opESProc9INSSContr_000.UseVisualStyleBackColor = False
        Me.cmdPlst_045.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_045.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_045.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_045.Location = New System.Drawing.Point(264, 51)
        Me.cmdPlst_045.Name = "cmdPlst_045"
        Me.cmdPlst_045.Picture = CType(resources.GetObject("cmdPlst_045.Picture"), System.Drawing.Image)
        Me.cmdPlst_045.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_045.TabIndex = 257
        Me.cmdPlst_045.Text = "..."
        Me.cmdPlst_045.UseVisualStyleBackColor = False
        Me.txESProcINSS8.Enabled = False
        Me.txESProcINSS8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS8.Location = New System.Drawing.Point(96, 24)
        Me.txESProcINSS8.Name = "txESProcINSS8"
        Me.txESProcINSS8.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS8.TabIndex = 256
        Me.Frame20.BackColor = System.Drawing.SystemColors.Control
        Me.Frame20.Controls.Add(Me.opESProc8INSSContr_000)
        Me.Frame20.Controls.Add(Me.opESProc8INSSContr_001)
        Me.Frame20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame20.Location = New System.Drawing.Point(289, 17)
        Me.Frame20.Name = "Frame20"
        Me.Frame20.Size = New System.Drawing.Size(144, 29)
        Me.Frame20.TabIndex = 253
        Me.Frame20.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame20, "Extensão da Decisão Contribuições")
        Me.opESProc8INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc8INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc8INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc8INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc8INSSContr_000.Name = "opESProc8INSSContr_000"
        Me.opESProc8INSSContr_000.Size = New System.Drawing.Size(49, 17)
        Me.opESProc8INSSContr_000.TabIndex = 255
        Me.opESProc8INSSContr_000.TabStop = True
        Me.opESProc8INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc8INSSContr_000, "Patronal")
        Me.opESProc8INSSContr_000.UseVisualStyleBackColor = False
        Me.opESProc8INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc8INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc8INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc8INSSContr_001.Location = New System.Drawing.Point(57, 9)
        Me.opESProc8INSSContr_001.Name = "opESProc8INSSContr_001"
        Me.opESProc8INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc8INSSContr_001.TabIndex = 254
        Me.opESProc8INSSContr_001.TabStop = True
    End Sub
End Class
