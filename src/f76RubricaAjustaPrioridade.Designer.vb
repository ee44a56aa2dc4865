<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76RubricaAjustaPrioridade
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label9 As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents cmdPlst As VBLibrary.VB6CommandButton
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents txeCodFol As VBLibrary.VB6MaskEdBox
	Public WithEvents frPrior As VBLibrary.VB6Frame
	Public WithEvents txCodRub As VBLibrary.VB6TextBox
	Public WithEvents txNomeRub As VBLibrary.VB6TextBox
	Public WithEvents txPriAtu As VBLibrary.VB6TextBox
	Public WithEvents txPriNova As VBLibrary.VB6TextBox
	Public WithEvents cmdAltera As VBLibrary.VB6CommandButton
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents List1 As VBLibrary.VB6ListBox
	Public WithEvents cmdImprime As VBLibrary.VB6CommandButton
	Public WithEvents cmdOK As VBLibrary.VB6CommandButton
	Public WithEvents txNomeFol As VBLibrary.VB6TextBox
	Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaAjustaPrioridade))
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.cmdPlst = New VBLibrary.VB6CommandButton
        Me.PL1 = New CRPLst80.PL
        Me.txeCodFol = New VBLibrary.VB6MaskEdBox
        Me.frPrior = New VBLibrary.VB6Frame
        Me.txCodRub = New VBLibrary.VB6TextBox
        Me.txNomeRub = New VBLibrary.VB6TextBox
        Me.txPriAtu = New VBLibrary.VB6TextBox
        Me.txPriNova = New VBLibrary.VB6TextBox
        Me.cmdAltera = New VBLibrary.VB6CommandButton
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.List1 = New VBLibrary.VB6ListBox
        Me.cmdImprime = New VBLibrary.VB6CommandButton
        Me.cmdOK = New VBLibrary.VB6CommandButton
        Me.txNomeFol = New VBLibrary.VB6TextBox
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frPrior.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(600, 49)
        Me.Picture1.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(205, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Ajuste de Prioridades das Rubricas"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(32, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(437, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Permite estabelecer a ordem de cálculo das Rubricas da Folha de Pagamento selecio" & _
            "nada."
        '
        'cmdPlst
        '
        Me.cmdPlst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst.Location = New System.Drawing.Point(149, 59)
        Me.cmdPlst.Name = "cmdPlst"
        Me.cmdPlst.Picture = CType(resources.GetObject("cmdPlst.Picture"), System.Drawing.Image)
        Me.cmdPlst.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst.TabIndex = 17
        Me.cmdPlst.Text = "..."
        Me.cmdPlst.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(520, 60)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 19
        '
        'txeCodFol
        '
        Me.txeCodFol.AllowPromptAsInput = False
        Me.txeCodFol.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCodFol.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCodFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCodFol.HidePromptOnLeave = True
        Me.txeCodFol.Location = New System.Drawing.Point(92, 60)
        Me.txeCodFol.Name = "txeCodFol"
        Me.txeCodFol.ResetOnPrompt = False
        Me.txeCodFol.ResetOnSpace = False
        Me.txeCodFol.Size = New System.Drawing.Size(53, 20)
        Me.txeCodFol.TabIndex = 16
        Me.txeCodFol.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'frPrior
        '
        Me.frPrior.BackColor = System.Drawing.SystemColors.Control
        Me.frPrior.Controls.Add(Me.txCodRub)
        Me.frPrior.Controls.Add(Me.txNomeRub)
        Me.frPrior.Controls.Add(Me.txPriAtu)
        Me.frPrior.Controls.Add(Me.txPriNova)
        Me.frPrior.Controls.Add(Me.cmdAltera)
        Me.frPrior.Controls.Add(Me.Label3)
        Me.frPrior.Controls.Add(Me.Label4)
        Me.frPrior.Controls.Add(Me.Label2)
        Me.frPrior.Controls.Add(Me.Label5)
        Me.frPrior.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frPrior.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frPrior.Location = New System.Drawing.Point(8, 84)
        Me.frPrior.Name = "frPrior"
        Me.frPrior.Size = New System.Drawing.Size(469, 77)
        Me.frPrior.TabIndex = 6
        Me.frPrior.TabStop = False
        Me.frPrior.Text = "Altera prioridade"
        '
        'txCodRub
        '
        Me.txCodRub.Enabled = False
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.Location = New System.Drawing.Point(60, 16)
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(41, 20)
        Me.txCodRub.TabIndex = 11
        '
        'txNomeRub
        '
        Me.txNomeRub.Enabled = False
        Me.txNomeRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeRub.Location = New System.Drawing.Point(184, 16)
        Me.txNomeRub.Name = "txNomeRub"
        Me.txNomeRub.Size = New System.Drawing.Size(273, 20)
        Me.txNomeRub.TabIndex = 10
        '
        'txPriAtu
        '
        Me.txPriAtu.Enabled = False
        Me.txPriAtu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPriAtu.Location = New System.Drawing.Point(92, 44)
        Me.txPriAtu.Name = "txPriAtu"
        Me.txPriAtu.Size = New System.Drawing.Size(29, 20)
        Me.txPriAtu.TabIndex = 9
        '
        'txPriNova
        '
        Me.txPriNova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPriNova.Location = New System.Drawing.Point(228, 44)
        Me.txPriNova.Name = "txPriNova"
        Me.txPriNova.Size = New System.Drawing.Size(29, 20)
        Me.txPriNova.TabIndex = 8
        '
        'cmdAltera
        '
        Me.cmdAltera.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAltera.Enabled = False
        Me.cmdAltera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAltera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAltera.Location = New System.Drawing.Point(292, 44)
        Me.cmdAltera.Name = "cmdAltera"
        Me.cmdAltera.Size = New System.Drawing.Size(81, 21)
        Me.cmdAltera.TabIndex = 7
        Me.cmdAltera.Text = "&Altera"
        Me.cmdAltera.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Prioridade Atual"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(142, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Prioridade Nova"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(13, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Rubrica"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(108, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Denominação"
        '
        'List1
        '
        Me.List1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.List1.Location = New System.Drawing.Point(8, 184)
        Me.List1.Name = "List1"
        Me.List1.Size = New System.Drawing.Size(585, 251)
        Me.List1.TabIndex = 5
        '
        'cmdImprime
        '
        Me.cmdImprime.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImprime.Enabled = False
        Me.cmdImprime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImprime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImprime.Location = New System.Drawing.Point(504, 128)
        Me.cmdImprime.Name = "cmdImprime"
        Me.cmdImprime.Size = New System.Drawing.Size(76, 22)
        Me.cmdImprime.TabIndex = 3
        Me.cmdImprime.Text = "&Imprime"
        Me.cmdImprime.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(504, 92)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(76, 22)
        Me.cmdOK.TabIndex = 2
        Me.cmdOK.Text = "&Sai"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'txNomeFol
        '
        Me.txNomeFol.Enabled = False
        Me.txNomeFol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeFol.Location = New System.Drawing.Point(192, 60)
        Me.txNomeFol.Name = "txNomeFol"
        Me.txNomeFol.Size = New System.Drawing.Size(245, 20)
        Me.txNomeFol.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(7, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(583, 17)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Atenção! Se a Rubrica estiver habilitada para outras folhas, a Prioridade também " & _
            "será alterada para estas folhas."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cód. da Folha"
        '
        'f76RubricaAjustaPrioridade
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(600, 443)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdPlst)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.txeCodFol)
        Me.Controls.Add(Me.frPrior)
        Me.Controls.Add(Me.List1)
        Me.Controls.Add(Me.cmdImprime)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txNomeFol)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 60102200
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(35, 54)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76RubricaAjustaPrioridade"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Rubricas"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frPrior.ResumeLayout(False)
        Me.frPrior.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
