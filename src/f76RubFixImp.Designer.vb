<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RubFixImp
  Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing Then
        If Not components Is Nothing Then
          components.Dispose()
        End If
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  Public WithEvents Picture1 As VBLibrary.VB6PictureBox
  Public WithEvents Label12 As VBLibrary.VB6Label
  Public WithEvents Label11 As VBLibrary.VB6Label
  Public WithEvents Frame1 As VBLibrary.VB6Frame
  Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
  Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
  Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RubFixImp))
    Me.Picture1 = New VBLibrary.VB6PictureBox()
    Me.Label11 = New VBLibrary.VB6Label()
    Me.Label12 = New VBLibrary.VB6Label()
    Me.Frame1 = New VBLibrary.VB6Frame()
    Me.optOpc_000 = New VBLibrary.VB6OptionButton()
    Me.optOpc_001 = New VBLibrary.VB6OptionButton()
    Me.CRTBAR1 = New CRToolBar80.CRTBAR()
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Picture1.SuspendLayout()
    Me.Frame1.SuspendLayout()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Picture1
    '
    Me.Picture1.BackColor = System.Drawing.SystemColors.Window
    Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
    Me.Picture1.Controls.Add(Me.Label11)
    Me.Picture1.Controls.Add(Me.Label12)
    Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Picture1.Location = New System.Drawing.Point(0, 0)
    Me.Picture1.Name = "Picture1"
    Me.Picture1.Size = New System.Drawing.Size(264, 49)
    Me.Picture1.TabIndex = 3
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.BackColor = System.Drawing.SystemColors.Control
    Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label11.Location = New System.Drawing.Point(8, 4)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(64, 13)
    Me.Label11.TabIndex = 4
    Me.Label11.Text = "Impressão"
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.BackColor = System.Drawing.SystemColors.Control
    Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label12.Location = New System.Drawing.Point(18, 24)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(137, 13)
    Me.Label12.TabIndex = 5
    Me.Label12.Text = "Relação de Rubricas Fixas."
    '
    'Frame1
    '
    Me.Frame1.BackColor = System.Drawing.SystemColors.Control
    Me.Frame1.Controls.Add(Me.optOpc_000)
    Me.Frame1.Controls.Add(Me.optOpc_001)
    Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame1.Location = New System.Drawing.Point(32, 88)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(193, 65)
    Me.Frame1.TabIndex = 0
    Me.Frame1.TabStop = False
    Me.Frame1.Text = "Opções"
    '
    'optOpc_000
    '
    Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_000.Checked = True
    Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_000.Location = New System.Drawing.Point(12, 20)
    Me.optOpc_000.Name = "optOpc_000"
    Me.optOpc_000.Size = New System.Drawing.Size(72, 16)
    Me.optOpc_000.TabIndex = 2
    Me.optOpc_000.TabStop = True
    Me.optOpc_000.Text = "Todos"
    Me.optOpc_000.UseVisualStyleBackColor = False
    '
    'optOpc_001
    '
    Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
    Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.optOpc_001.Location = New System.Drawing.Point(12, 40)
    Me.optOpc_001.Name = "optOpc_001"
    Me.optOpc_001.Size = New System.Drawing.Size(128, 16)
    Me.optOpc_001.TabIndex = 1
    Me.optOpc_001.TabStop = True
    Me.optOpc_001.Text = "Rubrica corrente"
    Me.optOpc_001.UseVisualStyleBackColor = False
    '
    'CRTBAR1
    '
    Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
    Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
    Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
    Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
    Me.CRTBAR1.Name = "CRTBAR1"
    Me.CRTBAR1.Size = New System.Drawing.Size(264, 39)
    Me.CRTBAR1.TabIndex = 6
    '
    'f76RubFixImp
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.AutoSize = True
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
    Me.ClientSize = New System.Drawing.Size(264, 172)
    Me.Controls.Add(Me.CRTBAR1)
    Me.Controls.Add(Me.Picture1)
    Me.Controls.Add(Me.Frame1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(152, 142)
    Me.MaxButton = False
    Me.MDIChild = True
    Me.MinButton = False
    Me.MinimizeBox = False
    Me.Name = "f76RubFixImp"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Rubricas Fixas"
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Picture1.ResumeLayout(False)
    Me.Picture1.PerformLayout()
    Me.Frame1.ResumeLayout(False)
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
#End Region

End Class
