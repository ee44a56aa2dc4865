' Prints one of several rubric reports, chosen by the opRel option buttons. The toolbar's IMPRIME
' button runs sImprime, which checks that a needed group was picked, logs on, builds the selection
' formula and report formulas, picks the report file and runs it. The two cmdPLst buttons open PL1
' with the same group list. PL1_Change stores the returned code in vrCodGrupo or vrCodGrupoES and
' selects the matching report option. Form_Load must run first because it recreates Report1 and
' disables the single-rubric option when F_REM.F_RBase is 0.
Imports VB = Microsoft.VisualBasic
Partial Friend Class f76RubricaImp
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Replaced by a fresh instance in Form_Load, so the instance created here is never the one
    ''' printed.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Filled only by PL1_Change for picker index 0 and stays 0 until then. It feeds both the
    ''' option 5 filter and the subgroup title lookups.
    ''' </summary>
    Dim vrCodGrupo As Short
    Dim vrCodGrupoES As Short

    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001, cmdPLst_000})
        opRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRel_006, opRel_005, opRel_004, opRel_003, opRel_002, opRel_001, opRel_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_001, optOpc_000})
        Me.ObjectIsInitializing = False
    End Sub

    Private Sub sImprime()
        Dim vl_Formula As String
        Dim vSQL As String
        Dim vNomSubgrupo As String

        vl_Formula = ""
        vSQL = ""
        ' The check looks at the text box rather than vrCodGrupo. Focus goes to button 0, the
        ' button that fills this field.
        If opRel(5).Value = True And Trim(txDenomGrupo.Text) = "" Then
            CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
            cmdPLst(0).SetFocus()
            Exit Sub
        End If

        If opRel(6).Value = True And Trim(txDenomGrupoES.Text) = "" Then
            CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
            cmdPLst(1).SetFocus()
            Exit Sub
        End If

        ' Errors from here on land in Trata_Erro, which resets the pointer. The validation exits
        ' above never change the pointer.
        On Error GoTo Trata_Erro
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        ' Every branch starts with the same company filter on P_EmpRubrica. If no opRel option is
        ' set, the formula stays empty.
        If opRel(0).Value = True Or opRel(4).Value = True Then
            vl_Formula = "{RUBRICA.rubCodEmpresa} = '" & CR77Lib.P_EmpRubrica & "'"
        ElseIf opRel(1).Value = True Then
            vl_Formula = "{RUBRICA.rubCodEmpresa} = '" & CR77Lib.P_EmpRubrica & "'"
        ElseIf opRel(2).Value = True Then
            vl_Formula = "{RUBRICA.rubCodEmpresa} = '" & CR77Lib.P_EmpRubrica & "'"
        ElseIf opRel(3).Value = True Then
            vl_Formula = "{RUBRICA.rubCodEmpresa} = '" & CR77Lib.P_EmpRubrica & "' and {TIPOFOLHA_RUBRICA.ttrCodEmpresa} = '" & CR77Lib.P_EmpTpFolha & "'"
        ElseIf opRel(5).Value = True Then
            vl_Formula = "{RUBRICA.rubCodEmpresa} = '" & CR77Lib.P_EmpRubrica & "'"
            ' If vrCodGrupo is 3, rubrics pass when they have no grouping row, or when their group
            ' is 3 and their subgroup is 1 to 15.
            vl_Formula = vl_Formula & " AND (IsNull({GRUPAMENTO_RUBRICA.GRRCODGRUPO}) OR "
            vl_Formula = vl_Formula & " ({GRUPAMENTO_RUBRICA.GRRCODGRUPO}= " & vrCodGrupo
            vl_Formula = vl_Formula & " AND {GRUPAMENTO_RUBRICA.GRRCODSUBGRUPO} IN [1,2,3,4,5,6,7,8,9,10,11,12,13,14,15]))"
        ElseIf opRel(6).Value = True Then
            vl_Formula = "{RUBRICA.rubCodEmpresa} = '" & CR77Lib.P_EmpRubrica & "'"
        End If

        ' optOpc(1) is disabled in Form_Load when F_REM.F_RBase is 0. When it is set, the filter
        ' is narrowed to one code. For example, F_RBase 120 appends " and
        ' {RUBRICA.rubCodigoRubrica} = 120", and option 2 compares the base code instead.
        If optOpc(1).Value = True Then
            If opRel(2).Value = True Then
                vl_Formula = vl_Formula & " and {BASE.basCodigoRubricaBase} = " & F_REM.F_RBase
            Else
                vl_Formula = vl_Formula & " and {RUBRICA.rubCodigoRubrica} = " & F_REM.F_RBase
            End If
        End If

        Report1.SelectionFormula = vl_Formula
        ' This call uses index 1. The branches below pass 2 and upward, and each call has its own
        ' index.
        Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 1)

        If opRel(0).Value = True Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrubr", False, 0)
        ElseIf opRel(1).Value = True Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbin", False, 0)
        ElseIf opRel(2).Value = True Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbbs", False, 0)
        ElseIf opRel(3).Value = True Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbtf", False, 0)
        ElseIf opRel(4).Value = True Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbdz", False, 0)
        ElseIf opRel(5).Value = True Then
            ' The names of subgroups 8 to 15 are fetched one per call and become formulas Tit8 to
            ' Tit15, using indexes 2 to 9.
            vNomSubgrupo = CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, vrCodGrupo, 8) : Report1.SetFormula("Tit8= '" & vNomSubgrupo & "'", 2)
            vNomSubgrupo = CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, vrCodGrupo, 9) : Report1.SetFormula("Tit9= '" & vNomSubgrupo & "'", 3)
            vNomSubgrupo = CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, vrCodGrupo, 10) : Report1.SetFormula("Tit10= '" & vNomSubgrupo & "'", 4)
            vNomSubgrupo = CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, vrCodGrupo, 11) : Report1.SetFormula("Tit11= '" & vNomSubgrupo & "'", 5)
            vNomSubgrupo = CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, vrCodGrupo, 12) : Report1.SetFormula("Tit12= '" & vNomSubgrupo & "'", 6)
            vNomSubgrupo = CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, vrCodGrupo, 13) : Report1.SetFormula("Tit13= '" & vNomSubgrupo & "'", 7)
            vNomSubgrupo = CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, vrCodGrupo, 14) : Report1.SetFormula("Tit14= '" & vNomSubgrupo & "'", 8)
            vNomSubgrupo = CR77Lib.oModObj.CR_fGetNomeSubGrupo(CR77Lib.P_EmpRubrica, vrCodGrupo, 15) : Report1.SetFormula("Tit15= '" & vNomSubgrupo & "'", 9)
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrincl", False, 0)
        Else
            Report1.SetFormula("CodGrupo= " & vrCodGrupoES, 2)
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrines", False, 0)
        End If

        ' A False return is reported with the manager's own error code and message, so this path
        ' does not reach Trata_Erro.
        If Report1.Action(1) = False Then
            Dim tmpErro As Object = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Dim tmpErro2 = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
    End Sub

    ''' <summary>
    ''' Both indexes load the same group list. Index is passed through PL1.Indice and comes back in
    ''' PL1_Change to decide which field gets filled. The hourglass set here is reset there.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLNormal
        PL1.Indice = Index
        Select Case Index
            Case 0, 1
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo" : PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO" : PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"

        End Select

        PL1.Ativa()

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Any error from closing or printing is ignored here, though sImprime has its own handler.
        On Error Resume Next
        Select Case Button.Key
            Case "SAI"
                Me.Close()
            Case "IMPRIME"
                Call sImprime()
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        CR77LibView.CR_s76CenterForm(Me)
        Me.CRTBAR1.CR_SetBarra("0000001")
        If F_REM.F_RBase = 0 Then
            Me.optOpc.Item(1).Value = False
            Me.optOpc.Item(1).Enabled = False
        End If

        ' Each load gets a new manager, which is then set up for preview under the given title.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Cadastro de Rubricas")
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
    End Sub

    ''' <summary>
    ''' When Status is False, the stored codes and texts stay unchanged, but the pointer is still
    ''' reset.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status = True Then
            Select Case Indice
                Case 0
                    vrCodGrupo = PL1.Retorno1
                    Me.txDenomGrupo.Text = PL1.Retorno2
                    ' Selecting option 5 ties the picked group to its report, so sImprime's check
                    ' passes as long as the text is not blank.
                    Me.opRel.Item(5).Value = True

                Case 1
                    vrCodGrupoES = PL1.Retorno1
                    Me.txDenomGrupoES.Text = PL1.Retorno2
                    Me.opRel.Item(6).Value = True
            End Select
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

End Class
