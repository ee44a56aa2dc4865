<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RubricaMapaRegras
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
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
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
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents TVRegra As VBLibrary.VB6TreeView
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaMapaRegras))
Me.Picture1 = New VBLibrary.VB6PictureBox
Me.Label8 = New VBLibrary.VB6Label
Me.Label9 = New VBLibrary.VB6Label
Me.CRTBAR1 = New CRToolBar80.CRTBAR
Me.TVRegra = New VBLibrary.VB6TreeView
CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.Picture1.SuspendLayout()
CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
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
Me.Picture1.Size = New System.Drawing.Size(405, 49)
Me.Picture1.TabIndex = 0
'
'Label8
'
Me.Label8.AutoSize = True
Me.Label8.BackColor = System.Drawing.SystemColors.Control
Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label8.Location = New System.Drawing.Point(12, 4)
Me.Label8.Name = "Label8"
Me.Label8.Size = New System.Drawing.Size(100, 13)
Me.Label8.TabIndex = 1
Me.Label8.Text = "Mapa de Regras"
'
'Label9
'
Me.Label9.AutoSize = True
Me.Label9.BackColor = System.Drawing.SystemColors.Control
Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label9.Location = New System.Drawing.Point(36, 24)
Me.Label9.Name = "Label9"
Me.Label9.Size = New System.Drawing.Size(274, 13)
Me.Label9.TabIndex = 2
Me.Label9.Text = "Exibe a relação das Regras e quais Rubricas a chamam."
'
'CRTBAR1
'
Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
Me.CRTBAR1.Name = "CRTBAR1"
Me.CRTBAR1.Size = New System.Drawing.Size(405, 39)
Me.CRTBAR1.TabIndex = 3
'
'TVRegra
'
Me.TVRegra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.TVRegra.Indent = 38
Me.TVRegra.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwAutomatic
Me.TVRegra.Location = New System.Drawing.Point(8, 96)
Me.TVRegra.Name = "TVRegra"
Me.TVRegra.ShowRootLines = False
Me.TVRegra.Size = New System.Drawing.Size(389, 475)
Me.TVRegra.TabIndex = 4
'
'f76RubricaMapaRegras
'
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
Me.AutoSize = True
Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
Me.ClientSize = New System.Drawing.Size(405, 583)
Me.Controls.Add(Me.CRTBAR1)
Me.Controls.Add(Me.Picture1)
Me.Controls.Add(Me.TVRegra)
Me.HelpContextID = 60102600
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(-4, 0)
Me.MDIChild = True
Me.Name = "f76RubricaMapaRegras"
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Rubricas"
CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
Me.Picture1.ResumeLayout(False)
Me.Picture1.PerformLayout()
CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
#End Region
End Class
