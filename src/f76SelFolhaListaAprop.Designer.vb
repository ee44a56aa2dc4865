<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76SelFolhaListaAprop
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
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SelFolhaListaAprop))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.stBar = New VBLibrary.VB6StatusBar()
        Me.stBar_Control = New System.Windows.Forms.StatusStrip()
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Grid1 = New VBLibrary.VB6MSFlexGrid()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = CType(1, VBLibrary.VB6BorderStyleConstants)
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label9)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(417, 49)
        Me.Picture1.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(12, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Folhas Apropriadoras"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = CType(0, VBLibrary.VB6BackStyleConstants)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(24, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(209, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Lista das Fohas Apropriadoras disponíveis."
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 49)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 49)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(311, 22)
        Me.stBar_Control.TabIndex = 1
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "950" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Código da Folha Apropriável"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "4325" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Denominação da Folha"
        '
        'stBar_Panel3
        '
        Me.stBar_Panel3.AutoSize = False
        Me.stBar_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel3.DoubleClickEnabled = True
        Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.Name = "stBar_Panel3"
        Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel3.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "950" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.ToolTipText = "Competência"
        '
        'Grid1
        '
        Me.Grid1.AllowBigSelection = False
        Me.Grid1.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.Grid1.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.Grid1.BackColor = System.Drawing.Color.White
        Me.Grid1.BackColorBkg = System.Drawing.Color.Empty
        Me.Grid1.BackColorFixed = System.Drawing.Color.Empty
        Me.Grid1.BackColorSel = System.Drawing.Color.Empty
        Me.Grid1.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.Grid1.FixedCols = 0
        Me.Grid1.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.Grid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid1.ForeColorFixed = System.Drawing.Color.Empty
        Me.Grid1.ForeColorSel = System.Drawing.Color.Empty
        Me.Grid1.FormatString = Nothing
        Me.Grid1.GridColor = System.Drawing.Color.Empty
        Me.Grid1.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid1.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLineWidth = CType(0, Short)
        Me.Grid1.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid1.Location = New System.Drawing.Point(4, 72)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Redraw = False
        Me.Grid1.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.Grid1.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.Grid1.Size = New System.Drawing.Size(408, 293)
        Me.Grid1.TabIndex = 0
        '
        'f76SelFolhaListaAprop
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(417, 371)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Grid1)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 60201200
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(125, 93)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76SelFolhaListaAprop"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Folhas Apropriadoras"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents Grid1 As VBLibrary.VB6MSFlexGrid
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
#End Region 
End Class
