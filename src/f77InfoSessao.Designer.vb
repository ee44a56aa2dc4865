<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77InfoSessao
    Inherits VBLibrary.VB6Form

    'VB6 Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the VB6 Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the VB6 Form Designer
    ' It can be modified using the VB6 Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77InfoSessao))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.cmdOK = New VBLibrary.VB6CommandButton()
        Me.lblTitUsuario = New VBLibrary.VB6Label()
        Me.lblUsuario = New VBLibrary.VB6Label()
        Me.lblTitEmpresa = New VBLibrary.VB6Label()
        Me.lblEmpresa = New VBLibrary.VB6Label()
        Me.lblTitFilial = New VBLibrary.VB6Label()
        Me.lblFilial = New VBLibrary.VB6Label()
        Me.lblTitEstacao = New VBLibrary.VB6Label()
        Me.lblEstacao = New VBLibrary.VB6Label()
        Me.lblTitFonteDados = New VBLibrary.VB6Label()
        Me.lblFonteDados = New VBLibrary.VB6Label()
        Me.lblTitVersao = New VBLibrary.VB6Label()
        Me.lblVersao = New VBLibrary.VB6Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.[Single]
        Me.Picture1.Controls.Add(Me.Label15)
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(401, 49)
        Me.Picture1.TabIndex = 90
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(12, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 13)
        Me.Label15.TabIndex = 92
        Me.Label15.Text = "Sobre o Lantalia"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(24, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(190, 13)
        Me.Label16.TabIndex = 91
        Me.Label16.Text = "Informações da sessão de trabalho"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(401, 39)
        Me.CRTBAR1.TabIndex = 93
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblTitUsuario)
        Me.Frame1.Controls.Add(Me.lblUsuario)
        Me.Frame1.Controls.Add(Me.lblTitEmpresa)
        Me.Frame1.Controls.Add(Me.lblEmpresa)
        Me.Frame1.Controls.Add(Me.lblTitFilial)
        Me.Frame1.Controls.Add(Me.lblFilial)
        Me.Frame1.Controls.Add(Me.lblTitEstacao)
        Me.Frame1.Controls.Add(Me.lblEstacao)
        Me.Frame1.Controls.Add(Me.lblTitFonteDados)
        Me.Frame1.Controls.Add(Me.lblFonteDados)
        Me.Frame1.Controls.Add(Me.lblTitVersao)
        Me.Frame1.Controls.Add(Me.lblVersao)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 96)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(377, 165)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Sessão"
        '
        'lblTitUsuario
        '
        Me.lblTitUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitUsuario.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitUsuario.Location = New System.Drawing.Point(12, 20)
        Me.lblTitUsuario.Name = "lblTitUsuario"
        Me.lblTitUsuario.Size = New System.Drawing.Size(93, 17)
        Me.lblTitUsuario.TabIndex = 10
        Me.lblTitUsuario.Text = "Usuário:"
        '
        'lblUsuario
        '
        Me.lblUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.lblUsuario.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsuario.ForeColor = System.Drawing.Color.Blue
        Me.lblUsuario.Location = New System.Drawing.Point(108, 20)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(261, 17)
        Me.lblUsuario.TabIndex = 11
        '
        'lblTitEmpresa
        '
        Me.lblTitEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitEmpresa.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitEmpresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitEmpresa.Location = New System.Drawing.Point(12, 43)
        Me.lblTitEmpresa.Name = "lblTitEmpresa"
        Me.lblTitEmpresa.Size = New System.Drawing.Size(93, 17)
        Me.lblTitEmpresa.TabIndex = 12
        Me.lblTitEmpresa.Text = "Empresa:"
        '
        'lblEmpresa
        '
        Me.lblEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.lblEmpresa.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmpresa.ForeColor = System.Drawing.Color.Blue
        Me.lblEmpresa.Location = New System.Drawing.Point(108, 43)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(261, 17)
        Me.lblEmpresa.TabIndex = 13
        '
        'lblTitFilial
        '
        Me.lblTitFilial.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitFilial.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitFilial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitFilial.Location = New System.Drawing.Point(12, 66)
        Me.lblTitFilial.Name = "lblTitFilial"
        Me.lblTitFilial.Size = New System.Drawing.Size(93, 17)
        Me.lblTitFilial.TabIndex = 14
        Me.lblTitFilial.Text = "Filial:"
        '
        'lblFilial
        '
        Me.lblFilial.BackColor = System.Drawing.SystemColors.Control
        Me.lblFilial.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilial.ForeColor = System.Drawing.Color.Blue
        Me.lblFilial.Location = New System.Drawing.Point(108, 66)
        Me.lblFilial.Name = "lblFilial"
        Me.lblFilial.Size = New System.Drawing.Size(261, 17)
        Me.lblFilial.TabIndex = 15
        '
        'lblTitEstacao
        '
        Me.lblTitEstacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitEstacao.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitEstacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitEstacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitEstacao.Location = New System.Drawing.Point(12, 89)
        Me.lblTitEstacao.Name = "lblTitEstacao"
        Me.lblTitEstacao.Size = New System.Drawing.Size(93, 17)
        Me.lblTitEstacao.TabIndex = 16
        Me.lblTitEstacao.Text = "Estação:"
        '
        'lblEstacao
        '
        Me.lblEstacao.BackColor = System.Drawing.SystemColors.Control
        Me.lblEstacao.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblEstacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEstacao.ForeColor = System.Drawing.Color.Blue
        Me.lblEstacao.Location = New System.Drawing.Point(108, 89)
        Me.lblEstacao.Name = "lblEstacao"
        Me.lblEstacao.Size = New System.Drawing.Size(261, 17)
        Me.lblEstacao.TabIndex = 17
        '
        'lblTitFonteDados
        '
        Me.lblTitFonteDados.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitFonteDados.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitFonteDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitFonteDados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitFonteDados.Location = New System.Drawing.Point(12, 112)
        Me.lblTitFonteDados.Name = "lblTitFonteDados"
        Me.lblTitFonteDados.Size = New System.Drawing.Size(93, 17)
        Me.lblTitFonteDados.TabIndex = 18
        Me.lblTitFonteDados.Text = "Fonte de dados:"
        '
        'lblFonteDados
        '
        Me.lblFonteDados.BackColor = System.Drawing.SystemColors.Control
        Me.lblFonteDados.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblFonteDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFonteDados.ForeColor = System.Drawing.Color.Blue
        Me.lblFonteDados.Location = New System.Drawing.Point(108, 112)
        Me.lblFonteDados.Name = "lblFonteDados"
        Me.lblFonteDados.Size = New System.Drawing.Size(261, 17)
        Me.lblFonteDados.TabIndex = 19
        '
        'lblTitVersao
        '
        Me.lblTitVersao.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitVersao.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitVersao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitVersao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitVersao.Location = New System.Drawing.Point(12, 135)
        Me.lblTitVersao.Name = "lblTitVersao"
        Me.lblTitVersao.Size = New System.Drawing.Size(93, 17)
        Me.lblTitVersao.TabIndex = 20
        Me.lblTitVersao.Text = "Versão:"
        '
        'lblVersao
        '
        Me.lblVersao.BackColor = System.Drawing.SystemColors.Control
        Me.lblVersao.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblVersao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersao.ForeColor = System.Drawing.Color.Blue
        Me.lblVersao.Location = New System.Drawing.Point(108, 135)
        Me.lblVersao.Name = "lblVersao"
        Me.lblVersao.Size = New System.Drawing.Size(261, 17)
        Me.lblVersao.TabIndex = 21
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(316, 272)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(73, 22)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "&OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'f77InfoSessao
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(401, 305)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(184, 104)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77InfoSessao"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sobre o Lantalia"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdOK As VBLibrary.VB6CommandButton
    Public WithEvents lblTitUsuario As VBLibrary.VB6Label
    Public WithEvents lblUsuario As VBLibrary.VB6Label
    Public WithEvents lblTitEmpresa As VBLibrary.VB6Label
    Public WithEvents lblEmpresa As VBLibrary.VB6Label
    Public WithEvents lblTitFilial As VBLibrary.VB6Label
    Public WithEvents lblFilial As VBLibrary.VB6Label
    Public WithEvents lblTitEstacao As VBLibrary.VB6Label
    Public WithEvents lblEstacao As VBLibrary.VB6Label
    Public WithEvents lblTitFonteDados As VBLibrary.VB6Label
    Public WithEvents lblFonteDados As VBLibrary.VB6Label
    Public WithEvents lblTitVersao As VBLibrary.VB6Label
    Public WithEvents lblVersao As VBLibrary.VB6Label
End Class
