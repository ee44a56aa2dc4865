<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77ConsigaLinxVisualizarParcelas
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
    Public label2 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)
    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77ConsigaLinxVisualizarParcelas))
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.BoxLote = New System.Windows.Forms.GroupBox()
        Me.lblIdLote = New System.Windows.Forms.Label()
        Me.grGrid = New System.Windows.Forms.DataGridView()
        Me.txtCompetencia = New System.Windows.Forms.Label()
        Me.txeCompet = New VBLibrary.VB6MaskEdBox()
        Me.btnBuscar = New System.Windows.Forms.Button()
        Me.lblValorTotalConsignado = New System.Windows.Forms.Label()
        Me.btnEnviarNotificacoes = New System.Windows.Forms.Button()
        Me.lblValorTotalRecebido = New System.Windows.Forms.Label()
        Me.lblValorTotalNaoConsignado = New System.Windows.Forms.Label()
        Me.boxDataVencimento = New System.Windows.Forms.GroupBox()
        Me.lblDataVencimentoParcela = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.BoxLote.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxDataVencimento.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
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
        Me.CRTBAR1.Size = New System.Drawing.Size(1147, 39)
        Me.CRTBAR1.TabIndex = 1
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label17)
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Controls.Add(Me.BoxLote)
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
        Me.Label17.Location = New System.Drawing.Point(31, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 13)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "Parcelas Consignado"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(15, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Consiga Linx"
        '
        'BoxLote
        '
        Me.BoxLote.Controls.Add(Me.lblIdLote)
        Me.BoxLote.Location = New System.Drawing.Point(892, 4)
        Me.BoxLote.Name = "BoxLote"
        Me.BoxLote.Size = New System.Drawing.Size(241, 37)
        Me.BoxLote.TabIndex = 13
        Me.BoxLote.TabStop = False
        Me.BoxLote.Text = "Id Lote"
        '
        'lblIdLote
        '
        Me.lblIdLote.AutoSize = True
        Me.lblIdLote.Location = New System.Drawing.Point(8, 16)
        Me.lblIdLote.Name = "lblIdLote"
        Me.lblIdLote.Size = New System.Drawing.Size(40, 13)
        Me.lblIdLote.TabIndex = 0
        Me.lblIdLote.Text = "Id Lote"
        '
        'grGrid
        '
        Me.grGrid.AllowUserToAddRows = False
        Me.grGrid.AllowUserToDeleteRows = False
        Me.grGrid.AllowUserToResizeRows = False
        Me.grGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.grGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grGrid.Location = New System.Drawing.Point(12, 121)
        Me.grGrid.MultiSelect = False
        Me.grGrid.Name = "grGrid"
        Me.grGrid.ReadOnly = True
        Me.grGrid.RowHeadersVisible = False
        Me.grGrid.RowHeadersWidth = 62
        Me.grGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grGrid.ShowCellErrors = False
        Me.grGrid.ShowRowErrors = False
        Me.grGrid.Size = New System.Drawing.Size(1123, 281)
        Me.grGrid.TabIndex = 2
        '
        'txtCompetencia
        '
        Me.txtCompetencia.AutoSize = True
        Me.txtCompetencia.Location = New System.Drawing.Point(9, 97)
        Me.txtCompetencia.Name = "txtCompetencia"
        Me.txtCompetencia.Size = New System.Drawing.Size(69, 13)
        Me.txtCompetencia.TabIndex = 6
        Me.txtCompetencia.Text = "Competência"
        '
        'txeCompet
        '
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(87, 95)
        Me.txeCompet.Mask = "####\/##"
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(61, 20)
        Me.txeCompet.TabIndex = 7
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'btnBuscar
        '
        Me.btnBuscar.Location = New System.Drawing.Point(154, 94)
        Me.btnBuscar.Name = "btnBuscar"
        Me.btnBuscar.Size = New System.Drawing.Size(96, 23)
        Me.btnBuscar.TabIndex = 8
        Me.btnBuscar.Text = "Buscar"
        Me.btnBuscar.UseVisualStyleBackColor = True
        '
        'lblValorTotalConsignado
        '
        Me.lblValorTotalConsignado.AutoSize = True
        Me.lblValorTotalConsignado.Location = New System.Drawing.Point(6, 15)
        Me.lblValorTotalConsignado.Name = "lblValorTotalConsignado"
        Me.lblValorTotalConsignado.Size = New System.Drawing.Size(63, 13)
        Me.lblValorTotalConsignado.TabIndex = 0
        Me.lblValorTotalConsignado.Text = "Consignado"
        Me.lblValorTotalConsignado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnEnviarNotificacoes
        '
        Me.btnEnviarNotificacoes.Location = New System.Drawing.Point(1015, 92)
        Me.btnEnviarNotificacoes.Name = "btnEnviarNotificacoes"
        Me.btnEnviarNotificacoes.Size = New System.Drawing.Size(120, 23)
        Me.btnEnviarNotificacoes.TabIndex = 14
        Me.btnEnviarNotificacoes.Text = "Enviar Notificações"
        Me.ToolTip1.SetToolTip(Me.btnEnviarNotificacoes, "Repassa as Parcelas Não Descontadas ao Consiga Linx")
        Me.btnEnviarNotificacoes.UseVisualStyleBackColor = True
        '
        'lblValorTotalRecebido
        '
        Me.lblValorTotalRecebido.AutoSize = True
        Me.lblValorTotalRecebido.Location = New System.Drawing.Point(6, 16)
        Me.lblValorTotalRecebido.Name = "lblValorTotalRecebido"
        Me.lblValorTotalRecebido.Size = New System.Drawing.Size(75, 13)
        Me.lblValorTotalRecebido.TabIndex = 7
        Me.lblValorTotalRecebido.Text = "Valor Parcelas"
        Me.lblValorTotalRecebido.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblValorTotalNaoConsignado
        '
        Me.lblValorTotalNaoConsignado.AutoSize = True
        Me.lblValorTotalNaoConsignado.Location = New System.Drawing.Point(6, 15)
        Me.lblValorTotalNaoConsignado.Name = "lblValorTotalNaoConsignado"
        Me.lblValorTotalNaoConsignado.Size = New System.Drawing.Size(86, 13)
        Me.lblValorTotalNaoConsignado.TabIndex = 5
        Me.lblValorTotalNaoConsignado.Text = "Nao Consignado"
        Me.lblValorTotalNaoConsignado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'boxDataVencimento
        '
        Me.boxDataVencimento.Controls.Add(Me.lblDataVencimentoParcela)
        Me.boxDataVencimento.Location = New System.Drawing.Point(12, 408)
        Me.boxDataVencimento.Name = "boxDataVencimento"
        Me.boxDataVencimento.Size = New System.Drawing.Size(146, 37)
        Me.boxDataVencimento.TabIndex = 14
        Me.boxDataVencimento.TabStop = False
        Me.boxDataVencimento.Text = "Data de Vecimento"
        '
        'lblDataVencimentoParcela
        '
        Me.lblDataVencimentoParcela.AutoSize = True
        Me.lblDataVencimentoParcela.Location = New System.Drawing.Point(8, 15)
        Me.lblDataVencimentoParcela.Name = "lblDataVencimentoParcela"
        Me.lblDataVencimentoParcela.Size = New System.Drawing.Size(89, 13)
        Me.lblDataVencimentoParcela.TabIndex = 0
        Me.lblDataVencimentoParcela.Text = "Data Vencimento"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblValorTotalRecebido)
        Me.GroupBox1.Location = New System.Drawing.Point(169, 408)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(146, 37)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Total Recebido"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.lblValorTotalConsignado)
        Me.GroupBox2.Location = New System.Drawing.Point(326, 408)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(146, 37)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Total Consignado"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(187, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(193, 37)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Data de Vecimento das Parcelas"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Data Vencimento"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.lblValorTotalNaoConsignado)
        Me.GroupBox4.Location = New System.Drawing.Point(483, 408)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(146, 37)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Total não Cosignado"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Location = New System.Drawing.Point(187, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(193, 37)
        Me.GroupBox5.TabIndex = 15
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Data de Vecimento das Parcelas"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(89, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Data Vencimento"
        '
        'f77ConsigaLinxVisualizarParcelas
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(1147, 459)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.boxDataVencimento)
        Me.Controls.Add(Me.btnEnviarNotificacoes)
        Me.Controls.Add(Me.btnBuscar)
        Me.Controls.Add(Me.txeCompet)
        Me.Controls.Add(Me.txtCompetencia)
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
        Me.Name = "f77ConsigaLinxVisualizarParcelas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consiga Linx"
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.BoxLote.ResumeLayout(False)
        Me.BoxLote.PerformLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxDataVencimento.ResumeLayout(False)
        Me.boxDataVencimento.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Friend WithEvents grGrid As DataGridView
    Friend WithEvents txtCompetencia As Label
    Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Friend WithEvents btnBuscar As Button
    Friend WithEvents lblValorTotalConsignado As Label
    Friend WithEvents btnEnviarNotificacoes As Button
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Friend WithEvents lblValorTotalNaoConsignado As Label
    Friend WithEvents boxDataVencimento As GroupBox
    Friend WithEvents lblDataVencimentoParcela As Label
    Friend WithEvents BoxLote As GroupBox
    Friend WithEvents lblIdLote As Label
    Friend WithEvents lblValorTotalRecebido As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label9 As Label
End Class
