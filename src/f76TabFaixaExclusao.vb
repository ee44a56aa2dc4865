Option Strict Off
Option Explicit On

''' <summary>
''' Asked by f76TabFaixas before deleting a value table: delete only the bands of the validity
''' shown (F_fExclTab = 1) or every validity and the table header itself (2). Closing any other
''' way than "Continua" returns 0, and nothing is deleted.
''' </summary>
Friend Class f76TabFaixaExclusao
    Inherits VBLibrary.VB6Form

    Dim lfCancela As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        optExcl = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optExcl_000, optExcl_001})
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub cmdOK_Click() Handles cmdOK.Click
        lfCancela = False
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub

    Private Sub cmdCancela_Click() Handles cmdCancela.Click
        lfCancela = True
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Select Case Button.Key
            Case "SAI"
                lfCancela = True
                VBLibrary.VB6Methods.Unload6(Me)
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = CR77LibView.FMDI.Icon
        CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000000")

        lfCancela = True
        F_REM.F_fExclTab = 0
        lblTabela.Caption = "Tabela: " & F_REM.F_sCodTab & " - " & F_REM.F_sNomeTabela
        optExcl_000.Caption = "Somente as faixas da vigência " & VBLibrary.VB6Methods.Format6(F_REM.AT_dDtIniVig, "dd/mm/yyyy", 0, 0)
        optExcl(0).Value = True
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        ' 1 deletes the validity shown, 2 the whole table; 0 deletes nothing.
        If lfCancela Then
            F_REM.F_fExclTab = 0
        ElseIf optExcl(1).Value Then
            F_REM.F_fExclTab = 2
        Else
            F_REM.F_fExclTab = 1
        End If
    End Sub

End Class
