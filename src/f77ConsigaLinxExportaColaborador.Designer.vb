<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ConsigaLinxExportaColaborador
    Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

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

    Public label2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    Public WithEvents btnExportar As VBLibrary.VB6CommandButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label8 As VBLibrary.VB6Label
    Friend WithEvents grGrid As System.Windows.Forms.DataGridView
    Friend WithEvents btnSelecionarTodos As System.Windows.Forms.Button
    Public WithEvents picOk As VBLibrary.VB6PictureBox
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents chkTodasEmpresas As System.Windows.Forms.CheckBox
    Friend WithEvents rbExibirTodos As System.Windows.Forms.RadioButton
    Friend WithEvents rbExibirJaEnviados As System.Windows.Forms.RadioButton
    Friend WithEvents rbExibirNaoEnviados As System.Windows.Forms.RadioButton
    Friend WithEvents boxRbModoVisualizacao As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label17 As VBLibrary.VB6Label

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77ConsigaLinxExportaColaborador))
        Me.btnExportar = New VBLibrary.VB6CommandButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.picOk = New VBLibrary.VB6PictureBox()
        Me.grGrid = New System.Windows.Forms.DataGridView()
        Me.btnSelecionarTodos = New System.Windows.Forms.Button()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.chkTodasEmpresas = New System.Windows.Forms.CheckBox()
        Me.rbExibirTodos = New System.Windows.Forms.RadioButton()
        Me.rbExibirJaEnviados = New System.Windows.Forms.RadioButton()
        Me.rbExibirNaoEnviados = New System.Windows.Forms.RadioButton()
        Me.boxRbModoVisualizacao = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxRbModoVisualizacao.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExportar
        '
        Me.btnExportar.BackColor = System.Drawing.SystemColors.Control
        Me.btnExportar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnExportar.Location = New System.Drawing.Point(893, 428)
        Me.btnExportar.Name = "btnExportar"
        Me.btnExportar.Size = New System.Drawing.Size(244, 24)
        Me.btnExportar.TabIndex = 13
        Me.btnExportar.Text = "Exportar"
        Me.btnExportar.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(1147, 39)
        Me.CRTBAR1.TabIndex = 1
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label17)
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(1147, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(28, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(147, 13)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "Exportação de Colaboradores"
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
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Consiga Linx"
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(920, 57)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(57, 17)
        Me.picOk.TabIndex = 27
        Me.picOk.Visible = False
        '
        'grGrid
        '
        Me.grGrid.AllowUserToAddRows = False
        Me.grGrid.AllowUserToDeleteRows = False
        Me.grGrid.AllowUserToResizeRows = False
        Me.grGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.grGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grGrid.Location = New System.Drawing.Point(9, 127)
        Me.grGrid.MultiSelect = False
        Me.grGrid.Name = "grGrid"
        Me.grGrid.ReadOnly = True
        Me.grGrid.RowHeadersVisible = False
        Me.grGrid.RowHeadersWidth = 62
        Me.grGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grGrid.ShowCellErrors = False
        Me.grGrid.ShowRowErrors = False
        Me.grGrid.Size = New System.Drawing.Size(1128, 295)
        Me.grGrid.TabIndex = 2
        '
        'btnSelecionarTodos
        '
        Me.btnSelecionarTodos.Location = New System.Drawing.Point(9, 428)
        Me.btnSelecionarTodos.Name = "btnSelecionarTodos"
        Me.btnSelecionarTodos.Size = New System.Drawing.Size(122, 23)
        Me.btnSelecionarTodos.TabIndex = 14
        Me.btnSelecionarTodos.Text = "Selecionar Todos"
        Me.btnSelecionarTodos.UseVisualStyleBackColor = True
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(893, 458)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(244, 23)
        Me.ProgressBar.TabIndex = 28
        Me.ProgressBar.Visible = False
        '
        'chkTodasEmpresas
        '
        Me.chkTodasEmpresas.AutoSize = True
        Me.chkTodasEmpresas.Location = New System.Drawing.Point(9, 103)
        Me.chkTodasEmpresas.Name = "chkTodasEmpresas"
        Me.chkTodasEmpresas.Size = New System.Drawing.Size(135, 17)
        Me.chkTodasEmpresas.TabIndex = 29
        Me.chkTodasEmpresas.Text = "Exibe todas empresas?"
        Me.chkTodasEmpresas.UseVisualStyleBackColor = True
        '
        'rbExibirTodos
        '
        Me.rbExibirTodos.AutoSize = True
        Me.rbExibirTodos.Checked = True
        Me.rbExibirTodos.Location = New System.Drawing.Point(6, 18)
        Me.rbExibirTodos.Name = "rbExibirTodos"
        Me.rbExibirTodos.Size = New System.Drawing.Size(55, 17)
        Me.rbExibirTodos.TabIndex = 0
        Me.rbExibirTodos.TabStop = True
        Me.rbExibirTodos.Text = "Todos"
        Me.rbExibirTodos.UseVisualStyleBackColor = True
        '
        'rbExibirJaEnviados
        '
        Me.rbExibirJaEnviados.AutoSize = True
        Me.rbExibirJaEnviados.Location = New System.Drawing.Point(68, 18)
        Me.rbExibirJaEnviados.Name = "rbExibirJaEnviados"
        Me.rbExibirJaEnviados.Size = New System.Drawing.Size(82, 17)
        Me.rbExibirJaEnviados.TabIndex = 1
        Me.rbExibirJaEnviados.Text = "Já enviados"
        Me.rbExibirJaEnviados.UseVisualStyleBackColor = True
        '
        'rbExibirNaoEnviados
        '
        Me.rbExibirNaoEnviados.AutoSize = True
        Me.rbExibirNaoEnviados.Location = New System.Drawing.Point(156, 18)
        Me.rbExibirNaoEnviados.Name = "rbExibirNaoEnviados"
        Me.rbExibirNaoEnviados.Size = New System.Drawing.Size(91, 17)
        Me.rbExibirNaoEnviados.TabIndex = 2
        Me.rbExibirNaoEnviados.Text = "Não enviados"
        Me.rbExibirNaoEnviados.UseVisualStyleBackColor = True
        '
        'boxRbModoVisualizacao
        '
        Me.boxRbModoVisualizacao.Controls.Add(Me.rbExibirTodos)
        Me.boxRbModoVisualizacao.Controls.Add(Me.rbExibirNaoEnviados)
        Me.boxRbModoVisualizacao.Controls.Add(Me.rbExibirJaEnviados)
        Me.boxRbModoVisualizacao.Location = New System.Drawing.Point(883, 80)
        Me.boxRbModoVisualizacao.Name = "boxRbModoVisualizacao"
        Me.boxRbModoVisualizacao.Size = New System.Drawing.Size(253, 44)
        Me.boxRbModoVisualizacao.TabIndex = 33
        Me.boxRbModoVisualizacao.TabStop = False
        Me.boxRbModoVisualizacao.Text = "Exibir"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.Label1.Location = New System.Drawing.Point(6, 462)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(198, 13)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Critérios: Ativo, CLT, entre 21 e 65 anos."
        '
        'f77ConsigaLinxExportaColaborador
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(1147, 485)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.boxRbModoVisualizacao)
        Me.Controls.Add(Me.chkTodasEmpresas)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.btnSelecionarTodos)
        Me.Controls.Add(Me.btnExportar)
        Me.Controls.Add(Me.grGrid)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.HelpContextID = 60103000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(130, 101)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77ConsigaLinxExportaColaborador"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consiga Linx"
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxRbModoVisualizacao.ResumeLayout(False)
        Me.boxRbModoVisualizacao.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
