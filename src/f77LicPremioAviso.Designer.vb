<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77LicPremioAviso
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code"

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

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77LicPremioAviso))
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.lstFilial = New VBLibrary.VB6CheckedListBox()
        Me.cmdSelTodosFil = New VBLibrary.VB6CommandButton()
        Me.cmdDesmTodosFil = New VBLibrary.VB6CommandButton()
        Me.Frame1_002 = New VBLibrary.VB6Frame()
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox()
        Me.txeDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.txeCompet_000 = New VBLibrary.VB6MaskEdBox()
        Me.txeCompet_001 = New VBLibrary.VB6MaskEdBox()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.Frame1_001 = New VBLibrary.VB6Frame()
        Me.CRMATR2 = New CRSelMat80.CRMATR()
        Me.Frame1_000 = New VBLibrary.VB6Frame()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Frame2.SuspendLayout()
        Me.Frame1_002.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame1_001.SuspendLayout()
        CType(Me.CRMATR2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1_000.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.lstFilial)
        Me.Frame2.Controls.Add(Me.cmdSelTodosFil)
        Me.Frame2.Controls.Add(Me.cmdDesmTodosFil)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 356)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(489, 201)
        Me.Frame2.TabIndex = 18
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Filiais"
        '
        'lstFilial
        '
        Me.lstFilial.CheckOnClick = True
        Me.lstFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFilial.Location = New System.Drawing.Point(12, 20)
        Me.lstFilial.Name = "lstFilial"
        Me.lstFilial.Size = New System.Drawing.Size(465, 139)
        Me.lstFilial.TabIndex = 21
        '
        'cmdSelTodosFil
        '
        Me.cmdSelTodosFil.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodosFil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodosFil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodosFil.Location = New System.Drawing.Point(268, 172)
        Me.cmdSelTodosFil.Name = "cmdSelTodosFil"
        Me.cmdSelTodosFil.Size = New System.Drawing.Size(103, 21)
        Me.cmdSelTodosFil.TabIndex = 20
        Me.cmdSelTodosFil.Text = "&Seleciona Todos"
        Me.cmdSelTodosFil.UseVisualStyleBackColor = False
        '
        'cmdDesmTodosFil
        '
        Me.cmdDesmTodosFil.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodosFil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodosFil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodosFil.Location = New System.Drawing.Point(375, 172)
        Me.cmdDesmTodosFil.Name = "cmdDesmTodosFil"
        Me.cmdDesmTodosFil.Size = New System.Drawing.Size(103, 21)
        Me.cmdDesmTodosFil.TabIndex = 19
        Me.cmdDesmTodosFil.Text = "&Desmarca Todos"
        Me.cmdDesmTodosFil.UseVisualStyleBackColor = False
        '
        'Frame1_002
        '
        Me.Frame1_002.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1_002.Controls.Add(Me.txeDataInicio)
        Me.Frame1_002.Controls.Add(Me.txeDataFinal)
        Me.Frame1_002.Controls.Add(Me.Label2)
        Me.Frame1_002.Controls.Add(Me.Label1)
        Me.Frame1_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1_002.Location = New System.Drawing.Point(248, 92)
        Me.Frame1_002.Name = "Frame1_002"
        Me.Frame1_002.Size = New System.Drawing.Size(249, 55)
        Me.Frame1_002.TabIndex = 13
        Me.Frame1_002.TabStop = False
        Me.Frame1_002.Text = "Intervalo de Datas de Programação"
        '
        'txeDataInicio
        '
        Me.txeDataInicio.AllowPromptAsInput = False
        Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(40, 24)
        Me.txeDataInicio.Mask = "##/##/####"
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInicio.TabIndex = 14
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeDataFinal
        '
        Me.txeDataFinal.AllowPromptAsInput = False
        Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinal.HidePromptOnLeave = True
        Me.txeDataFinal.Location = New System.Drawing.Point(156, 24)
        Me.txeDataFinal.Mask = "##/##/####"
        Me.txeDataFinal.Name = "txeDataFinal"
        Me.txeDataFinal.ResetOnPrompt = False
        Me.txeDataFinal.ResetOnSpace = False
        Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFinal.TabIndex = 15
        Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(129, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Até"
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(15, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 13)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "De"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.txeCompet_000)
        Me.Frame8.Controls.Add(Me.txeCompet_001)
        Me.Frame8.Controls.Add(Me.Label18)
        Me.Frame8.Controls.Add(Me.Label17)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 92)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(233, 55)
        Me.Frame8.TabIndex = 8
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Competências"
        '
        'txeCompet_000
        '
        Me.txeCompet_000.AllowPromptAsInput = False
        Me.txeCompet_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_000.HidePromptOnLeave = True
        Me.txeCompet_000.Location = New System.Drawing.Point(44, 24)
        Me.txeCompet_000.Mask = "####\/##"
        Me.txeCompet_000.Name = "txeCompet_000"
        Me.txeCompet_000.ResetOnPrompt = False
        Me.txeCompet_000.ResetOnSpace = False
        Me.txeCompet_000.Size = New System.Drawing.Size(69, 20)
        Me.txeCompet_000.TabIndex = 9
        Me.txeCompet_000.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet_001
        '
        Me.txeCompet_001.AllowPromptAsInput = False
        Me.txeCompet_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_001.HidePromptOnLeave = True
        Me.txeCompet_001.Location = New System.Drawing.Point(152, 24)
        Me.txeCompet_001.Mask = "####\/##"
        Me.txeCompet_001.Name = "txeCompet_001"
        Me.txeCompet_001.ResetOnPrompt = False
        Me.txeCompet_001.ResetOnSpace = False
        Me.txeCompet_001.Size = New System.Drawing.Size(69, 20)
        Me.txeCompet_001.TabIndex = 10
        Me.txeCompet_001.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(120, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "Final"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(7, 27)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 11
        Me.Label17.Text = "Inicial"
        '
        'Frame1_001
        '
        Me.Frame1_001.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1_001.Controls.Add(Me.CRMATR2)
        Me.Frame1_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1_001.Location = New System.Drawing.Point(8, 256)
        Me.Frame1_001.Name = "Frame1_001"
        Me.Frame1_001.Size = New System.Drawing.Size(489, 93)
        Me.Frame1_001.TabIndex = 6
        Me.Frame1_001.TabStop = False
        Me.Frame1_001.Text = "Matrícula Final"
        '
        'CRMATR2
        '
        Me.CRMATR2.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR2.Location = New System.Drawing.Point(8, 12)
        Me.CRMATR2.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR2.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR2.Name = "CRMATR2"
        Me.CRMATR2.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR2.Size = New System.Drawing.Size(474, 76)
        Me.CRMATR2.TabIndex = 7
        '
        'Frame1_000
        '
        Me.Frame1_000.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1_000.Controls.Add(Me.CRMATR1)
        Me.Frame1_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1_000.Location = New System.Drawing.Point(8, 152)
        Me.Frame1_000.Name = "Frame1_000"
        Me.Frame1_000.Size = New System.Drawing.Size(489, 97)
        Me.Frame1_000.TabIndex = 4
        Me.Frame1_000.TabStop = False
        Me.Frame1_000.Text = "Matrícula Inicial"
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(8, 12)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(474, 76)
        Me.CRMATR1.TabIndex = 5
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label15)
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(507, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(12, 8)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(220, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "Relatório de Aviso de Licença Prêmio"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(36, 28)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(241, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Emissão do Relatório de Aviso de Licença Prêmio"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(472, 48)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 23
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(507, 39)
        Me.CRTBAR1.TabIndex = 3
        '
        'f77LicPremioAviso
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(507, 562)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1_002)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame1_001)
        Me.Controls.Add(Me.Frame1_000)
        Me.Controls.Add(Me.PL1)
        Me.HelpContextID = 60203200
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(421, 90)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f77LicPremioAviso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Relatório de Licença Prêmio"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1_002.ResumeLayout(False)
        Me.Frame1_002.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me.Frame1_001.ResumeLayout(False)
        CType(Me.CRMATR2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1_000.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents lstFilial As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdSelTodosFil As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmTodosFil As VBLibrary.VB6CommandButton
    Public WithEvents Frame1_002 As VBLibrary.VB6Frame
    Public WithEvents txeDataInicio As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Frame8 As VBLibrary.VB6Frame
    Public txeCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public WithEvents txeCompet_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeCompet_001 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents Frame1_001 As VBLibrary.VB6Frame
    Public WithEvents CRMATR2 As CRSelMat80.CRMATR
    Public WithEvents Frame1_000 As VBLibrary.VB6Frame
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public Frame1 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)

#End Region

End Class
