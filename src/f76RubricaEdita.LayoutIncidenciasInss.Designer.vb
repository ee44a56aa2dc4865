Partial Class f76RubricaEdita
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaEdita))
        Me.chkESRepResc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkESRepResc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkESRepResc.Location = New System.Drawing.Point(92, 32)
        Me.chkESRepResc.Name = "chkESRepResc"
        Me.chkESRepResc.Size = New System.Drawing.Size(74, 15)
        Me.chkESRepResc.TabIndex = 54
        Me.chkESRepResc.Text = "Av.Prévio"
        Me.chkESRepResc.UseVisualStyleBackColor = False
        Me.chkESRepFerias.BackColor = System.Drawing.SystemColors.Control
        Me.chkESRepFerias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkESRepFerias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkESRepFerias.Location = New System.Drawing.Point(92, 16)
        Me.chkESRepFerias.Name = "chkESRepFerias"
        Me.chkESRepFerias.Size = New System.Drawing.Size(58, 15)
        Me.chkESRepFerias.TabIndex = 53
        Me.chkESRepFerias.Text = "Férias"
        Me.chkESRepFerias.UseVisualStyleBackColor = False
        Me.chkESRep13S.BackColor = System.Drawing.SystemColors.Control
        Me.chkESRep13S.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkESRep13S.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkESRep13S.Location = New System.Drawing.Point(8, 32)
        Me.chkESRep13S.Name = "chkESRep13S"
        Me.chkESRep13S.Size = New System.Drawing.Size(78, 15)
        Me.chkESRep13S.TabIndex = 52
        Me.chkESRep13S.Text = "13º Salário"
        Me.chkESRep13S.UseVisualStyleBackColor = False
        Me.chkESRepDSR.BackColor = System.Drawing.SystemColors.Control
        Me.chkESRepDSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkESRepDSR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkESRepDSR.Location = New System.Drawing.Point(8, 16)
        Me.chkESRepDSR.Name = "chkESRepDSR"
        Me.chkESRepDSR.Size = New System.Drawing.Size(50, 15)
        Me.chkESRepDSR.TabIndex = 51
        Me.chkESRepDSR.Text = "DSR"
        Me.chkESRepDSR.UseVisualStyleBackColor = False
        Me.Frame13.BackColor = System.Drawing.SystemColors.Control
        Me.Frame13.Controls.Add(Me.chkAlimFator)
        Me.Frame13.Controls.Add(Me.txESFator)
        Me.Frame13.Controls.Add(Me.Label28)
        Me.Frame13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame13.Location = New System.Drawing.Point(12, 48)
        Me.Frame13.Name = "Frame13"
        Me.Frame13.Size = New System.Drawing.Size(461, 53)
        Me.Frame13.TabIndex = 152
        Me.Frame13.TabStop = False
        Me.chkAlimFator.BackColor = System.Drawing.SystemColors.Control
        Me.chkAlimFator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlimFator.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAlimFator.Location = New System.Drawing.Point(120, 12)
        Me.chkAlimFator.Name = "chkAlimFator"
        Me.chkAlimFator.Size = New System.Drawing.Size(332, 37)
        Me.chkAlimFator.TabIndex = 155
        Me.chkAlimFator.Text = "Fator alimentado a partir da referência da rubrica da ficha financeira."
        Me.ToolTip1.SetToolTip(Me.chkAlimFator, "O fator da rubrica dos eventos de remuneração são alimentados dinamicamente a par" &
                "tir da referência da rubrica.")
        Me.chkAlimFator.UseVisualStyleBackColor = False
        Me.txESFator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESFator.Location = New System.Drawing.Point(8, 28)
        Me.txESFator.MaxLength = 6
        Me.txESFator.Multiline = True
        Me.txESFator.Name = "txESFator"
        Me.txESFator.Size = New System.Drawing.Size(105, 19)
        Me.txESFator.TabIndex = 153
        Me.txESFator.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentBackStyleDoNotUse
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(5, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(111, 13)
        Me.Label28.TabIndex = 154
        Me.Label28.Text = "Fator, Perc. (H.Extras)"
        Me.Frame14.BackColor = System.Drawing.SystemColors.Control
        Me.Frame14.Controls.Add(Me.chkAlimVlUnit)
        Me.Frame14.Controls.Add(Me.txESVlUnit)
        Me.Frame14.Controls.Add(Me.Label65)
        Me.Frame14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame14.Location = New System.Drawing.Point(12, 104)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.Size = New System.Drawing.Size(298, 49)
        Me.Frame14.TabIndex = 156
        Me.Frame14.TabStop = False
        Me.chkAlimVlUnit.BackColor = System.Drawing.SystemColors.Control
        Me.chkAlimVlUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAlimVlUnit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAlimVlUnit.Location = New System.Drawing.Point(116, 8)
        Me.chkAlimVlUnit.Name = "chkAlimVlUnit"
        Me.chkAlimVlUnit.Size = New System.Drawing.Size(175, 37)
        Me.chkAlimVlUnit.TabIndex = 158
        Me.chkAlimVlUnit.Text = "Valor Unitário alimentado a partir da referência da rubrica da ficha financeira."
        Me.ToolTip1.SetToolTip(Me.chkAlimVlUnit, "O fator da rubrica dos eventos de remuneração são alimentados dinamicamente a par" &
                "tir da referência da rubrica.")
        Me.chkAlimVlUnit.UseVisualStyleBackColor = False
        Me.txESVlUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESVlUnit.Location = New System.Drawing.Point(8, 24)
        Me.txESVlUnit.MaxLength = 16
        Me.txESVlUnit.Multiline = True
        Me.txESVlUnit.Name = "txESVlUnit"
        Me.txESVlUnit.Size = New System.Drawing.Size(105, 19)
        Me.txESVlUnit.TabIndex = 157
        Me.txESVlUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.SystemColors.Control
        Me.Label65.BackStyle = VBLibrary.VB6BackStyleConstants.VB6TransparentBackStyleDoNotUse
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(5, 8)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(70, 13)
        Me.Label65.TabIndex = 159
        Me.Label65.Text = "Valor Unitário"
        Me.Frame15.BackColor = System.Drawing.SystemColors.Control
        Me.Frame15.Controls.Add(Me.opCompEvento_002)
        Me.Frame15.Controls.Add(Me.opCompEvento_001)
        Me.Frame15.Controls.Add(Me.opCompEvento_000)
        Me.Frame15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame15.Location = New System.Drawing.Point(316, 104)
        Me.Frame15.Name = "Frame15"
        Me.Frame15.Size = New System.Drawing.Size(170, 66)
        Me.Frame15.TabIndex = 160
        Me.Frame15.TabStop = False
        Me.Frame15.Text = "Integração Eventos"
        Me.opCompEvento_002.BackColor = System.Drawing.SystemColors.Control
        Me.opCompEvento_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCompEvento_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCompEvento_002.Location = New System.Drawing.Point(8, 47)
        Me.opCompEvento_002.Name = "opCompEvento_002"
        Me.opCompEvento_002.Size = New System.Drawing.Size(149, 15)
        Me.opCompEvento_002.TabIndex = 163
        Me.opCompEvento_002.TabStop = True
        Me.opCompEvento_002.Text = "N/A"
        Me.ToolTip1.SetToolTip(Me.opCompEvento_002, "Rubrica integra o evento de Pagamento do Rendimento do Trabalho (S-1210).")
        Me.opCompEvento_002.UseVisualStyleBackColor = False
        Me.opCompEvento_001.BackColor = System.Drawing.SystemColors.Control
        Me.opCompEvento_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCompEvento_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCompEvento_001.Location = New System.Drawing.Point(8, 31)
        Me.opCompEvento_001.Name = "opCompEvento_001"
        Me.opCompEvento_001.Size = New System.Drawing.Size(149, 15)
        Me.opCompEvento_001.TabIndex = 162
        Me.opCompEvento_001.TabStop = True
        Me.opCompEvento_001.Text = "Eventos de Pagamentos"
        Me.ToolTip1.SetToolTip(Me.opCompEvento_001, "Rubrica integra o evento de Pagamento do Rendimento do Trabalho (S-1210).")
        Me.opCompEvento_001.UseVisualStyleBackColor = False
        Me.opCompEvento_000.BackColor = System.Drawing.SystemColors.Control
        Me.opCompEvento_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCompEvento_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCompEvento_000.Location = New System.Drawing.Point(8, 15)
        Me.opCompEvento_000.Name = "opCompEvento_000"
        Me.opCompEvento_000.Size = New System.Drawing.Size(149, 15)
        Me.opCompEvento_000.TabIndex = 161
        Me.opCompEvento_000.TabStop = True
        Me.opCompEvento_000.Text = "Eventos de Remuneração"
        Me.ToolTip1.SetToolTip(Me.opCompEvento_000, "Rubrica integra os eventos de Remuneração (S-1200, S-1202, S-1207).")
        Me.opCompEvento_000.UseVisualStyleBackColor = False
        Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage5.Controls.Add(Me.SSTab2)
        Me.SSTab1_TabPage5.Controls.Add(Me.cbFilial)
        Me.SSTab1_TabPage5.Controls.Add(Me.Label34)
        Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
        Me.SSTab1_TabPage5.Size = New System.Drawing.Size(506, 357)
        Me.SSTab1_TabPage5.TabIndex = 5
        Me.SSTab1_TabPage5.Text = "eSocial Processos"
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage2)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage3)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage4)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage5)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(17, 8)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(485, 341)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = 0
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 59
        Me.SSTab2.TabMaxWidth = 0.0!
        Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage0.Controls.Add(Me.SSTab3)
        Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
        Me.SSTab2_TabPage0.Size = New System.Drawing.Size(477, 313)
        Me.SSTab2_TabPage0.TabIndex = 0
        Me.SSTab2_TabPage0.Text = "Contr. Previdenciária"
        Me.SSTab3.Controls.Add(Me.SSTab3_TabPage0)
        Me.SSTab3.Controls.Add(Me.SSTab3_TabPage1)
        Me.SSTab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab3.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab3.Location = New System.Drawing.Point(8, 4)
        Me.SSTab3.Multiline = True
        Me.SSTab3.Name = "SSTab3"
        Me.SSTab3.SelectedIndex = 0
        Me.SSTab3.ShowToolTips = True
        Me.SSTab3.Size = New System.Drawing.Size(465, 305)
        Me.SSTab3.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab3.Tab = 0
        Me.SSTab3.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab3.TabIndex = 201
        Me.SSTab3.TabMaxWidth = 0.0!
        Me.SSTab3_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab3_TabPage0.Controls.Add(Me.Frame1)
        Me.SSTab3_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab3_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab3_TabPage0.Name = "SSTab3_TabPage0"
        Me.SSTab3_TabPage0.Size = New System.Drawing.Size(457, 277)
        Me.SSTab3_TabPage0.TabIndex = 0
        Me.SSTab3_TabPage0.Text = "Processos Contribuição Previdenciária"
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdPlst_007)
        Me.Frame1.Controls.Add(Me.frESProcINSSContr)
        Me.Frame1.Controls.Add(Me.txESProcINSS)
        Me.Frame1.Controls.Add(Me.cmdPlst_037)
        Me.Frame1.Controls.Add(Me.Frame2)
        Me.Frame1.Controls.Add(Me.txESProcINSS1)
        Me.Frame1.Controls.Add(Me.cmdPlst_038)
        Me.Frame1.Controls.Add(Me.Frame3)
        Me.Frame1.Controls.Add(Me.txESProcINSS2)
        Me.Frame1.Controls.Add(Me.cmdPlst_039)
        Me.Frame1.Controls.Add(Me.Frame5)
        Me.Frame1.Controls.Add(Me.txESProcINSS3)
        Me.Frame1.Controls.Add(Me.cmdPlst_040)
        Me.Frame1.Controls.Add(Me.Frame7)
        Me.Frame1.Controls.Add(Me.txESProcINSS4)
        Me.Frame1.Controls.Add(Me.cmdPlst_041)
        Me.Frame1.Controls.Add(Me.Frame9)
        Me.Frame1.Controls.Add(Me.txESProcINSS5)
        Me.Frame1.Controls.Add(Me.cmdPlst_042)
        Me.Frame1.Controls.Add(Me.Frame11)
        Me.Frame1.Controls.Add(Me.txESProcINSS6)
        Me.Frame1.Controls.Add(Me.cmdPlst_043)
        Me.Frame1.Controls.Add(Me.Frame12)
        Me.Frame1.Controls.Add(Me.txESProcINSS7)
        Me.Frame1.Controls.Add(Me.Label29_000)
        Me.Frame1.Controls.Add(Me.Label29_001)
        Me.Frame1.Controls.Add(Me.Label29_002)
        Me.Frame1.Controls.Add(Me.Label29_003)
        Me.Frame1.Controls.Add(Me.Label29_004)
        Me.Frame1.Controls.Add(Me.Label29_005)
        Me.Frame1.Controls.Add(Me.Label29_006)
        Me.Frame1.Controls.Add(Me.Label29_007)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(441, 249)
        Me.Frame1.TabIndex = 202
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Processo Contribuição Previdenciária/Extensão da Decisão  (Processos Emp Logada)"
        Me.cmdPlst_007.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_007.Location = New System.Drawing.Point(264, 23)
        Me.cmdPlst_007.Name = "cmdPlst_007"
        Me.cmdPlst_007.Picture = CType(resources.GetObject("cmdPlst_007.Picture"), System.Drawing.Image)
        Me.cmdPlst_007.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_007.TabIndex = 242
        Me.cmdPlst_007.Text = "..."
        Me.cmdPlst_007.UseVisualStyleBackColor = False
        Me.frESProcINSSContr.BackColor = System.Drawing.SystemColors.Control
        Me.frESProcINSSContr.Controls.Add(Me.opESProcINSSContr_001)
        Me.frESProcINSSContr.Controls.Add(Me.opESProcINSSContr_000)
        Me.frESProcINSSContr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frESProcINSSContr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frESProcINSSContr.Location = New System.Drawing.Point(291, 17)
        Me.frESProcINSSContr.Name = "frESProcINSSContr"
        Me.frESProcINSSContr.Size = New System.Drawing.Size(146, 29)
        Me.frESProcINSSContr.TabIndex = 239
        Me.frESProcINSSContr.TabStop = False
        Me.ToolTip1.SetToolTip(Me.frESProcINSSContr, "Extensão da Decisão Contribuições")
        Me.opESProcINSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProcINSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProcINSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProcINSSContr_001.Location = New System.Drawing.Point(55, 10)
        Me.opESProcINSSContr_001.Name = "opESProcINSSContr_001"
        Me.opESProcINSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProcINSSContr_001.TabIndex = 241
        Me.opESProcINSSContr_001.TabStop = True
        Me.opESProcINSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProcINSSContr_001, "Patronal + Segurados")
        Me.opESProcINSSContr_001.UseVisualStyleBackColor = False
        Me.opESProcINSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProcINSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProcINSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProcINSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProcINSSContr_000.Name = "opESProcINSSContr_000"
        Me.opESProcINSSContr_000.Size = New System.Drawing.Size(47, 16)
        Me.opESProcINSSContr_000.TabIndex = 240
        Me.opESProcINSSContr_000.TabStop = True
        Me.opESProcINSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProcINSSContr_000, "Patronal")
        Me.opESProcINSSContr_000.UseVisualStyleBackColor = False
        Me.txESProcINSS.Enabled = False
        Me.txESProcINSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS.Location = New System.Drawing.Point(96, 24)
        Me.txESProcINSS.Name = "txESProcINSS"
        Me.txESProcINSS.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS.TabIndex = 238
        Me.cmdPlst_037.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_037.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_037.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_037.Location = New System.Drawing.Point(264, 51)
        Me.cmdPlst_037.Name = "cmdPlst_037"
        Me.cmdPlst_037.Picture = CType(resources.GetObject("cmdPlst_037.Picture"), System.Drawing.Image)
        Me.cmdPlst_037.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_037.TabIndex = 237
        Me.cmdPlst_037.Text = "..."
        Me.cmdPlst_037.UseVisualStyleBackColor = False
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opESProc1INSSContr_000)
        Me.Frame2.Controls.Add(Me.opESProc1INSSContr_001)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(291, 45)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(146, 29)
        Me.Frame2.TabIndex = 234
        Me.Frame2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame2, "Extensão da Decisão Contribuições")
        Me.opESProc1INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc1INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc1INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc1INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc1INSSContr_000.Name = "opESProc1INSSContr_000"
        Me.opESProc1INSSContr_000.Size = New System.Drawing.Size(47, 16)
        Me.opESProc1INSSContr_000.TabIndex = 236
        Me.opESProc1INSSContr_000.TabStop = True
        Me.opESProc1INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc1INSSContr_000, "Patronal")
        Me.opESProc1INSSContr_000.UseVisualStyleBackColor = False
        Me.opESProc1INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc1INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc1INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc1INSSContr_001.Location = New System.Drawing.Point(55, 10)
        Me.opESProc1INSSContr_001.Name = "opESProc1INSSContr_001"
        Me.opESProc1INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc1INSSContr_001.TabIndex = 235
        Me.opESProc1INSSContr_001.TabStop = True
        Me.opESProc1INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc1INSSContr_001, "Patronal + Segurados")
        Me.opESProc1INSSContr_001.UseVisualStyleBackColor = False
        Me.txESProcINSS1.Enabled = False
        Me.txESProcINSS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS1.Location = New System.Drawing.Point(96, 52)
        Me.txESProcINSS1.Name = "txESProcINSS1"
        Me.txESProcINSS1.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS1.TabIndex = 233
        Me.cmdPlst_038.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_038.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_038.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_038.Location = New System.Drawing.Point(264, 79)
        Me.cmdPlst_038.Name = "cmdPlst_038"
        Me.cmdPlst_038.Picture = CType(resources.GetObject("cmdPlst_038.Picture"), System.Drawing.Image)
        Me.cmdPlst_038.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_038.TabIndex = 232
        Me.cmdPlst_038.Text = "..."
        Me.cmdPlst_038.UseVisualStyleBackColor = False
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opESProc2INSSContr_001)
        Me.Frame3.Controls.Add(Me.opESProc2INSSContr_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(291, 73)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(146, 29)
        Me.Frame3.TabIndex = 229
        Me.Frame3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame3, "Extensão da Decisão Contribuições")
        Me.opESProc2INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc2INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc2INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc2INSSContr_001.Location = New System.Drawing.Point(55, 10)
        Me.opESProc2INSSContr_001.Name = "opESProc2INSSContr_001"
        Me.opESProc2INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc2INSSContr_001.TabIndex = 231
        Me.opESProc2INSSContr_001.TabStop = True
        Me.opESProc2INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc2INSSContr_001, "Patronal + Segurados")
        Me.opESProc2INSSContr_001.UseVisualStyleBackColor = False
        Me.opESProc2INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc2INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc2INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc2INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc2INSSContr_000.Name = "opESProc2INSSContr_000"
        Me.opESProc2INSSContr_000.Size = New System.Drawing.Size(47, 16)
        Me.opESProc2INSSContr_000.TabIndex = 230
        Me.opESProc2INSSContr_000.TabStop = True
        Me.opESProc2INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc2INSSContr_000, "Patronal")
        Me.opESProc2INSSContr_000.UseVisualStyleBackColor = False
        Me.txESProcINSS2.Enabled = False
        Me.txESProcINSS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS2.Location = New System.Drawing.Point(96, 80)
        Me.txESProcINSS2.Name = "txESProcINSS2"
        Me.txESProcINSS2.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS2.TabIndex = 228
        Me.cmdPlst_039.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_039.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_039.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_039.Location = New System.Drawing.Point(264, 107)
        Me.cmdPlst_039.Name = "cmdPlst_039"
        Me.cmdPlst_039.Picture = CType(resources.GetObject("cmdPlst_039.Picture"), System.Drawing.Image)
        Me.cmdPlst_039.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_039.TabIndex = 227
        Me.cmdPlst_039.Text = "..."
        Me.cmdPlst_039.UseVisualStyleBackColor = False
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.opESProc3INSSContr_000)
        Me.Frame5.Controls.Add(Me.opESProc3INSSContr_001)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(291, 101)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(146, 29)
        Me.Frame5.TabIndex = 224
        Me.Frame5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame5, "Extensão da Decisão Contribuições")
        Me.opESProc3INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc3INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc3INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc3INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc3INSSContr_000.Name = "opESProc3INSSContr_000"
        Me.opESProc3INSSContr_000.Size = New System.Drawing.Size(47, 16)
        Me.opESProc3INSSContr_000.TabIndex = 226
        Me.opESProc3INSSContr_000.TabStop = True
        Me.opESProc3INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc3INSSContr_000, "Patronal")
        Me.opESProc3INSSContr_000.UseVisualStyleBackColor = False
        Me.opESProc3INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc3INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc3INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc3INSSContr_001.Location = New System.Drawing.Point(55, 10)
        Me.opESProc3INSSContr_001.Name = "opESProc3INSSContr_001"
        Me.opESProc3INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc3INSSContr_001.TabIndex = 225
        Me.opESProc3INSSContr_001.TabStop = True
        Me.opESProc3INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc3INSSContr_001, "Patronal + Segurados")
        Me.opESProc3INSSContr_001.UseVisualStyleBackColor = False
        Me.txESProcINSS3.Enabled = False
        Me.txESProcINSS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS3.Location = New System.Drawing.Point(96, 108)
        Me.txESProcINSS3.Name = "txESProcINSS3"
        Me.txESProcINSS3.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS3.TabIndex = 223
        Me.cmdPlst_040.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_040.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_040.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_040.Location = New System.Drawing.Point(264, 135)
        Me.cmdPlst_040.Name = "cmdPlst_040"
        Me.cmdPlst_040.Picture = CType(resources.GetObject("cmdPlst_040.Picture"), System.Drawing.Image)
        Me.cmdPlst_040.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_040.TabIndex = 222
        Me.cmdPlst_040.Text = "..."
        Me.cmdPlst_040.UseVisualStyleBackColor = False
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.opESProc4INSSContr_000)
        Me.Frame7.Controls.Add(Me.opESProc4INSSContr_001)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(291, 129)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(146, 29)
        Me.Frame7.TabIndex = 219
        Me.Frame7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame7, "Extensão da Decisão Contribuições")
        Me.opESProc4INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc4INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc4INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc4INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc4INSSContr_000.Name = "opESProc4INSSContr_000"
        Me.opESProc4INSSContr_000.Size = New System.Drawing.Size(47, 16)
        Me.opESProc4INSSContr_000.TabIndex = 221
        Me.opESProc4INSSContr_000.TabStop = True
        Me.opESProc4INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc4INSSContr_000, "Patronal")
        Me.opESProc4INSSContr_000.UseVisualStyleBackColor = False
        Me.opESProc4INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc4INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc4INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc4INSSContr_001.Location = New System.Drawing.Point(55, 10)
        Me.opESProc4INSSContr_001.Name = "opESProc4INSSContr_001"
        Me.opESProc4INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc4INSSContr_001.TabIndex = 220
        Me.opESProc4INSSContr_001.TabStop = True
        Me.opESProc4INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc4INSSContr_001, "Patronal + Segurados")
        Me.opESProc4INSSContr_001.UseVisualStyleBackColor = False
        Me.txESProcINSS4.Enabled = False
        Me.txESProcINSS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS4.Location = New System.Drawing.Point(96, 136)
        Me.txESProcINSS4.Name = "txESProcINSS4"
        Me.txESProcINSS4.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS4.TabIndex = 218
        Me.cmdPlst_041.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_041.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_041.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_041.Location = New System.Drawing.Point(264, 163)
        Me.cmdPlst_041.Name = "cmdPlst_041"
        Me.cmdPlst_041.Picture = CType(resources.GetObject("cmdPlst_041.Picture"), System.Drawing.Image)
        Me.cmdPlst_041.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_041.TabIndex = 217
        Me.cmdPlst_041.Text = "..."
        Me.cmdPlst_041.UseVisualStyleBackColor = False
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.opESProc5INSSContr_000)
        Me.Frame9.Controls.Add(Me.opESProc5INSSContr_001)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(291, 157)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(146, 29)
        Me.Frame9.TabIndex = 214
        Me.Frame9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Frame9, "Extensão da Decisão Contribuições")
        Me.opESProc5INSSContr_000.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc5INSSContr_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc5INSSContr_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc5INSSContr_000.Location = New System.Drawing.Point(8, 10)
        Me.opESProc5INSSContr_000.Name = "opESProc5INSSContr_000"
        Me.opESProc5INSSContr_000.Size = New System.Drawing.Size(47, 16)
        Me.opESProc5INSSContr_000.TabIndex = 216
        Me.opESProc5INSSContr_000.TabStop = True
        Me.opESProc5INSSContr_000.Text = "Patr."
        Me.ToolTip1.SetToolTip(Me.opESProc5INSSContr_000, "Patronal")
        Me.opESProc5INSSContr_000.UseVisualStyleBackColor = False
        Me.opESProc5INSSContr_001.BackColor = System.Drawing.SystemColors.Control
        Me.opESProc5INSSContr_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opESProc5INSSContr_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opESProc5INSSContr_001.Location = New System.Drawing.Point(55, 10)
        Me.opESProc5INSSContr_001.Name = "opESProc5INSSContr_001"
        Me.opESProc5INSSContr_001.Size = New System.Drawing.Size(85, 17)
        Me.opESProc5INSSContr_001.TabIndex = 215
        Me.opESProc5INSSContr_001.TabStop = True
        Me.opESProc5INSSContr_001.Text = "Patr. + Seg."
        Me.ToolTip1.SetToolTip(Me.opESProc5INSSContr_001, "Patronal + Segurados")
        Me.opESProc5INSSContr_001.UseVisualStyleBackColor = False
        Me.txESProcINSS5.Enabled = False
        Me.txESProcINSS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txESProcINSS5.Location = New System.Drawing.Point(96, 164)
        Me.txESProcINSS5.Name = "txESProcINSS5"
        Me.txESProcINSS5.Size = New System.Drawing.Size(165, 20)
        Me.txESProcINSS5.TabIndex = 213
        Me.cmdPlst_042.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_042.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_042.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_042.Location = New System.Drawing.Point(264, 191)
        Me.cmdPlst_042.Name = "cmdPlst_042"
        Me.cmdPlst_042.Picture = CType(resources.GetObject("cmdPlst_042.Picture"), System.Drawing.Image)
        Me.cmdPlst_042.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_042.TabIndex = 212
        Me.cmdPlst_042.Text = "..."
        Me.cmdPlst_042.UseVisualStyleBackColor = False
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.opESProc6INSSContr_000)
        Me.Frame11.Controls.Add(Me.opESProc6INSSContr_001)
        Me.Frame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(291, 185)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Size = New System.Drawing.Size(146, 29)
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
    End Sub
#End Region
End Class
