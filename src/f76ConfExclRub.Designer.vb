<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76ConfExclRub
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		'This call is required by the Windows Form Designer.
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
	Public WithEvents Label11 As VBLibrary.VB6Label
	Public WithEvents Label12 As VBLibrary.VB6Label
	Public WithEvents txDtIni As VBLibrary.VB6MaskEdBox
	Public WithEvents cmdCancela As VBLibrary.VB6CommandButton
	Public WithEvents cmdOK As VBLibrary.VB6CommandButton
	Public WithEvents Line1 As VBLibrary.VB6Line
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ConfExclRub))
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label11 = New VBLibrary.VB6Label()
		Me.Label12 = New VBLibrary.VB6Label()
		Me.txDtIni = New VBLibrary.VB6MaskEdBox()
		Me.cmdCancela = New VBLibrary.VB6CommandButton()
		Me.cmdOK = New VBLibrary.VB6CommandButton()
		Me.Line1 = New VBLibrary.VB6Line()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.Label2 = New VBLibrary.VB6Label()
		Me.Label1 = New VBLibrary.VB6Label()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
		Me.Picture1.Controls.Add(Me.Label11)
		Me.Picture1.Controls.Add(Me.Label12)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(281, 49)
		Me.Picture1.TabIndex = 6
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(8, 4)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(58, 13)
		Me.Label11.TabIndex = 8
		Me.Label11.Text = "Exclusão"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(20, 24)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(210, 13)
		Me.Label12.TabIndex = 7
		Me.Label12.Text = "Confirmação de início de data de vigência."
		'
		'txDtIni
		'
		Me.txDtIni.AllowPromptAsInput = False
		Me.txDtIni.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txDtIni.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtIni.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDtIni.HidePromptOnLeave = True
		Me.txDtIni.Location = New System.Drawing.Point(108, 116)
		Me.txDtIni.Name = "txDtIni"
		Me.txDtIni.ResetOnPrompt = False
		Me.txDtIni.ResetOnSpace = False
		Me.txDtIni.Size = New System.Drawing.Size(85, 20)
		Me.txDtIni.TabIndex = 5
		Me.txDtIni.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'cmdCancela
		'
		Me.cmdCancela.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancela.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancela.Location = New System.Drawing.Point(196, 156)
		Me.cmdCancela.Name = "cmdCancela"
		Me.cmdCancela.Size = New System.Drawing.Size(73, 22)
		Me.cmdCancela.TabIndex = 1
		Me.cmdCancela.Text = "Ca&ncela"
		Me.cmdCancela.UseVisualStyleBackColor = False
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(120, 156)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(73, 22)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "&Continua"
		Me.cmdOK.UseVisualStyleBackColor = False
		'
		'Line1
		'
		Me.Line1.Container = Me
		Me.Line1.Name = "Line1"
		Me.Line1.Name6 = "Line1"
		Me.Line1.ParentForm = Me
		Me.Line1.X1 = 180.0!
		Me.Line1.X2 = 4020.0!
		Me.Line1.Y1 = 2100.0!
		Me.Line1.Y2 = 2100.0!
		'
		'Label3
		'
		Me.Label3.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Window
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label3.Location = New System.Drawing.Point(75, 119)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(30, 13)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "Data"
		'
		'Label2
		'
		Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Window
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Blue
		Me.Label2.Location = New System.Drawing.Point(12, 56)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(94, 13)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Folha de Férias"
		'
		'Label1
		'
		Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.VB6Flat
		Me.Label1.BackColor = System.Drawing.SystemColors.Window
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(12, 76)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(253, 32)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Confirma a data de Início de Vigência da Rubrica? Se necessário, altere-a!"
		'
		'f76ConfExclRub
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
		Me.ClientSize = New System.Drawing.Size(281, 191)
		Me.ControlBox = False
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.txDtIni)
		Me.Controls.Add(Me.cmdCancela)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.HelpContextID = 640300
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(184, 104)
		Me.MaxButton = False
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76ConfExclRub"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Confirmação de Data"
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
