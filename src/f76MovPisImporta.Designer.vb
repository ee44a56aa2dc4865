<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76MovPisImporta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76MovPisImporta))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblFolha = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.txArqPis = New VBLibrary.VB6TextBox()
        Me.cmdArquivo = New VBLibrary.VB6CommandButton()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.txCodRub = New VBLibrary.VB6TextBox()
        Me.lblRubrica = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.txIdProc = New VBLibrary.VB6TextBox()
        Me.cmdImporta = New VBLibrary.VB6CommandButton()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.lstNaoEncontrados = New VBLibrary.VB6ListBox()
        Me.lblTotais = New VBLibrary.VB6Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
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
        Me.Picture1.Size = New System.Drawing.Size(465, 49)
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
        Me.Label15.Text = "Importação Convênio CEF/PIS"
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
        Me.Label16.Text = "Lança no movimento da folha o benefício do PIS pago pelo convênio"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(465, 39)
        Me.CRTBAR1.TabIndex = 93
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.lblFolha)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.txArqPis)
        Me.Frame1.Controls.Add(Me.cmdArquivo)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.txCodRub)
        Me.Frame1.Controls.Add(Me.lblRubrica)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.txIdProc)
        Me.Frame1.Controls.Add(Me.cmdImporta)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 96)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(449, 153)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Importação"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Folha"
        '
        'lblFolha
        '
        Me.lblFolha.AutoSize = True
        Me.lblFolha.BackColor = System.Drawing.SystemColors.Control
        Me.lblFolha.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblFolha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFolha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFolha.Location = New System.Drawing.Point(96, 22)
        Me.lblFolha.Name = "lblFolha"
        Me.lblFolha.Size = New System.Drawing.Size(300, 13)
        Me.lblFolha.TabIndex = 2
        Me.lblFolha.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Arquivo retorno"
        '
        'txArqPis
        '
        Me.txArqPis.AcceptsReturn = True
        Me.txArqPis.BackColor = System.Drawing.SystemColors.Window
        Me.txArqPis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txArqPis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txArqPis.Location = New System.Drawing.Point(96, 46)
        Me.txArqPis.MaxLength = 260
        Me.txArqPis.Name = "txArqPis"
        Me.txArqPis.Size = New System.Drawing.Size(313, 20)
        Me.txArqPis.TabIndex = 4
        '
        'cmdArquivo
        '
        Me.cmdArquivo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdArquivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdArquivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdArquivo.Location = New System.Drawing.Point(413, 45)
        Me.cmdArquivo.Name = "cmdArquivo"
        Me.cmdArquivo.Size = New System.Drawing.Size(25, 22)
        Me.cmdArquivo.TabIndex = 5
        Me.cmdArquivo.Text = "..."
        Me.cmdArquivo.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Rubrica"
        '
        'txCodRub
        '
        Me.txCodRub.AcceptsReturn = True
        Me.txCodRub.BackColor = System.Drawing.SystemColors.Window
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txCodRub.Location = New System.Drawing.Point(96, 74)
        Me.txCodRub.MaxLength = 4
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(49, 20)
        Me.txCodRub.TabIndex = 7
        '
        'lblRubrica
        '
        Me.lblRubrica.AutoSize = True
        Me.lblRubrica.BackColor = System.Drawing.SystemColors.Control
        Me.lblRubrica.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblRubrica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRubrica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRubrica.Location = New System.Drawing.Point(152, 78)
        Me.lblRubrica.Name = "lblRubrica"
        Me.lblRubrica.Size = New System.Drawing.Size(280, 13)
        Me.lblRubrica.TabIndex = 8
        Me.lblRubrica.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Identificação"
        '
        'txIdProc
        '
        Me.txIdProc.AcceptsReturn = True
        Me.txIdProc.BackColor = System.Drawing.SystemColors.Window
        Me.txIdProc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txIdProc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txIdProc.Location = New System.Drawing.Point(96, 102)
        Me.txIdProc.MaxLength = 10
        Me.txIdProc.Name = "txIdProc"
        Me.txIdProc.Size = New System.Drawing.Size(101, 20)
        Me.txIdProc.TabIndex = 10
        '
        'cmdImporta
        '
        Me.cmdImporta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImporta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImporta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImporta.Location = New System.Drawing.Point(364, 118)
        Me.cmdImporta.Name = "cmdImporta"
        Me.cmdImporta.Size = New System.Drawing.Size(73, 22)
        Me.cmdImporta.TabIndex = 11
        Me.cmdImporta.Text = "&Importa"
        Me.cmdImporta.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.lstNaoEncontrados)
        Me.Frame2.Controls.Add(Me.lblTotais)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 256)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(449, 161)
        Me.Frame2.TabIndex = 12
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "PIS não encontrados"
        '
        'lstNaoEncontrados
        '
        Me.lstNaoEncontrados.BackColor = System.Drawing.SystemColors.Window
        Me.lstNaoEncontrados.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNaoEncontrados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstNaoEncontrados.Location = New System.Drawing.Point(12, 20)
        Me.lstNaoEncontrados.Name = "lstNaoEncontrados"
        Me.lstNaoEncontrados.Size = New System.Drawing.Size(425, 108)
        Me.lstNaoEncontrados.TabIndex = 13
        '
        'lblTotais
        '
        Me.lblTotais.AutoSize = True
        Me.lblTotais.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotais.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTotais.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotais.Location = New System.Drawing.Point(12, 136)
        Me.lblTotais.Name = "lblTotais"
        Me.lblTotais.Size = New System.Drawing.Size(400, 13)
        Me.lblTotais.TabIndex = 14
        Me.lblTotais.Text = ""
        '
        'f76MovPisImporta
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(465, 425)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(120, 90)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76MovPisImporta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Movimento"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblFolha As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents txArqPis As VBLibrary.VB6TextBox
    Public WithEvents cmdArquivo As VBLibrary.VB6CommandButton
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents txCodRub As VBLibrary.VB6TextBox
    Public WithEvents lblRubrica As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents txIdProc As VBLibrary.VB6TextBox
    Public WithEvents cmdImporta As VBLibrary.VB6CommandButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents lstNaoEncontrados As VBLibrary.VB6ListBox
    Public WithEvents lblTotais As VBLibrary.VB6Label
End Class
