<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f76RubricaVincFolha
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Grid1 As VBLibrary.VB6MSFlexGrid
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents picOK As VBLibrary.VB6PictureBox
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubricaVincFolha))
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
		Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label8 = New VBLibrary.VB6Label
		Me.Label9 = New VBLibrary.VB6Label
		Me.Grid1 = New VBLibrary.VB6MSFlexGrid
		Me.stBar = New VBLibrary.VB6StatusBar
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.picOK = New VBLibrary.VB6PictureBox
		Me.stBar_Control.SuspendLayout()
		Me.Picture1.SuspendLayout()
		DirectCast(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		DirectCast(Me.picOK, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'stBar_Control
		'
		Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
		Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
		Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2})
		Me.stBar_Control.Location = New System.Drawing.Point(0, 88)
		Me.stBar_Control.Name = "stBar_Control"
		Me.stBar_Control.ShowItemToolTips = True
		Me.stBar_Control.Size = New System.Drawing.Size(213, 22)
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
		Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBar_Panel1.ToolTipText = "Código da Rubrica"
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
		Me.stBar_Panel2.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "4999" & Global.Microsoft.VisualBasic.ChrW(10) & ""
		Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.stBar_Panel2.ToolTipText = "Nome da Rubrica"
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.[Single]
		Me.Picture1.Controls.Add(Me.Label8)
		Me.Picture1.Controls.Add(Me.Label9)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(405, 49)
		Me.Picture1.TabIndex = 4
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(8, 4)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(194, 13)
		Me.Label8.TabIndex = 6
		Me.Label8.Text = "Rubricas Habilitadas para Folhas"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(36, 24)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(316, 13)
		Me.Label9.TabIndex = 5
		Me.Label9.Text = "Vincula a Rubrica selecionada às diversas Folhas de Pagamento."
		'
		'Grid1
		'
		Me.Grid1.AllowBigSelection = False
		Me.Grid1.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
		Me.Grid1.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
		Me.Grid1.BackColorBkg = System.Drawing.Color.Empty
		Me.Grid1.BackColorFixed = System.Drawing.Color.Empty
		Me.Grid1.BackColorSel = System.Drawing.Color.Empty
		Me.Grid1.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
		Me.Grid1.FixedCols = 0
		Me.Grid1.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
		Me.Grid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Grid1.ForeColorFixed = System.Drawing.Color.Empty
		Me.Grid1.ForeColorSel = System.Drawing.Color.Red
		Me.Grid1.FormatString = Nothing
		Me.Grid1.GridColor = System.Drawing.Color.Empty
		Me.Grid1.GridColorFixed = System.Drawing.Color.Empty
		Me.Grid1.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.Grid1.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.Grid1.GridLineWidth = CType(0, Short)
		Me.Grid1.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
		Me.Grid1.Location = New System.Drawing.Point(4, 116)
		Me.Grid1.Name = "Grid1"
		Me.Grid1.Redraw = False
		Me.Grid1.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
		Me.Grid1.Size = New System.Drawing.Size(397, 405)
		Me.Grid1.TabIndex = 2
		'
		'stBar
		'
		Me.stBar.Location = New System.Drawing.Point(0, 88)
		Me.stBar.Name = "stBar"
		Me.stBar.Size = New System.Drawing.Size(2, 2)
		Me.stBar.StatusStrip = Me.stBar_Control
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
		'picOK
		'
		Me.picOK.Appearance = VBLibrary.VB6AppearanceConstants.[Flat]
		Me.picOK.AutoSize = True
		Me.picOK.BackColor = System.Drawing.SystemColors.Window
		Me.picOK.BackgroundImage = CType(resources.GetObject("picOK.BackgroundImage"), System.Drawing.Image)
		Me.picOK.BorderStyle = VBLibrary.VB6BorderStyleConstants.[Single]
		Me.picOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.picOK.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picOK.Location = New System.Drawing.Point(364, 100)
		Me.picOK.Name = "picOK"
		Me.picOK.Size = New System.Drawing.Size(22, 17)
		Me.picOK.TabIndex = 0
		Me.picOK.Visible = False
		'
		'f76RubricaVincFolha
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.ClientSize = New System.Drawing.Size(405, 548)
		Me.Controls.Add(Me.stBar)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Grid1)
		Me.Controls.Add(Me.picOK)
		Me.Controls.Add(Me.stBar_Control)
		Me.HelpContextID = 60102300
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(65, 69)
		Me.MaxButton = False
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76RubricaVincFolha"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Rubricas"
		Me.stBar_Control.ResumeLayout(False)
		Me.stBar_Control.PerformLayout()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		DirectCast(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		DirectCast(Me.picOK, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
	Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
#End Region 
End Class
