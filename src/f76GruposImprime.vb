' Prints a report of groups or of groupings for the current company through a report manager
' object. The toolbar's IMPRIME button runs sImprime and SAI unloads the form. On load, a fresh
' Report1 gets its preview settings, and the single-group option is locked off when F_sCodigo is
' empty. sImprime logs on, then builds a selection formula from the OptRel and optOpc choices,
' sets two report formulas, picks the report file and runs it. Report1 is released on unload.
Option Explicit On
Friend Class f76GruposImprime
    Inherits VBLibrary.VB6Form
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        OptRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OptRel_001, OptRel_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_001, optOpc_000})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Any error jumps to L1, shows a message and resumes at L0, so the hourglass cursor is reset
    ''' on every exit path.
    ''' </summary>
    Private Sub sImprime()
        On Error GoTo L1

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' ATENÇÃO !!! ORIGINALMENTE QUANDO EM RELATORIO DE GRUPAMENTOS (OptRel(0) = 0 não filtrava
        ' por empresa o que não faz nenhum sentido. 
        If OptRel(0).Value Then
            ' Single quotes are doubled so the company value stays inside its formula literal,
            ' e.g. O'X becomes 'O''X'.
            Report1.SelectionFormula = "{GRUPO.grpCodEmpresa} = '" & Replace(P_EmpRubrica, "'", "''") & "'"
        Else
            Report1.SelectionFormula = "{GRUPAMENTO.gsgCodEmpresa} = '" & Replace(P_EmpRubrica, "'", "''") & "'"
        End If

        ' This filter is combined with the company filter set just above, so a
        ' single-group report is selected by company and group code. Val reads only the leading digits
        ' of F_sCodigo, so "12A" gives 12 and a non-numeric code gives 0.
        If optOpc(1).Value Then
            If OptRel(0).Value Then
                Report1.SelectionFormula = "{GRUPO.grpCodEmpresa} = '" & Replace(P_EmpRubrica, "'", "''") & "' AND {GRUPO.grpCodGrupo} = " & Val(F_sCodigo)
            Else
                Report1.SelectionFormula = "{GRUPAMENTO.gsgCodEmpresa} = '" & Replace(P_EmpRubrica, "'", "''") & "' AND {GRUPAMENTO.gsgCodGrupo} = " & Val(F_sCodigo)
            End If
        End If

        Report1.SetFormula("NomEmpr= '" & Replace(HSIS.NomeEmpresa, "'", "''") & "'", 0) 'parametro minuscula
        ' This value is inserted without quotes, unlike the company name above.
        Report1.SetFormula("Homolognet= " & F_Opcoes.HomologNetNroGrupoRubricas, 1)

        If OptRel(0).Value Then
            ' The same OptRel(0) test as the selection formula, so rrgrup is paired with GRUPO
            ' fields and rrgrur with GRUPAMENTO fields.
            Report1.ReportFileName = CR_f76MontaNomeExterno("rrgrup", False, 0)
        Else
            Report1.ReportFileName = CR_f76MontaNomeExterno("rrgrur", False, 0)
        End If

        ' A False result from Action(1) shows the manager's own error code and message.
        If Not Report1.Action(1) Then
            Dim ret As Short : ret = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, vbCritical, "Impressão", 0)
        End If
L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Dim ret2 As Short : ret2 = oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Impressão", 0)
        Resume L0
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L1

        ' Keys other than SAI and IMPRIME do nothing.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

        Exit Sub
L1:
        Dim ret As Short : ret = oErr.CR_ExibeErros(Err.Number, Err.Description, MsgBoxStyle.Critical, "Operação", 0)
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)

        CR_s76CenterForm(Me)

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' Replaces the instance created by the field declaration.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Grupos")

        ' Without a group code there is nothing to filter on, so only the all-groups option stays
        ' selectable.
        If F_sCodigo = "" Then
            optOpc(1).Value = False
            optOpc(1).Enabled = False
            optOpc(0).Value = True
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next
        Report1 = Nothing
    End Sub
End Class
