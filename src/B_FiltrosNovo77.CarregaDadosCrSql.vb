' Fills the selection controls of a filter form with rows read from the database, one kind of data
' per call, chosen by pIdxDad. Each branch builds a query string, passes it to oSQL.CR_Traduz,
' runs the resulting oSQL.CR_SQLGerado on HSIS.BDConexao, and writes each row as a "code -
' description" line. Most kinds go into pFrm.lstDados(n), where n comes from the Ordem of the
' matching pFiltros entry; the folha kind goes into the grid pFrm.msfFolha. Several branches read
' the current selection in the empresa list, so that list must already be filled and selected
' before they are loaded. The branches also depend on the module's vFiltros flags, the P_Emp*
' settings, SqlFrom and the HSIS session values.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VBLibrary
Imports VB = Microsoft.VisualBasic
Partial Module B_FiltrosNovo77
	
	
    ''' <summary>
    ''' Loads the list or grid for one filter kind. pIdxDad is compared with the eEstrutFil77
    ''' values, and pFiltros maps each kind to the index of its control on pFrm. pFrm is late bound,
    ''' so the controls each branch touches (lstDados, ChkHabilitado, optTipoBanco, msfFolha,
    ''' mskCompetencia, txtCodGrupo, optOrdem, optLayout) must exist on the form that uses that
    ''' branch. pLoad changes only the efil_Pessoas branch. Nothing is returned: every result is
    ''' written into pFrm's controls.
    ''' </summary>
    Private Sub sCarregaDadosCrSql77(ByRef pFrm As Object, ByRef pFiltros() As TEstruturaFiltros77, ByRef pIdxDad As Short, Optional ByRef pLoad As Boolean = False)

        ' Any runtime error goes to L13, where CR_TrataErros decides whether to resume at the next
        ' statement or to jump to the cleanup at L12.
        On Error GoTo L13

        ' rs stays Nothing on every path that runs no query (failed translation, pLoad True, or a
        ' kind with no Case). The cleanup at L12 tests for Nothing before it closes the recordset.
        Dim rs As Recordset

        Dim wOrdem As Short
        Dim wOrdemDad As Short

        Dim wIdxLst As Short

        Dim wWhereEmp As String
        Dim wWhereEmpCcu As String
        Dim wWhereEmpLotac As String
        Dim wWhereEmpCargo As String

        Dim wSQLAux As String
        Dim wSQL As String

        ' The hourglass is restored at L12. Every normal exit and every error path reaches L12, so
        ' the pointer is never left busy.
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' Finds which lstDados index belongs to this kind. For example, if pFiltros(3).Dados
        ' equals pIdxDad and pFiltros(3).Ordem is 2, the rows go into lstDados(2). The scan starts
        ' at 1 and stops at the first match. If nothing matches, wOrdemDad stays 0.
        wOrdemDad = 0
        For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
            If pFiltros(wOrdem).Dados = pIdxDad Then
                wOrdemDad = pFiltros(wOrdem).Ordem
                Exit For
            End If
        Next wOrdem

        ' One branch per filter kind. A value with no Case here runs no query and falls straight
        ' through to the cleanup at L12.
        Select Case pIdxDad

            Case eEstrutFil77.efil_Empresa

                ' Lists each company that the restriction table links to the current session.
                ' DISTINCT removes repeats when several restriction rows point to the same
                ' company.
                wSQL = "SELECT DISTINCT EMPRESA.empCodEmpresa, EMPRESA.empRazaoSocial"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "("
                wSQL = wSQL & "EMPRESA INNER JOIN SIS_RESTRICAO_EFL_USR ON EMPRESA.empCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                wSQL = wSQL & ")"
                wSQL = wSQL & " WHERE "
                ' This condition pair recurs in most branches. It keeps only the restriction rows
                ' whose CodEmpresaLocal and NroEstacaoLocal equal HSIS.CodEmpresa and
                ' HSIS.NroEstacao. Values are wrapped in the $[...] and % markers that the other
                ' queries in this method also pass through CR_Traduz.
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = $[" & HSIS.CodEmpresa & "]"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = %" & CStr(HSIS.NroEstacao)
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "EMPRESA.empCodEmpresa ASC"

                ' Every branch uses this pattern. CR_Traduz turns wSQL into CR_SQLGerado, and only
                ' on success is the generated text executed. The last Execute argument is 0, and
                ' the result is taken as a forward-read recordset.
                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    ' On a failed translation, error 1019 is shown with CR_MsgErro and the
                    ' generated SQL. Exit Select then skips the Clear below, so the list keeps its
                    ' previous contents, and control reaches L12 with rs still Nothing.
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                ' The list is cleared only after the query has run, so a failed load never leaves
                ' the user with an empty list.
                pFrm.lstDados(wOrdemDad).Clear()

                ' Each company becomes "code - name". The code before the first hyphen is what the
                ' other branches read back from this list when they build their company filters.
                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("EmpCodEmpresa").Value & " - " & rs.Fields("empRazaoSocial").Value)
                    rs.MoveNext()
                    wOrdem = wOrdem + 1
                Loop

            Case eEstrutFil77.efil_FilialEmp

                ' Lists branches (filiais) limited by company and filial number through the
                ' restriction table. The rows can be narrowed further to the companies chosen in
                ' the empresa list.
                wSQL = "SELECT DISTINCT FILIAL.filCodEmpresa, FILIAL.filNroFilial, FILIAL.filNomeFilial"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "("
                wSQL = wSQL & "FILIAL INNER JOIN SIS_RESTRICAO_EFL_USR ON "
                wSQL = wSQL & "FILIAL.filCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa AND FILIAL.filNroFilial = SIS_RESTRICAO_EFL_USR.NroFilial"
                wSQL = wSQL & ")"
                wSQL = wSQL & " WHERE "
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = $[" & HSIS.CodEmpresa & "]"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = %" & CStr(HSIS.NroEstacao)
                ' When vFiltros(efil_Empresa).Visivel is False, the user cannot pick companies, so
                ' the filiais are limited to HSIS.CodEmpresa.
                If Not vFiltros(eEstrutFil77.efil_Empresa).Visivel Then
                    wSQL = wSQL & " AND FILIAL.filCodEmpresa = $[" & HSIS.CodEmpresa & "]"
                Else
                    ' Finds the lstDados index of the empresa list through pFiltros, in the same
                    ' way as the lookup at the top of the method.
                    For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                        If pFiltros(wOrdem).Dados = eEstrutFil77.efil_Empresa Then
                            wIdxLst = pFiltros(wOrdem).Ordem
                            Exit For
                        End If
                    Next wOrdem
                    ' A company condition is added only for a partial selection. With 3 companies
                    ' and 2 selected, an IN LIST of the two codes is added. With 0 or all 3
                    ' selected, nothing is added and every permitted company is shown.
                    If pFrm.lstDados(wIdxLst).SelCount > 0 And pFrm.lstDados(wIdxLst).SelCount <> pFrm.lstDados(wIdxLst).ListCount Then
                        wSQL = wSQL & " AND FILIAL.filCodEmpresa IN LIST "
                        wSQL = wSQL & "("
                        For wOrdem = 0 To pFrm.lstDados(wIdxLst).ListCount - 1
                            If pFrm.lstDados(wIdxLst).Selected(wOrdem) = True Then
                                ' The company code is taken from the text before the first hyphen.
                                ' For "001 - Name", InStr finds "-" at 5, Mid(text, 1, 4) gives
                                ' "001 ", and Trim gives "001", which is appended as "$[001],".
                                wSQL = wSQL & "$[" & Trim(Mid(pFrm.lstDados(wIdxLst).List(wOrdem), 1, InStr(1, pFrm.lstDados(wIdxLst).List(wOrdem), "-") - 1)) & "],"
                            End If
                        Next wOrdem
                        ' Removes the trailing comma left by the loop. At least one item was
                        ' appended, because SelCount > 0 was checked above.
                        wSQL = VB.Left(wSQL, VB6Methods.Len6(wSQL) - 1)
                        wSQL = wSQL & ")"
                    End If
                End If
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "FILIAL.filCodEmpresa ASC, FILIAL.filNroFilial ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    ' Items read "company - filial - name". The filial number goes through
                    ' oLib.CR_fAjustaDireita with width 4 and fill "0".
                    pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("filCodEmpresa").Value & " - " & oLib.CR_fAjustaDireita(rs.Fields("filNroFilial").Value, 4, "0") & " - " & rs.Fields("filNomeFilial").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Lotacao
                ' When P_EmpLotac is "000", the lotação list is always limited to company code
                ' 000, whatever is selected in the empresa list.
                If P_EmpLotac = "000" Then
                    wWhereEmpLotac = "$[000]"
                Else
                    ' Otherwise the company list comes from the session company (when the empresa
                    ' filter is not visible) or from the partial selection in the empresa list.
                    ' Unlike the Filial branch, the codes are collected into wWhereEmpLotac and
                    ' the condition is added later.
                    If Not vFiltros(eEstrutFil77.efil_Empresa).Visivel Then
                        wWhereEmpLotac = "$[" & HSIS.CodEmpresa & "]"
                    Else
                        For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                            If pFiltros(wOrdem).Dados = eEstrutFil77.efil_Empresa Then
                                wIdxLst = pFiltros(wOrdem).Ordem
                                Exit For
                            End If
                        Next wOrdem
                        ' Same rule as the other branches: a condition exists only when some, but
                        ' not all, companies are selected. In every other case wWhereEmpLotac
                        ' stays empty and no company condition is added.
                        If pFrm.lstDados(wIdxLst).SelCount > 0 And pFrm.lstDados(wIdxLst).SelCount <> pFrm.lstDados(wIdxLst).ListCount Then
                            For wOrdem = 0 To pFrm.lstDados(wIdxLst).ListCount - 1
                                If pFrm.lstDados(wIdxLst).Selected(wOrdem) = True Then
                                    wWhereEmpLotac = wWhereEmpLotac & "$[" & Trim(Mid(pFrm.lstDados(wIdxLst).List(wOrdem), 1, InStr(1, pFrm.lstDados(wIdxLst).List(wOrdem), "-") - 1)) & "],"
                                End If
                            Next wOrdem
                            ' Removes the final comma. For selected "001" and "003", the result is
                            ' "$[001],$[003]".
                            wWhereEmpLotac = VB.Left(wWhereEmpLotac, VB6Methods.Len6(wWhereEmpLotac) - 1)
                        End If
                    End If
                End If

                wSQL = "SELECT DISTINCT LOTACAO.lotCodEmpresa, LOTACAO.lotCodLotacao, LOTACAO.lotDenominacao"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "("
                wSQL = wSQL & "LOTACAO INNER JOIN SIS_RESTRICAO_EFL_USR ON "
                ' With "000" the join matches only on lotação code, so one shared lotação row can
                ' match restriction rows for any company.
                If P_EmpLotac <> "000" Then
                    wSQL = wSQL & "LOTACAO.lotCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa AND "
                End If
                wSQL = wSQL & "LOTACAO.lotCodLotacao = SIS_RESTRICAO_EFL_USR.CodLotacao"
                wSQL = wSQL & ")"
                wSQL = wSQL & " WHERE "
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = $[" & HSIS.CodEmpresa & "]"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = %" & CStr(HSIS.NroEstacao)
                ' Adds the company condition only when the code string built above is not blank.
                If Trim(wWhereEmpLotac) <> "" Then
                    wSQL = wSQL & " AND LOTACAO.lotCodEmpresa IN LIST (" & wWhereEmpLotac & ")"
                End If
                ' When this filter has Habilitado set and this list's ChkHabilitado box is
                ' unchecked (value 0), only rows whose lotHabilitado is NULL or 0 are listed.
                ' Ticking the box removes the condition.
                If vFiltros(eEstrutFil77.efil_Lotacao).Habilitado And pFrm.ChkHabilitado(wOrdemDad).value = 0 Then
                    wSQL = wSQL & " AND "
                    wSQL = wSQL & "("
                    wSQL = wSQL & "LOTACAO.lotHabilitado IS NULL"
                    wSQL = wSQL & " OR "
                    wSQL = wSQL & "LOTACAO.lotHabilitado = %0"
                    wSQL = wSQL & ")"
                End If
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "LOTACAO.lotCodEmpresa ASC, LOTACAO.lotCodLotacao ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                ' With "000" the company code is left out of the item text, because every row
                ' carries the same code.
                If P_EmpLotac = "000" Then
                    Do While Not rs.EOF
                        ' The code is padded or cut to 17 characters, which lines up the names. A
                        ' code "12" becomes "12" followed by 15 spaces, then " - " and the
                        ' denomination.
                        pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("lotCodlotacao").Value & Space(17)), 17) & " - " & rs.Fields("lotDenominacao").Value)
                        rs.MoveNext()
                    Loop
                Else
                    Do While Not rs.EOF
                        pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("lotCodEmpresa").Value & " - " & VB.Left(CStr(rs.Fields("lotCodlotacao").Value & Space(17)), 17) & " - " & rs.Fields("lotDenominacao").Value)
                        rs.MoveNext()
                    Loop
                End If

            Case eEstrutFil77.efil_Cargo
                ' Cargo follows the same company rule as Lotação, driven by P_EmpCargo.
                If P_EmpCargo = "000" Then
                    wWhereEmpCargo = "$[000]"
                Else
                    If Not vFiltros(eEstrutFil77.efil_Empresa).Visivel Then
                        wWhereEmpCargo = "$[" & HSIS.CodEmpresa & "]"
                    Else
                        For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                            If pFiltros(wOrdem).Dados = eEstrutFil77.efil_Empresa Then
                                wIdxLst = pFiltros(wOrdem).Ordem
                                Exit For
                            End If
                        Next wOrdem
                        If pFrm.lstDados(wIdxLst).SelCount > 0 And pFrm.lstDados(wIdxLst).SelCount <> pFrm.lstDados(wIdxLst).ListCount Then
                            For wOrdem = 0 To pFrm.lstDados(wIdxLst).ListCount - 1
                                If pFrm.lstDados(wIdxLst).Selected(wOrdem) = True Then
                                    wWhereEmpCargo = wWhereEmpCargo & "$[" & Trim(Mid(pFrm.lstDados(wIdxLst).List(wOrdem), 1, InStr(1, pFrm.lstDados(wIdxLst).List(wOrdem), "-") - 1)) & "],"
                                End If
                            Next wOrdem
                            wWhereEmpCargo = VB.Left(wWhereEmpCargo, VB6Methods.Len6(wWhereEmpCargo) - 1)
                        End If
                    End If
                End If

                wSQL = "SELECT DISTINCT CES_CARGO.CodEmpresa, CES_CARGO.CodCargo, CES_CARGO.Denominacao"
                wSQL = wSQL & " FROM "
                ' With "000" the query reads CES_CARGO alone, with no join and no WHERE. The
                ' connectors below must therefore test whether a WHERE already exists.
                If P_EmpCargo = "000" Then
                    wSQL = wSQL & "CES_CARGO"
                Else
                    wSQL = wSQL & "("
                    wSQL = wSQL & "CES_CARGO INNER JOIN SIS_RESTRICAO_EFL_USR ON CES_CARGO.CodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                    wSQL = wSQL & ")"
                    wSQL = wSQL & " WHERE "
                    wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = $[" & HSIS.CodEmpresa & "]"
                    wSQL = wSQL & " AND "
                    wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = %" & CStr(HSIS.NroEstacao)
                End If
                If Trim(wWhereEmpCargo) <> "" Then
                    ' Chooses " AND " if wSQL already contains "WHERE", otherwise " WHERE ". In
                    ' the "000" case the string is only "...FROM CES_CARGO", so the company
                    ' condition opens the clause.
                    wSQL = wSQL & If(InStr(1, wSQL, "WHERE") > 0, " AND ", " WHERE ")
                    wSQL = wSQL & "CES_CARGO.CodEmpresa IN LIST (" & wWhereEmpCargo & ")"
                End If
                ' The Habilitado condition uses the same connector test, so it stays valid whether
                ' or not an earlier condition was added.
                If vFiltros(eEstrutFil77.efil_Cargo).Habilitado And pFrm.ChkHabilitado(wOrdemDad).value = 0 Then
                    wSQL = wSQL & If(InStr(1, wSQL, "WHERE") > 0, " AND ", " WHERE ")
                    wSQL = wSQL & "("
                    wSQL = wSQL & "CES_CARGO.Habilitado IS NULL"
                    wSQL = wSQL & " OR "
                    wSQL = wSQL & "CES_CARGO.Habilitado = %0"
                    wSQL = wSQL & ")"
                End If
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "CES_CARGO.CodEmpresa ASC, CES_CARGO.CodCargo ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                ' Same display split as Lotação, with codes padded to 8 characters. For example,
                ' "A1" becomes "A1" followed by 6 spaces.
                If P_EmpCargo = "000" Then
                    Do While Not rs.EOF
                        pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("CodCargo").Value & Space(8)), 8) & " - " & rs.Fields("Denominacao").Value)
                        rs.MoveNext()
                    Loop
                Else
                    Do While Not rs.EOF
                        pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("CodEmpresa").Value & " - " & VB.Left(CStr(rs.Fields("CodCargo").Value & Space(8)), 8) & " - " & rs.Fields("Denominacao").Value)
                        rs.MoveNext()
                    Loop
                End If

            Case eEstrutFil77.efil_Grupo

                ' Groups (GPRS) are joined to the restriction table by company and narrowed by
                ' company in the same way as the Filial branch.
                wSQL = "SELECT DISTINCT grpCodEmpresa, grpCodGRPS, grpDenominacao"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "("
                wSQL = wSQL & "GPRS INNER JOIN SIS_RESTRICAO_EFL_USR ON GPRS.grpCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                wSQL = wSQL & ")"
                wSQL = wSQL & " WHERE "
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = $[" & HSIS.CodEmpresa & "]"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = %" & CStr(HSIS.NroEstacao)
                ' When the empresa filter is not visible, the groups are limited to the session
                ' company. Otherwise the condition comes from a partial selection in the empresa
                ' list.
                If Not vFiltros(eEstrutFil77.efil_Empresa).Visivel Then
                    wSQL = wSQL & " AND "
                    wSQL = wSQL & "GPRS.grpCodEmpresa = $[" & HSIS.CodEmpresa & "]"
                Else
                    For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                        If pFiltros(wOrdem).Dados = eEstrutFil77.efil_Empresa Then
                            wIdxLst = pFiltros(wOrdem).Ordem
                            Exit For
                        End If
                    Next wOrdem
                    If pFrm.lstDados(wIdxLst).SelCount > 0 And pFrm.lstDados(wIdxLst).SelCount <> pFrm.lstDados(wIdxLst).ListCount Then
                        wSQL = wSQL & " AND "
                        wSQL = wSQL & "GPRS.grpCodEmpresa IN LIST "
                        wSQL = wSQL & "("
                        For wOrdem = 0 To pFrm.lstDados(wIdxLst).ListCount - 1
                            If pFrm.lstDados(wIdxLst).Selected(wOrdem) = True Then
                                wSQL = wSQL & "$[" & Trim(Mid(pFrm.lstDados(wIdxLst).List(wOrdem), 1, InStr(1, pFrm.lstDados(wIdxLst).List(wOrdem), "-") - 1)) & "],"
                            End If
                        Next wOrdem
                        wSQL = VB.Left(wSQL, VB6Methods.Len6(wSQL) - 1)
                        wSQL = wSQL & ")"
                    End If
                End If
                ' Optional condition that keeps only groups whose grpHabilitado is NULL or 0 while
                ' this list's ChkHabilitado box is unchecked.
                If vFiltros(eEstrutFil77.efil_Grupo).Habilitado And pFrm.ChkHabilitado(wOrdemDad).value = 0 Then
                    wSQL = wSQL & " AND "
                    wSQL = wSQL & "("
                    wSQL = wSQL & "GPRS.grpHabilitado IS NULL"
                    wSQL = wSQL & " OR "
                    wSQL = wSQL & "GPRS.grpHabilitado = %0"
                    wSQL = wSQL & ")"
                End If
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "grpCodEmpresa ASC, grpCodGRPS ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                ' Items read "company - group - denomination". The group code goes through
                ' oLib.CR_fAjustaDireita with width 4 and fill "0".
                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("grpCodEmpresa").Value & " - " & oLib.CR_fAjustaDireita(rs.Fields("grpCodGRPS").Value, 4, "0") & " - " & rs.Fields("grpDenominacao").Value)
                    ' ItemData keeps the raw group code on each new item, so code that reads the
                    ' selection can use the number without parsing the text.
                    pFrm.lstDados(wOrdemDad).ItemData(pFrm.lstDados(wOrdemDad).NewIndex) = rs.Fields("grpCodGRPS").Value
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Tipo_Pessoa

                ' Simple lookup with no company, restriction or Habilitado conditions. It lists
                ' every person type in code order.
                wSQL = "SELECT tppCodTipoPessoa, tppDenominacao"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "TIPO_PESSOA"
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "TIPO_PESSOA.tppCodTipoPessoa ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("tppCodTipoPessoa").Value & " - " & rs.Fields("tppDenominacao").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Situacao

                ' Same plain lookup, over SITUACAO.
                wSQL = "SELECT cadCodDetAssunto, cadDenominacao"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "SITUACAO"
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "SITUACAO.cadCodDetAssunto ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("cadCodDetAssunto").Value & " - " & rs.Fields("cadDenominacao").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Banco_Agencia

                ' Bank/agency list, optionally narrowed by the bank-type radio buttons and by the
                ' Habilitado checkbox.
                wSQL = "SELECT bcoCodBancoAgencia, bcoNomeBanco"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "BANCO_AGENCIA"
                ' wIdxLst becomes the index of the first checked optTipoBanco button. It starts at
                ' 0 for each call, so if no button is checked it stays 0.
                For wOrdem = 0 To pFrm.optTipoBanco.Count - 1
                    If pFrm.optTipoBanco(wOrdem).value = True Then
                        wIdxLst = wOrdem
                        Exit For
                    End If
                Next wOrdem
                ' Index 0 adds no type condition. Any other index is used directly as the type
                ' value: with button 2 checked, the condition is "bcoTipoBancoAgencia = %2".
                If wIdxLst > 0 Then
                    wSQL = wSQL & " WHERE "
                    wSQL = wSQL & "BANCO_AGENCIA.bcoTipoBancoAgencia = %" & CStr(wIdxLst)
                End If
                ' The connector test matters here, because the type condition may or may not have
                ' opened a WHERE.
                If vFiltros(eEstrutFil77.efil_Banco_Agencia).Habilitado And pFrm.ChkHabilitado(wOrdemDad).value = 0 Then
                    wSQL = wSQL & If(InStr(1, wSQL, "WHERE") > 0, " AND ", " WHERE ")
                    wSQL = wSQL & "("
                    wSQL = wSQL & "BANCO_AGENCIA.bcoHabilitado IS NULL"
                    wSQL = wSQL & " OR "
                    wSQL = wSQL & "BANCO_AGENCIA.bcoHabilitado = %0"
                    wSQL = wSQL & ")"
                End If
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "BANCO_AGENCIA.bcoCodBancoAgencia ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("bcoCodBancoAgencia").Value & " - " & rs.Fields("bcoNomeBanco").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Folha

                ' Folha rows go into the msfFolha grid, not into lstDados. The grid is emptied
                ' before the query, so it stays empty if translation fails.
                CRObsoletas.CR_sLimpaGrid(pFrm.msfFolha)

                wSQL = "SELECT DISTINCT pclCodEmpresa, pclCodFolha, pclDtInicVigencia, pclDtFimVigencia, pclCaracFolha"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "("
                wSQL = wSQL & "PARAMCALC INNER JOIN SIS_RESTRICAO_EFL_USR ON PARAMCALC.pclCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                wSQL = wSQL & ")"
                wSQL = wSQL & " WHERE "
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = $[" & HSIS.CodEmpresa & "]"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = %" & CStr(HSIS.NroEstacao)
                wSQL = wSQL & " AND "
                ' The competência filter uses Val of the masked text box. Appending "" first keeps
                ' Val from receiving Nothing, and empty or non-numeric text gives 0.
                wSQL = wSQL & "PARAMCALC.pclDataCompetencia = %" & (Val(oModObj.GetTextBoxValue(pFrm.mskCompetencia) & ""))
                If Not vFiltros(eEstrutFil77.efil_Empresa).Visivel Then
                    wSQL = wSQL & " AND "
                    wSQL = wSQL & "PARAMCALC.pclCodEmpresa = $[" & HSIS.CodEmpresa & "]"
                Else
                    For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                        If pFiltros(wOrdem).Dados = eEstrutFil77.efil_Empresa Then
                            wIdxLst = pFiltros(wOrdem).Ordem
                            Exit For
                        End If
                    Next wOrdem
                    If pFrm.lstDados(wIdxLst).SelCount > 0 And pFrm.lstDados(wIdxLst).SelCount <> pFrm.lstDados(wIdxLst).ListCount Then
                        wSQL = wSQL & " AND "
                        wSQL = wSQL & "PARAMCALC.pclCodEmpresa IN LIST "
                        wSQL = wSQL & "("
                        For wOrdem = 0 To pFrm.lstDados(wIdxLst).ListCount - 1
                            If pFrm.lstDados(wIdxLst).Selected(wOrdem) = True Then
                                wSQL = wSQL & "$[" & Trim(Mid(pFrm.lstDados(wIdxLst).List(wOrdem), 1, InStr(1, pFrm.lstDados(wIdxLst).List(wOrdem), "-") - 1)) & "],"
                            End If
                        Next wOrdem
                        wSQL = VB.Left(wSQL, VB6Methods.Len6(wSQL) - 1)
                        wSQL = wSQL & ")"
                    End If
                End If
                wSQL = wSQL & " ORDER BY "
                ' Two forms, chosen by name, sort by folha first. Every other form sorts by
                ' company first.
                Select Case pFrm.Name
                    Case "frmHTACChGrafi", "frmGeraCNAB240"
                        wSQL = wSQL & "PARAMCALC.pclCodFolha ASC, PARAMCALC.pclDtInicVigencia ASC, PARAMCALC.pclCodEmpresa ASC"
                    Case Else
                        wSQL = wSQL & "PARAMCALC.pclCodEmpresa ASC, PARAMCALC.pclCodFolha ASC, PARAMCALC.pclDtInicVigencia ASC"
                End Select

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                ' wOrdem is reused as the grid row counter. Rows are written from row 1 upward.
                wOrdem = 1
                Do While Not rs.EOF
                    With pFrm.msfFolha
                        .Row = wOrdem
                        .col = 0
                        .Text = rs.Fields("pclCodEmpresa").Value
                        .col = 1
                        ' The folha code is formatted with the pattern "0#\.0#", where "\." places
                        ' a literal dot between the two digit groups.
                        .Text = VB6Methods.Format6(rs.Fields("pclCodFolha").Value, "0#\.0#", 0, 0)
                        .col = 2
                        ' The folha name and the folha type (in column 5) are resolved from
                        ' P_EmpTpFolha and the code through oModObj, not read from the query.
                        .Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, CStr(rs.Fields("pclCodFolha").Value))
                        .col = 3
                        .Text = VB6Methods.Format6(rs.Fields("pclDtInicVigencia").Value, "dd/mm/yyyy", 0, 0)
                        .col = 4
                        .Text = VB6Methods.Format6(rs.Fields("pclDtFimVigencia").Value, "dd/mm/yyyy", 0, 0)
                        .col = 5
                        ' pclCaracFolha is converted with CShort before it is passed to
                        ' CR_fCaracFolhaLit. A value outside the Short range raises an error and
                        ' goes to the handler.
                        .Text = CR_fCaracFolhaLit(CShort(rs.Fields("pclCaracFolha").Value), oModObj.CR_fGetTipoFolha(P_EmpTpFolha, CStr(rs.Fields("pclCodFolha").Value)))
                        .col = 6
                        ' Column 6 is blanked on each filled row, so no earlier text is left in
                        ' that cell.
                        .Text = ""
                        wOrdem = wOrdem + 1
                        ' Keeps one row past the last written one. With Rows = 2, after the first
                        ' record wOrdem is 2, which is greater than 1, so Rows becomes 3.
                        If wOrdem > .Rows - 1 Then
                            .Rows = wOrdem + 1
                        End If
                    End With
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Rubrica

                ' With the Grupo flag set, the list shows rubrica sub-groups (GRUPAMENTO) instead
                ' of single rubricas. This changes the columns, the joins, the extra WHERE term,
                ' the ORDER BY and the display.
                If vFiltros(eEstrutFil77.efil_Rubrica).Grupo Then
                    wSQL = "SELECT DISTINCT grrCodGrupo, grrCodSubGrupo, gsgDenomGrupamento"
                Else
                    wSQL = "SELECT DISTINCT rubCodigoRubrica, rubDenominacao"
                End If
                wSQL = wSQL & " FROM "
                ' The joins are nested in parentheses, one opening parenthesis per join, placed at
                ' the front. The Grupo flag adds two joins, so it adds two opening parentheses
                ' here and two closing ones after the ON clauses below. Any new join needs the
                ' same pairing.
                If vFiltros(eEstrutFil77.efil_Rubrica).Grupo Then
                    wSQL = wSQL & "("
                    wSQL = wSQL & "("
                End If
                wSQL = wSQL & "("
                wSQL = wSQL & "("
                wSQL = wSQL & "("
                ' The header and detail rows are matched on six key columns, so each detail row
                ' pairs only with its own header record.
                wSQL = wSQL & "FICHAFINANC_HEADER INNER JOIN FICHAFINANC_DETALHE ON "
                wSQL = wSQL & "FICHAFINANC_HEADER.fihCaracFolha = FICHAFINANC_DETALHE.finCaracFolha"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "FICHAFINANC_HEADER.fihDtInicVigencia = FICHAFINANC_DETALHE.finDtInicVigencia"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "FICHAFINANC_HEADER.fihDataCompet = FICHAFINANC_DETALHE.finDataCompet"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "FICHAFINANC_HEADER.fihTipoFolhaSecund = FICHAFINANC_DETALHE.finTipoFolhaSecund"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "FICHAFINANC_HEADER.fihTipoFolha = FICHAFINANC_DETALHE.finTipoFolha"
                wSQL = wSQL & " AND "
                wSQL = wSQL & "FICHAFINANC_HEADER.fihCodPessoa = FICHAFINANC_DETALHE.finCodPessoa"
                wSQL = wSQL & ") "
                wSQL = wSQL & "INNER JOIN EMPRESA_DESCRITOR ON FICHAFINANC_HEADER.fihCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
                wSQL = wSQL & ") "
                ' The rubrica is found through EMPRESA_DESCRITOR. The header's company is mapped
                ' to dcrCodEmpRubrica, and that code is matched against rubcodempresa, not against
                ' the header's company directly.
                wSQL = wSQL & "INNER JOIN RUBRICA ON FICHAFINANC_DETALHE.finCodigoRubrica = RUBRICA.rubCodigoRubrica AND EMPRESA_DESCRITOR.dcrCodEmpRubrica = RUBRICA.rubcodempresa"
                wSQL = wSQL & ") "
                If vFiltros(eEstrutFil77.efil_Rubrica).Grupo Then
                    wSQL = wSQL & "INNER JOIN GRUPAMENTO_RUBRICA ON RUBRICA.rubCodigoRubrica = GRUPAMENTO_RUBRICA.grrCodigoRubrica AND RUBRICA.rubcodempresa = GRUPAMENTO_RUBRICA.grrCodEmpresa"
                    wSQL = wSQL & ") "
                    wSQL = wSQL & "INNER JOIN GRUPAMENTO ON GRUPAMENTO_RUBRICA.grrCodEmpresa = GRUPAMENTO.gsgCodEmpresa AND GRUPAMENTO_RUBRICA.grrCodGrupo = GRUPAMENTO.gsgCodGrupo AND GRUPAMENTO_RUBRICA.grrCodSubGrupo = GRUPAMENTO.gsgCodSubGrupo"
                    wSQL = wSQL & ") "
                End If
                ' The query is limited to financial records of the competência typed in
                ' mskCompetencia, read with Val just as in the Folha branch.
                wSQL = wSQL & " WHERE "
                wSQL = wSQL & "FICHAFINANC_HEADER.fihDataCompet = %" & (Val(oModObj.GetTextBoxValue(pFrm.mskCompetencia) & ""))
                ' The text returned for the folha filter is appended directly after the
                ' competência condition. No connector is added here.
                wSQL = wSQL & fMontaFiltroVBCrSql77(pFrm, pFiltros, eEstrutFil77.efil_Folha, False)
                If vFiltros(eEstrutFil77.efil_Rubrica).Grupo Then
                    ' Limits the list to the group typed in txtCodGrupo(1). Val turns blank text
                    ' into 0.
                    wSQL = wSQL & " AND GRUPAMENTO_RUBRICA.grrCodGrupo = %" & CStr(Val("" & pFrm.txtCodGrupo(1).Text))
                End If
                ' Optional Habilitado condition on RUBRICA, tested against rubHabilitada.
                If vFiltros(eEstrutFil77.efil_Rubrica).Habilitado And pFrm.ChkHabilitado(wOrdemDad).value = 0 Then
                    wSQL = wSQL & " AND "
                    wSQL = wSQL & "("
                    wSQL = wSQL & "RUBRICA.rubHabilitada IS NULL"
                    wSQL = wSQL & " OR "
                    wSQL = wSQL & "RUBRICA.rubHabilitada = %0"
                    wSQL = wSQL & ")"
                End If
                wSQL = wSQL & " ORDER BY "
                ' Sub-groups are sorted by sub-group code and rubricas by rubrica code, matching
                ' the code shown first in each item.
                If vFiltros(eEstrutFil77.efil_Rubrica).Grupo Then
                    wSQL = wSQL & "GRUPAMENTO_RUBRICA.grrCodSubGrupo ASC"
                Else
                    wSQL = wSQL & "RUBRICA.rubCodigoRubrica ASC"
                End If

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                If vFiltros(eEstrutFil77.efil_Rubrica).Grupo Then
                    Do While Not rs.EOF
                        ' The code is zero-filled to 4 digits: 7 becomes "00007", and Right(...,
                        ' 4) gives "0007". The denomination is padded or cut to 40 characters.
                        pFrm.lstDados(wOrdemDad).AddItem(Right(CStr(VB6Methods.String6(4, "0") & rs.Fields("grrCodSubGrupo").Value), 4) & " - " & VB.Left(CStr(rs.Fields("gsgDenomGrupamento").Value & Space(40)), 40))
                        pFrm.lstDados(wOrdemDad).ItemData(pFrm.lstDados(wOrdemDad).NewIndex) = rs.Fields("grrCodSubGrupo").Value
                        ' Every sub-group starts selected, so by default the whole group is
                        ' included.
                        pFrm.lstDados(wOrdemDad).Selected(pFrm.lstDados(wOrdemDad).NewIndex) = True
                        rs.MoveNext()
                    Loop
                Else
                    Do While Not rs.EOF
                        pFrm.lstDados(wOrdemDad).AddItem(Right(CStr(VB6Methods.String6(4, "0") & rs.Fields("rubCodigoRubrica").Value), 4) & " - " & VB.Left(CStr(rs.Fields("rubDenominacao").Value & Space(40)), 40))
                        ' ItemData keeps the numeric rubrica code, so callers can read the
                        ' selection without parsing the zero-filled text.
                        pFrm.lstDados(wOrdemDad).ItemData(pFrm.lstDados(wOrdemDad).NewIndex) = rs.Fields("rubCodigoRubrica").Value
                        rs.MoveNext()
                    Loop
                End If

            Case eEstrutFil77.efil_Pessoas
                ' With pLoad True the people list is left as it is, and no query runs.
                If pLoad = False Then

                    pFrm.lstDados(wOrdemDad).Clear()

                    ' SqlFrom, the module's FROM text, starts the query. The condition text from
                    ' fMontaFiltroVB77 is then appended for every entry in pFiltros, in pFiltros
                    ' order.
                    wSQLAux = SqlFrom

                    For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                        wSQLAux = wSQLAux & fMontaFiltroVB77(pFrm, pFiltros, pFiltros(wOrdem).Dados, False)
                    Next wOrdem


                    ' vFiltros(9).Visivel switches between two sources of people columns: the fih*
                    ' columns here, and the mte* columns in the Else branch.
                    If vFiltros(9).Visivel Then

                        wSQL = "SELECT DISTINCT "
                        wSQL = wSQL & "fihCodPessoa, fihCodEmpresa, fihNroFilial, fihNroMatrExterno, fihNomeExtenso, mteUltSituacao"
                        wSQL = wSQL & wSQLAux
                        wSQL = wSQL & " ORDER BY "
                        wSQL = wSQL & "fihCodEmpresa ASC, fihNroFilial ASC"
                        ' optOrdem(0) sorts by name before matrícula, and the other option sorts
                        ' by matrícula before name. Company and filial always come first, and the
                        ' person code breaks ties.
                        If pFrm.optOrdem(0).value = True Then
                            wSQL = wSQL & ", fihNomeExtenso ASC, fihNroMatrExterno ASC, fihCodPessoa ASC"
                        Else
                            wSQL = wSQL & ", fihNroMatrExterno ASC, fihNomeExtenso ASC, fihCodPessoa ASC"
                        End If

                        If oSQL.CR_Traduz(wSQL, False) Then
                            rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                        Else
                            wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                            Exit Select
                        End If

                        Do While Not rs.EOF
                            ' The situation code shown at the end becomes "1" when it is blank and
                            ' is zero-filled to two characters. "3" becomes "03", and blank
                            ' becomes "01". The name is trimmed, then padded or cut to 38
                            ' characters.
                            pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("fihCodEmpresa").Value & " - " & oLib.CR_fAjustaDireita(rs.Fields("fihNroFilial").Value, 4, "0") & " - " & oLib.CR_fAjustaDireita(rs.Fields("fihNroMatrExterno").Value, 10, "0") & " - " & VB.Left(Trim(rs.Fields("fihNomeExtenso").Value) & Space(38), 38) & " - " & Right(VB6Methods.String6(2, "0") & If(Trim(rs.Fields("mteUltSituacao").Value) = "", "1", Trim(rs.Fields("mteUltSituacao").Value)), 2))
                            ' ItemData holds the person code, and each person starts selected, so
                            ' a fresh load includes everyone who matched the filters.
                            pFrm.lstDados(wOrdemDad).ItemData(pFrm.lstDados(wOrdemDad).NewIndex) = rs.Fields("fihCodPessoa").Value
                            pFrm.lstDados(wOrdemDad).Selected(pFrm.lstDados(wOrdemDad).NewIndex) = True
                            rs.MoveNext()
                        Loop

                    Else
                        ' One form, chosen by name, gets people together with their dependents.
                        ' Every other form gets people only.
                        Select Case pFrm.Name
                            Case "frmInterOdonto"
                                ' wSQLAux is rebuilt without SqlFrom, because each half of the
                                ' UNION adds its own FROM text.
                                wSQLAux = ""
                                For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                                    wSQLAux = wSQLAux & fMontaFiltroVB77(pFrm, pFiltros, pFiltros(wOrdem).Dados, False)
                                Next wOrdem

                                wSQL = "SELECT DISTINCT "
                                wSQL = wSQL & "mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao, "
                                ' The first half yields one row per person, with the fixed NroDep
                                ' 0 and NomDep " Titular". The leading space normally sorts that
                                ' row before dependent names that start with letters.
                                wSQL = wSQL & "0 AS NroDep, ' Titular' AS NomDep"
                                wSQL = wSQL & SqlFrom
                                wSQL = wSQL & wSQLAux
                                ' The connector is UNION ALL when HSIS.BDClasse is tbOleBD and
                                ' plain UNION otherwise. Plain UNION also removes duplicate rows
                                ' across the two halves.
                                wSQL = wSQL & " UNION " & If(HSIS.BDClasse = tpBD.tbOleBD, "ALL ", "")
                                wSQL = wSQL & "SELECT DISTINCT "
                                wSQL = wSQL & "mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao, "
                                ' With optLayout(3) chosen, the second half also emits
                                ' titular-style rows instead of dependent data. Those rows carry
                                ' the same 0 and " Titular" values as the first half.
                                If pFrm.optLayout(3).value = True Then
                                    wSQL = wSQL & "0 AS NroDep, ' Titular' AS NomDep"
                                Else
                                    wSQL = wSQL & "depNroDepend AS NroDep, depNomeDepend AS NomDep"
                                End If
                                ' Turning LEFT JOIN DEPENDENTE into INNER JOIN makes the second
                                ' half return only people who have at least one dependent. The
                                ' text must contain exactly "LEFT JOIN DEPENDENTE" for the
                                ' replacement to take effect.
                                wSQL = wSQL & Replace(SqlFrom, "LEFT JOIN DEPENDENTE", "INNER JOIN DEPENDENTE")
                                wSQL = wSQL & wSQLAux
                                ' The sort adds NomDep and NroDep so that each person's rows stay
                                ' together. With optOrdem(0) they are ordered by dependent name,
                                ' and with the other option by dependent number.
                                wSQL = wSQL & " ORDER BY "
                                wSQL = wSQL & "mteCodEmpresa ASC, mteNroFilial ASC"
                                If pFrm.optOrdem(0).value = True Then
                                    wSQL = wSQL & ", mteNomeExtenso ASC, mteNroMatrExterno ASC, mteCodPessoa ASC, NomDep ASC, NroDep ASC"
                                Else
                                    wSQL = wSQL & ", mteNroMatrExterno ASC, mteNomeExtenso ASC, mteCodPessoa ASC, NroDep ASC, NomDep ASC"
                                End If

                                If oSQL.CR_Traduz(wSQL, False) Then
                                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                                Else
                                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                                    Exit Select
                                End If

                                Do While Not rs.EOF
                                    ' Same format as the other people lists, followed by the
                                    ' dependent name (trimmed, padded or cut to 38 characters) and
                                    ' the dependent number (width 4, fill "0"). ItemData still
                                    ' holds the person code, so a titular row and its dependents
                                    ' share one ItemData value.
                                    pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("mteCodEmpresa").Value & " - " & oLib.CR_fAjustaDireita(rs.Fields("mteNroFilial").Value, 4, "0") & " - " & oLib.CR_fAjustaDireita(rs.Fields("mteNroMatrExterno").Value, 10, "0") & " - " & VB.Left(Trim(rs.Fields("mteNomeExtenso").Value) & Space(38), 38) & " - " & Right(VB6Methods.String6(2, "0") & If(Trim(rs.Fields("mteUltSituacao").Value) = "", "1", Trim(rs.Fields("mteUltSituacao").Value)), 2) & " - " & VB.Left(Trim(rs.Fields("NomDep").Value) & Space(38), 38) & " - " & oLib.CR_fAjustaDireita(rs.Fields("NroDep").Value, 4, "0"))
                                    pFrm.lstDados(wOrdemDad).ItemData(pFrm.lstDados(wOrdemDad).NewIndex) = rs.Fields("mteCodPessoa").Value
                                    pFrm.lstDados(wOrdemDad).Selected(pFrm.lstDados(wOrdemDad).NewIndex) = True
                                    rs.MoveNext()
                                Loop

                            Case Else

                                ' Default people query. It uses the mte* columns over the full
                                ' wSQLAux, which already begins with SqlFrom.
                                wSQL = "SELECT DISTINCT "
                                wSQL = wSQL & "mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao"
                                wSQL = wSQL & wSQLAux
                                wSQL = wSQL & " ORDER BY "
                                wSQL = wSQL & "mteCodEmpresa ASC, mteNroFilial ASC"
                                If pFrm.optOrdem(0).value = True Then
                                    wSQL = wSQL & ", mteNomeExtenso ASC, mteNroMatrExterno ASC, mteCodPessoa ASC"
                                Else
                                    wSQL = wSQL & ", mteNroMatrExterno ASC, mteNomeExtenso ASC, mteCodPessoa ASC"
                                End If

                                If oSQL.CR_Traduz(wSQL, False) Then
                                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                                Else
                                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                                    Exit Select
                                End If

                                Do While Not rs.EOF
                                    ' Uses the same item format, ItemData and initial selection as
                                    ' the fih* branch above.
                                    pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("mteCodEmpresa").Value & " - " & oLib.CR_fAjustaDireita(rs.Fields("mteNroFilial").Value, 4, "0") & " - " & oLib.CR_fAjustaDireita(rs.Fields("mteNroMatrExterno").Value, 10, "0") & " - " & VB.Left(Trim(rs.Fields("mteNomeExtenso").Value) & Space(38), 38) & " - " & Right(VB6Methods.String6(2, "0") & If(Trim(rs.Fields("mteUltSituacao").Value) = "", "1", Trim(rs.Fields("mteUltSituacao").Value)), 2))
                                    pFrm.lstDados(wOrdemDad).ItemData(pFrm.lstDados(wOrdemDad).NewIndex) = rs.Fields("mteCodPessoa").Value
                                    pFrm.lstDados(wOrdemDad).Selected(pFrm.lstDados(wOrdemDad).NewIndex) = True
                                    rs.MoveNext()
                                Loop

                        End Select

                    End If

                End If

            Case eEstrutFil77.efil_Centro_Custo
                ' Centro de custo follows the Lotação and Cargo company rule, driven by
                ' P_EmpCCusto.
                If P_EmpCCusto = "000" Then
                    wWhereEmpCcu = "$[000]"
                Else
                    If Not vFiltros(eEstrutFil77.efil_Empresa).Visivel Then
                        wWhereEmpCcu = "$[" & HSIS.CodEmpresa & "]"
                    Else
                        For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                            If pFiltros(wOrdem).Dados = eEstrutFil77.efil_Empresa Then
                                wIdxLst = pFiltros(wOrdem).Ordem
                                Exit For
                            End If
                        Next wOrdem
                        If pFrm.lstDados(wIdxLst).SelCount > 0 And pFrm.lstDados(wIdxLst).SelCount <> pFrm.lstDados(wIdxLst).ListCount Then
                            For wOrdem = 0 To pFrm.lstDados(wIdxLst).ListCount - 1
                                If pFrm.lstDados(wIdxLst).Selected(wOrdem) = True Then
                                    wWhereEmpCcu = wWhereEmpCcu & "$[" & Trim(Mid(pFrm.lstDados(wIdxLst).List(wOrdem), 1, InStr(1, pFrm.lstDados(wIdxLst).List(wOrdem), "-") - 1)) & "],"
                                End If
                            Next wOrdem
                            wWhereEmpCcu = VB.Left(wWhereEmpCcu, VB6Methods.Len6(wWhereEmpCcu) - 1)
                        End If
                    End If
                End If

                wSQL = "SELECT DISTINCT ccuCodEmpresa, ccuCodCentroCusto, ccuDenominacao"
                wSQL = wSQL & " FROM "
                ' With "000" the query reads CENTRO_CUSTO alone, with no restriction join and no
                ' WHERE. The two conditions below use the connector test for that reason.
                If P_EmpCCusto = "000" Then
                    wSQL = wSQL & "CENTRO_CUSTO"
                Else
                    wSQL = wSQL & "("
                    wSQL = wSQL & "CENTRO_CUSTO INNER JOIN SIS_RESTRICAO_EFL_USR ON CENTRO_CUSTO.ccuCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                    wSQL = wSQL & ")"
                    wSQL = wSQL & " WHERE "
                    wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = $[" & HSIS.CodEmpresa & "]"
                    wSQL = wSQL & " AND "
                    wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = %" & CStr(HSIS.NroEstacao)
                End If
                If Trim(wWhereEmpCcu) <> "" Then
                    wSQL = wSQL & If(InStr(1, wSQL, "WHERE") > 0, " AND ", " WHERE ")
                    wSQL = wSQL & "CENTRO_CUSTO.ccuCodEmpresa IN LIST (" & wWhereEmpCcu & ")"
                End If
                ' Optional Habilitado condition on ccuHabilitado. Its connector depends on whether
                ' a WHERE already exists.
                If vFiltros(eEstrutFil77.efil_Centro_Custo).Habilitado And pFrm.ChkHabilitado(wOrdemDad).value = 0 Then
                    wSQL = wSQL & If(InStr(1, wSQL, "WHERE") > 0, " AND ", " WHERE ")
                    wSQL = wSQL & "("
                    wSQL = wSQL & "CENTRO_CUSTO.ccuHabilitado IS NULL"
                    wSQL = wSQL & " OR "
                    wSQL = wSQL & "CENTRO_CUSTO.ccuHabilitado = %0"
                    wSQL = wSQL & ")"
                End If
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "ccuCodEmpresa ASC, ccuCodCentroCusto ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                ' With "000" the company is left out of the item text, and the code is padded or
                ' cut to 17 characters, as in Lotação.
                If P_EmpCCusto = "000" Then
                    Do While Not rs.EOF
                        pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("ccuCodCentroCusto").Value & Space(17)), 17) & " - " & rs.Fields("ccuDenominacao").Value)
                        rs.MoveNext()
                    Loop
                Else
                    Do While Not rs.EOF
                        pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("ccuCodEmpresa").Value & " - " & VB.Left(CStr(rs.Fields("ccuCodCentroCusto").Value & Space(17)), 17) & " - " & rs.Fields("ccuDenominacao").Value)
                        rs.MoveNext()
                    Loop
                End If

            Case eEstrutFil77.efil_Motivo_Rec

                ' Plain lookup with no filters, over CODRECEB.
                wSQL = "SELECT cadCodDetAssunto, cadDenominacao"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "CODRECEB"
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "CODRECEB.cadCodDetAssunto ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("cadCodDetAssunto").Value & " - " & rs.Fields("cadDenominacao").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Motivo_Rais

                ' Plain lookup with no filters, over MAOOBRA.
                wSQL = "SELECT cadCodDetAssunto, cadDenominacao"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "MAOOBRA"
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "MAOOBRA.cadCodDetAssunto ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    ' Codes are padded or cut to 2 characters. "5" becomes "5 ", which aligns the
                    ' hyphen for one- and two-character codes.
                    pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("cadCodDetAssunto").Value & Space(2)), 2) & " - " & rs.Fields("cadDenominacao").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Time_Projeto

                ' Plain lookup of project teams, with codes padded to 17 characters in the
                ' display.
                wSQL = "SELECT CodTime, Denominacao"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "PROJETO_TIME"
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "PROJETO_TIME.CodTime ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("CodTime").Value & Space(17)), 17) & " - " & rs.Fields("Denominacao").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Tipo_Depend

                ' Plain lookup of dependent types, with codes padded to 2 characters.
                wSQL = "SELECT tdpTipoDepend, tdpDescTpDepend"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "TIPO_DEPEND"
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "TIPO_DEPEND.tdpTipoDepend ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("tdpTipoDepend").Value & Space(2)), 2) & " - " & rs.Fields("tdpDescTpDepend").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Tipo_Beneficio

                ' Plain lookup over TIPBENEF, with codes padded to 2 characters.
                wSQL = "SELECT cadCodDetAssunto, cadDenominacao"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "TIPBENEF"
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "TIPBENEF.cadCodDetAssunto ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("cadCodDetAssunto").Value & Space(2)), 2) & " - " & rs.Fields("cadDenominacao").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Banco_Desc_Beneficio

                ' Plain lookup over BXDBENEF, with codes padded to 2 characters.
                wSQL = "SELECT cadCodDetAssunto, cadDenominacao"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "BXDBENEF"
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "BXDBENEF.cadCodDetAssunto ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("cadCodDetAssunto").Value & Space(2)), 2) & " - " & rs.Fields("cadDenominacao").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Prestador

                ' Plain lookup of benefit providers, with codes padded to 8 characters.
                wSQL = "SELECT prsCodPrestador, prsRazaoSocial"
                wSQL = wSQL & " FROM "
                wSQL = wSQL & "PRESTADOR_BENEFICIO"
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "PRESTADOR_BENEFICIO.prsCodPrestador ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                Do While Not rs.EOF
                    pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("prsCodPrestador").Value & Space(8)), 8) & " - " & rs.Fields("prsRazaoSocial").Value)
                    rs.MoveNext()
                Loop

            Case eEstrutFil77.efil_Benefic_Empr

                ' Benefit branches use P_EmpBenef. Unlike the branches above, they write company
                ' codes as plain quoted literals such as '001' and the station number without the
                ' % marker. Their IN list therefore looks like "'001','003'".
                If P_EmpBenef = "000" Then
                    wWhereEmp = "'000'"
                Else
                    If Not vFiltros(eEstrutFil77.efil_Empresa).Visivel Then
                        wWhereEmp = "'" & HSIS.CodEmpresa & "'"
                    Else
                        For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                            If pFiltros(wOrdem).Dados = eEstrutFil77.efil_Empresa Then
                                wIdxLst = pFiltros(wOrdem).Ordem
                                Exit For
                            End If
                        Next wOrdem
                        If pFrm.lstDados(wIdxLst).SelCount > 0 And pFrm.lstDados(wIdxLst).SelCount <> pFrm.lstDados(wIdxLst).ListCount Then
                            For wOrdem = 0 To pFrm.lstDados(wIdxLst).ListCount - 1
                                If pFrm.lstDados(wIdxLst).Selected(wOrdem) = True Then
                                    wWhereEmp = wWhereEmp & "'" & Trim(Mid(pFrm.lstDados(wIdxLst).List(wOrdem), 1, InStr(1, pFrm.lstDados(wIdxLst).List(wOrdem), "-") - 1)) & "',"
                                End If
                            Next wOrdem
                            wWhereEmp = VB.Left(wWhereEmp, VB6Methods.Len6(wWhereEmp) - 1)
                        End If
                    End If
                End If

                wSQL = "SELECT DISTINCT BENEFICIO.bnfCodEmpresa, BENEFICIO.bnfCodBeneficio, BENEFICIO.bnfDenominacao"
                wSQL = wSQL & " FROM "
                If P_EmpBenef = "000" Then
                    wSQL = wSQL & "BENEFICIO"
                Else
                    wSQL = wSQL & "("
                    wSQL = wSQL & "BENEFICIO INNER JOIN SIS_RESTRICAO_EFL_USR ON BENEFICIO.bnfCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                    wSQL = wSQL & ")"
                    wSQL = wSQL & " WHERE "
                    ' These conditions are written without the $[...] and % markers, matching the
                    ' plain quoting of wWhereEmp. Any change must keep both forms the same.
                    wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & HSIS.CodEmpresa & "'"
                    wSQL = wSQL & " AND "
                    wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & CStr(HSIS.NroEstacao)
                End If
                If Trim(wWhereEmp) <> "" Then
                    wSQL = wSQL & If(InStr(1, wSQL, "WHERE") > 0, " AND ", " WHERE ")
                    ' Uses a plain IN list, not IN LIST, matching the quoted literals built above.
                    wSQL = wSQL & "BENEFICIO.bnfCodEmpresa IN (" & wWhereEmp & ")"
                End If
                ' Optional Habilitado condition. It compares with a bare 0, in the same plain
                ' style as this branch.
                If vFiltros(eEstrutFil77.efil_Benefic_Empr).Habilitado And pFrm.ChkHabilitado(wOrdemDad).value = 0 Then
                    wSQL = wSQL & If(InStr(1, wSQL, "WHERE") > 0, " AND ", " WHERE ")
                    wSQL = wSQL & "("
                    wSQL = wSQL & "BENEFICIO.bnfHabilitado IS NULL"
                    wSQL = wSQL & " OR "
                    wSQL = wSQL & "BENEFICIO.bnfHabilitado = 0"
                    wSQL = wSQL & ")"
                End If
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "BENEFICIO.bnfCodEmpresa ASC, BENEFICIO.bnfCodBeneficio ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                ' With "000" the company is left out of the item text. Benefit codes are padded or
                ' cut to 8 characters.
                If P_EmpBenef = "000" Then
                    Do While Not rs.EOF
                        pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("bnfCodBeneficio").Value & Space(8)), 8) & " - " & rs.Fields("bnfDenominacao").Value)
                        rs.MoveNext()
                    Loop
                Else
                    Do While Not rs.EOF
                        pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("bnfCodEmpresa").Value & " - " & VB.Left(CStr(rs.Fields("bnfCodBeneficio").Value & Space(8)), 8) & " - " & rs.Fields("bnfDenominacao").Value)
                        rs.MoveNext()
                    Loop
                End If

            Case eEstrutFil77.efil_Benefic_Plano

                ' Benefit plans use the same company selection as Benefic_Empr, built again here
                ' into wWhereEmp with quoted literals.
                If P_EmpBenef = "000" Then
                    wWhereEmp = "'000'"
                Else
                    If Not vFiltros(eEstrutFil77.efil_Empresa).Visivel Then
                        wWhereEmp = "'" & HSIS.CodEmpresa & "'"
                    Else
                        For wOrdem = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                            If pFiltros(wOrdem).Dados = eEstrutFil77.efil_Empresa Then
                                wIdxLst = pFiltros(wOrdem).Ordem
                                Exit For
                            End If
                        Next wOrdem
                        If pFrm.lstDados(wIdxLst).SelCount > 0 And pFrm.lstDados(wIdxLst).SelCount <> pFrm.lstDados(wIdxLst).ListCount Then
                            For wOrdem = 0 To pFrm.lstDados(wIdxLst).ListCount - 1
                                If pFrm.lstDados(wIdxLst).Selected(wOrdem) = True Then
                                    wWhereEmp = wWhereEmp & "'" & Trim(Mid(pFrm.lstDados(wIdxLst).List(wOrdem), 1, InStr(1, pFrm.lstDados(wIdxLst).List(wOrdem), "-") - 1)) & "',"
                                End If
                            Next wOrdem
                            wWhereEmp = VB.Left(wWhereEmp, VB6Methods.Len6(wWhereEmp) - 1)
                        End If
                    End If
                End If

                wSQL = "SELECT DISTINCT "
                wSQL = wSQL & "BNF_BENEFICIO_PLANO.bnpCodEmpresa, BNF_BENEFICIO_PLANO.bnpCodBeneficio, "
                wSQL = wSQL & "BNF_BENEFICIO_PLANO.bnpCodPlano, BNF_BENEFICIO_PLANO.bnpDenominacao"
                wSQL = wSQL & " FROM "
                ' With "000" the query reads BNF_BENEFICIO_PLANO alone. Otherwise it is joined to
                ' the restriction table for the session company and station.
                If P_EmpBenef = "000" Then
                    wSQL = wSQL & "BNF_BENEFICIO_PLANO"
                Else
                    wSQL = wSQL & "("
                    wSQL = wSQL & "BNF_BENEFICIO_PLANO INNER JOIN SIS_RESTRICAO_EFL_USR ON BNF_BENEFICIO_PLANO.bnpCodEmpresa = SIS_RESTRICAO_EFL_USR.CodEmpresa"
                    wSQL = wSQL & ")"
                    wSQL = wSQL & " WHERE "
                    wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.CodEmpresaLocal = '" & HSIS.CodEmpresa & "'"
                    wSQL = wSQL & " AND "
                    wSQL = wSQL & "SIS_RESTRICAO_EFL_USR.NroEstacaoLocal = " & CStr(HSIS.NroEstacao)
                End If
                If Trim(wWhereEmp) <> "" Then
                    wSQL = wSQL & If(InStr(1, wSQL, "WHERE") > 0, " AND ", " WHERE ")
                    wSQL = wSQL & "BNF_BENEFICIO_PLANO.bnpCodEmpresa IN (" & wWhereEmp & ")"
                End If

                ' This branch adds no Habilitado condition. Rows are sorted by company and benefit
                ' only, so the plans within one benefit come in the order the database returns
                ' them.
                wSQL = wSQL & " ORDER BY "
                wSQL = wSQL & "BNF_BENEFICIO_PLANO.bnpCodEmpresa ASC, BNF_BENEFICIO_PLANO.bnpCodBeneficio ASC"

                If oSQL.CR_Traduz(wSQL, False) Then
                    rs = HSIS.BDConexao.Execute(oSQL.CR_SQLGerado, , 0)
                Else
                    wOrdemDad = oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, 16, "sCarregaDadosCrSql", 0)
                    Exit Select
                End If

                pFrm.lstDados(wOrdemDad).Clear()

                If P_EmpBenef = "000" Then
                    Do While Not rs.EOF
                        ' Items show the benefit and plan codes, each padded or cut to 8
                        ' characters, before the denomination. The company code comes first unless
                        ' P_EmpBenef is "000".
                        pFrm.lstDados(wOrdemDad).AddItem(VB.Left(CStr(rs.Fields("bnpCodBeneficio").Value & Space(8)), 8) & " - " & VB.Left(CStr(rs.Fields("bnpCodPlano").Value & Space(8)), 8) & " - " & rs.Fields("bnpDenominacao").Value)
                        rs.MoveNext()
                    Loop
                Else
                    Do While Not rs.EOF
                        pFrm.lstDados(wOrdemDad).AddItem(rs.Fields("bnpCodEmpresa").Value & " - " & VB.Left(CStr(rs.Fields("bnpCodBeneficio").Value & Space(8)), 8) & " - " & VB.Left(CStr(rs.Fields("bnpCodPlano").Value & Space(8)), 8) & " - " & rs.Fields("bnpDenominacao").Value)
                        rs.MoveNext()
                    Loop
                End If


        End Select

' Shared exit, reached after every branch, after each Exit Select on a translation failure, and
' from the error handler.
L12:
        ' rs is Nothing whenever no query ran, so the test keeps Close from being called on
        ' nothing.
        If Not rs Is Nothing Then
            rs.Close()
        End If
        ' Releases the recordset reference on every path that reaches L12.
        rs = Nothing

        ' Restores the normal pointer set to the hourglass at entry. Exit Sub keeps execution out
        ' of the handler below.
        VisualBasic6_Support.Screen6.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L13:
        ' CR_TrataErros decides recovery. A result of 5 resumes at the statement after the failing
        ' one, so a list may end up partly filled. Any other result jumps to L12, which still
        ' closes rs and restores the mouse pointer.
        If oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sCarregaDadosCrSql77 - Linha: " & Erl()) = 5 Then Resume Next
        Resume L12


    End Sub

End Module
