<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ConsigaLinxRelatorio
    Inherits VBLibrary.VB6Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public optQbr As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public fraDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)
    Public optOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public chkHabilitado As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)
    Public txtCodGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6TextBox)
    Public lblGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lblDenominacaoGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public lstDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckedListBox)
    Public cmdTodDes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdTodSel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public lblDados As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77ConsigaLinxRelatorio))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.btnExportar = New System.Windows.Forms.Button()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.cmbTipoRelatorio = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.PanelFiltros = New System.Windows.Forms.TabControl()
        Me.TabEmpresa = New System.Windows.Forms.TabPage()
        Me.GridEmpresa = New System.Windows.Forms.DataGridView()
        Me.TabFilial = New System.Windows.Forms.TabPage()
        Me.GridFilial = New System.Windows.Forms.DataGridView()
        Me.TabTipoPessoa = New System.Windows.Forms.TabPage()
        Me.GridTipoPessoa = New System.Windows.Forms.DataGridView()
        Me.picOk = New VBLibrary.VB6PictureBox()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.PanelFiltros.SuspendLayout()
        Me.TabEmpresa.SuspendLayout()
        CType(Me.GridEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFilial.SuspendLayout()
        CType(Me.GridFilial, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTipoPessoa.SuspendLayout()
        CType(Me.GridTipoPessoa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.Fixed3D
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Controls.Add(Me.Label17)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(686, 49)
        Me.Picture1.TabIndex = 20
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 13)
        Me.Label16.TabIndex = 22
        Me.Label16.Text = "Consiga Linx"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(24, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(111, 13)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "Emissão de Relatórios"
        '
        'btnExportar
        '
        Me.btnExportar.Location = New System.Drawing.Point(532, 465)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(139, 23)
        Me.btnExportar.TabIndex = 21
        Me.btnExportar.Text = "Exportação em Arquivo"
        Me.btnExportar.UseVisualStyleBackColor = True
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(686, 39)
        Me.CRTBAR1.TabIndex = 19
        '
        'cmbTipoRelatorio
        '
        Me.cmbTipoRelatorio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTipoRelatorio.FormattingEnabled = True
        Me.cmbTipoRelatorio.Location = New System.Drawing.Point(12, 20)
        Me.cmbTipoRelatorio.Name = "cmbTipoRelatorio"
        Me.cmbTipoRelatorio.Size = New System.Drawing.Size(233, 21)
        Me.cmbTipoRelatorio.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbTipoRelatorio)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(659, 54)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo de Relatório"
        '
        'PanelFiltros
        '
        Me.PanelFiltros.Controls.Add(Me.TabEmpresa)
        Me.PanelFiltros.Controls.Add(Me.TabFilial)
        Me.PanelFiltros.Controls.Add(Me.TabTipoPessoa)
        Me.PanelFiltros.Location = New System.Drawing.Point(13, 143)
        Me.PanelFiltros.Name = "PanelFiltros"
        Me.PanelFiltros.SelectedIndex = 0
        Me.PanelFiltros.Size = New System.Drawing.Size(661, 254)
        Me.PanelFiltros.TabIndex = 23
        '
        'TabEmpresa
        '
        Me.TabEmpresa.Controls.Add(Me.GridEmpresa)
        Me.TabEmpresa.Location = New System.Drawing.Point(4, 22)
        Me.TabEmpresa.Name = "TabEmpresa"
        Me.TabEmpresa.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEmpresa.Size = New System.Drawing.Size(653, 228)
        Me.TabEmpresa.TabIndex = 0
        Me.TabEmpresa.Text = "Empresas"
        Me.TabEmpresa.UseVisualStyleBackColor = True
        '
        'GridEmpresa
        '
        Me.GridEmpresa.AllowUserToAddRows = False
        Me.GridEmpresa.AllowUserToDeleteRows = False
        Me.GridEmpresa.AllowUserToResizeColumns = False
        Me.GridEmpresa.AllowUserToResizeRows = False
        Me.GridEmpresa.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GridEmpresa.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GridEmpresa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridEmpresa.Location = New System.Drawing.Point(0, 0)
        Me.GridEmpresa.MultiSelect = False
        Me.GridEmpresa.Name = "GridEmpresa"
        Me.GridEmpresa.RowHeadersVisible = False
        Me.GridEmpresa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridEmpresa.ShowCellErrors = False
        Me.GridEmpresa.ShowRowErrors = False
        Me.GridEmpresa.Size = New System.Drawing.Size(653, 228)
        Me.GridEmpresa.TabIndex = 0
        '
        'TabFilial
        '
        Me.TabFilial.Controls.Add(Me.GridFilial)
        Me.TabFilial.Location = New System.Drawing.Point(4, 22)
        Me.TabFilial.Name = "TabFilial"
        Me.TabFilial.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFilial.Size = New System.Drawing.Size(653, 228)
        Me.TabFilial.TabIndex = 1
        Me.TabFilial.Text = "Filiais"
        Me.TabFilial.UseVisualStyleBackColor = True
        '
        'GridFilial
        '
        Me.GridFilial.AllowUserToAddRows = False
        Me.GridFilial.AllowUserToDeleteRows = False
        Me.GridFilial.AllowUserToResizeColumns = False
        Me.GridFilial.AllowUserToResizeRows = False
        Me.GridFilial.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GridFilial.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GridFilial.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridFilial.Location = New System.Drawing.Point(0, 0)
        Me.GridFilial.MultiSelect = False
        Me.GridFilial.Name = "GridFilial"
        Me.GridFilial.RowHeadersVisible = False
        Me.GridFilial.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridFilial.ShowCellErrors = False
        Me.GridFilial.ShowRowErrors = False
        Me.GridFilial.Size = New System.Drawing.Size(653, 228)
        Me.GridFilial.TabIndex = 0
        '
        'TabTipoPessoa
        '
        Me.TabTipoPessoa.Controls.Add(Me.GridTipoPessoa)
        Me.TabTipoPessoa.Location = New System.Drawing.Point(4, 22)
        Me.TabTipoPessoa.Name = "TabTipoPessoa"
        Me.TabTipoPessoa.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTipoPessoa.Size = New System.Drawing.Size(653, 228)
        Me.TabTipoPessoa.TabIndex = 2
        Me.TabTipoPessoa.Text = "Tipo de Pessoa"
        Me.TabTipoPessoa.UseVisualStyleBackColor = True
        '
        'GridTipoPessoa
        '
        Me.GridTipoPessoa.AllowUserToAddRows = False
        Me.GridTipoPessoa.AllowUserToDeleteRows = False
        Me.GridTipoPessoa.AllowUserToResizeColumns = False
        Me.GridTipoPessoa.AllowUserToResizeRows = False
        Me.GridTipoPessoa.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GridTipoPessoa.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GridTipoPessoa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridTipoPessoa.Location = New System.Drawing.Point(0, 0)
        Me.GridTipoPessoa.MultiSelect = False
        Me.GridTipoPessoa.Name = "GridTipoPessoa"
        Me.GridTipoPessoa.RowHeadersVisible = False
        Me.GridTipoPessoa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridTipoPessoa.ShowCellErrors = False
        Me.GridTipoPessoa.ShowRowErrors = False
        Me.GridTipoPessoa.Size = New System.Drawing.Size(653, 228)
        Me.GridTipoPessoa.TabIndex = 0
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.Fixed3D
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(613, 142)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(57, 17)
        Me.picOk.TabIndex = 28
        Me.picOk.Visible = False
        '
        'f77ConsigaLinxRelatorio
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(686, 496)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.PanelFiltros)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnExportar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ConsigaLinxRelatorio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Relatório"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.PanelFiltros.ResumeLayout(False)
        Me.TabEmpresa.ResumeLayout(False)
        CType(Me.GridEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFilial.ResumeLayout(False)
        CType(Me.GridFilial, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTipoPessoa.ResumeLayout(False)
        CType(Me.GridTipoPessoa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Friend WithEvents btnExportar As System.Windows.Forms.Button
    Friend WithEvents cmbTipoRelatorio As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelFiltros As System.Windows.Forms.TabControl
    Friend WithEvents TabEmpresa As System.Windows.Forms.TabPage
    Friend WithEvents TabFilial As System.Windows.Forms.TabPage
    Friend WithEvents GridEmpresa As System.Windows.Forms.DataGridView
    Public WithEvents picOk As VBLibrary.VB6PictureBox
    Friend WithEvents GridFilial As System.Windows.Forms.DataGridView
    Friend WithEvents TabTipoPessoa As System.Windows.Forms.TabPage
    Friend WithEvents GridTipoPessoa As System.Windows.Forms.DataGridView
End Class
