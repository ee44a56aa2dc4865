' Prints a half-year financial summary report after the user picks a year, a half (1 or 2), the
' payroll types and a scope (grouping, branch or one person from the CRMATR1 selector). Form_Load
' fills the branch combo, the person-type combo and the payroll-type list, then starts the
' selector. Click handlers update the shared fields lCodPessoa, iNroFilial and sCodAgrupMatr.
' sImprime validates the inputs, turns them plus those fields into a selection formula and eight
' report formulas, and runs Report1. sImprime depends on vtTpFol having been sized by
' sCarregaTpFol during load.
Imports VBLibrary

#Region " Heading "
''-------------------------------------------------------------------------------------------------------------
'' Ficha Financeira Simplificada
''-------------------------------------------------------------------------------------------------------------
#End Region

Partial Friend Class f76FichaFinancSimplImprime
    Inherits VB6Form


#Region " Declarações "

    ''' <summary>
    ''' Person code of the selected registration; -1 means none, and option 2 is disabled while it
    ''' is -1.
    ''' </summary>
    Private lCodPessoa As Integer
    ''' <summary>
    ''' Branch number taken from the branch combo's ItemData, or -1 when no entry is selected.
    ''' </summary>
    Private iNroFilial As Short
    ''' <summary>
    ''' Filled by cbTpPess_Click; until a person type is chosen, options 0 and 1 filter on an empty
    ''' grouping code.
    ''' </summary>
    Private sCodAgrupMatr As String = ""
    ''' <summary>
    ''' Index 0 is never used: sCarregaTpFol sizes it so slots 1..n match the n listed types, and
    ''' sImprime writes selected codes from slot 1 upward.
    ''' </summary>
    Private vtTpFol() As Object '-- Guarda o conteúdo da lista escolhido por filial

    ''' <summary>
    ''' Form_Load replaces this instance with a fresh one before any report runs.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
#End Region

#Region " Métodos Privados "


    ''' <summary>
    ''' Lists the company's payroll types as "code - name" and grows vtTpFol by one slot for each
    ''' item added, so later writes stay in bounds.
    ''' </summary>
    Private Sub sCarregaTpFol(ByRef pLstTpFol As VB6ListBox)
        Dim hRs As ADODB.Recordset
        Dim hCmd As ADODB.Command
        Dim i As Short
        Dim sSql As String

        On Error GoTo TrataErro

        '-- Seleciona os tipos de folha de cada empresa
        sSql = "SELECT tflCodFolha,tflDenominRotina"
        ' The company code goes in as a parameter rather than being joined into the SQL text.
        sSql = sSql & " FROM TIPOFOLHA WHERE tflCodEmpresa = ?"

        hCmd = New ADODB.Command
        hCmd.ActiveConnection = HSIS.BDConexao
        hCmd.CommandText = sSql
        ' Math.Max keeps the declared parameter size at least 1 when P_EmpTpFolha is empty.
        hCmd.Parameters.Append(hCmd.CreateParameter("tflCodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(P_EmpTpFolha)), P_EmpTpFolha))
        hRs = hCmd.Execute()

        If Not hRs.EOF Then

            Do While Not hRs.EOF

                ' When the per-user payroll option is on, only types that pass the profile check
                ' are listed and counted, so list size and array size stay equal.
                If F_REM.F_Opcoes.VincEspFolhaUsr Then
                    If oModObj.CR_f76VerifPerfilFolha(CStr(hRs.Fields("tflCodFolha").Value)) Then
                        ' The code is formatted with a dot after two digits (102 shows as
                        ' "01.02"); sImprime depends on this layout when it strips the dot back
                        ' out.
                        pLstTpFol.AddItem(Format6(hRs.Fields("tflCodFolha").Value, "00\.00", 0, 0) & " - " & hRs.Fields("tflDenominRotina").Value, -1)
                        i = CShort(i + 1)
                        ReDim Preserve vtTpFol(i)
                    End If
                Else
                    pLstTpFol.AddItem(Format6(hRs.Fields("tflCodFolha").Value, "00\.00", 0, 0) & " - " & hRs.Fields("tflDenominRotina").Value, -1)
                    i = CShort(i + 1)
                    ReDim Preserve vtTpFol(i)
                End If

                hRs.MoveNext()
                DoEvents6()
            Loop

        End If

' Reached on both success and error, so the recordset is closed either way.
TrataSaida:

        '---- Fecha objeto de acesso a dados
        If Not hRs Is Nothing Then
            hRs.Close()
        End If
        hRs = Nothing

        Exit Sub

TrataErro:
        ' Errors are reported and the list keeps whatever items were added before the failure.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Cód. Folhas")
        Resume TrataSaida

    End Sub

#End Region

#Region " Eventos dos Objetos "

    '-------------------------------------------------------------------------------------------------------------
    Private Sub cbFilial_Click() Handles cbFilial.Click
        '-------------------------------------------------------------------------------------------------------------
        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            ' ItemData holds the branch number loaded by CR_sCarregaFiliais, not the list
            ' position.
            iNroFilial = CShort(cbFilial.ItemData(cbFilial.ListIndex))
        End If

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub cbTpPess_Click() Handles cbTpPess.Click
        '-------------------------------------------------------------------------------------------------------------
        Dim sCodPessoa As String = ""
        Dim iPos As Short

        '-- Código de agrupamento (empresa)
        iPos = CShort(InStr(cbTpPess.Text, "-"))
        ' The combo text must contain a "-" after the code; only the text before the first "-" is
        ' passed on.
        sCodPessoa = Strings.Left(cbTpPess.Text, iPos - 1)
        ' sCodAgrupMatr is passed in so it can receive the grouping code used in the report
        ' formula.
        iPos = CShort(oFAD.CR_fGetAgrupMatricula(sCodPessoa, sCodAgrupMatr))

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub ckDeslg_Click() Handles ckDeslg.Click
        '-------------------------------------------------------------------------------------------------------------
        If ckDeslg.Value = 0 Then
            ' Keeps the selector's list consistent with the checkbox, which sImprime also uses to
            ' exclude situation '3'.
            CRMATR1.CR_iModoSituacao = CRSelMat80.crEnumUltimaSituacao.FiltradoAtivos
        Else
            CRMATR1.CR_iModoSituacao = CRSelMat80.crEnumUltimaSituacao.FiltradoDesligados
        End If

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        '-------------------------------------------------------------------------------------------------------------
        Dim iPos As Short

        For iPos = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(iPos) = False
        Next iPos

    End Sub

    '---------------------------------------------------------------------------------------------------------------------
    Private Sub sImprime()
        '---------------------------------------------------------------------------------------------------------------------
        Dim iPos As Short
        Dim iContaTp As Short
        Dim sTpFol As String = ""
        Dim iFilial As Short
        Dim sFormula As String = ""
        Dim sClauseFil As String = ""

        '-- Janeiro / Julho
        '-------------------------------------------------------
        On Error GoTo TrataErro

        ' The year must be numeric, not "0" and at least four characters long; otherwise the form
        ' shows message 24 and returns focus.
        If Not IsNumeric6(txAnoInicial.Text) Or Trim(Me.txAnoInicial.Text) = "0" Or Len6(txAnoInicial.Text) < 4 Then
            oErr.CR_Msg(24, 64, "Crítica")
            txAnoInicial.SetFocus()
            Exit Sub
        End If

        ' Only 1 (January to June) and 2 (July to December) are accepted.
        If Not Val(Trim(txPerTempo.Text)) = 1 And Not Val(Trim(txPerTempo.Text)) = 2 Then
            oErr.CR_Msg(24, 64, "Crítica")
            txPerTempo.SetFocus()
            Exit Sub
        End If

        iContaTp = 0
        For iPos = 0 To (lstTpFol.ListCount - 1)
            If lstTpFol.Selected(iPos) = True Then
                sTpFol = lstTpFol.List(iPos)
                ' Removes the dot from the list text, so an item starting "01.02" becomes "0102",
                ' the form stored in fihTipoFolhaSecund.
                sTpFol = Strings.Left(sTpFol, 2) & Mid(sTpFol, 4, 2)
                iContaTp = CShort(iContaTp + 1)
                vtTpFol(iContaTp) = sTpFol
            End If
        Next iPos

        If iContaTp = 0 Then
            oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        End If

        ' When every type is selected the type clause is skipped; the -1 flag means a subset was
        ' chosen and an OR clause must be built.
        If iContaTp = lstTpFol.ListCount Then
            iFilial = 0
        Else
            iFilial = -1
        End If

        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' The hourglass is set before logon so that TrataSaida resets it whether the report
        ' succeeds or fails.
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        sFormula = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & HSIS.CodEmpresa & "'"

        ' Grouping and the active-only filter apply to options 0 and 1; option 2 filters by person
        ' alone.
        If optOpc(0).Value = True Or optOpc(1).Value = True Then
            sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteCodAgrupMatr} = '" & sCodAgrupMatr & "'"

            '-- Inclui Colaboradores desligados
            If ckDeslg.Value = 0 Then
                sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteUltSituacao}<>'3'"
            End If
        End If

        If Val(txPerTempo.Text) = 1 Then
            ' The year and month suffix are joined as text, so the competence range runs from the
            ' year followed by 01 to the year followed by 06.
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} >= " & Val(txAnoInicial.Text) & "01"
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} <= " & Val(txAnoInicial.Text) & "06"
        Else
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} >= " & Val(txAnoInicial.Text) & "07"
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} <= " & Val(txAnoInicial.Text) & "12"
        End If

        '-- Impressão de Rubricas individual
        If opAssinal(0).Value Then
            ' The two settings pick different sets of print-indicator values; 6 and 7 appear in
            ' both.
            sFormula = sFormula & " AND {RUBRICA.rubIndImpressao} in [4,5,6,7]"
        Else
            sFormula = sFormula & " AND {RUBRICA.rubIndImpressao} in [2,3,6,7]"
        End If

        If optOpc(1).Value = True Then
            ' iNroFilial is -1 if no branch is selected, which gives a filter that matches the
            ' value -1.
            sFormula = sFormula & " AND {MATRICULA_EXTERNA.mteNroFilial} = " & iNroFilial
        ElseIf optOpc(2).Value = True Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodPessoa} = " & lCodPessoa
        End If

        If iFilial = -1 Then
            ' With "0102" and "0201" selected this appends AND (type = '0102' OR type = '0201'),
            ' and the closing parenthesis is added after the loop.
            For iPos = 1 To iContaTp
                If iPos = 1 Then
                    sFormula = sFormula & " AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(iPos) & "'"
                Else
                    sFormula = sFormula & " OR {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(iPos) & "'"
                End If
            Next iPos
            sFormula = sFormula & ")"
        End If

        ' The access restriction clause for branch and location is appended last so it applies to
        ' the whole formula.
        sClauseFil = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
        sFormula = sFormula & sClauseFil

        Report1.SelectionFormula = sFormula

        ' Indexes 0 to 7 are positional slots; each name must match a formula field defined in the
        ' report file.
        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("P_EmpLotac= '" & P_EmpLotac & "'", 1)
        Report1.SetFormula("P_EmpCargo= '" & P_EmpCargo & "'", 2)
        Report1.SetFormula("P_EmpRubrica= '" & P_EmpRubrica & "'", 3)
        Report1.SetFormula("P_EmpHorar= '" & P_EmpHorar & "'", 4)
        Report1.SetFormula("AnoCompet= " & Val(Me.txAnoInicial.Text), 5)
        Report1.SetFormula("TpImpres= 1", 6)
        Report1.SetFormula("PerTempo= " & Val(txPerTempo.Text), 7)

        '-- Nome do Report a ser executado
        Report1.ReportFileName = CR_f76MontaNomeExterno("rrffsp", False, 0)

        '-- Call de execução das opções selecionadas
        '-------------------------------------------
        If Not Report1.Action(1) Then
            ' Action returns False on failure, and the error code and message come from the report
            ' manager itself.
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

TrataSaida:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume TrataSaida
    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        '-------------------------------------------------------------------------------------------------------------
        Dim iPos As Short

        For iPos = 0 To lstTpFol.ListCount - 1
            lstTpFol.Selected(iPos) = True
        Next iPos

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub cmdTelaOK_Click()
        '-------------------------------------------------------------------------------------------------------------
        Unload6(Me)

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        '-------------------------------------------------------------------------------------------------------------
        oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        '-------------------------------------------------------------------------------------------------------------
        DoEvents6()
        ' A selected registration enables option 2 and switches to it, so the next print is
        ' filtered to that person.
        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            optOpc(2).Enabled = True
            optOpc(2).Value = True
        Else
            lCodPessoa = -1
            optOpc(2).Enabled = False
            ' If option 2 was active when the selection was lost, the form falls back to option 0
            ' so no print filters on person -1.
            If optOpc(2).Value Then
                optOpc(0).Value = True
            End If
        End If

    End Sub

    '---------------------------------------------------------------
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado
        '---------------------------------------------------------------
        On Error Resume Next
        ' Keys come from the toolbar set up in Form_Load; any other key is ignored.
        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub Form_Load() Handles MyBase.Load
        '-------------------------------------------------------------------------------------------------------------

        setaHelpContextID(Me)

        '--- Pega o icone do MDI
        Me.Icon = FMDI.Icon
        Me.Top = 50
        Me.Left = 50

        '-- Barra de botões de comandos
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        '-- Criação do objeto de relatório
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()

        '-- Acerta o objeto de visualização de relatório (dimensões e caption)
        CR_s77SetRPreviewDim(Report1, Me.Caption)

        '-- Carrega combo de filiais
        oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)

        '-- Carrega combo de Tipo de Pessoa
        oModObj.CR_sCarregaTpPess(Me.cbTpPess, 2)

        '-- Carrega lista de Tipos de Folha
        sCarregaTpFol(Me.lstTpFol)

        '-- Inicializa variáveis static
        lCodPessoa = -1

        ' Starts with no branch chosen, so iNroFilial only gets a value after a click on the
        ' combo.
        Me.cbFilial.ListIndex = -1
        With MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.EmpTodos          '-- Acerta Tipo de Cadastro a apresentar: 1=Empregados / 2=Diretores / 3=Externos / 0=Empr.+Tod.Dir/Ext
            .Pessoa = CRSelMat80.crEnumTipoPessoa.PessoaAmbos         '-- Acerta Tipo de Pessoa
            .Situacao = CRSelMat80.crEnumUltimaSituacao.FiltradoAtivos         '-- Acerta ultima situacao
            .PermiteSelecao = True               '-- habilita seleção de Matrícula
            .TituloQuadro = "Emissão Individual"              '-- titulo da janela
        End With

        ' If the registration selector cannot start, the form is closed.
        If Not CR_fStartMATRIC(CRMATR1) Then
            Unload6(Me)
        End If

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        '-------------------------------------------------------------------------------------------------------------
    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Private Sub optOpc_Click(ByRef Index As Short)
        '-------------------------------------------------------------------------------------------------------------

        Me.cbFilial.ListIndex = -1
        ' The branch combo is usable only under option 1, which selects its first entry by
        ' default.
        Me.cbFilial.Enabled = False

        If optOpc(1).Value Then
            Me.cbFilial.Enabled = True
            Me.cbFilial.ListIndex = 0
        End If

        ' Option 2 ignores the dismissed-staff filter in sImprime, so the checkbox is cleared and
        ' locked there.
        If Index = 2 Then
            Me.ckDeslg.Value = 0
            Me.ckDeslg.Enabled = False
        Else
            Me.ckDeslg.Enabled = True
        End If

    End Sub

#End Region
    
End Class
