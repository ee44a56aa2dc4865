Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Module B_FiltrosNovo77

    ' Classe de banco OLE DB (Access): a única que usa UNION ALL.
    Public Enum tpBD
        ''' <summary>
        ''' Builds the SQL condition text for each filter tab of a selection screen, reading list
        ''' boxes and a payroll grid from a late-bound form, and clears the station's rows in
        ''' SIS_RESTRICAO_EFL_USR. fMontaFiltroVB77 and fMontaFiltroVBCrSql77 both pass to
        ''' fMontaFiltro77, which finds the tab in pFiltros, adds the base conditions only for the
        ''' tab in first position, then appends that tab's own condition. Small helpers split "field
        ''' - field - name" list items and write each value either as a database literal or in the
        ''' neutral dialect. Module state is shared: the Folha and Empresa visibility flags in
        ''' vFiltros choose between FICHAFINANC_HEADER columns and registration-table columns, and
        ''' bUsaSisEFL adds the restriction table. vFolha must be filled by sCarregaVetorFolha77
        ''' before the Folha tab's condition is built, because fFiltroFolhas77 only reads it.
        ''' </summary>
        tbOleBD = 0
    End Enum

    ''' <summary>
    ''' Identificação (Dados) de cada guia de filtro, a mesma numeração de vFiltros montada em
    ''' fMontaEstruturaGuias77.
    ''' </summary>
    Public Enum eEstrutFil77 As Short
        efil_Empresa = 1
        efil_FilialEmp = 2
        efil_Lotacao = 3
        efil_Cargo = 4
        efil_Grupo = 5
        efil_Tipo_Pessoa = 6
        efil_Situacao = 7
        efil_Banco_Agencia = 8
        efil_Folha = 9
        efil_Rubrica = 10
        efil_Pessoas = 11
        efil_Centro_Custo = 12
        efil_Motivo_Rec = 13
        efil_Motivo_Rais = 14
        efil_Time_Projeto = 15
        efil_Tipo_Depend = 16
        efil_Tipo_Beneficio = 17
        efil_Banco_Desc_Beneficio = 18
        efil_Prestador = 19
        efil_Benefic_Empr = 20
        efil_Benefic_Plano = 21
    End Enum

    ''' <summary>
    ''' Condição SQL da guia de filtro pIdxDad conforme a seleção da tela pFrm. A guia que está na
    ''' primeira posição de pFiltros abre o texto com " WHERE" e as condições de base (competência
    ''' da guia Folha, empresa logada quando a guia Empresa não aparece, restrição da estação em
    ''' SIS_RESTRICAO_EFL_USR); as demais começam com " AND". Uma lista com tudo marcado não
    ''' restringe nada, a menos que pTodos peça a lista mesmo assim. O texto segue o FROM de
    ''' fgetFROM77 (com bUsaCrSql, o dialeto neutro de oSQL.CR_Traduz).
    ''' </summary>
    Public Function fMontaFiltroVB77(ByRef pFrm As Object, ByRef pFiltros() As TEstruturaFiltros77, ByVal pIdxDad As Short, ByVal pTodos As Boolean) As String
        ' Only the last argument differs from fMontaFiltroVBCrSql77, so the dialect here follows
        ' the module flag bUsaCrSql.
        fMontaFiltroVB77 = fMontaFiltro77(pFrm, pFiltros, pIdxDad, pTodos, bUsaCrSql)
    End Function

    ''' <summary>
    ''' A mesma condição de fMontaFiltroVB77 no dialeto neutro ($[texto], %número, @data) que
    ''' oSQL.CR_Traduz traduz.
    ''' </summary>
    Public Function fMontaFiltroVBCrSql77(ByRef pFrm As Object, ByRef pFiltros() As TEstruturaFiltros77, ByVal pIdxDad As Short, ByVal pTodos As Boolean) As String
        fMontaFiltroVBCrSql77 = fMontaFiltro77(pFrm, pFiltros, pIdxDad, pTodos, True)
    End Function

    ''' <summary>
    ''' Apaga as combinações empresa/filial/lotação liberadas para esta estação (empresa logada e
    ''' HSIS.NroEstacao) em SIS_RESTRICAO_EFL_USR, antes de montá-las de novo.
    ''' </summary>
    Public Sub sLimpa_Restricao_EFL77()
        On Error GoTo TrataErro
        Dim cmd As New ADODB.Command

        cmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = "DELETE FROM SIS_RESTRICAO_EFL_USR WHERE CodEmpresaLocal = ? AND NroEstacaoLocal = ?"
        ' ADO binds parameters to the ? markers in the order they are appended, so this pair must
        ' stay in the same order as the WHERE clause. Math.Max keeps the declared size at least 1,
        ' even when the company code is empty.
        cmd.Parameters.Append(cmd.CreateParameter("CodEmpresaLocal", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(CR77LibLogin.HSIS.CodEmpresa)), CR77LibLogin.HSIS.CodEmpresa))
        cmd.Parameters.Append(cmd.CreateParameter("NroEstacaoLocal", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(CR77LibLogin.HSIS.NroEstacao)))
        cmd.Execute()
        Exit Sub

TrataErro:
        ' This handler does not resume, so a failed delete leaves any earlier restriction rows in
        ' place.
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: sLimpa_Restricao_EFL77")
    End Sub

    ''' <summary>
    ''' Carrega vFolha com as folhas marcadas (coluna 6 com a figura de picOk) na grade msfFolha
    ''' da tela: empresa, folha ("01.01" vira "0101"), vigência, característica e o tipo da folha.
    ''' A posição 0 fica vazia; fQtdVetorFolha77 devolve o número de folhas marcadas.
    ''' </summary>
    Public Sub sCarregaVetorFolha77(ByRef pFrm As Object)
        On Error GoTo TrataErro
        Dim i As Short
        Dim j As Short
        Dim xCont As Short
        Dim sFolha As String

        xCont = 0
        ' Resetting to a single empty slot discards the previous selection, so an unmarked grid
        ' leaves UBound(vFolha) = 0 and fFiltroFolhas77 adds nothing.
        ReDim vFolha(xCont)

        With pFrm
            ' Row 0 is the header. Rows whose column 0 is blank are skipped even if they are
            ' marked.
            For i = 1 To CShort(.msfFolha.Rows - 1)
                .msfFolha.Row = i
                .msfFolha.Col = 0
                If Trim(.msfFolha.Text) <> "" Then
                    .msfFolha.Col = 6
                    ' Is compares object identity, so a cell counts as marked only when it holds
                    ' the same picture object as picOk, not merely an identical image.
                    If .msfFolha.CellPicture Is .picOk.Picture Then
                        xCont = xCont + 1
                        ReDim Preserve vFolha(xCont)
                        .msfFolha.Col = 0
                        vFolha(xCont).CodEmpresa = Trim(.msfFolha.Text)
                        .msfFolha.Col = 1
                        sFolha = Trim(.msfFolha.Text)
                        j = InStr(sFolha, ".")
                        ' Only the first dot is removed, so "01.02.03" would become "0102.03".
                        If j > 0 Then sFolha = Microsoft.VisualBasic.Left(sFolha, j - 1) & Mid(sFolha, j + 1)
                        vFolha(xCont).TipoFolhaSecund = sFolha
                        .msfFolha.Col = 3
                        vFolha(xCont).DtInicVigencia = Trim(.msfFolha.Text)
                        .msfFolha.Col = 4
                        vFolha(xCont).DtFimVigencia = Trim(.msfFolha.Text)
                        ' The folha type must be set before the characteristic on the next lines,
                        ' because CR_fCaracFolhaNum takes it as an argument.
                        vFolha(xCont).TipoFolha = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, sFolha)
                        .msfFolha.Col = 5
                        vFolha(xCont).CaracFolha = CR77Lib.CR_fCaracFolhaNum(Trim(.msfFolha.Text), vFolha(xCont).TipoFolha)
                    End If
                End If
            Next i
        End With
        Exit Sub

TrataErro:
        ' When the handler returns 5, the loop goes on from the statement after the failing one,
        ' so a row can be left partly filled.
        If CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: sCarregaVetorFolha77") = 5 Then Resume Next
    End Sub

    '--------------------------------------------------------------------------------
    ' Monta a condição da guia pIdxDad; pNeutro escreve os valores no dialeto de CR_Traduz
    '--------------------------------------------------------------------------------
    Private Function fMontaFiltro77(ByRef pFrm As Object, ByRef pFiltros() As TEstruturaFiltros77, ByVal pIdxDad As Short, ByVal pTodos As Boolean, ByVal pNeutro As Boolean) As String
        On Error GoTo TrataErro
        Dim sSQL As String = ""
        Dim bFolha As Boolean
        Dim bAchou As Boolean
        Dim k As Short
        Dim i As Integer
        Dim lst As Object
        Dim sItens As String = ""
        Dim sEmpresaIdx As Short

        ' With no filter array, no condition is produced, and that includes the base WHERE.
        If pFiltros Is Nothing Then Return ""

        ' Slot 0 of pFiltros is not searched. After the exit, i keeps the found index and k keeps
        ' the tab's Ordem, which indexes the control arrays lstDados and ChkHabilitado. The Case
        ' branches below read pFiltros(i) before reusing i as a list counter.
        For i = 1 To UBound(pFiltros)
            If pFiltros(i).Dados = pIdxDad Then
                k = pFiltros(i).Ordem
                bAchou = True
                Exit For
            End If
        Next i
        If Not bAchou Then Return ""

        ' Com a guia Folha as pessoas vêm da ficha financeira (fih); sem ela, do cadastro (mte)
        bFolha = vFiltros(eEstrutFil77.efil_Folha).Visivel

        '---- Condições de base, uma vez, na guia da primeira posição
        If UBound(pFiltros) >= 1 AndAlso pFiltros(1).Dados = pIdxDad Then
            sSQL = " WHERE "
            If bFolha Then
                ' Val of the masked competence text gives 0 when it is empty, and fSqlNum rounds
                ' it to a whole number, e.g. "12" gives 12 or %12.
                sSQL = sSQL & "FICHAFINANC_HEADER.fihDataCompet = " & fSqlNum(Val(CR77Lib.oModObj.GetTextBoxValue(pFrm.mskCompetencia) & ""), pNeutro)
            Else
                sSQL = sSQL & "MATRICULA_EXTERNA.mteCodPessoa > " & fSqlNum(0, pNeutro)
            End If
            ' When the Empresa tab is hidden, the query is limited to the logged company;
            ' otherwise the Empresa tab's own list decides.
            If Not vFiltros(eEstrutFil77.efil_Empresa).Visivel Then
                sSQL = sSQL & " AND " & If(bFolha, "FICHAFINANC_HEADER.fihCodEmpresa", "MATRICULA_EXTERNA.mteCodEmpresa") & " = " & fSqlTexto(CR77LibLogin.HSIS.CodEmpresa, pNeutro)
            End If
            ' These conditions match the rows that sLimpa_Restricao_EFL77 deletes: the same
            ' company and station.
            If bUsaSisEFL Then
                sSQL = sSQL & " AND SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = " & fSqlTexto(CR77LibLogin.HSIS.CodEmpresa, pNeutro)
                sSQL = sSQL & " AND SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & fSqlNum(CR77LibLogin.HSIS.NroEstacao, pNeutro)
            End If
        End If

        Select Case pIdxDad

            Case eEstrutFil77.efil_Folha
                ' This tab's own Visivel flag is not checked here; fFiltroFolhas77 adds nothing
                ' unless bFolha is set.
                sSQL = sSQL & fFiltroFolhas77(bFolha, pNeutro)

            Case eEstrutFil77.efil_Rubrica
                ' Rubrics exist only in the financial detail, so nothing is added when the Folha
                ' tab is hidden.
                If bFolha And pFiltros(i).Visivel Then
                    lst = pFrm.lstDados(k)
                    ' In group mode the group code is always added, and subgroups are added only
                    ' when the selection is partial. In both modes the codes come from ItemData,
                    ' not from the item text.
                    If vFiltros(eEstrutFil77.efil_Rubrica).Grupo Then
                        sSQL = sSQL & " AND GRUPAMENTO_RUBRICA.grrCodGrupo = " & fSqlNum(Val("" & pFrm.txtCodGrupo(1).Text), pNeutro)
                        If fTemSelecao(lst, pTodos) Then
                            sSQL = sSQL & " AND GRUPAMENTO_RUBRICA.grrCodSubGrupo IN (" & fListaItemData(lst, pNeutro) & ")"
                        End If
                    ElseIf fTemSelecao(lst, pTodos) Then
                        sSQL = sSQL & " AND FICHAFINANC_DETALHE.finCodigoRubrica IN (" & fListaItemData(lst, pNeutro) & ")"
                    End If
                End If

            Case eEstrutFil77.efil_Pessoas
                If pFiltros(i).Visivel Then
                    lst = pFrm.lstDados(k)
                    If fTemSelecao(lst, pTodos) Then
                        sSQL = sSQL & " AND " & If(bFolha, "FICHAFINANC_HEADER.fihCodPessoa", "MATRICULA_EXTERNA.mteCodPessoa") & " IN (" & fListaItemData(lst, pNeutro) & ")"
                    End If
                    ' Sem "Visualiza Demitidos" marcado, demitidos ficam de fora
                    If vFiltros(eEstrutFil77.efil_Pessoas).Habilitado AndAlso pFrm.ChkHabilitado(k).Value = 0 Then
                        sSQL = sSQL & " AND (MATRICULA_EXTERNA.mteUltSituacao IS NULL OR MATRICULA_EXTERNA.mteUltSituacao <> " & fSqlTexto("3", pNeutro) & ")"
                    End If
                End If

            Case Else
                ' The early returns give back sSQL instead of "", so a hidden or fully selected
                ' first tab still supplies the base WHERE.
                If Not pFiltros(i).Visivel Then Return sSQL
                lst = pFrm.lstDados(k)
                If Not fTemSelecao(lst, pTodos) Then Return sSQL

                Select Case pIdxDad
                    Case eEstrutFil77.efil_Empresa
                        ' Field 0 of each item is the code, e.g. "001 - Matriz" gives '001'.
                        sSQL = sSQL & " AND " & If(bFolha, "FICHAFINANC_HEADER.fihCodEmpresa", "MATRICULA_EXTERNA.mteCodEmpresa") & " IN (" & fListaCampo(lst, 0, pNeutro) & ")"

                    Case eEstrutFil77.efil_FilialEmp
                        ' Branch items "001 - 02 - Filial" become (company = '001' AND filial =
                        ' 2), joined by OR; the True argument makes the code numeric.
                        sSQL = sSQL & " AND (" & fListaPares(lst, If(bFolha, "FICHAFINANC_HEADER.fihCodEmpresa", "MATRICULA_EXTERNA.mteCodEmpresa"), _
                                                           If(bFolha, "FICHAFINANC_HEADER.fihNroFilial", "MATRICULA_EXTERNA.mteNroFilial"), True, pNeutro) & ")"

                    Case eEstrutFil77.efil_Lotacao
                        ' When P_EmpLotac differs from "000", items are read as "empresa - código"
                        ' pairs with text codes; otherwise only field 0 is used.
                        If CR77Lib.P_EmpLotac <> "000" Then
                            sSQL = sSQL & " AND (" & fListaPares(lst, "EMPRESA_DESCRITOR.dcrCodEmpLotac", _
                                                               If(bFolha, "FICHAFINANC_HEADER.fihCodLotacao", "PESSOA_FUNC.pfuCodLotacao"), False, pNeutro) & ")"
                        Else
                            sSQL = sSQL & " AND " & If(bFolha, "FICHAFINANC_HEADER.fihCodLotacao", "PESSOA_FUNC.pfuCodLotacao") & " IN (" & fListaCampo(lst, 0, pNeutro) & ")"
                        End If

                    Case eEstrutFil77.efil_Cargo
                        If CR77Lib.P_EmpCargo <> "000" Then
                            sSQL = sSQL & " AND (" & fListaPares(lst, "EMPRESA_DESCRITOR.dcrCodEmpCargo", _
                                                               If(bFolha, "FICHAFINANC_HEADER.fihCodCargo", "PESSOA_FIS_FUNC.pffCodCargo"), False, pNeutro) & ")"
                        Else
                            sSQL = sSQL & " AND " & If(bFolha, "FICHAFINANC_HEADER.fihCodCargo", "PESSOA_FIS_FUNC.pffCodCargo") & " IN (" & fListaCampo(lst, 0, pNeutro) & ")"
                        End If

                    Case eEstrutFil77.efil_Grupo
                        sSQL = sSQL & " AND (" & fListaPares(lst, If(bFolha, "FICHAFINANC_HEADER.fihCodEmpresa", "MATRICULA_EXTERNA.mteCodEmpresa"), _
                                                           If(bFolha, "FICHAFINANC_HEADER.fihCodGRPS", "PESSOA_FUNC.pfuCodGRPS"), True, pNeutro) & ")"

                    Case eEstrutFil77.efil_Tipo_Pessoa
                        sSQL = sSQL & " AND " & If(bFolha, "FICHAFINANC_HEADER.fihTipoPessoa", "PESSOA_PESS.pesTipoPessoa") & " IN (" & fListaCampo(lst, 0, pNeutro) & ")"

                    Case eEstrutFil77.efil_Situacao
                        ' mteUltSituacao guarda o código sem zeros à esquerda ("03" vira "3"); a
                        ' situação 1 (ativo) também é a situação em branco
                        sItens = ""
                        bAchou = False
                        ' i and bAchou are reused here, which is possible because pFiltros(i) is
                        ' no longer read in this branch.
                        For i = 0 To lst.ListCount - 1
                            If lst.Selected(i) Then
                                If sItens <> "" Then sItens = sItens & ", "
                                ' Val drops the leading zeros, e.g. "03 - Afastado" gives '3'.
                                sItens = sItens & fSqlTexto(CStr(Val(fCampoItem(lst.List(i), 0))), pNeutro)
                                If Val(fCampoItem(lst.List(i), 0)) = 1 Then bAchou = True
                            End If
                        Next i
                        ' Example: selecting "01" and "03" gives mteUltSituacao IN ('1', '3', ' ')
                        ' OR IS NULL, so blank and null rows count as situation 1.
                        If bAchou Then
                            sSQL = sSQL & " AND (MATRICULA_EXTERNA.mteUltSituacao IN (" & sItens & ", " & fSqlTexto(" ", pNeutro) & ") OR MATRICULA_EXTERNA.mteUltSituacao IS NULL)"
                        Else
                            sSQL = sSQL & " AND MATRICULA_EXTERNA.mteUltSituacao IN (" & sItens & ")"
                        End If

                    Case eEstrutFil77.efil_Banco_Agencia
                        sSQL = sSQL & " AND PESSOA_FUNC.pfuCodBancoPgto IN (" & fListaCampo(lst, 0, pNeutro) & ")"

                    Case eEstrutFil77.efil_Centro_Custo
                        If CR77Lib.P_EmpCCusto <> "000" Then
                            sSQL = sSQL & " AND (" & fListaPares(lst, "CENTRO_CUSTO.ccuCodEmpresa", "CENTRO_CUSTO.ccuCodCentroCusto", False, pNeutro) & ")"
                        Else
                            sSQL = sSQL & " AND CENTRO_CUSTO.ccuCodCentroCusto IN (" & fListaCampo(lst, 0, pNeutro) & ")"
                        End If

                    Case eEstrutFil77.efil_Motivo_Rec
                        sSQL = sSQL & " AND PESSOA_FUNC.pfuCodRecebimento IN (" & fListaCampo(lst, 0, pNeutro) & ")"

                    Case eEstrutFil77.efil_Motivo_Rais
                        sSQL = sSQL & " AND PESSOA_FUNC.pfuCodMaoObra IN (" & fListaCampo(lst, 0, pNeutro) & ")"

                    Case eEstrutFil77.efil_Time_Projeto
                        sSQL = sSQL & " AND PESSOA_FUNC.pfuCodTime IN (" & fListaCampo(lst, 0, pNeutro) & ")"

                    Case eEstrutFil77.efil_Tipo_Depend
                        sSQL = sSQL & " AND DEPENDENTE.depTipoDepend IN (" & fListaCampo(lst, 0, pNeutro) & ")"

                    Case eEstrutFil77.efil_Tipo_Beneficio
                        sSQL = sSQL & " AND DEPENDENTE.depTipoBeneficiario IN (" & fListaCampo(lst, 0, pNeutro) & ")"

                    Case eEstrutFil77.efil_Prestador
                        sSQL = sSQL & " AND PRESTADOR_BENEFICIO.prsCodPrestador IN (" & fListaCampo(lst, 0, pNeutro) & ")"

                    Case eEstrutFil77.efil_Benefic_Empr
                        If CR77Lib.P_EmpBenef <> "000" Then
                            sSQL = sSQL & " AND (" & fListaPares(lst, "BENEFICIO.bnfCodEmpresa", "BENEFICIO.bnfCodBeneficio", False, pNeutro) & ")"
                        Else
                            sSQL = sSQL & " AND BENEFICIO.bnfCodBeneficio IN (" & fListaCampo(lst, 0, pNeutro) & ")"
                        End If

                    Case eEstrutFil77.efil_Benefic_Plano
                        ' Itens "[empresa - ]benefício - plano - denominação"
                        sEmpresaIdx = If(CR77Lib.P_EmpBenef <> "000", 1S, 0S)
                        ' fTemSelecao already passed, so at least one item is selected and the
                        ' parentheses are never left empty.
                        sSQL = sSQL & " AND ("
                        sItens = ""
                        For i = 0 To lst.ListCount - 1
                            If lst.Selected(i) Then
                                If sItens <> "" Then sItens = sItens & " OR "
                                sItens = sItens & "(BNF_BENEFICIO_PLANO.bnpCodBeneficio = " & fSqlTexto(fCampoItem(lst.List(i), sEmpresaIdx), pNeutro)
                                sItens = sItens & " AND BNF_BENEFICIO_PLANO.bnpCodPlano = " & fSqlTexto(fCampoItem(lst.List(i), sEmpresaIdx + 1), pNeutro)
                                If sEmpresaIdx = 1 Then sItens = sItens & " AND BNF_BENEFICIO_PLANO.bnpCodEmpresa = " & fSqlTexto(fCampoItem(lst.List(i), 0), pNeutro)
                                sItens = sItens & ")"
                            End If
                        Next i
                        sSQL = sSQL & sItens & ")"

                End Select
        End Select

        fMontaFiltro77 = sSQL
        Exit Function

TrataErro:
        ' A non-5 result makes the function return "", which drops even the base WHERE that was
        ' built so far.
        If CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Func: fMontaFiltroVB77") = 5 Then Resume Next
        fMontaFiltro77 = ""
    End Function

    '--------------------------------------------------------------------------------
    ' Folhas marcadas (vFolha): empresa, folha, vigência e característica; a folha de
    ' rescisão não tem vigência única, fica só empresa, folha e característica
    '--------------------------------------------------------------------------------
    Private Function fFiltroFolhas77(ByVal pFolha As Boolean, ByVal pNeutro As Boolean) As String
        Dim sSQL As String = ""
        Dim i As Integer

        ' pFolha is the Folha tab's visibility, so without it the marked folhas are ignored.
        If Not pFolha Then Return ""
        If vFolha Is Nothing Then Return ""
        If UBound(vFolha) < 1 Then Return ""

        ' Each marked folha becomes one parenthesised group. For two folhas the result is " AND
        ' ((…) OR (…))".
        For i = 1 To UBound(vFolha)
            With vFolha(i)
                sSQL = sSQL & If(i = 1, "(", " OR (")
                sSQL = sSQL & "FICHAFINANC_HEADER.fihCodEmpresa = " & fSqlTexto(.CodEmpresa, pNeutro)
                sSQL = sSQL & " AND FICHAFINANC_HEADER.fihTipoFolhaSecund = " & fSqlTexto(.TipoFolhaSecund, pNeutro)
                ' Rescission payrolls are matched without the validity dates.
                If .TipoFolha <> TTPFolha.Rescisao Then
                    sSQL = sSQL & " AND FICHAFINANC_HEADER.fihDtInicVigencia = " & fSqlData(.DtInicVigencia, pNeutro)
                    sSQL = sSQL & " AND FICHAFINANC_HEADER.fihDtFimVigencia = " & fSqlData(.DtFimVigencia, pNeutro)
                End If
                sSQL = sSQL & " AND FICHAFINANC_HEADER.fihCaracFolha = " & fSqlNum(.CaracFolha, pNeutro)
                sSQL = sSQL & ")"
            End With
        Next i
        Return " AND (" & sSQL & ")"
    End Function

    ' Há seleção parcial na lista (ou qualquer seleção, com pTodos)
    Private Function fTemSelecao(ByVal pLista As Object, ByVal pTodos As Boolean) As Boolean
        ' With nothing selected there is no condition, even when pTodos is set. For a list of 5
        ' items, 3 selected gives True, and 5 selected gives True only with pTodos.
        If pLista.SelCount <= 0 Then Return False
        Return pTodos OrElse pLista.SelCount <> pLista.ListCount
    End Function

    ' Campo pIdx (base 0) do item "campo - campo - denominação"
    Private Function fCampoItem(ByVal pItem As String, ByVal pIdx As Short) As String
        ' Fields are split on " - " with the spaces, so a hyphen without spaces stays inside its
        ' field.
        Dim vPartes() As String = Split(pItem, " - ")
        ' An index past the last field gives "", e.g. field 3 of "001 - Matriz".
        If pIdx > UBound(vPartes) Then Return ""
        Return Trim(vPartes(pIdx))
    End Function

    ' Códigos (campo pIdx) dos itens selecionados, como literais de texto
    Private Function fListaCampo(ByVal pLista As Object, ByVal pIdx As Short, ByVal pNeutro As Boolean) As String
        Dim s As String = ""
        Dim i As Integer
        For i = 0 To pLista.ListCount - 1
            If pLista.Selected(i) Then
                If s <> "" Then s = s & ", "
                s = s & fSqlTexto(fCampoItem(pLista.List(i), pIdx), pNeutro)
            End If
        Next i
        Return s
    End Function

    ' ItemData dos itens selecionados (códigos numéricos)
    Private Function fListaItemData(ByVal pLista As Object, ByVal pNeutro As Boolean) As String
        Dim s As String = ""
        Dim i As Integer
        For i = 0 To pLista.ListCount - 1
            If pLista.Selected(i) Then
                If s <> "" Then s = s & ", "
                ' ItemData is converted to a number with Val and then written as an integer
                ' literal.
                s = s & fSqlNum(Val(pLista.ItemData(i) & ""), pNeutro)
            End If
        Next i
        Return s
    End Function

    ' Pares (empresa, código) dos itens "empresa - código - denominação", ligados por OR
    Private Function fListaPares(ByVal pLista As Object, ByVal pColEmpresa As String, ByVal pColCodigo As String, ByVal pCodigoNumerico As Boolean, ByVal pNeutro As Boolean) As String
        Dim s As String = ""
        Dim i As Integer
        For i = 0 To pLista.ListCount - 1
            If pLista.Selected(i) Then
                If s <> "" Then s = s & " OR "
                ' Field 0 is always the company and field 1 the code, so both columns must follow
                ' that item layout.
                s = s & "(" & pColEmpresa & " = " & fSqlTexto(fCampoItem(pLista.List(i), 0), pNeutro)
                If pCodigoNumerico Then
                    s = s & " AND " & pColCodigo & " = " & fSqlNum(Val(fCampoItem(pLista.List(i), 1)), pNeutro)
                Else
                    s = s & " AND " & pColCodigo & " = " & fSqlTexto(fCampoItem(pLista.List(i), 1), pNeutro)
                End If
                s = s & ")"
            End If
        Next i
        Return s
    End Function

    ' Literal de texto: 'x' com aspas dobradas, ou $[x] no dialeto neutro
    Private Function fSqlTexto(ByVal pValor As String, ByVal pNeutro As Boolean) As String
        ' The neutral form does not escape quotes; a value containing "]" goes into the text
        ' unchanged.
        If pNeutro Then Return "$[" & pValor & "]"
        ' Single quotes are doubled, e.g. D'Ávila becomes 'D''Ávila'.
        Return "'" & Replace(pValor, "'", "''") & "'"
    End Function

    ' Literal inteiro: n, ou %n no dialeto neutro
    Private Function fSqlNum(ByVal pValor As Double, ByVal pNeutro As Boolean) As String
        ' CLng rounds half to even (2.5 gives 2, 3.5 gives 4), and the invariant culture keeps
        ' group separators out of the digits.
        Dim s As String = CLng(pValor).ToString(System.Globalization.CultureInfo.InvariantCulture)
        Return If(pNeutro, "%" & s, s)
    End Function

    ' Literal de data dd/mm/aaaa: formatado para a classe do banco, ou @data no dialeto neutro
    Private Function fSqlData(ByVal pData As String, ByVal pNeutro As Boolean) As String
        ' In the neutral form the dd/mm/aaaa text is passed on unchanged. Otherwise CR_FormatData
        ' writes it for the database class in HSIS.BDClasse.
        If pNeutro Then Return "@" & pData
        Return CR77Lib.oLib.CR_FormatData(pData, CR77LibLogin.HSIS.BDClasse)
    End Function

End Module
