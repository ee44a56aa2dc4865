''' <summary>
''' Windows form that prints a payroll-movement report with a report manager. On load it fills the
''' branch combo, loads the rubric list from the RUBRICA table and asks oMovim for processing
''' identifiers for the current competence, sheet type and start date. It disables options that have
''' no data behind them. On IMPRIME, sImprime validates the lotação range and the chosen rubrics,
''' then builds a record-selection formula from the form state and global period values. It sets
''' seven numbered formulas and runs the report. cmdPLst_Click and PL1_Change share the PL1
''' picklist, telling apart the initial and final lotação boxes by index.
''' </summary>
Friend Class f76MovImprime
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Created here and created again in Form_Load; sImprime logs it on, sets its selection and
    ''' formulas and runs it, and Form_Unload releases it.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Filled by sImprime from index 1 up to the number of selected rubrics; index 0 is never
    ''' written and the array is one slot longer than the list.
    ''' </summary>
    Dim vtRubricas() As Short
    ''' <summary>
    ''' Used only in Form_Load, to load the processing identifiers into cbIdMov.
    ''' </summary>
    Dim oMovim As New o76Movimento

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        OptOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OptOrdem_000, OptOrdem_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_003, cmdPLst_002})
        opRub = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRub_001, opRub_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_002, optOpc_003, optOpc_001, optOpc_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Fills the list box with rubrics of company P_EmpRubrica sorted by code, one item per row as
    ''' the code padded to three digits, then " - " and the name, for example "005 - Salario".
    ''' sImprime depends on that " - " to parse the code back out.
    ''' </summary>
    Private Sub sCarregaRubricas(ByRef pLstRubricas As VBLibrary.VB6ListBox)
        'LIMPA STRING
        Dim sSql As String
        On Error GoTo L1

        sSql = "SELECT * FROM RUBRICA"

        'LIMPA LISTBOX
        lstRubricas.Clear()

        sSql = sSql & " WHERE rubCodEmpresa = '" & P_EmpRubrica & "'"
        sSql = sSql & " ORDER BY rubCodigoRubrica ASC"

        Dim rs As ADODB.Recordset
        ' DoEvents runs after each row so the form stays responsive while a long result is read.
        rs = HSIS.BDConexao.Execute(sSql, , 0)

        If Not rs.EOF Then
            Do While Not rs.EOF
                pLstRubricas.AddItem(VBLibrary.VB6Methods.Format6(rs.Fields("rubCodigoRubrica").Value, "000", 0, 0) & " - " & rs.Fields("rubDenominacao").Value, -1)
                rs.MoveNext()
                VBLibrary.VB6Methods.DoEvents6()
            Loop
        End If

' Both normal flow and the error path end here, so the recordset reference is always cleared.
L0:
        rs = Nothing
        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Rel. Bancária em Meio Magnético", 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Checks the form input, then turns the controls into a selection formula and report formulas
    ''' and runs the report; any runtime error shows a message and falls through to L0, which
    ''' restores the mouse pointer.
    ''' </summary>
    Private Sub sImprime()
        'variaveis locais
        Dim i As Short
        Dim sMaskLot As String
        Dim sMaskLotExt As String
        Dim sMaskCC As String
        Dim sMaskCCExt As String
        Dim sMaskLotFmt As String
        Dim sMaskCCFmt As String
        Dim iInd As Short
        Dim iPosicao As Short
        Dim sRubrAux As String
        Dim iQtdeRubr As Short
        Dim sCriterio As String
        Dim lOpcao As Integer
        Dim p_Temp As String
        'on error
        On Error GoTo L1

        'preenche lotações
        If txNomeLotacao.Text = CStr("") And txNomeLotacaoF.Text <> CStr("") Then
            ' A final lotação without an initial one is rejected, and focus moves to the
            ' initial-lotação picklist button.
            oErr.CR_Msg(24, 64, "Crítica") 'Necessário o preenchimento da Lotação Inicial.
            cmdPLst.Item(2).SetFocus()

            Exit Sub
        End If
        If txNomeLotacao.Text <> CStr("") And txNomeLotacaoF.Text = CStr("") Then
            ' Copying the initial value into the final one turns the range into that single
            ' lotação.
            txNomeLotacaoF.Text = txNomeLotacao.Text
        End If
        If opRub.Item(1).Value = True Then
            ' Sized to the whole list so any number of selections fits; the limit of 15 is checked
            ' only after the loop.
            ReDim vtRubricas(lstRubricas.ListCount)
            iQtdeRubr = 0
            'preenchimento e validação das rubricas selecionadas
            For iInd = 0 To lstRubricas.ListCount - 1
                If lstRubricas.Selected(iInd) = True Then
                    sRubrAux = lstRubricas.List(iInd)
                    'enquanto a posição da string for diferente de zero, atribui o recorte de string na posição 0 ate o caracter antes do traço
                    iPosicao = InStr(sRubrAux, "-")
                    ' Keeps the text up to two characters before the dash, e.g. "005 - Salario"
                    ' has the dash at 5, so Left takes 3 characters, giving "005", and Val gives
                    ' 5.
                    sRubrAux = Microsoft.VisualBasic.Left(sRubrAux, iPosicao - 2)
                    iQtdeRubr = iQtdeRubr + 1
                    vtRubricas(iQtdeRubr) = Val(Trim(sRubrAux))
                End If
            Next iInd
            'critica as rubricas
            If iQtdeRubr = 0 Then
                oErr.CR_Msg(361, 16, "Crítica") 'Você deve selecionar ao menos uma rubrica
                Exit Sub
            ElseIf iQtdeRubr > 15 Then
                oErr.CR_Msg(362, 16, "Crítica") 'Você deve selecionar no máximo 15 rubricas
                Exit Sub
            End If
        End If
        'PREENCHE FORMULAS DO RELATORIO
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' A result above zero means the mask could not be read; GoTo L0 skips printing but still
        ' resets the hourglass set just above.
        If oModObj.CR_fGetMascEdicao(10, "global", sMaskLot, sMaskLotExt) > 0 Then
            oErr.CR_Msg(36, 64, "Crítica") 'Não foi possível recuperar as informações de Máscara de Matrículas do Sistema LANTALIA.
            GoTo L0
        End If
        If oModObj.CR_fGetMascEdicao(9, "global", sMaskCC, sMaskCCExt) > 0 Then
            oErr.CR_Msg(33, 64, "Crítica") 'Não foi possível recuperar as informações de Máscara de Centro de Custo do Sistema LANTALIA.
            GoTo L0
        End If
        'Formata mascara de matrículas
        For i = 1 To 30
            Select Case Mid(sMaskLotExt, i, 1)
                Case " "
                    Exit For
                Case "@"
                    sMaskLotFmt = sMaskLotFmt & "X"
                Case "\"
                Case Else
                    sMaskLotFmt = sMaskLotFmt & Mid(sMaskLotExt, i, 1)
            End Select
        Next i
        'Formata mascara centro resp
        For i = 1 To 30
            Select Case Mid(sMaskCCExt, i, 1)
                Case " "
                    Exit For
                Case "@"
                    sMaskCCFmt = sMaskCCFmt & "X"
                Case "\"
                Case Else
                    sMaskCCFmt = sMaskCCFmt & Mid(sMaskCCExt, i, 1)
            End Select
        Next i
        'logon no servidor
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
        'preenche a string de seleção
        sCriterio = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "'"
        sCriterio = sCriterio & " AND {MATRICULA_EXTERNA.mteCandidato} = 0"
        sCriterio = sCriterio & " AND {TIPOFOLHA.tflCodEmpresa} = '" & P_EmpTpFolha & "'"
        ' With future sheets checked, competences from PC_lCompetencia onward are included;
        ' otherwise only that competence is.
        If ckFolFut.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            sCriterio = sCriterio & " AND {MOVIMENTO.movDataCompetencia} >=" & PC_lCompetencia
        Else
            sCriterio = sCriterio & " AND {MOVIMENTO.movDataCompetencia} =" & PC_lCompetencia
        End If
        sCriterio = sCriterio & " AND {MOVIMENTO.movTipoFolhaSecund} = '" & PC_sTpFolha & "'"
        ' The start-of-validity date is split into year, month and day because the formula needs a
        ' Date(y,m,d) literal.
        sCriterio = sCriterio & " AND {MOVIMENTO.movDtInicVigencial} >= Date(" & Year(PC_dDtIniVig) & "," & Month(PC_dDtIniVig) & "," & DateAndTime.Day(PC_dDtIniVig) & ")"

        'IDENTIFICAÇÃO DE PROCESSAMENTO
        If chkSelMovImp.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ' Only added when the identifier checkbox is on, which Form_Load allows only if
            ' identifiers exist.
            sCriterio = sCriterio & " AND {MOVIMENTO.movIdentProces} ='" & cbIdMov.Text & "'"
        End If
        ' optOpc.Item(1) filters by branch, Item(2) by branch plus the lotação range, and Item(3)
        ' by the single person found from the current registration; any other option adds no
        ' filter here.
        If optOpc.Item(1).Value = True Then
            'filiais
            sCriterio = sCriterio & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
        ElseIf optOpc.Item(2).Value = True Then
            'filiais
            sCriterio = sCriterio & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
            sCriterio = sCriterio & " AND {PESSOA_FUNC.pfuCodLotacao} >= '" & txNomeLotacao.Text & "'"
            sCriterio = sCriterio & " AND {PESSOA_FUNC.pfuCodLotacao} <= '" & txNomeLotacaoF.Text & "'"

        ElseIf optOpc.Item(3).Value = True Then
            ' The branch is passed only when P_InsNumMatr is not 1, otherwise zero; the returned
            ' value is used as the person code.
            lOpcao = oModObj.CR_fGetMatrOuPessoa(HSIS.CodEmpresa, (If(P_InsNumMatr <> 1, I_iNroFilial, 0)), F_movCodAgrupMatr, 0, F_movMatricula, 1, 2)
            sCriterio = sCriterio & " AND {MOVIMENTO.movCodPessoa} =" & CStr(lOpcao)
        End If
        'se nao for para inserir folhas futuras
        If PC_iTipoFlCalc <> 2 AndAlso ckFolFut.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
            sCriterio = sCriterio & " AND {MOVIMENTO.movDtFimVigencia} <= Date(" & Year(PC_dDtFimVig) & "," & Month(PC_dDtFimVig) & "," & DateAndTime.Day(PC_dDtFimVig) & ")"
        End If
        'se tiver alguma rubrica selecionada
        If opRub.Item(1).Value = True Then
            'preenchimento e validação das rubricas selecionadas
            For iInd = 1 To iQtdeRubr
                If iInd = 1 Then
                    sCriterio = sCriterio & " AND {MOVIMENTO.movCodRubrica} IN [" & vtRubricas(iInd)
                Else
                    sCriterio = sCriterio & "," & vtRubricas(iInd)
                End If
            Next iInd
            sCriterio = sCriterio & "]"
        End If
        ' Whatever restriction text this returns, built from the branch and lotação field names
        ' and the restriction type, is appended to the criterion as is.
        p_Temp = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)
        sCriterio = sCriterio & p_Temp
        Report1.SelectionFormula = sCriterio

        ' Formulas are set by position 0 to 6: company name, the two masks, the competence, the
        ' selection caption, the lotação break flag and the sort order.
        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0) 'Nome da empresa
        Report1.SetFormula("maskImpLot= '" & sMaskCCFmt & "'", 1)
        Report1.SetFormula("maskImpCCu= '" & sMaskLotFmt & "'", 2)
        Report1.SetFormula("DtCompetAux= '" & PC_lCompetencia & "'", 3)

        ' The caption text is set only when the lotação-range option is chosen and an initial
        ' lotação exists; otherwise an empty caption is sent.
        If optOpc.Item(2).Value = True And txNomeLotacao.Text <> CStr("") Then
            Report1.SetFormula("Selecao= 'Lotação Inicial: " & txNomeLotacao.Text & "   Final: " & txNomeLotacaoF.Text & "'", 4)
        Else
            Report1.SetFormula("Selecao= ''", 4)
        End If

        If chkQbrLot.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ' 1 means break by lotação and 2 means none; OrdImp uses the same 1/2 scheme for the
            ' two sort options.
            Report1.SetFormula("QbrLot= 1", 5)
        Else
            Report1.SetFormula("QbrLot= 2", 5)
        End If

        If OptOrdem.Item(0).Value Then
            Report1.SetFormula("OrdImp= 1", 6)
        Else
            Report1.SetFormula("OrdImp= 2", 6)
        End If


        Report1.ReportFileName = CR_f76MontaNomeExterno("rrmovm", False, 0)

        ' A false result from Action means the report failed, and the manager's own code and
        ' message are shown.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' Both index 2 (initial) and index 3 (final) open the same enabled-lotação picklist; the index
    ''' goes into PL1.Indice so PL1_Change knows which box to fill. The hourglass set here is reset
    ''' in PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim tmp As ADODB.Connection
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = HSIS.BDClasse
        tmp = PL1.DBConexao
        ' The picklist's connection is passed through SetaConexao and then assigned back before
        ' the picklist is opened.
        SetaConexao(tmp)
        PL1.DBConexao = tmp
        PL1.Tipo = CRPLst80.crEnumTipoPickList.PL_NORMAL 'Indica se o tipo de picklist será Normal ou Memória
        PL1.Indice = Index 'Necessário para diferenciar os indices
        Select Case Index
            Case 2, 3
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & P_EmpLotac & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
        End Select
        PL1.Ativa()
    End Sub

    Private Sub cmdTelaOK_Click()
        ' * Objetivo: Fecha formulário                                                     '
        ' ********************************************************************************
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' ********************************************************************************
        ' * Objetivo: Aciona rotinas conforme aciona butão                               *
        ' ********************************************************************************
        On Error Resume Next
        ' Errors are ignored here, but sImprime handles its own errors.
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        CR_s76CenterForm(Me)
        Me.CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Me.CRTBAR1.CR_SetBarra("0000001") 'Botões padrões

        ' A fresh report manager is created for each load, and then given its preview settings.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Entrada de Movimento - Universal")
        Call oModObj.CR_sCarregaFiliais(cbFilial, 2)
        'verifica se tem colaborador corrente
        If F_movMatricula = 0 Then
            optOpc.Item(3).Enabled = False
        End If

        sCarregaRubricas(lstRubricas)

        'checa se existe algum movimento importado
        With oMovim
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
            .CodEmpresa = HSIS.CodEmpresa
            .DataCompetencia = PC_lCompetencia
            .TipoFolhaSecund = PC_sTpFolha
            .DtInicVigencial = PC_dDtIniVig
            .CarregaIdentMov(cbIdMov)
        End With

        'se encontrar, habilita
        If cbIdMov.ListCount > 0 Then
            ' The first identifier is preselected; with none, the checkbox that would add the
            ' identifier filter is disabled.
            cbIdMov.ListIndex = 0
        Else
            chkSelMovImp.Enabled = False
        End If


    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Report1 = Nothing
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        ' * Change * dispara em duas situações distintas, isto é diferenciado pela variável Status                                                                                         *
        ' * Se o Status for True, significa que foi selecionada alguma informação PL1                                                                                                         *
        ' * Se o Status for False, significa a descarga da PL1 do formulário                                                                                                                  *
        ' * Objetivo: Preencher campos                                                                                                                                                        *
        ' ********************************************************************************************************************************************************************
        If Status = False Then 'Se status for False, chamado pela descarga
            If Indice = 2 Then
                txNomeLotacao.Text = ""
            ElseIf Indice = 3 Then
                txNomeLotacaoF.Text = ""
            End If
        Else
            ' Choosing an initial lotação also enables and selects the lotação-range option, so
            ' that filter applies without an extra click.
            If Indice = 2 Then
                txNomeLotacao.Text = PL1.Retorno1
                optOpc.Item(2).Enabled = True
                optOpc.Item(2).Value = True
            ElseIf Indice = 3 Then
                txNomeLotacaoF.Text = PL1.Retorno1
            End If
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' ********************************************************************************************************************************************************************
        ' * Objetivo: Mostrar o erro que acontecer na PL                                                                                            *
        ' ********************************************************************************************************************************************************************
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist") ' Chama rotina de tratamento de erros
        ' Resets the hourglass that cmdPLst_Click left set, since no Change event follows a
        ' picklist error.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
End Class
