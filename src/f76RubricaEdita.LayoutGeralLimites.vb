Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports CONSIGAERRO = ConsigaLinx.API.ConsigaErro
Imports CONSIGASQL = ConsigaLinx.API.ConsigaSql

Partial Friend Class f76RubricaEdita
	Inherits VBLibrary.VB6Form
#Region "'Windows Form Designer generated code '"
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaEdita))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(18, 31)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(83, 13)
		Me.Label3.TabIndex = 184
		Me.Label3.Text = "Nome Reduzido"
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(1, 92)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(100, 13)
		Me.Label5.TabIndex = 183
		Me.Label5.Text = "Natureza da rubrica"
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(14, 151)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(87, 13)
		Me.Label17.TabIndex = 182
		Me.Label17.Text = "Código da Regra"
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(41, 179)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(60, 13)
		Me.Label12.TabIndex = 181
		Me.Label12.Text = "Vinculação"
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(3, 123)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(98, 13)
		Me.Label6.TabIndex = 180
		Me.Label6.Text = "Tipo de Referência"
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(18, 60)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(83, 13)
		Me.Label4.TabIndex = 179
		Me.Label4.Text = "Tipo de Rubrica"
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.Color.Red
		Me.Label14.Location = New System.Drawing.Point(16, 218)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(71, 16)
		Me.Label14.TabIndex = 178
		Me.Label14.Text = "Prioridade"
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.frEnqRFx)
		Me.SSTab1_TabPage1.Controls.Add(Me.chkHabil)
		Me.SSTab1_TabPage1.Controls.Add(Me.frRateio)
		Me.SSTab1_TabPage1.Controls.Add(Me.chkAss_002)
		Me.SSTab1_TabPage1.Controls.Add(Me.chkAss_001)
		Me.SSTab1_TabPage1.Controls.Add(Me.chkAss_000)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(506, 357)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "Assinalamentos"
		Me.frEnqRFx.BackColor = System.Drawing.SystemColors.Control
		Me.frEnqRFx.Controls.Add(Me.opVigRFx_002)
		Me.frEnqRFx.Controls.Add(Me.opVigRFx_001)
		Me.frEnqRFx.Controls.Add(Me.opVigRFx_000)
		Me.frEnqRFx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frEnqRFx.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frEnqRFx.Location = New System.Drawing.Point(10, 236)
		Me.frEnqRFx.Name = "frEnqRFx"
		Me.frEnqRFx.Size = New System.Drawing.Size(483, 95)
		Me.frEnqRFx.TabIndex = 34
		Me.frEnqRFx.TabStop = False
		Me.frEnqRFx.Text = "Enquadramento das Rubricas Fixas nas Folhas de Pagamento (Normal, Férias, Rescisã" & _
		"o, etc.)"
		Me.opVigRFx_002.BackColor = System.Drawing.SystemColors.Control
		Me.opVigRFx_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opVigRFx_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opVigRFx_002.Location = New System.Drawing.Point(12, 69)
		Me.opVigRFx_002.Name = "opVigRFx_002"
		Me.opVigRFx_002.Size = New System.Drawing.Size(129, 17)
		Me.opVigRFx_002.TabIndex = 37
		Me.opVigRFx_002.TabStop = True
		Me.opVigRFx_002.Text = "Data de Pagamento"
		Me.opVigRFx_002.UseVisualStyleBackColor = False
		Me.opVigRFx_001.BackColor = System.Drawing.SystemColors.Control
		Me.opVigRFx_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opVigRFx_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opVigRFx_001.Location = New System.Drawing.Point(12, 49)
		Me.opVigRFx_001.Name = "opVigRFx_001"
		Me.opVigRFx_001.Size = New System.Drawing.Size(197, 17)
		Me.opVigRFx_001.TabIndex = 36
		Me.opVigRFx_001.TabStop = True
		Me.opVigRFx_001.Text = "Sempre Vigência Original (Padrão)"
		Me.opVigRFx_001.UseVisualStyleBackColor = False
		Me.opVigRFx_000.BackColor = System.Drawing.SystemColors.Control
		Me.opVigRFx_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opVigRFx_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opVigRFx_000.Location = New System.Drawing.Point(12, 29)
		Me.opVigRFx_000.Name = "opVigRFx_000"
		Me.opVigRFx_000.Size = New System.Drawing.Size(381, 17)
		Me.opVigRFx_000.TabIndex = 35
		Me.opVigRFx_000.TabStop = True
		Me.opVigRFx_000.Text = "Vigência Original ou Complementar (Sempre a vigência mais recente)"
		Me.opVigRFx_000.UseVisualStyleBackColor = False
		Me.chkHabil.BackColor = System.Drawing.SystemColors.Control
		Me.chkHabil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkHabil.ForeColor = System.Drawing.Color.Red
		Me.chkHabil.Location = New System.Drawing.Point(404, 20)
		Me.chkHabil.Name = "chkHabil"
		Me.chkHabil.Size = New System.Drawing.Size(74, 17)
		Me.chkHabil.TabIndex = 5
		Me.chkHabil.Text = "Habilitada"
		Me.chkHabil.UseVisualStyleBackColor = False
		Me.frRateio.BackColor = System.Drawing.SystemColors.Control
		Me.frRateio.Controls.Add(Me.opRateio_007)
		Me.frRateio.Controls.Add(Me.opRateio_006)
		Me.frRateio.Controls.Add(Me.opRateio_005)
		Me.frRateio.Controls.Add(Me.opRateio_004)
		Me.frRateio.Controls.Add(Me.opRateio_003)
		Me.frRateio.Controls.Add(Me.opRateio_002)
		Me.frRateio.Controls.Add(Me.cmdPlst_004)
		Me.frRateio.Controls.Add(Me.txRubrBase)
		Me.frRateio.Controls.Add(Me.opRateio_001)
		Me.frRateio.Controls.Add(Me.opRateio_000)
		Me.frRateio.Controls.Add(Me.Label11)
		Me.frRateio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frRateio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frRateio.Location = New System.Drawing.Point(36, 56)
		Me.frRateio.Name = "frRateio"
		Me.frRateio.Size = New System.Drawing.Size(457, 173)
		Me.frRateio.TabIndex = 24
		Me.frRateio.TabStop = False
		Me.opRateio_007.BackColor = System.Drawing.SystemColors.Control
		Me.opRateio_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRateio_007.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRateio_007.Location = New System.Drawing.Point(8, 152)
		Me.opRateio_007.Name = "opRateio_007"
		Me.opRateio_007.Size = New System.Drawing.Size(421, 17)
		Me.opRateio_007.TabIndex = 201
		Me.opRateio_007.TabStop = True
		Me.opRateio_007.Text = "Calcula rateio com base nos históricos lotação per.aqs.férias prop. rescisão"
		Me.opRateio_007.UseVisualStyleBackColor = False
		Me.opRateio_006.BackColor = System.Drawing.SystemColors.Control
		Me.opRateio_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRateio_006.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRateio_006.Location = New System.Drawing.Point(8, 132)
		Me.opRateio_006.Name = "opRateio_006"
		Me.opRateio_006.Size = New System.Drawing.Size(421, 17)
		Me.opRateio_006.TabIndex = 200
		Me.opRateio_006.TabStop = True
		Me.opRateio_006.Text = "Calcula rateio com base nos históricos lotação per.aqs.férias venc. rescisão"
		Me.opRateio_006.UseVisualStyleBackColor = False
		Me.opRateio_005.BackColor = System.Drawing.SystemColors.Control
		Me.opRateio_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRateio_005.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRateio_005.Location = New System.Drawing.Point(8, 112)
		Me.opRateio_005.Name = "opRateio_005"
		Me.opRateio_005.Size = New System.Drawing.Size(417, 17)
		Me.opRateio_005.TabIndex = 199
		Me.opRateio_005.TabStop = True
		Me.opRateio_005.Text = "Calcula rateio com base nos históricos lotação per.aqs.férias normais"
		Me.opRateio_005.UseVisualStyleBackColor = False
		Me.opRateio_004.BackColor = System.Drawing.SystemColors.Control
		Me.opRateio_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRateio_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRateio_004.Location = New System.Drawing.Point(8, 92)
		Me.opRateio_004.Name = "opRateio_004"
		Me.opRateio_004.Size = New System.Drawing.Size(417, 17)
		Me.opRateio_004.TabIndex = 198
		Me.opRateio_004.TabStop = True
		Me.opRateio_004.Text = "Calcula rateio com base nos históricos lotação ano vigência (13 sal)"
		Me.opRateio_004.UseVisualStyleBackColor = False
		Me.opRateio_003.BackColor = System.Drawing.SystemColors.Control
		Me.opRateio_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRateio_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRateio_003.Location = New System.Drawing.Point(8, 72)
		Me.opRateio_003.Name = "opRateio_003"
		Me.opRateio_003.Size = New System.Drawing.Size(421, 17)
		Me.opRateio_003.TabIndex = 57
		Me.opRateio_003.TabStop = True
		Me.opRateio_003.Text = "Calcula rateio com base nos históricos lotação"
		Me.opRateio_003.UseVisualStyleBackColor = False
		Me.opRateio_002.BackColor = System.Drawing.SystemColors.Control
		Me.opRateio_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRateio_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRateio_002.Location = New System.Drawing.Point(8, 52)
		Me.opRateio_002.Name = "opRateio_002"
		Me.opRateio_002.Size = New System.Drawing.Size(353, 17)
		Me.opRateio_002.TabIndex = 38
		Me.opRateio_002.TabStop = True
		Me.opRateio_002.Text = "Conforme Histórico de Cód. GPS"
		Me.opRateio_002.UseVisualStyleBackColor = False
		Me.cmdPlst_004.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_004.Location = New System.Drawing.Point(229, 31)
		Me.cmdPlst_004.Name = "cmdPlst_004"
		Me.cmdPlst_004.Picture = CType(resources.GetObject("cmdPlst_004.Picture"), System.Drawing.Image)
		Me.cmdPlst_004.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_004.TabIndex = 29
		Me.cmdPlst_004.Text = "..."
		Me.cmdPlst_004.UseVisualStyleBackColor = False
		Me.txRubrBase.Enabled = False
		Me.txRubrBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txRubrBase.Location = New System.Drawing.Point(172, 33)
		Me.txRubrBase.MaxLength = 4
		Me.txRubrBase.Name = "txRubrBase"
		Me.txRubrBase.Size = New System.Drawing.Size(55, 20)
		Me.txRubrBase.TabIndex = 27
		Me.txRubrBase.TabStop = False
		Me.txRubrBase.Text = " "
		Me.opRateio_001.BackColor = System.Drawing.SystemColors.Control
		Me.opRateio_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRateio_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRateio_001.Location = New System.Drawing.Point(8, 32)
		Me.opRateio_001.Name = "opRateio_001"
		Me.opRateio_001.Size = New System.Drawing.Size(165, 17)
		Me.opRateio_001.TabIndex = 26
		Me.opRateio_001.TabStop = True
		Me.opRateio_001.Text = "Conforme Base de Incidência"
		Me.opRateio_001.UseVisualStyleBackColor = False
		Me.opRateio_000.BackColor = System.Drawing.SystemColors.Control
		Me.opRateio_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRateio_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRateio_000.Location = New System.Drawing.Point(8, 12)
		Me.opRateio_000.Name = "opRateio_000"
		Me.opRateio_000.Size = New System.Drawing.Size(129, 17)
		Me.opRateio_000.TabIndex = 25
		Me.opRateio_000.TabStop = True
		Me.opRateio_000.Text = "Conforme Movimento"
		Me.opRateio_000.UseVisualStyleBackColor = False
		Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Window
		Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.Blue
		Me.Label11.Location = New System.Drawing.Point(169, 17)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(31, 13)
		Me.Label11.TabIndex = 28
		Me.Label11.Text = "Base"
		Me.chkAss_002.BackColor = System.Drawing.SystemColors.Control
		Me.chkAss_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAss_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAss_002.Location = New System.Drawing.Point(244, 20)
		Me.chkAss_002.Name = "chkAss_002"
		Me.chkAss_002.Size = New System.Drawing.Size(150, 17)
		Me.chkAss_002.TabIndex = 4
		Me.chkAss_002.Text = "Salva na Ficha Financeira"
		Me.chkAss_002.UseVisualStyleBackColor = False
		Me.chkAss_001.BackColor = System.Drawing.SystemColors.Control
		Me.chkAss_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAss_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAss_001.Location = New System.Drawing.Point(16, 44)
		Me.chkAss_001.Name = "chkAss_001"
		Me.chkAss_001.Size = New System.Drawing.Size(141, 17)
		Me.chkAss_001.TabIndex = 3
		Me.chkAss_001.Text = "Participa de Rateio"
		Me.chkAss_001.UseVisualStyleBackColor = False
		Me.chkAss_000.BackColor = System.Drawing.SystemColors.Control
		Me.chkAss_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAss_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAss_000.Location = New System.Drawing.Point(16, 20)
		Me.chkAss_000.Name = "chkAss_000"
		Me.chkAss_000.Size = New System.Drawing.Size(210, 17)
		Me.chkAss_000.TabIndex = 2
		Me.chkAss_000.Text = "Cálculo Complementar Automático"
		Me.chkAss_000.UseVisualStyleBackColor = False
		Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage2.Controls.Add(Me.txESObservacao)
		Me.SSTab1_TabPage2.Controls.Add(Me.txOrdEmis)
		Me.SSTab1_TabPage2.Controls.Add(Me.frOpImp)
		Me.SSTab1_TabPage2.Controls.Add(Me.chkImprime)
		Me.SSTab1_TabPage2.Controls.Add(Me.Label24)
		Me.SSTab1_TabPage2.Controls.Add(Me.lblOrdEmis)
		Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
		Me.SSTab1_TabPage2.Size = New System.Drawing.Size(506, 357)
		Me.SSTab1_TabPage2.TabIndex = 2
		Me.SSTab1_TabPage2.Text = "Impressão/Obs."
		Me.txESObservacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESObservacao.Location = New System.Drawing.Point(12, 184)
		Me.txESObservacao.MaxLength = 250
		Me.txESObservacao.Multiline = True
		Me.txESObservacao.Name = "txESObservacao"
		Me.txESObservacao.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
		Me.txESObservacao.Size = New System.Drawing.Size(481, 117)
		Me.txESObservacao.TabIndex = 55
		Me.txOrdEmis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txOrdEmis.Location = New System.Drawing.Point(116, 136)
		Me.txOrdEmis.MaxLength = 2
		Me.txOrdEmis.Name = "txOrdEmis"
		Me.txOrdEmis.Size = New System.Drawing.Size(49, 20)
		Me.txOrdEmis.TabIndex = 10
		Me.frOpImp.BackColor = System.Drawing.SystemColors.Control
		Me.frOpImp.Controls.Add(Me.chkImp_000)
		Me.frOpImp.Controls.Add(Me.chkImp_001)
		Me.frOpImp.Controls.Add(Me.chkImp_002)
		Me.frOpImp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frOpImp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frOpImp.Location = New System.Drawing.Point(16, 40)
		Me.frOpImp.Name = "frOpImp"
		Me.frOpImp.Size = New System.Drawing.Size(193, 85)
		Me.frOpImp.TabIndex = 22
		Me.frOpImp.TabStop = False
		Me.frOpImp.Text = "Onde deve ser impressa"
		Me.chkImp_000.BackColor = System.Drawing.SystemColors.Control
		Me.chkImp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkImp_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkImp_000.Location = New System.Drawing.Point(12, 20)
		Me.chkImp_000.Name = "chkImp_000"
		Me.chkImp_000.Size = New System.Drawing.Size(130, 17)
		Me.chkImp_000.TabIndex = 7
		Me.chkImp_000.Text = "Recibos"
		Me.chkImp_000.UseVisualStyleBackColor = False
		Me.chkImp_001.BackColor = System.Drawing.SystemColors.Control
		Me.chkImp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkImp_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkImp_001.Location = New System.Drawing.Point(12, 40)
		Me.chkImp_001.Name = "chkImp_001"
		Me.chkImp_001.Size = New System.Drawing.Size(178, 17)
		Me.chkImp_001.TabIndex = 8
		Me.chkImp_001.Text = "Relatórios da Folha"
		Me.chkImp_001.UseVisualStyleBackColor = False
		Me.chkImp_002.BackColor = System.Drawing.SystemColors.Control
		Me.chkImp_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkImp_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkImp_002.Location = New System.Drawing.Point(12, 60)
		Me.chkImp_002.Name = "chkImp_002"
		Me.chkImp_002.Size = New System.Drawing.Size(130, 17)
		Me.chkImp_002.TabIndex = 9
		Me.chkImp_002.Text = "Resumos"
		Me.chkImp_002.UseVisualStyleBackColor = False
		Me.chkImprime.BackColor = System.Drawing.SystemColors.Control
		Me.chkImprime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkImprime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkImprime.Location = New System.Drawing.Point(16, 20)
		Me.chkImprime.Name = "chkImprime"
		Me.chkImprime.Size = New System.Drawing.Size(116, 17)
		Me.chkImprime.TabIndex = 6
		Me.chkImprime.Text = "Imprimível"
		Me.chkImprime.UseVisualStyleBackColor = False
		Me.Label24.AutoSize = True
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(9, 168)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(208, 13)
		Me.Label24.TabIndex = 56
		Me.Label24.Text = "Observação  complementar para o eSocial"
		Me.lblOrdEmis.AutoSize = True
		Me.lblOrdEmis.BackColor = System.Drawing.SystemColors.Control
		Me.lblOrdEmis.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblOrdEmis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOrdEmis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOrdEmis.Location = New System.Drawing.Point(16, 139)
		Me.lblOrdEmis.Name = "lblOrdEmis"
		Me.lblOrdEmis.Size = New System.Drawing.Size(94, 13)
		Me.lblOrdEmis.TabIndex = 23
		Me.lblOrdEmis.Text = "Ordem de emissão"
		Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage3.Controls.Add(Me.Frame17)
		Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
		Me.SSTab1_TabPage3.Size = New System.Drawing.Size(506, 357)
		Me.SSTab1_TabPage3.TabIndex = 3
		Me.SSTab1_TabPage3.Text = "Limites"
		Me.Frame17.BackColor = System.Drawing.SystemColors.Control
		Me.Frame17.Controls.Add(Me.txValMax)
		Me.Frame17.Controls.Add(Me.txValMin)
		Me.Frame17.Controls.Add(Me.txRefMax)
		Me.Frame17.Controls.Add(Me.txRefMin)
		Me.Frame17.Controls.Add(Me.Label16)
		Me.Frame17.Controls.Add(Me.Label15)
		Me.Frame17.Controls.Add(Me.Label10)
		Me.Frame17.Controls.Add(Me.Label9)
		Me.Frame17.Controls.Add(Me.Label8)
		Me.Frame17.Controls.Add(Me.Label7)
		Me.Frame17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame17.Location = New System.Drawing.Point(36, 48)
		Me.Frame17.Name = "Frame17"
		Me.Frame17.Size = New System.Drawing.Size(417, 185)
		Me.Frame17.TabIndex = 185
		Me.Frame17.TabStop = False
		Me.txValMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txValMax.Location = New System.Drawing.Point(64, 139)
		Me.txValMax.MaxLength = 20
		Me.txValMax.Multiline = True
		Me.txValMax.Name = "txValMax"
		Me.txValMax.Size = New System.Drawing.Size(145, 19)
		Me.txValMax.TabIndex = 189
		Me.txValMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txValMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txValMin.Location = New System.Drawing.Point(64, 116)
		Me.txValMin.MaxLength = 20
		Me.txValMin.Multiline = True
		Me.txValMin.Name = "txValMin"
		Me.txValMin.Size = New System.Drawing.Size(145, 19)
		Me.txValMin.TabIndex = 188
		Me.txValMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txRefMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txRefMax.Location = New System.Drawing.Point(64, 66)
		Me.txRefMax.MaxLength = 12
		Me.txRefMax.Multiline = True
		Me.txRefMax.Name = "txRefMax"
		Me.txRefMax.Size = New System.Drawing.Size(113, 19)
		Me.txRefMax.TabIndex = 187
		Me.txRefMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txRefMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txRefMin.Location = New System.Drawing.Point(64, 40)
		Me.txRefMin.MaxLength = 12
		Me.txRefMin.Multiline = True
		Me.txRefMin.Name = "txRefMin"
		Me.txRefMin.Size = New System.Drawing.Size(113, 19)
		Me.txRefMin.TabIndex = 186
		Me.txRefMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(16, 142)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(43, 13)
		Me.Label16.TabIndex = 195
		Me.Label16.Text = "Máximo"
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(16, 118)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(42, 13)
		Me.Label15.TabIndex = 194
		Me.Label15.Text = "Mínimo"
		Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Window
		Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.Blue
		Me.Label10.Location = New System.Drawing.Point(62, 100)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(82, 13)
		Me.Label10.TabIndex = 193
		Me.Label10.Text = "Campo de Valor"
		Me.Label9.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Window
		Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.Blue
		Me.Label9.Location = New System.Drawing.Point(62, 24)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(110, 13)
		Me.Label9.TabIndex = 192
		Me.Label9.Text = "Campo de Referência"
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(16, 69)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(43, 13)
		Me.Label8.TabIndex = 191
		Me.Label8.Text = "Máxima"
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(16, 43)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(42, 13)
		Me.Label7.TabIndex = 190
		Me.Label7.Text = "Mínima"
		Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage4.Controls.Add(Me.cbESContrCPRP)
		Me.SSTab1_TabPage4.Controls.Add(Me.cbESINSS)
		Me.SSTab1_TabPage4.Controls.Add(Me.cbESIRRF)
		Me.SSTab1_TabPage4.Controls.Add(Me.cbESFGTS)
		Me.SSTab1_TabPage4.Controls.Add(Me.cbESContrSind)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label80)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label19)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label20)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label21)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label22)
		Me.SSTab1_TabPage4.Controls.Add(Me.Label23)
		Me.SSTab1_TabPage4.Controls.Add(Me.lblESNatRub)
		Me.SSTab1_TabPage4.Controls.Add(Me.txESCodNatRub)
		Me.SSTab1_TabPage4.Controls.Add(Me.cmdPlst_000)
		Me.SSTab1_TabPage4.Controls.Add(Me.Frame10)
		Me.SSTab1_TabPage4.Controls.Add(Me.Frame13)
		Me.SSTab1_TabPage4.Controls.Add(Me.Frame14)
		Me.SSTab1_TabPage4.Controls.Add(Me.Frame15)
		Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
		Me.SSTab1_TabPage4.Size = New System.Drawing.Size(506, 357)
		Me.SSTab1_TabPage4.TabIndex = 4
		Me.SSTab1_TabPage4.Text = "eSocial Incidências"
		Me.cbESContrCPRP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESContrCPRP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESContrCPRP.Location = New System.Drawing.Point(12, 333)
		Me.cbESContrCPRP.Name = "cbESContrCPRP"
		Me.cbESContrCPRP.Size = New System.Drawing.Size(474, 21)
		Me.cbESContrCPRP.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
		Me.cbESContrCPRP.TabIndex = 303
		Me.Label80.AutoSize = True
		Me.Label80.BackColor = System.Drawing.SystemColors.Control
		Me.Label80.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label80.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label80.Location = New System.Drawing.Point(11, 318)
		Me.Label80.Name = "Label80"
		Me.Label80.Size = New System.Drawing.Size(190, 13)
		Me.Label80.TabIndex = 302
		Me.Label80.Text = "Incidência Tributária RPPS/Reg.Militar"
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(9, 7)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(105, 13)
		Me.Label19.TabIndex = 41
		Me.Label19.Text = "Natureza da Rubrica"
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(9, 160)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(194, 13)
		Me.Label20.TabIndex = 43
		Me.Label20.Text = "Incidência Tributária Previdência Social"
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(9, 200)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(131, 13)
		Me.Label21.TabIndex = 44
		Me.Label21.Text = "Incidência Tributária IRRF"
		Me.Label22.AutoSize = True
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(9, 240)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(134, 13)
		Me.Label22.TabIndex = 45
		Me.Label22.Text = "Incidência Tributária FGTS"
		Me.Label23.AutoSize = True
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(9, 280)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(174, 13)
		Me.Label23.TabIndex = 46
		Me.Label23.Text = "Incidência Tributária Contr. Sindical"
		Me.lblESNatRub.BackColor = System.Drawing.SystemColors.Control
		Me.lblESNatRub.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.lblESNatRub.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
		Me.lblESNatRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblESNatRub.ForeColor = System.Drawing.Color.Blue
		Me.lblESNatRub.Location = New System.Drawing.Point(116, 25)
		Me.lblESNatRub.Name = "lblESNatRub"
		Me.lblESNatRub.Size = New System.Drawing.Size(356, 17)
		Me.lblESNatRub.TabIndex = 49
		Me.lblESNatRub.Text = "Base"
		Me.txESCodNatRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txESCodNatRub.Location = New System.Drawing.Point(12, 24)
		Me.txESCodNatRub.MaxLength = 4
		Me.txESCodNatRub.Name = "txESCodNatRub"
		Me.txESCodNatRub.Size = New System.Drawing.Size(73, 20)
		Me.txESCodNatRub.TabIndex = 11
		Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_000.Location = New System.Drawing.Point(88, 23)
		Me.cmdPlst_000.Name = "cmdPlst_000"
		Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
		Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_000.TabIndex = 42
		Me.cmdPlst_000.Text = "..."
		Me.cmdPlst_000.UseVisualStyleBackColor = False
		Me.cbESINSS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESINSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESINSS.Location = New System.Drawing.Point(12, 176)
		Me.cbESINSS.Name = "cbESINSS"
		Me.cbESINSS.Size = New System.Drawing.Size(474, 21)
		Me.cbESINSS.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
		Me.cbESINSS.TabIndex = 12
		Me.cbESIRRF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESIRRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESIRRF.Location = New System.Drawing.Point(12, 216)
		Me.cbESIRRF.Name = "cbESIRRF"
		Me.cbESIRRF.Size = New System.Drawing.Size(474, 21)
		Me.cbESIRRF.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
		Me.cbESIRRF.TabIndex = 13
		Me.cbESFGTS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESFGTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESFGTS.Location = New System.Drawing.Point(12, 256)
		Me.cbESFGTS.Name = "cbESFGTS"
		Me.cbESFGTS.Size = New System.Drawing.Size(474, 21)
		Me.cbESFGTS.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
		Me.cbESFGTS.TabIndex = 14
		Me.cbESContrSind.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbESContrSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbESContrSind.Location = New System.Drawing.Point(12, 296)
		Me.cbESContrSind.Name = "cbESContrSind"
		Me.cbESContrSind.Size = New System.Drawing.Size(474, 21)
		Me.cbESContrSind.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
		Me.cbESContrSind.TabIndex = 15
		Me.Frame10.BackColor = System.Drawing.SystemColors.Control
		Me.Frame10.Controls.Add(Me.chkESRepResc)
		Me.Frame10.Controls.Add(Me.chkESRepFerias)
		Me.Frame10.Controls.Add(Me.chkESRep13S)
		Me.Frame10.Controls.Add(Me.chkESRepDSR)
		Me.Frame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame10.Location = New System.Drawing.Point(316, 32)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.Size = New System.Drawing.Size(170, 53)
		Me.Frame10.TabIndex = 50
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "Repercussão nos Cálculos"
		Me.Frame10.Visible = False
		Me.chkESRepResc.BackColor = System.Drawing.SystemColors.Control
	End Sub
#End Region
End Class
