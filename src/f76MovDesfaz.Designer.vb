<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76MovDesfaz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovDesfaz))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.cmdProcessa = New VBLibrary.VB6CommandButton()
        Me.cbIdMov = New VBLibrary.VB6ComboBox()
        Me.cmdOK = New VBLibrary.VB6CommandButton()
        Me.Label1 = New VBLibrary.VB6Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(242, 49)
        Me.Picture1.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(23, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Remove Movimentos Importados"
        '
        'cmdProcessa
        '
        Me.cmdProcessa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProcessa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProcessa.Location = New System.Drawing.Point(133, 124)
        Me.cmdProcessa.Name = "cmdProcessa"
        Me.cmdProcessa.Size = New System.Drawing.Size(77, 22)
        Me.cmdProcessa.TabIndex = 3
        Me.cmdProcessa.Text = "&Processa"
        Me.cmdProcessa.UseVisualStyleBackColor = False
        '
        'cbIdMov
        '
        Me.cbIdMov.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbIdMov.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbIdMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbIdMov.Location = New System.Drawing.Point(28, 84)
        Me.cbIdMov.Margin = New System.Windows.Forms.Padding(15, 3, 15, 3)
        Me.cbIdMov.Name = "cbIdMov"
        Me.cbIdMov.Size = New System.Drawing.Size(181, 21)
        Me.cbIdMov.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbIdMov.TabIndex = 1
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(53, 124)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(77, 22)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "&Sai"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(25, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(187, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Identifique a Importação a ser desfeita"
        '
        'f76MovDesfaz
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(242, 167)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdProcessa)
        Me.Controls.Add(Me.cbIdMov)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 60202110
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(143, 109)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76MovDesfaz"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 15)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Importação"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents cmdProcessa As VBLibrary.VB6CommandButton
    Public WithEvents cbIdMov As VBLibrary.VB6ComboBox
    Public WithEvents cmdOK As VBLibrary.VB6CommandButton
    Public WithEvents Label1 As VBLibrary.VB6Label
End Class
