<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77RubricaFixaListaNew
    Inherits VBLibrary.VB6Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77RubricaFixaListaNew))
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Grid1 = New VBLibrary.VB6MSFlexGrid
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(348, 49)
        Me.Picture1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Rubricas Fixas Existentes"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(188, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Clique sobre a linha a ser selecionada."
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
        Me.Grid1.ForeColorSel = System.Drawing.Color.Red
        Me.Grid1.FormatString = Nothing
        Me.Grid1.GridColor = System.Drawing.Color.Empty
        Me.Grid1.GridColorFixed = System.Drawing.Color.Empty
        Me.Grid1.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.Grid1.GridLineWidth = 0
        Me.Grid1.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.Grid1.Location = New System.Drawing.Point(8, 56)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Redraw = False
        Me.Grid1.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.Grid1.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.Grid1.Size = New System.Drawing.Size(333, 429)
        Me.Grid1.TabIndex = 0
        '
        'f77RubricaFixaListaNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(348, 492)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Grid1)
        Me.HelpContextID = 60103200
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(92, 78)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77RubricaFixaListaNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Rubricas Fixas"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Grid1 As VBLibrary.VB6MSFlexGrid
End Class
