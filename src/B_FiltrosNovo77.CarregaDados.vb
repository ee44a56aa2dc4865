' Fills one filter list on a form (or, for calculation groupings, a grid) with the choices for a
' single kind of data, chosen by pIdxDad from 1 to 23. When bUsaCrSql is off, sCarregaDados77
' finds the target list through pFiltros, builds a SQL statement for that kind, runs it on
' HSIS.BDConexao and writes one formatted item per row; when it is on, the same arguments go to
' sCarregaDadosCrSql77. Many kinds limit rows to companies admitted by SIS_RESTRICAO_EFL_USR for
' the logged company and station, and further to the companies picked in the company filter list
' when that filter is visible, so the company list should be loaded and its selection made before
' dependent lists are refreshed. The module-level vFiltros array supplies visibility, enabled-flag
' and grouping settings, and fMontaFiltroVB77 supplies the where-clauses for the fichas kinds. The
' error handler either resumes at the next statement or jumps to the L11 cleanup that closes the
' recordset and restores the mouse pointer.
Imports VBLibrary

Partial Module B_FiltrosNovo77

    ''' <summary>
    ''' pFrm is late-bound, so each kind only needs the controls it touches: the lstDados and
    ''' ChkHabilitado control arrays for most kinds, optTipoBanco for kind 8, msfFolha and
    ''' mskCompetencia for kind 9, mskCompetencia and txtCodGrupo for kind 10, optOrdem and
    ''' optLayout for kind 11, and the two prestador labels for kind 22. pLoad is read only by kind
    ''' 11, where True leaves the list untouched.
    ''' </summary>
    Public Sub sCarregaDados77(ByRef pFrm As Object, _
                               ByRef pFiltros() As TEstruturaFiltros77, _
                               ByRef pIdxDad As Short, _
                               Optional ByRef pLoad As Boolean = False)
        '----------------------------------------------------------------------------------------
        'Finalidade   : Carregar as ListBox dos filtros
        'Parametros   : pFrm     : Formulário
        '               pFiltros : Array de objetos do tipo TFiltros com todos os filtros
        '               pIdxDad  : Controle para carregar apenas filtros com determinados dados
        'Observações  : Esta rotina pressupoe que o determinado Form/Modulo possua o array de
        '               todos os Filtros que poderão ser utilizados
        '----------------------------------------------------------------------------------------
        Dim rRecordset As ADODB.Recordset
        ' i is reused as the counter of every scan in this routine, and k holds either the
        ' lstDados position of the company filter list or, for kind 8, the index of the chosen
        ' bank-type option; both start at 0 on each call.
        Dim i As Short
        Dim k As Short
        ' Position in the lstDados control array of the list being filled; it stays 0 when no
        ' entry of pFiltros has Dados equal to pIdxDad, so lstDados(0) is then the list that gets
        ' cleared and filled.
        Dim iNum As Short

        ' iCodEmpresa, iCodCargo, iCodCCusto and iCodBenef each collect a comma-separated run of
        ' quoted company codes, such as '001','003', which is later placed inside an IN (...)
        ' clause; when a collector stays empty its company clause is left out altogether.
        Dim iCodEmpresa As String
        Dim iCodCargo As String
        Dim iCodCCusto As String
        Dim iCodBenef As String
        Dim iSqlFiltro As String
        Dim iSqlStr As String

        ' Any runtime error from the queries, the recordset reads or the late-bound control calls
        ' below is routed to the handler at L13.
        On Error GoTo L13

        ' The collectors and the SQL strings start from an empty value because the IN-list
        ' builders append to them and then test Trim(...) <> "" to decide whether a clause is
        ' written.
        iCodEmpresa = ""
        iCodCargo = ""
        iCodCCusto = ""
        iCodBenef = ""
        iSqlFiltro = ""
        iSqlStr = ""

        ' The hourglass stays on while the query runs and the list is filled; the L11 cleanup sets
        ' it back to the default pointer.
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' bUsaCrSql chooses between building the SQL here and delegating the whole load to
        ' sCarregaDadosCrSql77 with the same four arguments.
        If Not bUsaCrSql Then

            ' Finds the first filter whose Dados equals pIdxDad and takes its Ordem as the index
            ' of the target list. The scan starts at element 1, so element 0 of pFiltros is never
            ' examined. Example: with pFiltros(3).Dados = 2 and pFiltros(3).Ordem = 5, a call with
            ' pIdxDad = 2 fills lstDados(5).
            For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                If pFiltros(i).Dados = pIdxDad Then
                    iNum = pFiltros(i).Ordem
                    Exit For
                End If
            Next i

            ' Each case builds its own statement. Text taken from HSIS.CodEmpresa, list items or
            ' label captions passes through Replace so an embedded single quote is doubled inside
            ' the SQL literal, while HSIS.NroEstacao and Val results are written as bare numbers.
            Select Case pIdxDad
                '***********************************************************************
                '*** EMPRESA
                '***********************************************************************
                Case 1
                    ' Companies appear only where SIS_RESTRICAO_EFL_USR holds a row linking them
                    ' to the logged company and station; DISTINCT collapses the repeats produced
                    ' when several restriction rows point at the same company.
                    iSqlStr = "SELECT DISTINCT EMPRESA.empCodEmpresa, EMPRESA.empRazaoSocial"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "("
                    iSqlStr = iSqlStr & "EMPRESA INNER JOIN SIS_RESTRICAO_EFL_USR ON "
                    iSqlStr = iSqlStr & "EMPRESA.empCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                    iSqlStr = iSqlStr & ")"
                    iSqlStr = iSqlStr & " WHERE "
                    ' The logged company code is written as a quoted literal with single quotes
                    ' doubled, e.g. a code O'X would be sent as 'O''X'.
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    iSqlStr = iSqlStr & " AND "
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & HSIS.NroEstacao
                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "EMPRESA.empCodEmpresa ASC"

                    ' Execute returns the recordset positioned on its first row, or already at EOF
                    ' when nothing matches, in which case the list ends up empty.
                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    ' Clearing first means a repeated call replaces the list instead of appending
                    ' to it. Each item reads "code - name", and the dependent kinds below recover
                    ' the company code by cutting this text at its first hyphen.
                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(rRecordset.Fields("EmpCodEmpresa").Value & _
                                               " - " & _
                                               rRecordset.Fields("empRazaoSocial").Value)
                        rRecordset.MoveNext()
                        i = i + 1
                    Loop


                    '***********************************************************************
                    '*** FILIAL
                    '***********************************************************************
                Case 2
                    ' Branches are matched to the restriction table on both company and branch
                    ' number, so only company and branch pairs registered there for this company
                    ' and station are offered.
                    iSqlStr = "SELECT DISTINCT FILIAL.filCodEmpresa, FILIAL.filNroFilial, FILIAL.filNomeFilial"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "("
                    iSqlStr = iSqlStr & "FILIAL INNER JOIN SIS_RESTRICAO_EFL_USR ON "
                    iSqlStr = iSqlStr & "FILIAL.filCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa AND " & _
                                        "FILIAL.filNroFilial = SIS_RESTRICAO_EFL_USR.NroFilial"
                    iSqlStr = iSqlStr & ")"
                    iSqlStr = iSqlStr & " WHERE "
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    iSqlStr = iSqlStr & " AND "
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & HSIS.NroEstacao

                    'Restrição para filtro de Empresa, Se o filtro de Empresa estiver visível, devo deixá-lo objeto.
                    If Not vFiltros(1).Visivel Then
                        'Caso contrário, restrinjo as Filiais à empresa logada apenas:
                        iSqlStr = iSqlStr & " AND FILIAL.filCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    Else
                        ' Finds where the company list sits (the filter whose Dados is 1) so its
                        ' current selection can narrow the branches; if no such filter exists k
                        ' keeps its previous value, which starts at 0.
                        For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                            If pFiltros(i).Dados = 1 Then
                                k = pFiltros(i).Ordem
                                Exit For
                            End If
                        Next i
                        ' The IN clause is added only for a partial selection: with nothing or
                        ' everything selected, branches of every permitted company are kept.
                        ' Example: 2 of 5 companies selected adds the clause; 0 of 5 or 5 of 5
                        ' does not.
                        If pFrm.lstDados(k).SelCount > 0 And _
                           pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount Then
                            iSqlStr = iSqlStr & " AND FILIAL.filCodEmpresa IN "
                            iSqlStr = iSqlStr & "("
                            For i = 0 To pFrm.lstDados(k).ListCount - 1
                                If pFrm.lstDados(k).Selected(i) = True Then
                                    ' Recovers the company code from an item such as "001 - Name":
                                    ' InStr finds the hyphen at position 5, Mid keeps the first 4
                                    ' characters "001 ", Trim leaves "001", quotes are doubled,
                                    ' and '001', is appended.
                                    iSqlStr = iSqlStr & "'" & _
                                              Replace(Trim(Mid(pFrm.lstDados(k).List(i), 1, InStr(1, pFrm.lstDados(k).List(i), "-") - 1)), "'", "''") & _
                                              "',"
                                End If
                            Next i
                            ' Drops the trailing comma left by the loop, so ('001','003', becomes
                            ' ('001','003' before the closing parenthesis; a partial selection
                            ' guarantees at least one code and therefore a comma to remove.
                            iSqlStr = Left(iSqlStr, VB6Methods.Len6(iSqlStr) - 1)
                            iSqlStr = iSqlStr & ")"
                        End If
                    End If

                    ' Ordering by company and then branch keeps each company's branches together
                    ' in the list.
                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "FILIAL.filCodEmpresa ASC, FILIAL.filNroFilial ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        ' The branch number goes through oLib.CR_fAjustaDireita with width 4 and
                        ' fill character "0" before being placed between the company code and the
                        ' branch name.
                        pFrm.lstDados(iNum).AddItem(rRecordset.Fields("filCodEmpresa").Value & _
                                               " - " & _
                                               oLib.CR_fAjustaDireita(rRecordset.Fields("filNroFilial").Value, 4, "0") & _
                                               " - " & _
                                               rRecordset.Fields("filNomeFilial").Value)
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** LOTAÇÃO / T=0
                    '***********************************************************************
                Case 3
                    ' When P_EmpLotac is "000", the IN list holds only '000', the join below
                    ' leaves out the company equality, and items are written without a company
                    ' column.
                    If P_EmpLotac = "000" Then
                        iCodEmpresa = "'000'"
                    Else
                        ' With the company filter hidden only the logged company is used; with it
                        ' visible, a partial selection in the company list supplies the codes, and
                        ' any other selection leaves iCodEmpresa empty so no company clause is
                        ' written.
                        If Not vFiltros(1).Visivel Then
                            iCodEmpresa = "'" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        Else
                            For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                                If pFiltros(i).Dados = 1 Then
                                    k = pFiltros(i).Ordem
                                    Exit For
                                End If
                            Next i
                            If pFrm.lstDados(k).SelCount > 0 And _
                               pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount Then
                                For i = 0 To pFrm.lstDados(k).ListCount - 1
                                    If pFrm.lstDados(k).Selected(i) = True Then
                                        iCodEmpresa = iCodEmpresa & _
                                                      "'" & _
                                                      Replace(Trim(Mid(pFrm.lstDados(k).List(i), 1, InStr(1, pFrm.lstDados(k).List(i), "-") - 1)), "'", "''") & _
                                                      "',"
                                    End If
                                Next i
                                ' Removes the final comma from the collected codes; the IN ( )
                                ' wrapper is added when the clause is written further down.
                                iCodEmpresa = Left(iCodEmpresa, VB6Methods.Len6(iCodEmpresa) - 1)
                            End If
                        End If
                    End If

                    ' DISTINCT is needed because a lotação can match several restriction rows for
                    ' the same company and station.
                    iSqlStr = "SELECT DISTINCT LOTACAO.lotCodEmpresa, LOTACAO.lotCodLotacao, LOTACAO.lotDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "("
                    iSqlStr = iSqlStr & "LOTACAO INNER JOIN SIS_RESTRICAO_EFL_USR ON "
                    ' In the "000" case lotação rows are matched to the restriction table by
                    ' lotação code alone, so a restriction row of any company carrying that code
                    ' admits the row.
                    If P_EmpLotac <> "000" Then
                        iSqlStr = iSqlStr & "LOTACAO.lotCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa AND "
                    End If
                    iSqlStr = iSqlStr & "LOTACAO.lotCodLotacao = SIS_RESTRICAO_EFL_USR.CodLotacao"
                    iSqlStr = iSqlStr & ")"
                    iSqlStr = iSqlStr & " WHERE "
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    iSqlStr = iSqlStr & " AND "
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & HSIS.NroEstacao

                    ' Only a non-empty collector writes the company clause; in the "000" case it
                    ' always writes LOTACAO.lotCodEmpresa IN ('000').
                    If Trim(iCodEmpresa) <> "" Then
                        iSqlStr = iSqlStr & " AND LOTACAO.lotCodEmpresa IN (" & iCodEmpresa & ")"
                    End If


                    ' Applies when the enabled flag is configured for this filter in vFiltros and
                    ' the checkbox beside its list is unchecked; rows whose lotHabilitado is
                    ' non-zero are then left out, while NULL and 0 stay in.
                    If vFiltros(3).Habilitado And _
                       pFrm.ChkHabilitado(iNum).value = 0 Then
                        '. Ignora todos inativos
                        iSqlStr = iSqlStr & " AND "
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "LOTACAO.lotHabilitado IS NULL"
                        iSqlStr = iSqlStr & " OR "
                        iSqlStr = iSqlStr & "LOTACAO.lotHabilitado = 0"
                        iSqlStr = iSqlStr & ")"
                    End If

                    iSqlStr = iSqlStr & " ORDER BY "
                    ' Company and lotação code order keeps the rows grouped by company when the
                    ' company column is shown.
                    iSqlStr = iSqlStr & "LOTACAO.lotCodEmpresa ASC" & _
                                        ", LOTACAO.lotCodLotacao ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()

                    If P_EmpLotac = "000" Then
                        Do While Not rRecordset.EOF
                            ' Codes are padded or cut to 17 characters with Left(code & Space(17),
                            ' 17), so "ADM" becomes "ADM" followed by 14 spaces and every code
                            ' takes the same width before the separator.
                            pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("lotCodlotacao").Value & Space(17), 17) & _
                                                   " - " & _
                                                   rRecordset.Fields("lotDenominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    Else
                        Do While Not rRecordset.EOF
                            ' The non-shared layout adds the company code in front, giving
                            ' "company - lotação(17) - denominação".
                            pFrm.lstDados(iNum).AddItem(rRecordset.Fields("lotCodEmpresa").Value & _
                                                   " - " & _
                                                   Left(rRecordset.Fields("lotCodlotacao").Value & Space(17), 17) & _
                                                   " - " & _
                                                   rRecordset.Fields("lotDenominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    End If

                    '***********************************************************************
                    '*** CARGO / P=0
                    '***********************************************************************
                Case 4
                    ' Same company-list logic as the lotação case, driven by P_EmpCargo instead of
                    ' P_EmpLotac.
                    If P_EmpCargo = "000" Then
                        iCodCargo = "'000'"
                    Else
                        If Not vFiltros(1).Visivel Then
                            iCodCargo = "'" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        Else
                            For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                                If pFiltros(i).Dados = 1 Then
                                    k = pFiltros(i).Ordem
                                    Exit For
                                End If
                            Next i
                            If pFrm.lstDados(k).SelCount > 0 And _
                               pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount Then
                                For i = 0 To pFrm.lstDados(k).ListCount - 1
                                    If pFrm.lstDados(k).Selected(i) = True Then
                                        iCodCargo = iCodCargo & _
                                                    "'" & _
                                                    Replace(Trim(Mid(pFrm.lstDados(k).List(i), 1, InStr(1, pFrm.lstDados(k).List(i), "-") - 1)), "'", "''") & _
                                                    "',"
                                    End If
                                Next i
                                iCodCargo = Left(iCodCargo, VB6Methods.Len6(iCodCargo) - 1)
                            End If
                        End If
                    End If

                    ' The cargo query shares column names with no prefix, so each column is
                    ' qualified with CES_CARGO.
                    iSqlStr = "SELECT DISTINCT CES_CARGO.CodEmpresa, CES_CARGO.CodCargo, CES_CARGO.Denominacao"
                    iSqlStr = iSqlStr & " FROM "
                    ' In the "000" case the FROM has no join and no WHERE, which is why the
                    ' following clauses test for an existing WHERE before choosing " AND " or "
                    ' WHERE ".
                    If P_EmpCargo = "000" Then
                        iSqlStr = iSqlStr & "CES_CARGO"
                    Else
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "CES_CARGO INNER JOIN SIS_RESTRICAO_EFL_USR ON " & _
                                            "CES_CARGO.CodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                        iSqlStr = iSqlStr & ")"
                        iSqlStr = iSqlStr & " WHERE "
                        iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        iSqlStr = iSqlStr & " AND "
                        iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & HSIS.NroEstacao
                    End If

                    If Trim(iCodCargo) <> "" Then
                        ' Example: with P_EmpCargo = "000" the string has no WHERE yet, so this
                        ' writes " WHERE CES_CARGO.CodEmpresa IN ('000')"; otherwise it extends
                        ' the restriction WHERE with " AND ".
                        iSqlStr = iSqlStr & If(InStr(1, iSqlStr, "WHERE") > 0, " AND ", " WHERE ")
                        iSqlStr = iSqlStr & "CES_CARGO.CodEmpresa IN (" & iCodCargo & ")"
                    End If

                    ' Enabled-flag rule for cargos; the WHERE test again covers the "000" case,
                    ' where this may be the first condition.
                    If vFiltros(4).Habilitado And _
                       pFrm.ChkHabilitado(iNum).value = 0 Then
                        '. Ignora todos inativos
                        iSqlStr = iSqlStr & If(InStr(1, iSqlStr, "WHERE") > 0, " AND ", " WHERE ")
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "CES_CARGO.Habilitado IS NULL"
                        iSqlStr = iSqlStr & " OR "
                        iSqlStr = iSqlStr & "CES_CARGO.Habilitado = 0"
                        iSqlStr = iSqlStr & ")"
                    End If

                    iSqlStr = iSqlStr & " ORDER BY "
                    ' Ordered by company and then cargo code.
                    iSqlStr = iSqlStr & "CES_CARGO.CodEmpresa ASC" & _
                                        ", CES_CARGO.CodCargo ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    If P_EmpCargo = "000" Then
                        Do While Not rRecordset.EOF
                            ' Cargo codes are padded or cut to 8 characters; the "000" layout
                            ' leaves out the company prefix.
                            pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("CodCargo").Value & Space(8), 8) & _
                                                   " - " & _
                                                   rRecordset.Fields("Denominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    Else
                        Do While Not rRecordset.EOF
                            pFrm.lstDados(iNum).AddItem(rRecordset.Fields("CodEmpresa").Value & _
                                                   " - " & _
                                                   Left(rRecordset.Fields("CodCargo").Value & Space(8), 8) & _
                                                   " - " & _
                                                   rRecordset.Fields("Denominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    End If

                    '***********************************************************************
                    '*** GRUPAMENTO
                    '***********************************************************************
                Case 5
                    ' Grupamento columns are written without a table prefix because the
                    ' restriction table has no columns of the same names.
                    iSqlStr = "SELECT DISTINCT grpCodEmpresa, grpCodGRPS, grpDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "("
                    ' GPRS is always joined to the restriction table by company, so there is no
                    ' shared "000" branch for this kind.
                    iSqlStr = iSqlStr & "GPRS INNER JOIN SIS_RESTRICAO_EFL_USR ON " & _
                                        "GPRS.grpCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                    iSqlStr = iSqlStr & ")"
                    iSqlStr = iSqlStr & " WHERE "
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    iSqlStr = iSqlStr & " AND "
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & HSIS.NroEstacao

                    ' With the company filter hidden the grupamentos are limited to the logged
                    ' company; with it visible the partial-selection rule of the company list
                    ' applies.
                    If Not vFiltros(1).Visivel Then
                        iSqlStr = iSqlStr & " AND "
                        iSqlStr = iSqlStr & "GPRS.grpCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    Else
                        For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                            If pFiltros(i).Dados = 1 Then
                                k = pFiltros(i).Ordem
                                Exit For
                            End If
                        Next i
                        ' As for branches, none-selected or all-selected means no extra company
                        ' clause.
                        If pFrm.lstDados(k).SelCount > 0 And _
                           pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount Then
                            iSqlStr = iSqlStr & " AND "
                            iSqlStr = iSqlStr & "GPRS.grpCodEmpresa IN "
                            iSqlStr = iSqlStr & "("
                            For i = 0 To pFrm.lstDados(k).ListCount - 1
                                If pFrm.lstDados(k).Selected(i) = True Then
                                    iSqlStr = iSqlStr & "'" & _
                                              Replace(Trim(Mid(pFrm.lstDados(k).List(i), 1, InStr(1, pFrm.lstDados(k).List(i), "-") - 1)), "'", "''") & _
                                              "',"
                                End If
                            Next i
                            ' Removes the trailing comma left by the loop before the IN list is
                            ' closed.
                            iSqlStr = Left(iSqlStr, VB6Methods.Len6(iSqlStr) - 1)
                            iSqlStr = iSqlStr & ")"
                        End If
                    End If

                    ' Enabled-flag rule for grupamentos; here a WHERE is always present already,
                    ' so " AND " is written directly.
                    If vFiltros(5).Habilitado And _
                       pFrm.ChkHabilitado(iNum).value = 0 Then
                        '. Ignora todos inativos
                        iSqlStr = iSqlStr & " AND "
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "GPRS.grpHabilitado IS NULL"
                        iSqlStr = iSqlStr & " OR "
                        iSqlStr = iSqlStr & "GPRS.grpHabilitado = 0"
                        iSqlStr = iSqlStr & ")"
                    End If

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "grpCodEmpresa ASC" & _
                                        ", grpCodGRPS ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()

                    Do While Not rRecordset.EOF
                        ' Items read "company - grupamento(width 4, fill "0") - denominação".
                        pFrm.lstDados(iNum).AddItem(rRecordset.Fields("grpCodEmpresa").Value & _
                                               " - " & _
                                               oLib.CR_fAjustaDireita(rRecordset.Fields("grpCodGRPS").Value, 4, "0") & _
                                               " - " & _
                                               rRecordset.Fields("grpDenominacao").Value)
                        ' ItemData keeps the numeric grupamento code next to the display text;
                        ' NewIndex is the position the preceding AddItem used.
                        pFrm.lstDados(iNum).ItemData(pFrm.lstDados(iNum).NewIndex) = rRecordset.Fields("grpCodGRPS").Value
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** TIPO DE PESSOA
                    '***********************************************************************
                Case 6
                    ' Plain lookup tables such as TIPO_PESSOA are listed whole, with no company
                    ' restriction and no enabled-flag rule.
                    iSqlStr = "SELECT tppCodTipoPessoa, tppDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "TIPO_PESSOA"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "TIPO_PESSOA.tppCodTipoPessoa ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(rRecordset.Fields("tppCodTipoPessoa").Value & _
                                               " - " & _
                                               rRecordset.Fields("tppDenominacao").Value)
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** SITUAÇÃO
                    '***********************************************************************
                Case 7
                    ' Situations are read from SITUACAO without restriction and shown as "code -
                    ' denominação".
                    iSqlStr = "SELECT cadCodDetAssunto, cadDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "SITUACAO"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "SITUACAO.cadCodDetAssunto ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(rRecordset.Fields("cadCodDetAssunto").Value & _
                                               " - " & _
                                               rRecordset.Fields("cadDenominacao").Value)
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** BANCOS - AGÊNCIAS
                    '***********************************************************************
                Case 8
                    ' Bank agencies are not tied to any company, so no restriction join is used.
                    iSqlStr = "SELECT bcoCodBancoAgencia, bcoNomeBanco"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "BANCO_AGENCIA"

                    ' k becomes the index of the selected bank-type option and stays 0 when none
                    ' is selected.
                    For i = 0 To pFrm.optTipoBanco.Count - 1
                        If pFrm.optTipoBanco(i).value = True Then
                            k = i
                            Exit For
                        End If
                    Next i

                    ' Index 0 adds no type condition; any other index i filters
                    ' bcoTipoBancoAgencia = i, e.g. option 2 writes "= 2".
                    If k > 0 Then
                        iSqlStr = iSqlStr & " WHERE "
                        iSqlStr = iSqlStr & "BANCO_AGENCIA.bcoTipoBancoAgencia = " & k
                    End If


                    ' Uses the WHERE test because the type condition above may or may not have
                    ' opened a WHERE.
                    If vFiltros(8).Habilitado And _
                       pFrm.ChkHabilitado(iNum).value = 0 Then
                        '. Ignora todos inativos
                        iSqlStr = iSqlStr & If(InStr(1, iSqlStr, "WHERE") > 0, " AND ", " WHERE ")
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "BANCO_AGENCIA.bcoHabilitado IS NULL"
                        iSqlStr = iSqlStr & " OR "
                        iSqlStr = iSqlStr & "BANCO_AGENCIA.bcoHabilitado = 0"
                        iSqlStr = iSqlStr & ")"
                    End If


                    iSqlStr = iSqlStr & " ORDER BY "
                    ' Agencies are ordered by their combined bank-agency code.
                    iSqlStr = iSqlStr & "BANCO_AGENCIA.bcoCodBancoAgencia ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(rRecordset.Fields("bcoCodBancoAgencia").Value & _
                                               " - " & _
                                               rRecordset.Fields("bcoNomeBanco").Value)
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** AGRUPAMENTOS DE CÁLCULO
                    '***********************************************************************
                Case 9
                    ' Kind 9 writes into the msfFolha grid rather than into a list box, so the
                    ' grid is cleared first and iNum is not used in this case.
                    CRObsoletas.CR_sLimpaGrid(pFrm.msfFolha)

                    iSqlStr = "SELECT DISTINCT pclCodEmpresa, pclCodFolha, pclDtInicVigencia, " & _
                                              "pclDtFimVigencia, pclCaracFolha"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "("
                    iSqlStr = iSqlStr & "PARAMCALC INNER JOIN SIS_RESTRICAO_EFL_USR ON " & _
                                        "PARAMCALC.pclCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                    iSqlStr = iSqlStr & ")"
                    iSqlStr = iSqlStr & " WHERE "
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    iSqlStr = iSqlStr & " AND "
                    iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & HSIS.NroEstacao
                    iSqlStr = iSqlStr & " AND "
                    ' The competência text is converted with Val and compared as a number; text
                    ' with no leading number gives 0.
                    iSqlStr = iSqlStr & "PARAMCALC.pclDataCompetencia = " & Val(oModObj.GetTextBoxValue(pFrm.mskCompetencia))

                    'Restrição para filtro de Empresa, Se o filtro de Empresa estiver visível, devo deixá-lo objeto.
                    If Not vFiltros(1).Visivel Then
                        'Caso contrário, restrinjo as Filiais à empresa logada apenas:
                        iSqlStr = iSqlStr & " AND "
                        ' With the company filter hidden only the logged company's parameters are
                        ' shown.
                        iSqlStr = iSqlStr & "PARAMCALC.pclCodEmpresa = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    Else
                        For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                            If pFiltros(i).Dados = 1 Then
                                k = pFiltros(i).Ordem
                                Exit For
                            End If
                        Next i
                        ' Partial selection in the company list adds PARAMCALC.pclCodEmpresa IN
                        ' (...); none or all selected adds nothing.
                        If pFrm.lstDados(k).SelCount > 0 And _
                           pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount Then
                            iSqlStr = iSqlStr & " AND "
                            iSqlStr = iSqlStr & "PARAMCALC.pclCodEmpresa IN "
                            iSqlStr = iSqlStr & "("
                            For i = 0 To pFrm.lstDados(k).ListCount - 1
                                If pFrm.lstDados(k).Selected(i) = True Then
                                    iSqlStr = iSqlStr & "'" & _
                                              Replace(Trim(Mid(pFrm.lstDados(k).List(i), 1, InStr(1, pFrm.lstDados(k).List(i), "-") - 1)), "'", "''") & _
                                              "',"
                                End If
                            Next i
                            iSqlStr = Left(iSqlStr, VB6Methods.Len6(iSqlStr) - 1)
                            iSqlStr = iSqlStr & ")"
                        End If
                    End If

                    iSqlStr = iSqlStr & " ORDER BY "
                    ' Forms named frmHTACChGrafi and frmGeraCNAB240 sort by folha code, start date
                    ' and then company; every other form sorts by company first.
                    Select Case pFrm.Name
                        Case "frmHTACChGrafi", "frmGeraCNAB240"
                            iSqlStr = iSqlStr & "pclCodFolha ASC" & _
                                                ", pclDtInicVigencia ASC" & _
                                                ", pclCodEmpresa ASC"
                        Case Else
                            iSqlStr = iSqlStr & "pclCodEmpresa ASC" & _
                                                ", pclCodFolha ASC" & _
                                                ", pclDtInicVigencia ASC"
                    End Select

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    ' Rows are written from index 1, leaving row 0 alone. After each record the
                    ' grid grows by one row when the next index would pass the last row: with Rows
                    ' = 2, the first record fills row 1, i becomes 2, 2 > 1, and Rows is set to 3.
                    i = 1
                    Do While Not rRecordset.EOF
                        With pFrm.msfFolha
                            .Row = i
                            .col = 0
                            .Text = rRecordset.Fields("pclCodEmpresa").Value
                            .col = 1
                            ' The folha code is shown through the mask "0#\.0#", and the folha
                            ' name in column 2 comes from oModObj.CR_fGetNomeFolha keyed by
                            ' P_EmpTpFolha and the same code.
                            .Text = VB6Methods.Format6(rRecordset.Fields("pclCodFolha").Value, "0#\.0#", 0, 0)
                            .col = 2
                            .Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, rRecordset.Fields("pclCodFolha").Value)
                            .col = 3
                            ' Start and end dates are shown as dd/mm/yyyy.
                            .Text = VB6Methods.Format6(rRecordset.Fields("pclDtInicVigencia").Value, "dd/mm/yyyy", 0, 0)
                            .col = 4
                            .Text = VB6Methods.Format6(rRecordset.Fields("pclDtFimVigencia").Value, "dd/mm/yyyy", 0, 0)
                            .col = 5
                            ' Column 5 is filled by CR_fCaracFolhaLit from pclCaracFolha together
                            ' with the folha type returned by oModObj.CR_fGetTipoFolha for the
                            ' same code.
                            .Text = CR_fCaracFolhaLit(rRecordset.Fields("pclCaracFolha").Value, oModObj.CR_fGetTipoFolha(P_EmpTpFolha, rRecordset.Fields("pclCodFolha").Value))
                            .col = 6
                            ' Column 6 is blanked for every loaded row.
                            .Text = ""

                            i = i + 1
                            If i > .Rows - 1 Then
                                .Rows = i + 1
                            End If
                        End With
                        rRecordset.MoveNext()

                    Loop
                    '***********************************************************************
                    '*** FICHAS BANCÁRIAS
                    '***********************************************************************
                Case 10
                    ' vFiltros(10).Grupo switches between listing rubric groupings (subgroup code
                    ' and name) and plain rubrics (code and name).
                    If vFiltros(10).Grupo Then
                        iSqlStr = "SELECT DISTINCT grrCodGrupo, grrCodSubGrupo, gsgDenomGrupamento"
                    Else
                        iSqlStr = "SELECT DISTINCT rubCodigoRubrica, rubDenominacao"
                    End If
                    iSqlStr = iSqlStr & " FROM "
                    ' The nested joins use one opening parenthesis per join that is closed later:
                    ' three without grouping, five with it, so each ") " written below must stay
                    ' paired with an opening one here.
                    If vFiltros(10).Grupo Then
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "("
                    End If
                    iSqlStr = iSqlStr & "("
                    iSqlStr = iSqlStr & "("
                    iSqlStr = iSqlStr & "("
                    ' Header and detail rows are matched on all six key columns, so each detail
                    ' line attaches only to its own header.
                    iSqlStr = iSqlStr & "FICHAFINANC_HEADER INNER JOIN FICHAFINANC_DETALHE ON " & _
                                        "FICHAFINANC_HEADER.fihCaracFolha = FICHAFINANC_DETALHE.finCaracFolha" & _
                                        " AND " & _
                                        "FICHAFINANC_HEADER.fihDtInicVigencia = FICHAFINANC_DETALHE.finDtInicVigencia" & _
                                        " AND " & _
                                        "FICHAFINANC_HEADER.fihDataCompet = FICHAFINANC_DETALHE.finDataCompet" & _
                                        " AND " & _
                                        "FICHAFINANC_HEADER.fihTipoFolhaSecund = FICHAFINANC_DETALHE.finTipoFolhaSecund" & _
                                        " AND " & _
                                        "FICHAFINANC_HEADER.fihTipoFolha = FICHAFINANC_DETALHE.finTipoFolha" & _
                                        " AND " & _
                                        "FICHAFINANC_HEADER.fihCodPessoa = FICHAFINANC_DETALHE.finCodPessoa"
                    iSqlStr = iSqlStr & ") "
                    iSqlStr = iSqlStr & "INNER JOIN EMPRESA_DESCRITOR ON " & _
                                        "FICHAFINANC_HEADER.fihCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
                    iSqlStr = iSqlStr & ") "
                    ' RUBRICA is matched on the rubric code and on
                    ' EMPRESA_DESCRITOR.dcrCodEmpRubrica, not on the header's own company code.
                    iSqlStr = iSqlStr & "INNER JOIN RUBRICA ON " & _
                                        "FICHAFINANC_DETALHE.finCodigoRubrica = RUBRICA.rubCodigoRubrica AND " & _
                                        "EMPRESA_DESCRITOR.dcrCodEmpRubrica = RUBRICA.rubcodempresa"
                    iSqlStr = iSqlStr & ") "
                    If vFiltros(10).Grupo Then
                        ' Grouping mode adds the rubric-to-group link and the group table,
                        ' matching company, group and subgroup.
                        iSqlStr = iSqlStr & "INNER JOIN GRUPAMENTO_RUBRICA ON " & _
                                            "RUBRICA.rubCodigoRubrica = GRUPAMENTO_RUBRICA.grrCodigoRubrica AND " & _
                                            "RUBRICA.rubcodempresa = GRUPAMENTO_RUBRICA.grrCodEmpresa"
                        iSqlStr = iSqlStr & ") "
                        iSqlStr = iSqlStr & "INNER JOIN GRUPAMENTO ON " & _
                                            "GRUPAMENTO_RUBRICA.grrCodEmpresa = GRUPAMENTO.gsgCodEmpresa AND " & _
                                            "GRUPAMENTO_RUBRICA.grrCodGrupo = GRUPAMENTO.gsgCodGrupo AND " & _
                                            "GRUPAMENTO_RUBRICA.grrCodSubGrupo = GRUPAMENTO.gsgCodSubGrupo"
                        iSqlStr = iSqlStr & ") "
                    End If
                    iSqlStr = iSqlStr & " WHERE "
                    ' Limits rows to the competência typed on the form, then appends the text
                    ' fMontaFiltroVB77 returns for data kind 9.
                    iSqlStr = iSqlStr & "FICHAFINANC_HEADER.fihDataCompet = " & Val(oModObj.GetTextBoxValue(pFrm.mskCompetencia))
                    iSqlStr = iSqlStr & fMontaFiltroVB77(pFrm, pFiltros, 9, False)
                    If vFiltros(10).Grupo Then
                        ' Only the group number in txtCodGrupo(1) is listed; the "" & keeps a
                        ' Nothing Text from reaching Val, and blank text becomes 0.
                        iSqlStr = iSqlStr & " AND GRUPAMENTO_RUBRICA.grrCodGrupo = " & Val("" & pFrm.txtCodGrupo(1).Text)
                    End If

                    ' Enabled-flag rule for rubrics, checked on RUBRICA.rubHabilitada.
                    If vFiltros(10).Habilitado And _
                       pFrm.ChkHabilitado(iNum).value = 0 Then
                        '. Ignora todos inativos
                        iSqlStr = iSqlStr & " AND "
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "RUBRICA.rubHabilitada IS NULL"
                        iSqlStr = iSqlStr & " OR "
                        iSqlStr = iSqlStr & "RUBRICA.rubHabilitada = 0"
                        iSqlStr = iSqlStr & ")"
                    End If

                    ' Grouping mode orders by subgroup; rubric mode by rubric code.
                    iSqlStr = iSqlStr & " ORDER BY "
                    If vFiltros(10).Grupo Then
                        iSqlStr = iSqlStr & "grrCodSubGrupo ASC"
                    Else
                        iSqlStr = iSqlStr & "rubCodigoRubrica ASC"
                    End If

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()

                    ' Both layouts pad the code to four digits with Right("0000" & code, 4), so 7
                    ' becomes "0007" while 12345 keeps only "2345", and pad or cut the name to 40
                    ' characters.
                    If vFiltros(10).Grupo Then
                        Do While Not rRecordset.EOF
                            pFrm.lstDados(iNum).AddItem(Right(VB6Methods.String6(4, "0") & rRecordset.Fields("grrCodSubGrupo").Value, 4) & _
                                                   " - " & _
                                                   Left(rRecordset.Fields("gsgDenomGrupamento").Value & Space(40), 40))
                            ' The subgroup code is kept in ItemData and every grouping item starts
                            ' selected; the rubric items below are added unselected.
                            pFrm.lstDados(iNum).ItemData(pFrm.lstDados(iNum).NewIndex) = rRecordset.Fields("grrCodSubGrupo").Value
                            pFrm.lstDados(iNum).Selected(pFrm.lstDados(iNum).NewIndex) = True
                            rRecordset.MoveNext()
                        Loop
                    Else
                        Do While Not rRecordset.EOF
                            pFrm.lstDados(iNum).AddItem(Right(VB6Methods.String6(4, "0") & rRecordset.Fields("rubCodigoRubrica").Value, 4) & _
                                                   " - " & _
                                                   Left(rRecordset.Fields("rubDenominacao").Value & Space(40), 40))
                            ' The rubric code is kept in ItemData so the numeric value travels
                            ' with each item.
                            pFrm.lstDados(iNum).ItemData(pFrm.lstDados(iNum).NewIndex) = rRecordset.Fields("rubCodigoRubrica").Value
                            rRecordset.MoveNext()
                        Loop
                    End If
                    '***********************************************************************
                    '*** FICHAS FINANCEIRAS
                    '***********************************************************************
                Case 11
                    ' With pLoad set the person list is left as it is and control goes straight to
                    ' cleanup, where rRecordset is still Nothing, so nothing is closed.
                    If pLoad Then
                        GoTo L11
                    End If
                    '*** Preenche List->Dados
                    pFrm.lstDados(iNum).Clear()

                    ' iSqlFiltro starts with the shared FROM text SqlFrom and receives one clause
                    ' from fMontaFiltroVB77 per entry of pFiltros, in array order, so every
                    ' configured filter narrows the person list.
                    iSqlFiltro = SqlFrom
                    For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                        iSqlFiltro = iSqlFiltro & fMontaFiltroVB77(pFrm, pFiltros, pFiltros(i).Dados, False)
                    Next i
                    ' When filter 9 is visible the people are read through the fih... columns;
                    ' otherwise through the mte... columns. Both routes produce the same item
                    ' layout.
                    If vFiltros(9).Visivel Then
                        iSqlStr = "SELECT DISTINCT "
                        iSqlStr = iSqlStr & "fihCodPessoa, fihCodEmpresa, fihNroFilial, fihNroMatrExterno, fihNomeExtenso, mteUltSituacao"
                        iSqlStr = iSqlStr & iSqlFiltro
                        iSqlStr = iSqlStr & " ORDER BY "
                        iSqlStr = iSqlStr & "fihCodEmpresa ASC" & _
                                            ", fihNroFilial ASC"
                        ' optOrdem(0) sorts by name before registration number; any other choice
                        ' sorts by registration number first. Company and branch always lead the
                        ' ordering.
                        If pFrm.optOrdem(0).value = True Then
                            iSqlStr = iSqlStr & ", fihNomeExtenso ASC" & _
                                                ", fihNroMatrExterno ASC" & _
                                                ", fihCodPessoa ASC"
                        Else
                            iSqlStr = iSqlStr & ", fihNroMatrExterno ASC" & _
                                                ", fihNomeExtenso ASC" & _
                                                ", fihCodPessoa ASC"
                        End If

                        ' SELECT DISTINCT lets one person appear once even when the joins behind
                        ' SqlFrom return several rows for them.
                        rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                        Do While Not rRecordset.EOF
                            ' Each item reads "company - branch - registration - name -
                            ' situation": branch and registration go through CR_fAjustaDireita
                            ' with widths 4 and 10, the trimmed name is padded or cut to 38
                            ' characters, and the situation is forced to two digits with a blank
                            ' one shown as "01". Example: situation "3" gives "003", then "03".
                            pFrm.lstDados(iNum).AddItem(rRecordset.Fields("fihCodEmpresa").Value & _
                                                   " - " & _
                                                   oLib.CR_fAjustaDireita(rRecordset.Fields("fihNroFilial").Value, 4, "0") & _
                                                   " - " & _
                                                   oLib.CR_fAjustaDireita(rRecordset.Fields("fihNroMatrExterno").Value, 10, "0") & _
                                                   " - " & _
                                                   Left(Trim(rRecordset.Fields("fihNomeExtenso").Value) & Space(38), 38) & _
                                                   " - " & _
                                                   Right(VB6Methods.String6(2, "0") & If(Trim(rRecordset.Fields("mteUltSituacao").Value) = "", "1", Trim(rRecordset.Fields("mteUltSituacao").Value)), 2))

                            ' The person code goes into ItemData and every loaded person starts
                            ' selected.
                            pFrm.lstDados(iNum).ItemData(pFrm.lstDados(iNum).NewIndex) = rRecordset.Fields("fihCodPessoa").Value
                            pFrm.lstDados(iNum).Selected(pFrm.lstDados(iNum).NewIndex) = True
                            rRecordset.MoveNext()
                        Loop
                    Else
                        ' Only frmInterOdonto gets the listing of holders together with their
                        ' dependents; every other form takes the plain person list.
                        Select Case pFrm.Name
                            Case "frmInterOdonto"
                                ' iSqlFiltro is rebuilt here without SqlFrom, because SqlFrom has
                                ' to be written separately into each half of the UNION.
                                iSqlFiltro = ""
                                For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                                    iSqlFiltro = iSqlFiltro & fMontaFiltroVB77(pFrm, pFiltros, pFiltros(i).Dados, False)
                                Next i

                                iSqlStr = "SELECT DISTINCT "
                                iSqlStr = iSqlStr & "mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao, "
                                ' The first half gives one row per person as holder, with
                                ' dependent number 0 and the fixed name " Titular".
                                iSqlStr = iSqlStr & "0 AS NroDep, ' Titular' AS NomDep"
                                iSqlStr = iSqlStr & SqlFrom
                                iSqlStr = iSqlStr & iSqlFiltro
                                ' UNION ALL is used when HSIS.BDClasse is 0; otherwise a plain
                                ' UNION removes rows repeated across the two halves.
                                iSqlStr = iSqlStr & " UNION " & If(HSIS.BDClasse = 0, "ALL ", "")

                                iSqlStr = iSqlStr & "SELECT DISTINCT "
                                iSqlStr = iSqlStr & "mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao, "
                                ' With optLayout(3) selected the second half also returns holder
                                ' rows, only for people that have dependents; otherwise it returns
                                ' each dependent's number and name.
                                If pFrm.optLayout(3).value = True Then
                                    iSqlStr = iSqlStr & "0 AS NroDep, ' Titular' AS NomDep"
                                Else
                                    iSqlStr = iSqlStr & "depNroDepend AS NroDep, depNomeDepend AS NomDep"
                                End If
                                ' Turning the LEFT JOIN DEPENDENTE inside SqlFrom into an INNER
                                ' JOIN limits the second half to people with at least one
                                ' dependent; the Replace takes effect only if SqlFrom contains
                                ' that exact text.
                                iSqlStr = iSqlStr & Replace(SqlFrom, "LEFT JOIN DEPENDENTE", "INNER JOIN DEPENDENTE")
                                iSqlStr = iSqlStr & iSqlFiltro

                                ' Within each person, the dependent name and number order follows
                                ' the same name-or-number choice made by optOrdem(0).
                                iSqlStr = iSqlStr & " ORDER BY "
                                iSqlStr = iSqlStr & "mteCodEmpresa ASC" & _
                                                    ", mteNroFilial ASC"
                                If pFrm.optOrdem(0).value = True Then
                                    iSqlStr = iSqlStr & ", mteNomeExtenso ASC" & _
                                                        ", mteNroMatrExterno ASC" & _
                                                        ", mteCodPessoa ASC" & _
                                                        ", NomDep ASC" & _
                                                        ", NroDep ASC"
                                Else
                                    iSqlStr = iSqlStr & ", mteNroMatrExterno ASC" & _
                                                        ", mteNomeExtenso ASC" & _
                                                        ", mteCodPessoa ASC" & _
                                                        ", NroDep ASC" & _
                                                        ", NomDep ASC"
                                End If

                                ' ORDER BY after the second SELECT applies to the whole UNION
                                ' result, so holder and dependent rows are interleaved by person.
                                rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                                Do While Not rRecordset.EOF
                                    ' Items carry two more fields than the plain layout: the
                                    ' dependent name padded or cut to 38 characters and the
                                    ' dependent number through CR_fAjustaDireita with width 4.
                                    pFrm.lstDados(iNum).AddItem(rRecordset.Fields("mteCodEmpresa").Value & _
                                                           " - " & _
                                                           oLib.CR_fAjustaDireita(rRecordset.Fields("mteNroFilial").Value, 4, "0") & _
                                                           " - " & _
                                                           oLib.CR_fAjustaDireita(rRecordset.Fields("mteNroMatrExterno").Value, 10, "0") & _
                                                           " - " & _
                                                           Left(Trim(rRecordset.Fields("mteNomeExtenso").Value) & Space(38), 38) & _
                                                           " - " & _
                                                           Right(VB6Methods.String6(2, "0") & If(Trim(rRecordset.Fields("mteUltSituacao").Value) = "", "1", Trim(rRecordset.Fields("mteUltSituacao").Value)), 2) & _
                                                           " - " & _
                                                           Left(Trim(rRecordset.Fields("NomDep").Value) & Space(38), 38) & _
                                                           " - " & _
                                                           oLib.CR_fAjustaDireita(rRecordset.Fields("NroDep").Value, 4, "0"))

                                    ' ItemData holds the person code, so a holder and each of
                                    ' their dependents share the same value.
                                    pFrm.lstDados(iNum).ItemData(pFrm.lstDados(iNum).NewIndex) = rRecordset.Fields("mteCodPessoa").Value
                                    pFrm.lstDados(iNum).Selected(pFrm.lstDados(iNum).NewIndex) = True
                                    rRecordset.MoveNext()
                                Loop
                            Case Else
                                ' Other forms reuse iSqlFiltro, which already begins with SqlFrom,
                                ' so no separate FROM is written here.
                                iSqlStr = "SELECT DISTINCT "
                                iSqlStr = iSqlStr & "mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao"
                                iSqlStr = iSqlStr & iSqlFiltro

                                iSqlStr = iSqlStr & " ORDER BY "
                                iSqlStr = iSqlStr & "mteCodEmpresa ASC" & _
                                                    ", mteNroFilial ASC"
                                If pFrm.optOrdem(0).value = True Then
                                    iSqlStr = iSqlStr & ", mteNomeExtenso ASC" & _
                                                        ", mteNroMatrExterno ASC" & _
                                                        ", mteCodPessoa ASC"
                                Else
                                    iSqlStr = iSqlStr & ", mteNroMatrExterno ASC" & _
                                                        ", mteNomeExtenso ASC" & _
                                                        ", mteCodPessoa ASC"
                                End If

                                rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                                Do While Not rRecordset.EOF
                                    pFrm.lstDados(iNum).AddItem(rRecordset.Fields("mteCodEmpresa").Value & _
                                                           " - " & _
                                                           oLib.CR_fAjustaDireita(rRecordset.Fields("mteNroFilial").Value, 4, "0") & _
                                                           " - " & _
                                                           oLib.CR_fAjustaDireita(rRecordset.Fields("mteNroMatrExterno").Value, 10, "0") & _
                                                           " - " & _
                                                           Left(Trim(rRecordset.Fields("mteNomeExtenso").Value) & Space(38), 38) & _
                                                           " - " & _
                                                           Right(VB6Methods.String6(2, "0") & If(Trim(rRecordset.Fields("mteUltSituacao").Value) = "", "1", Trim(rRecordset.Fields("mteUltSituacao").Value)), 2))

                                    ' As above, the person code goes into ItemData and each item
                                    ' starts selected.
                                    pFrm.lstDados(iNum).ItemData(pFrm.lstDados(iNum).NewIndex) = rRecordset.Fields("mteCodPessoa").Value
                                    pFrm.lstDados(iNum).Selected(pFrm.lstDados(iNum).NewIndex) = True
                                    rRecordset.MoveNext()
                                Loop
                        End Select
                    End If
                    '***********************************************************************
                    '*** CENTRO DE CUSTO / C=0
                    '***********************************************************************
                Case 12
                    ' Centro de custo follows the cargo pattern, driven by P_EmpCCusto.
                    If P_EmpCCusto = "000" Then
                        iCodCCusto = "'000'"
                    Else
                        If Not vFiltros(1).Visivel Then
                            iCodCCusto = "'" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        Else
                            For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                                If pFiltros(i).Dados = 1 Then
                                    k = pFiltros(i).Ordem
                                    Exit For
                                End If
                            Next i
                            If pFrm.lstDados(k).SelCount > 0 And _
                               pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount Then
                                For i = 0 To pFrm.lstDados(k).ListCount - 1
                                    If pFrm.lstDados(k).Selected(i) = True Then
                                        iCodCCusto = iCodCCusto & _
                                                     "'" & _
                                                     Replace(Trim(Mid(pFrm.lstDados(k).List(i), 1, InStr(1, pFrm.lstDados(k).List(i), "-") - 1)), "'", "''") & _
                                                     "',"
                                    End If
                                Next i
                                iCodCCusto = Left(iCodCCusto, VB6Methods.Len6(iCodCCusto) - 1)
                            End If
                        End If
                    End If

                    iSqlStr = "SELECT DISTINCT ccuCodEmpresa, ccuCodCentroCusto, ccuDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    ' In the "000" case CENTRO_CUSTO is read with no join and no WHERE, so the
                    ' clauses below test for WHERE before choosing a connector.
                    If P_EmpCCusto = "000" Then
                        iSqlStr = iSqlStr & "CENTRO_CUSTO"
                    Else
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "CENTRO_CUSTO INNER JOIN SIS_RESTRICAO_EFL_USR ON " & _
                                            "CENTRO_CUSTO.ccuCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                        iSqlStr = iSqlStr & ")"
                        iSqlStr = iSqlStr & " WHERE "
                        iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        iSqlStr = iSqlStr & " AND "
                        iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & HSIS.NroEstacao
                    End If

                    ' A non-empty collector writes CENTRO_CUSTO.ccuCodEmpresa IN (...), opening a
                    ' WHERE if none exists yet.
                    If Trim(iCodCCusto) <> "" Then
                        iSqlStr = iSqlStr & If(InStr(1, iSqlStr, "WHERE") > 0, " AND ", " WHERE ")
                        iSqlStr = iSqlStr & "CENTRO_CUSTO.ccuCodEmpresa IN (" & iCodCCusto & ")"
                    End If

                    ' Enabled-flag rule for centros de custo, with the same WHERE test.
                    If vFiltros(12).Habilitado And _
                       pFrm.ChkHabilitado(iNum).value = 0 Then
                        '. Ignora todos inativos
                        iSqlStr = iSqlStr & If(InStr(1, iSqlStr, "WHERE") > 0, " AND ", " WHERE ")
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "CENTRO_CUSTO.ccuHabilitado IS NULL"
                        iSqlStr = iSqlStr & " OR "
                        iSqlStr = iSqlStr & "CENTRO_CUSTO.ccuHabilitado = 0"
                        iSqlStr = iSqlStr & ")"
                    End If

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "ccuCodEmpresa ASC" & _
                                        ", ccuCodCentroCusto ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    ' Centro de custo codes are padded or cut to 17 characters; the "000" layout
                    ' leaves out the company prefix.
                    If P_EmpCCusto = "000" Then
                        Do While Not rRecordset.EOF
                            pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("ccuCodCentroCusto").Value & Space(17), 17) & _
                                                   " - " & _
                                                   rRecordset.Fields("ccuDenominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    Else
                        Do While Not rRecordset.EOF
                            pFrm.lstDados(iNum).AddItem(rRecordset.Fields("ccuCodEmpresa").Value & _
                                                   " - " & _
                                                   Left(rRecordset.Fields("ccuCodCentroCusto").Value & Space(17), 17) & _
                                                   " - " & _
                                                   rRecordset.Fields("ccuDenominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    End If

                    '***********************************************************************
                    '*** TIPO DE DÉBITO INSS
                    '***********************************************************************
                Case 13

                    ' INSS debit types come from CODRECEB as "code - denominação", with no company
                    ' restriction.
                    iSqlStr = "SELECT cadCodDetAssunto, cadDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "CODRECEB"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "CODRECEB.cadCodDetAssunto ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(rRecordset.Fields("cadCodDetAssunto").Value & _
                                               " - " & _
                                               rRecordset.Fields("cadDenominacao").Value)
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** MÃO DE OBRA
                    '***********************************************************************
                Case 14
                    ' Mão de obra entries come from MAOOBRA with no restriction.
                    iSqlStr = "SELECT cadCodDetAssunto, cadDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "MAOOBRA"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "MAOOBRA.cadCodDetAssunto ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        ' Codes are padded or cut to 2 characters, so "5" becomes "5 " and every
                        ' code takes the same width.
                        pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("cadCodDetAssunto").Value & Space(2), 2) & _
                                               " - " & _
                                               rRecordset.Fields("cadDenominacao").Value)
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** PROJETOS
                    '***********************************************************************
                Case 15
                    ' Projects come from PROJETO_TIME, with codes padded or cut to 17 characters.
                    iSqlStr = "SELECT CodTime, Denominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "PROJETO_TIME"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "PROJETO_TIME.CodTime ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("CodTime").Value & Space(17), 17) & _
                                               " - " & _
                                               rRecordset.Fields("Denominacao").Value)
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** DEPENDENTES
                    '***********************************************************************
                Case 16
                    ' Dependent types come from TIPO_DEPEND, with codes padded or cut to 2
                    ' characters.
                    iSqlStr = "SELECT tdpTipoDepend, tdpDescTpDepend"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "TIPO_DEPEND"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "TIPO_DEPEND.tdpTipoDepend ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("tdpTipoDepend").Value & Space(2), 2) & _
                                               " - " & _
                                               rRecordset.Fields("tdpDescTpDepend").Value)
                        rRecordset.MoveNext()
                    Loop
                    '***********************************************************************
                    '*** TIPO DE BENEFÍCIO
                    '***********************************************************************
                Case 17
                    ' Benefit types come from TIPBENEF, with codes padded or cut to 2 characters.
                    iSqlStr = "SELECT cadCodDetAssunto, cadDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "TIPBENEF"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "TIPBENEF.cadCodDetAssunto ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("cadCodDetAssunto").Value & Space(2), 2) & _
                                               " - " & _
                                               rRecordset.Fields("cadDenominacao").Value)
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** TIPO DE BAIXA DE BENEF.
                    '***********************************************************************
                Case 18
                    ' Benefit termination types come from BXDBENEF, with codes padded or cut to 2
                    ' characters.
                    iSqlStr = "SELECT cadCodDetAssunto, cadDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "BXDBENEF"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "BXDBENEF.cadCodDetAssunto ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("cadCodDetAssunto").Value & Space(2), 2) & _
                                               " - " & _
                                               rRecordset.Fields("cadDenominacao").Value)
                        rRecordset.MoveNext()
                    Loop

                    '***********************************************************************
                    '*** PRESTADORES DO BENEFÍCIO
                    '***********************************************************************
                Case 19
                    ' Benefit providers come from PRESTADOR_BENEFICIO, with codes padded or cut to
                    ' 8 characters.
                    iSqlStr = "SELECT prsCodPrestador, prsRazaoSocial"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "PRESTADOR_BENEFICIO"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "PRESTADOR_BENEFICIO.prsCodPrestador ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("prsCodPrestador").Value & _
                                                    Space(8), 8) & _
                                               " - " & _
                                               rRecordset.Fields("prsRazaoSocial").Value)
                        rRecordset.MoveNext()
                    Loop


                    '***********************************************************************
                    '*** BENEFÍCIOS
                    '***********************************************************************
                Case 20
                    ' Benefits follow the cargo pattern, driven by P_EmpBenef.
                    If P_EmpBenef = "000" Then
                        iCodBenef = "'000'"
                    Else
                        If Not vFiltros(1).Visivel Then
                            iCodBenef = "'" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        Else
                            For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                                If pFiltros(i).Dados = 1 Then
                                    k = pFiltros(i).Ordem
                                    Exit For
                                End If
                            Next i
                            If pFrm.lstDados(k).SelCount > 0 And _
                               pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount Then
                                For i = 0 To pFrm.lstDados(k).ListCount - 1
                                    If pFrm.lstDados(k).Selected(i) = True Then
                                        iCodBenef = iCodBenef & _
                                                    "'" & _
                                                    Replace(Trim(Mid(pFrm.lstDados(k).List(i), 1, InStr(1, pFrm.lstDados(k).List(i), "-") - 1)), "'", "''") & _
                                                    "',"
                                    End If
                                Next i
                                iCodBenef = Left(iCodBenef, VB6Methods.Len6(iCodBenef) - 1)
                            End If
                        End If
                    End If

                    iSqlStr = "SELECT DISTINCT BENEFICIO.bnfCodEmpresa, BENEFICIO.bnfCodBeneficio, BENEFICIO.bnfDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    ' In the "000" case BENEFICIO is read with no join and no WHERE.
                    If P_EmpBenef = "000" Then
                        iSqlStr = iSqlStr & "BENEFICIO"
                    Else
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "BENEFICIO INNER JOIN SIS_RESTRICAO_EFL_USR ON " & _
                                            "BENEFICIO.bnfCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                        iSqlStr = iSqlStr & ")"
                        iSqlStr = iSqlStr & " WHERE "
                        iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        iSqlStr = iSqlStr & " AND "
                        iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & HSIS.NroEstacao
                    End If

                    ' A non-empty collector writes BENEFICIO.bnfCodEmpresa IN (...), choosing "
                    ' AND " or " WHERE " from what is already in the string.
                    If Trim(iCodBenef) <> "" Then
                        iSqlStr = iSqlStr & If(InStr(1, iSqlStr, "WHERE") > 0, " AND ", " WHERE ")
                        iSqlStr = iSqlStr & "BENEFICIO.bnfCodEmpresa IN (" & iCodBenef & ")"
                    End If

                    ' Enabled-flag rule for benefits, with the same WHERE test.
                    If vFiltros(20).Habilitado And _
                       pFrm.ChkHabilitado(iNum).value = 0 Then
                        '. Ignora todos inativos
                        iSqlStr = iSqlStr & If(InStr(1, iSqlStr, "WHERE") > 0, " AND ", " WHERE ")
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "BENEFICIO.bnfHabilitado IS NULL"
                        iSqlStr = iSqlStr & " OR "
                        iSqlStr = iSqlStr & "BENEFICIO.bnfHabilitado = 0"
                        iSqlStr = iSqlStr & ")"
                    End If

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "BENEFICIO.bnfCodEmpresa ASC" & _
                                        ", BENEFICIO.bnfCodBeneficio ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    If P_EmpBenef = "000" Then
                        Do While Not rRecordset.EOF
                            ' Benefit codes are padded or cut to 8 characters; the "000" layout
                            ' leaves out the company prefix.
                            pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("bnfCodBeneficio").Value & Space(8), 8) & _
                                                   " - " & _
                                                   rRecordset.Fields("bnfDenominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    Else
                        Do While Not rRecordset.EOF
                            pFrm.lstDados(iNum).AddItem(rRecordset.Fields("bnfCodEmpresa").Value & _
                                                   " - " & _
                                                   Left(rRecordset.Fields("bnfCodBeneficio").Value & Space(8), 8) & _
                                                   " - " & _
                                                   rRecordset.Fields("bnfDenominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    End If

                    '***********************************************************************
                    '*** PLANO DO BENEFÍCIO (BENEFÍCIO)
                    '***********************************************************************
                Case 21
                    ' Benefit plans use P_EmpBenef and the same company-list logic as benefits.
                    If P_EmpBenef = "000" Then
                        iCodBenef = "'000'"
                    Else
                        If Not vFiltros(1).Visivel Then
                            iCodBenef = "'" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        Else
                            For i = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                                If pFiltros(i).Dados = 1 Then
                                    k = pFiltros(i).Ordem
                                    Exit For
                                End If
                            Next i
                            If pFrm.lstDados(k).SelCount > 0 And _
                               pFrm.lstDados(k).SelCount <> pFrm.lstDados(k).ListCount Then
                                For i = 0 To pFrm.lstDados(k).ListCount - 1
                                    If pFrm.lstDados(k).Selected(i) = True Then
                                        iCodBenef = iCodBenef & _
                                                    "'" & _
                                                    Replace(Trim(Mid(pFrm.lstDados(k).List(i), 1, InStr(1, pFrm.lstDados(k).List(i), "-") - 1)), "'", "''") & _
                                                    "',"
                                    End If
                                Next i
                                iCodBenef = Left(iCodBenef, VB6Methods.Len6(iCodBenef) - 1)
                            End If
                        End If
                    End If

                    iSqlStr = "SELECT DISTINCT "
                    iSqlStr = iSqlStr & "BNF_BENEFICIO_PLANO.bnpCodEmpresa, BNF_BENEFICIO_PLANO.bnpCodBeneficio, "
                    iSqlStr = iSqlStr & "BNF_BENEFICIO_PLANO.bnpCodPlano, BNF_BENEFICIO_PLANO.bnpDenominacao"
                    iSqlStr = iSqlStr & " FROM "
                    ' In the "000" case BNF_BENEFICIO_PLANO is read with no join and no WHERE.
                    If P_EmpBenef = "000" Then
                        iSqlStr = iSqlStr & "BNF_BENEFICIO_PLANO"
                    Else
                        iSqlStr = iSqlStr & "("
                        iSqlStr = iSqlStr & "BNF_BENEFICIO_PLANO INNER JOIN SIS_RESTRICAO_EFL_USR ON " & _
                                            "BNF_BENEFICIO_PLANO.bnpCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                        iSqlStr = iSqlStr & ")"
                        iSqlStr = iSqlStr & " WHERE "
                        iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                        iSqlStr = iSqlStr & " AND "
                        iSqlStr = iSqlStr & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & HSIS.NroEstacao
                    End If

                    ' A non-empty collector writes the plan company clause, choosing the connector
                    ' from the existing text.
                    If Trim(iCodBenef) <> "" Then
                        iSqlStr = iSqlStr & If(InStr(1, iSqlStr, "WHERE") > 0, " AND ", " WHERE ")
                        iSqlStr = iSqlStr & "BNF_BENEFICIO_PLANO.bnpCodEmpresa IN (" & iCodBenef & ")"
                    End If

                    ' Ordered by company and benefit only, so plans inside one benefit follow
                    ' whatever order the database returns.
                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "BNF_BENEFICIO_PLANO.bnpCodEmpresa ASC" & _
                                        ", BNF_BENEFICIO_PLANO.bnpCodBeneficio ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()

                    If P_EmpBenef = "000" Then
                        Do While Not rRecordset.EOF
                            ' In the "000" layout items read "benefit - plan - name", each code 8
                            ' characters wide; otherwise the company code comes first.
                            pFrm.lstDados(iNum).AddItem(Left(rRecordset.Fields("bnpCodBeneficio").Value & Space(8), 8) & _
                                                   " - " & _
                                                   Left(rRecordset.Fields("bnpCodPlano").Value & Space(8), 8) & _
                                                   " - " & _
                                                   rRecordset.Fields("bnpDenominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    Else
                        Do While Not rRecordset.EOF
                            pFrm.lstDados(iNum).AddItem(rRecordset.Fields("bnpCodEmpresa").Value & _
                                                   " - " & _
                                                   Left(rRecordset.Fields("bnpCodBeneficio").Value & Space(8), 8) & _
                                                   " - " & _
                                                   Left(rRecordset.Fields("bnpCodPlano").Value & Space(8), 8) & _
                                                   " - " & _
                                                   rRecordset.Fields("bnpDenominacao").Value)
                            rRecordset.MoveNext()
                        Loop
                    End If
                    '***********************************************************************
                    '*** CADASTRO DO BENEFÍCIO DO PRESTADOR (PRESTADOR X TIPO BENEFÍCIO)
                    '***********************************************************************
                Case 22
                    ' Lists the benefit types linked to one prestador, picked by the captions of
                    ' lblP_EmpPrest and lblCodPrestador, so those labels must already show the
                    ' prestador before this kind is loaded.
                    iSqlStr = "SELECT DISTINCT "
                    iSqlStr = iSqlStr & "Tipo_Beneficio, Denominacao"
                    iSqlStr = iSqlStr & " FROM "
                    iSqlStr = iSqlStr & "PRESTADOR_VINC_BNF_GRP_RUB"

                    iSqlStr = iSqlStr & " WHERE "
                    iSqlStr = iSqlStr & "P_EmpPrest = '" & Replace(pFrm.lblP_EmpPrest.Caption, "'", "''") & "'"
                    iSqlStr = iSqlStr & " AND "
                    iSqlStr = iSqlStr & "CodPrestador = '" & Replace(pFrm.lblCodPrestador.Caption, "'", "''") & "'"

                    iSqlStr = iSqlStr & " ORDER BY "
                    iSqlStr = iSqlStr & "Tipo_Beneficio ASC" & _
                                        ", Denominacao ASC"

                    rRecordset = HSIS.BDConexao.Execute(iSqlStr)

                    pFrm.lstDados(iNum).Clear()
                    Do While Not rRecordset.EOF
                        ' Only the denominação is shown; the benefit type is kept in ItemData.
                        pFrm.lstDados(iNum).AddItem(rRecordset.Fields("Denominacao").Value)
                        pFrm.lstDados(iNum).ItemData(pFrm.lstDados(iNum).NewIndex) = rRecordset.Fields("Tipo_Beneficio").Value
                        rRecordset.MoveNext()
                    Loop

                    '*********************************************************************************
                    '*** TIPO DE FOLHA
                    '*********************************************************************************
                Case 23
                    ' The tipo de folha list is filled entirely by oModObj.CR_sCarregaTpFol; no
                    ' recordset is opened for this kind.
                    oModObj.CR_sCarregaTpFol(pFrm.lstDados(iNum))
            End Select
        Else
            ' The delegated routine does the whole load; control still reaches the L11 cleanup
            ' afterwards, where rRecordset is Nothing.
            sCarregaDadosCrSql77(pFrm, pFiltros, pIdxDad, pLoad)
        End If

' Shared exit: reached after any case, by the pLoad jump in kind 11, and by Resume L11 from the
' error handler.
L11:
        ' The Nothing test covers paths that never executed a query, such as kind 23, the
        ' delegated path, the pLoad jump, or an error raised before Execute returned.
        If Not rRecordset Is Nothing Then
            rRecordset.Close()
        End If
        rRecordset = Nothing
        ' The pointer set to hourglass at the start is restored here.
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

        ' Keeps normal completion from falling into the error handler below.
        Exit Sub
L13:
        ' CR_TrataErros decides how to continue: 5 resumes at the statement after the one that
        ' failed, and any other value goes to cleanup.
        If oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sCarregaDados77 - Linha: " & Erl) = 5 Then
            Resume Next
        End If
        Resume L11

    End Sub

End Module
