' Fills one filter control on a filter form with choices, picked by pIdxDad: companies, branches,
' lotações, cargos, grupamentos, person types, situations, banks, folhas, rubricas or a person
' search. Most cases build a SQL string, run it on HSIS.BDConexao, clear pFrm.lstDados(pIdxObj)
' and add one formatted line per row; the folha case instead fills the msfFolha grid by walking
' oParamCalculo's MontaSet/LeProximo cursor. Several lists read the company selection from another
' list box, found through the pFiltros entry whose Dados is 1, so that company list must be filled
' first and each of its lines must start with the company code followed by a hyphen.
' vFiltros(pIdxDad).Habilitado together with an unchecked ChkHabilitado(pIdxObj) adds a condition
' that keeps only rows whose Habilitado column is null or 0. Every path leaves through LR_Saida,
' which closes the recordset and restores the mouse pointer.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports ADODB

Partial Module B_FiltrosDemIndiv

	''' <summary>
	''' pIdxDad selects the data set and pIdxObj the control array element that receives it. With
	''' pLoad True, only the company case fills anything, and the folha, rubrica and person-search
	''' cases do nothing; the other cases run either way. pFolha is passed on to fMontaFiltroNovo
	''' and fMontaLinks and, in the person search, decides which columns are read.
	''' </summary>
	Public Sub sCarregaDadosNovo(ByRef pFrm As Object, ByRef pFiltros() As TEstruturaFiltros, ByRef pIdxObj As Short, ByRef pIdxDad As Short, ByRef pFolha As Short, Optional ByRef pLoad As Boolean = False)
		On Error GoTo ErrorHandler
		
		' Used only by the folha case; it is released at LR_Saida.
		Dim oParamCalc As New oParamCalculo
		
		Dim I As Short
		Dim iEmp As Short
		Dim iFlag As Boolean
		Dim sEmp As String
		Dim sCodEmp As String
		
		Dim mStrings As String
        Dim SQLStrings As String

        Dim J As Short

        Dim [sTop] As String

		' Stays Nothing in cases that run no query, which is why the exit code tests it before
		' calling Close.
		Dim Rst As Recordset

		sEmp = ""
		sCodEmp = ""
		' mStrings collects the quoted company codes for the IN lists of the branch and grupamento
		' queries, so it must start empty.
		mStrings = ""
		
		' The default pointer is restored at LR_Saida, which both normal exit and the error
		' handler reach.
		VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		Select Case pIdxDad
			'--- Empresas
			Case 1
                If pLoad Then
                    ' The company list is filled only while the form loads; on later calls this
                    ' case leaves the list and its current selection untouched.
                    CR_sCarregaEmpresasLstBox(pFrm.lstDados(pIdxObj), HSIS.UsrNome, HSIS.UsrNivel, HSIS.CodEmpresa)
                End If
                '-----------------------------------------
                '--- Filiais
                '-----------------------------------------
            Case 2
                ' Finds the first pFiltros entry, from index 1, whose Dados is 1; its Index names
                ' the lstDados element holding the company selection. iFlag stays False when no
                ' such entry exists.
                iFlag = False
                For I = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                    If (pFiltros(I).Dados = 1) Then
                        iFlag = True
                        iEmp = pFiltros(I).Index
                        Exit For
                    End If
                Next I

                SQLStrings = "SELECT filCodEmpresa, filNroFilial, filNomeFilial"
                SQLStrings = SQLStrings & " FROM "
                SQLStrings = SQLStrings & "FILIAL"
                ' Without a company filter, only branches of the current company HSIS.CodEmpresa
                ' are listed; single quotes in the code are doubled so the value stays inside the
                ' SQL literal.
                If Not iFlag Then
                    SQLStrings = SQLStrings & " WHERE "
                    SQLStrings = SQLStrings & "FILIAL.filCodEmpresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    SQLStrings = SQLStrings & " AND (filHabilitado = 0 OR filHabilitado Is Null) "

                    'Se o checkbox estiver marcado - Nao gerar o proc lazy
                    If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                        SQLStrings = SQLStrings & " AND "
                        SQLStrings = SQLStrings & "("
                        SQLStrings = SQLStrings & "FILIAL.filHabilitado IS NULL"
                        SQLStrings = SQLStrings & " OR "
                        SQLStrings = SQLStrings & "FILIAL.filHabilitado = 0"
                        SQLStrings = SQLStrings & ")"
                    End If
                Else
                    ' An IN list is built only for a partial selection; with none or all companies
                    ' selected, branches of every company are listed.
                    If pFrm.lstDados(iEmp).SelCount > 0 And pFrm.lstDados(iEmp).SelCount <> pFrm.lstDados(iEmp).ListCount Then
                        SQLStrings = SQLStrings & " WHERE "
                        SQLStrings = SQLStrings & " (filHabilitado = 0 OR filHabilitado Is Null) AND "
                        SQLStrings = SQLStrings & " FILIAL.filCodEmpresa IN "
                        SQLStrings = SQLStrings & "("
                        For I = 0 To (pFrm.lstDados(iEmp).ListCount - 1)
                            If (pFrm.lstDados(iEmp).Selected(I) = True) Then
                                ' Takes the trimmed text before the first hyphen of each selected
                                ' line, escapes quotes and appends a comma: "001 - Matriz" becomes
                                ' '001',. A line with no hyphen gives Mid a length of -1, which
                                ' raises an error that goes to ErrorHandler.
                                mStrings = mStrings & "'" & Replace(Trim(Mid(pFrm.lstDados(iEmp).List(I), 1, InStr(1, pFrm.lstDados(iEmp).List(I), "-") - 1)), "'", "''") & "',"
                            End If
                        Next I
                        ' Drops the trailing comma; SelCount > 0 ensures at least one code was
                        ' appended, so the string is never empty here.
                        mStrings = Left(mStrings, VB6Methods.Len6(mStrings) - 1)
                        SQLStrings = SQLStrings & mStrings
                        SQLStrings = SQLStrings & ")"

                        'Se o checkbox estiver marcado - Nao gerar o proc lazy
                        If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                            SQLStrings = SQLStrings & " AND "
                            SQLStrings = SQLStrings & "("
                            SQLStrings = SQLStrings & "FILIAL.filHabilitado IS NULL"
                            SQLStrings = SQLStrings & " OR "
                            SQLStrings = SQLStrings & "FILIAL.filHabilitado = 0"
                            SQLStrings = SQLStrings & ")"
                        End If
                    Else
                        ' No company restriction in this branch, so the WHERE only limits the
                        ' Habilitado column.
                        If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                            SQLStrings = SQLStrings & " WHERE "
                            SQLStrings = SQLStrings & "("
                            SQLStrings = SQLStrings & "FILIAL.filHabilitado IS NULL"
                            SQLStrings = SQLStrings & " OR "
                            SQLStrings = SQLStrings & "FILIAL.filHabilitado = 0"
                            SQLStrings = SQLStrings & ")"
                        Else
                            SQLStrings = SQLStrings & " WHERE "
                            SQLStrings = SQLStrings & " (filHabilitado = 0 OR filHabilitado Is Null)"
                        End If
                    End If
                End If
                ' Ordering by company and then branch number keeps each company's branches
                ' together in the list.
                SQLStrings = SQLStrings & " ORDER BY "
                SQLStrings = SQLStrings & "FILIAL.filCodEmpresa ASC, FILIAL.filNroFilial ASC"

                Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)

                pFrm.lstDados(pIdxObj).Clear()

                Do While Not Rst.EOF
                    ' Each line reads company - branch - name, with the branch number passed
                    ' through CR_fAjustaDireita with width 4 and fill "0".
                    pFrm.lstDados(pIdxObj).AddItem(Rst.Fields("filCodEmpresa").Value & " - " & oLib.CR_fAjustaDireita(Rst.Fields("filNroFilial").Value, 4, "0") & " - " & Rst.Fields("filNomeFilial").Value)
                    Rst.MoveNext()
                Loop

                '----------------------------------------------
                '--- Lotacoes
                '----------------------------------------------
            Case 3
                iFlag = False

                For I = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                    If (pFiltros(I).Dados = 1) Then
                        iFlag = True
                        iEmp = pFiltros(I).Index
                        Exit For
                    End If
                Next I

                '' Se P_EmpLotac = 000, Procura todas as empresas
                If P_EmpLotac = "000" Then
                    ' With the shared code "000", only company 000's lotações are read, and the
                    ' display below omits the company column.
                    sEmp = "'000'"
                Else
                    '' Senao, verifica se tem alguma opcao valida marcada na listbox
                    '' Se nao mostra apenas da empresa atual
                    If Not iFlag Then
                        sEmp = "'" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    Else
                        '' Senao mostra de todas as empresas marcadas
                        For I = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)

                            If (pFiltros(I).Dados = 1) Then
                                iEmp = pFiltros(I).Index
                                Exit For
                            End If
                        Next I

                        ' As with branches, only a partial selection builds a code list; otherwise
                        ' sEmp stays empty and the query has no company condition.
                        If pFrm.lstDados(iEmp).SelCount > 0 And pFrm.lstDados(iEmp).SelCount <> pFrm.lstDados(iEmp).ListCount Then
                            For I = 0 To (pFrm.lstDados(iEmp).ListCount - 1)
                                If (pFrm.lstDados(iEmp).Selected(I) = True) Then
                                    sEmp = sEmp & "'" & Replace(Trim(Mid(pFrm.lstDados(iEmp).List(I), 1, InStr(1, pFrm.lstDados(iEmp).List(I), "-") - 1)), "'", "''") & "',"
                                End If
                            Next I
                            ' Removes the comma after the last quoted code.
                            sEmp = Left(sEmp, VB6Methods.Len6(sEmp) - 1)
                        End If
                    End If
                End If

                SQLStrings = "SELECT lotCodEmpresa, lotCodLotacao, lotDenominacao"
                SQLStrings = SQLStrings & " FROM "
                SQLStrings = SQLStrings & "LOTACAO"
                ' An empty sEmp, which happens when the company filter has none or all entries
                ' selected, lists the lotações of every company, subject only to the optional
                ' Habilitado condition.
                If Not Trim(sEmp) = "" Then
                    SQLStrings = SQLStrings & " WHERE "

                    SQLStrings = SQLStrings & "LOTACAO.lotCodEmpresa IN (" & sEmp & ")"

                    'Se o checkbox estiver marcado - Nao gerar o proc lazy
                    If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                        SQLStrings = SQLStrings & " AND "
                        SQLStrings = SQLStrings & "("
                        SQLStrings = SQLStrings & "LOTACAO.lotHabilitado IS NULL"
                        SQLStrings = SQLStrings & " OR "
                        SQLStrings = SQLStrings & "LOTACAO.lotHabilitado = 0"
                        SQLStrings = SQLStrings & ")"
                    End If
                Else
                    'Se o checkbox estiver marcado - Nao gerar o proc lazy
                    If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                        SQLStrings = SQLStrings & " WHERE "
                        SQLStrings = SQLStrings & "("
                        SQLStrings = SQLStrings & "LOTACAO.lotHabilitado IS NULL"
                        SQLStrings = SQLStrings & " OR "
                        SQLStrings = SQLStrings & "LOTACAO.lotHabilitado = 0"
                        SQLStrings = SQLStrings & ")"
                    End If
                End If
                SQLStrings = SQLStrings & " ORDER BY "
                SQLStrings = SQLStrings & "LOTACAO.lotCodEmpresa ASC, LOTACAO.lotCodLotacao ASC"

                Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)

                pFrm.lstDados(pIdxObj).Clear()

                ' P_EmpLotac is tested again so that the display matches the query: with "000" the
                ' company column is dropped.
                If P_EmpLotac = "000" Then
                    Do While Not Rst.EOF
                        ' Left(code & Space(17), 17) pads or cuts the code to 17 characters so the
                        ' descriptions line up; "L12" becomes "L12" followed by 14 spaces.
                        pFrm.lstDados(pIdxObj).AddItem(Left(Rst.Fields("lotCodlotacao").Value & Space(17), 17) & " - " & Rst.Fields("lotDenominacao").Value)
                        Rst.MoveNext()
                    Loop
                Else
                    Do While Not Rst.EOF
                        pFrm.lstDados(pIdxObj).AddItem(Rst.Fields("lotCodEmpresa").Value & " - " & Left(Rst.Fields("lotCodlotacao").Value & Space(17), 17) & " - " & Rst.Fields("lotDenominacao").Value)
                        Rst.MoveNext()
                    Loop
                End If

                '-----------------------------------------------------------
                '--- Cargo
                '-----------------------------------------------------------
            Case 4
                iFlag = False

                For I = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                    If (pFiltros(I).Dados = 1) Then
                        iFlag = True
                        iEmp = pFiltros(I).Index
                        Exit For
                    End If
                Next I

                ' Same scheme as lotações, driven by P_EmpCargo: "000" reads only company 000's
                ' cargos; otherwise the current company or the partially selected companies are
                ' used.
                If P_EmpCargo = "000" Then
                    sCodEmp = "'000'"
                Else
                    If Not iFlag Then
                        sCodEmp = "'" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    Else
                        For I = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                            If (pFiltros(I).Dados = 1) Then
                                iEmp = pFiltros(I).Index
                                Exit For
                            End If
                        Next I

                        If pFrm.lstDados(iEmp).SelCount > 0 And pFrm.lstDados(iEmp).SelCount <> pFrm.lstDados(iEmp).ListCount Then
                            For I = 0 To (pFrm.lstDados(iEmp).ListCount - 1)
                                If (pFrm.lstDados(iEmp).Selected(I) = True) Then
                                    sCodEmp = sCodEmp & "'" & Replace(Trim(Mid(pFrm.lstDados(iEmp).List(I), 1, InStr(1, pFrm.lstDados(iEmp).List(I), "-") - 1)), "'", "''") & "',"
                                End If
                            Next I
                            sCodEmp = Left(sCodEmp, VB6Methods.Len6(sCodEmp) - 1)
                        End If
                    End If
                End If

                SQLStrings = "SELECT CodEmpresa, CodCargo, Denominacao"
                SQLStrings = SQLStrings & " FROM "
                SQLStrings = SQLStrings & "CES_CARGO"
                ' An empty sCodEmp means the cargo query has no company restriction at all.
                If Not Trim(sCodEmp) = "" Then
                    SQLStrings = SQLStrings & " WHERE "
                    SQLStrings = SQLStrings & "CES_CARGO.CodEmpresa IN (" & sCodEmp & ")"

                    'Se o checkbox estiver marcado - Nao gerar o proc lazy
                    If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                        SQLStrings = SQLStrings & " AND "
                        SQLStrings = SQLStrings & "("
                        SQLStrings = SQLStrings & "CES_CARGO.Habilitado IS NULL"
                        SQLStrings = SQLStrings & " OR "
                        SQLStrings = SQLStrings & "CES_CARGO.Habilitado = 0"
                        SQLStrings = SQLStrings & ")"
                    End If
                Else
                    'Se o checkbox estiver marcado - Nao gerar o proc lazy
                    If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                        SQLStrings = SQLStrings & " WHERE "
                        SQLStrings = SQLStrings & "("
                        SQLStrings = SQLStrings & "CES_CARGO.Habilitado IS NULL"
                        SQLStrings = SQLStrings & " OR "
                        SQLStrings = SQLStrings & "CES_CARGO.Habilitado = 0"
                        SQLStrings = SQLStrings & ")"
                    End If
                End If
                SQLStrings = SQLStrings & " ORDER BY "
                SQLStrings = SQLStrings & "CodEmpresa ASC, CodCargo ASC"

                Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)
                pFrm.lstDados(pIdxObj).Clear()

                If P_EmpCargo = "000" Then
                    Do While Not Rst.EOF
                        ' Cargo codes are padded or cut to 8 characters, so a longer code loses
                        ' its tail in the displayed line.
                        pFrm.lstDados(pIdxObj).AddItem(Left(Rst.Fields("CodCargo").Value & Space(8), 8) & " - " & Rst.Fields("Denominacao").Value)
                        Rst.MoveNext()
                    Loop
                Else
                    Do While Not Rst.EOF
                        pFrm.lstDados(pIdxObj).AddItem(Rst.Fields("CodEmpresa").Value & " - " & Left(Rst.Fields("CodCargo").Value & Space(8), 8) & " - " & Rst.Fields("Denominacao").Value)
                        Rst.MoveNext()
                    Loop
                End If

                '------------------------------------------------------
                '--- Grupamento
                '------------------------------------------------------
            Case 5

                iFlag = False

                For I = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                    If (pFiltros(I).Dados = 1) Then
                        iFlag = True
                        iEmp = pFiltros(I).Index
                        Exit For
                    End If
                Next I

                ' DISTINCT leaves one line per company, code and name combination.
                SQLStrings = "SELECT DISTINCT grpCodEmpresa, grpCodGRPS, grpDenominacao"
                SQLStrings = SQLStrings & " FROM "
                SQLStrings = SQLStrings & "GPRS"

                ' Unlike the branch query, this one adds no Habilitado test unless the option is
                ' set and the checkbox is unchecked.
                If Not iFlag Then
                    SQLStrings = SQLStrings & " WHERE "
                    SQLStrings = SQLStrings & "GPRS.grpCodEmpresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"

                    'Se o checkbox estiver marcado - Nao gerar o proc lazy
                    If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                        SQLStrings = SQLStrings & " AND "
                        SQLStrings = SQLStrings & "("
                        SQLStrings = SQLStrings & "GPRS.grpHabilitado IS NULL"
                        SQLStrings = SQLStrings & " OR "
                        SQLStrings = SQLStrings & "GPRS.grpHabilitado = 0"
                        SQLStrings = SQLStrings & ")"
                    End If
                Else
                    ' With none or all companies selected and the checkbox condition not applying,
                    ' no WHERE is added and every grupamento is listed.
                    If pFrm.lstDados(iEmp).SelCount > 0 And pFrm.lstDados(iEmp).SelCount <> pFrm.lstDados(iEmp).ListCount Then
                        SQLStrings = SQLStrings & " WHERE "
                        SQLStrings = SQLStrings & "GPRS.grpCodEmpresa IN ("

                        For I = 0 To (pFrm.lstDados(iEmp).ListCount - 1)
                            If (pFrm.lstDados(iEmp).Selected(I) = True) Then
                                mStrings = mStrings & "'" & Replace(Trim(Mid(pFrm.lstDados(iEmp).List(I), 1, InStr(1, pFrm.lstDados(iEmp).List(I), "-") - 1)), "'", "''") & "',"
                            End If
                        Next I
                        mStrings = Left(mStrings, VB6Methods.Len6(mStrings) - 1)
                        SQLStrings = SQLStrings & mStrings
                        SQLStrings = SQLStrings & ")"

                        'Se o checkbox estiver marcado - Nao gerar o proc lazy
                        If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                            SQLStrings = SQLStrings & " AND "
                            SQLStrings = SQLStrings & "("
                            SQLStrings = SQLStrings & "GPRS.grpHabilitado IS NULL"
                            SQLStrings = SQLStrings & " OR "
                            SQLStrings = SQLStrings & "GPRS.grpHabilitado = 0"
                            SQLStrings = SQLStrings & ")"
                        End If
                    Else
                        If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                            SQLStrings = SQLStrings & " WHERE "
                            SQLStrings = SQLStrings & "("
                            SQLStrings = SQLStrings & "GPRS.grpHabilitado IS NULL"
                            SQLStrings = SQLStrings & " OR "
                            SQLStrings = SQLStrings & "GPRS.grpHabilitado = 0"
                            SQLStrings = SQLStrings & ")"
                        End If
                    End If
                End If

                SQLStrings = SQLStrings & " ORDER BY "
                SQLStrings = SQLStrings & "grpCodEmpresa ASC, grpCodGRPS ASC"

                Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)

                pFrm.lstDados(pIdxObj).Clear()

                Do While Not Rst.EOF
                    pFrm.lstDados(pIdxObj).AddItem(Rst.Fields("grpCodEmpresa").Value & " - " & oLib.CR_fAjustaDireita(Rst.Fields("grpCodGRPS").Value, 4, "0") & " - " & Rst.Fields("grpDenominacao").Value)
                    ' ItemData holds the grupamento code, so it can be read without parsing the
                    ' line text.
                    pFrm.lstDados(pIdxObj).ItemData(pFrm.lstDados(pIdxObj).NewIndex) = Rst.Fields("grpCodGRPS").Value
                    Rst.MoveNext()
                Loop

                '-------------------------------------------------
                '--- Tipo de Servidor x Tipo de Pessoas
                '-------------------------------------------------
            Case 6
                ' Person types and situations are listed in full, with no company or Habilitado
                ' condition.
                SQLStrings = "SELECT tppCodTipoPessoa, tppDenominacao"
                SQLStrings = SQLStrings & " FROM "
                SQLStrings = SQLStrings & "TIPO_PESSOA"
                SQLStrings = SQLStrings & " ORDER BY "
                SQLStrings = SQLStrings & "TIPO_PESSOA.tppCodTipoPessoa ASC"

                Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)

                pFrm.lstDados(pIdxObj).Clear()

                Do While Not Rst.EOF
                    pFrm.lstDados(pIdxObj).AddItem(Rst.Fields("tppCodTipoPessoa").Value & " - " & Rst.Fields("tppDenominacao").Value)
                    Rst.MoveNext()
                Loop

                '-------------------------------------------------
                '--- Tipo de Servidor x Situacao
                '-------------------------------------------------
            Case 7
                SQLStrings = "SELECT cadCodDetAssunto, cadDenominacao"
                SQLStrings = SQLStrings & " FROM "
                SQLStrings = SQLStrings & "SITUACAO"
                SQLStrings = SQLStrings & " ORDER BY "
                SQLStrings = SQLStrings & "SITUACAO.cadCodDetAssunto ASC"

                Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)

                pFrm.lstDados(pIdxObj).Clear()

                Do While Not Rst.EOF
                    pFrm.lstDados(pIdxObj).AddItem(Rst.Fields("cadCodDetAssunto").Value & " - " & Rst.Fields("cadDenominacao").Value)
                    Rst.MoveNext()
                Loop

                '-------------------------------------------------
                '---Bancos
                '-------------------------------------------------
            Case 8
                SQLStrings = "SELECT bcoCodBancoAgencia, bcoNomeBanco"
                SQLStrings = SQLStrings & " FROM "
                SQLStrings = SQLStrings & "BANCO_AGENCIA"
                SQLStrings = SQLStrings & " WHERE "
                ' Only bank rows of type 1 are read; the optional Habilitado condition is then
                ' joined with AND.
                SQLStrings = SQLStrings & "BANCO_AGENCIA.bcoTipoBancoAgencia = 1"

                If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                    SQLStrings = SQLStrings & " AND "
                    SQLStrings = SQLStrings & "("
                    SQLStrings = SQLStrings & "BANCO_AGENCIA.bcoHabilitado IS NULL"
                    SQLStrings = SQLStrings & " OR "
                    SQLStrings = SQLStrings & "BANCO_AGENCIA.bcoHabilitado = 0"
                    SQLStrings = SQLStrings & ")"
                End If

                SQLStrings = SQLStrings & " ORDER BY "
                SQLStrings = SQLStrings & "BANCO_AGENCIA.bcoCodBancoAgencia ASC"

                Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)

                pFrm.lstDados(pIdxObj).Clear()

                Do While Not Rst.EOF
                    pFrm.lstDados(pIdxObj).AddItem(Rst.Fields("bcoCodBancoAgencia").Value & " - " & Rst.Fields("bcoNomeBanco").Value)
                    Rst.MoveNext()
                Loop

                '-------------------------------------------------
                '--- Folhas
                '-------------------------------------------------
            Case 9
                ' Folhas are loaded only outside form load, and they go to the msfFolha grid
                ' instead of lstDados.
                If Not pLoad Then
					' Setting Rows to 1 discards the previous data rows before the grid is sized
					' to Height / 230 rows; more rows are added below when the folhas exceed that
					' count.
					pFrm.msfFolha.Rows = 1
					pFrm.msfFolha.Rows = pFrm.msfFolha.Height / 230
					' When the first filter is not visible, only folhas of the current company are
					' shown.
					If vFiltros(1).Visivel = False Then
						With oParamCalc
							' The connection, company, competence and ValidFolha are set before
							' MontaSet; the loop then reads the current fields while Retorno is 0
							' and calls LeProximo to move on.
							SetaConexao(.BD)
							.CodEmpresa = HSIS.CodEmpresa
							' Val turns the masked competence text into a number; text that does
							' not start with digits gives 0.
							.DataCompetencia = Val(oModObj.GetTextBoxValue(pFrm.mskCompetencia))
							.ValidFolha = 0
							.MontaSet()
							I = 1
							Do While .Retorno = 0
								pFrm.msfFolha.Row = I
								pFrm.msfFolha.col = 0
								pFrm.msfFolha.ColAlignment(0) = 2
								pFrm.msfFolha.Text = .CodEmpresa
								pFrm.msfFolha.col = 1
								pFrm.msfFolha.ColAlignment(1) = 2
								' The escaped dot is a literal between two digit pairs, so a folha
								' code of 102 is shown as 01.02.
								pFrm.msfFolha.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
								pFrm.msfFolha.col = 2
								pFrm.msfFolha.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
								pFrm.msfFolha.col = 3
								pFrm.msfFolha.ColAlignment(3) = 2
								' Column 3 is always written empty here.
								pFrm.msfFolha.Text = ""
								pFrm.msfFolha.col = 4
								pFrm.msfFolha.ColAlignment(4) = 2
								pFrm.msfFolha.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
								pFrm.msfFolha.col = 5
								pFrm.msfFolha.ColAlignment(5) = 2
								pFrm.msfFolha.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
								pFrm.msfFolha.col = 6
								pFrm.msfFolha.Text = CR_fCaracFolhaLit(.CaracFolha, oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha))
								
								I = I + 1
								If I > (pFrm.msfFolha.Rows - 1) Then
									pFrm.msfFolha.Rows = I + 1
								End If
								.LeProximo()
								
							Loop 
						End With
					Else
						' In this search iEmp is the position of the company filter within
						' pFiltros, not its Index field as in the list cases.
						For I = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
							If (pFiltros(I).Dados = 1) Then
								iEmp = I
								I = 0
								Exit For
							End If
						Next I
						
						' A partial selection loads folhas for the selected companies only; with
						' none or all selected, every company in the list is loaded.
						If pFrm.lstDados(iEmp).SelCount > 0 And pFrm.lstDados(iEmp).SelCount <> pFrm.lstDados(iEmp).ListCount Then
							For J = 0 To (pFrm.lstDados(iEmp).ListCount - 1)
								If (pFrm.lstDados(iEmp).Selected(J) = True) Then
									With oParamCalc
										SetaConexao(.BD)
										' The company code is the trimmed text before the first
										' hyphen of the list line.
										.CodEmpresa = Trim(Mid(pFrm.lstDados(iEmp).List(J), 1, InStr(pFrm.lstDados(iEmp).List(J), "-") - 1))
										
										.DataCompetencia = Val(oModObj.GetTextBoxValue(pFrm.mskCompetencia))
										.ValidFolha = 0
										.MontaSet()
										If I = 0 Then
											I = 1
										End If
										Do While .Retorno = 0
											pFrm.msfFolha.Row = I
											pFrm.msfFolha.col = 0
											pFrm.msfFolha.ColAlignment(0) = 2
											pFrm.msfFolha.Text = .CodEmpresa
											pFrm.msfFolha.col = 1
											pFrm.msfFolha.ColAlignment(1) = 2
											pFrm.msfFolha.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
											pFrm.msfFolha.col = 2
											pFrm.msfFolha.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
											pFrm.msfFolha.col = 3
											pFrm.msfFolha.ColAlignment(3) = 2
											pFrm.msfFolha.Text = ""
											pFrm.msfFolha.col = 4
											pFrm.msfFolha.ColAlignment(4) = 2
											pFrm.msfFolha.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
											pFrm.msfFolha.col = 5
											pFrm.msfFolha.ColAlignment(5) = 2
											pFrm.msfFolha.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
											pFrm.msfFolha.col = 6
											pFrm.msfFolha.Text = CR_fCaracFolhaLit(.CaracFolha, oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha))
											
											I = I + 1
											If I > (pFrm.msfFolha.Rows - 1) Then
												pFrm.msfFolha.Rows = I + 1
											End If
											.LeProximo()
										Loop 
									End With
								End If
							Next J
						Else
							' Same as the loop above, but for every line of the company list,
							' selected or not.
							For J = 0 To (pFrm.lstDados(iEmp).ListCount - 1)
								With oParamCalc
									SetaConexao(.BD)
									.CodEmpresa = Trim(Mid(pFrm.lstDados(iEmp).List(J), 1, InStr(pFrm.lstDados(iEmp).List(J), "-") - 1))
									
									.DataCompetencia = Val(oModObj.GetTextBoxValue(pFrm.mskCompetencia))
									.ValidFolha = 0
									.MontaSet()
									If I = 0 Then
										I = 1
									End If
									Do While .Retorno = 0
										pFrm.msfFolha.Row = I
										pFrm.msfFolha.col = 0
										pFrm.msfFolha.ColAlignment(0) = 2
										pFrm.msfFolha.Text = .CodEmpresa
										pFrm.msfFolha.col = 1
										pFrm.msfFolha.ColAlignment(1) = 2
										pFrm.msfFolha.Text = VB6Methods.Format6(.CodFolha, "0#\.0#", 0, 0)
										pFrm.msfFolha.col = 2
										pFrm.msfFolha.Text = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, .CodFolha)
										pFrm.msfFolha.col = 3
										pFrm.msfFolha.ColAlignment(3) = 2
										pFrm.msfFolha.Text = ""
										pFrm.msfFolha.col = 4
										pFrm.msfFolha.ColAlignment(4) = 2
										pFrm.msfFolha.Text = VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0)
										pFrm.msfFolha.col = 5
										pFrm.msfFolha.ColAlignment(5) = 2
										pFrm.msfFolha.Text = VB6Methods.Format6(.DtFimVigencia, "dd/mm/yyyy", 0, 0)
										pFrm.msfFolha.col = 6
										pFrm.msfFolha.Text = CR_fCaracFolhaLit(.CaracFolha, oModObj.CR_fGetTipoFolha(P_EmpTpFolha, .CodFolha))
										
										I = I + 1
										If I > (pFrm.msfFolha.Rows - 1) Then
											pFrm.msfFolha.Rows = I + 1
										End If
										.LeProximo()
									Loop 
								End With
							Next J
						End If
					End If
				End If
				
			Case 10
				'--- Grupos de Rubricas, Rubricas
                If Not pLoad Then
                    ' The Grupo option adds the group and subgroup columns, the GRUPAMENTO_RUBRICA
                    ' join and a group condition, and it changes both the ordering and the line
                    ' format.
                    If vFiltros(10).Grupo Then
                        SQLStrings = "SELECT DISTINCT grrCodGrupo, grrCodSubGrupo, rubCodigoRubrica, rubDenominacao"
                    Else
                        SQLStrings = "SELECT DISTINCT rubCodigoRubrica, rubDenominacao"
                    End If


                    SQLStrings = SQLStrings & " FROM "
                    ' These three opening parentheses are closed after each of the next three
                    ' joins, nesting the joins pairwise.
                    SQLStrings = SQLStrings & "("
                    SQLStrings = SQLStrings & "("
                    SQLStrings = SQLStrings & "("

                    ' Header and detail rows are matched on six columns: folha characteristic,
                    ' start of validity, competence, secondary folha type, folha type and person.
                    SQLStrings = SQLStrings & "FICHAFINANC_HEADER INNER JOIN FICHAFINANC_DETALHE ON "

                    SQLStrings = SQLStrings & "FICHAFINANC_HEADER.fihCaracFolha = FICHAFINANC_DETALHE.finCaracFolha"
                    SQLStrings = SQLStrings & " AND "
                    SQLStrings = SQLStrings & "FICHAFINANC_HEADER.fihDtInicVigencia = FICHAFINANC_DETALHE.finDtInicVigencia"
                    SQLStrings = SQLStrings & " AND "
                    SQLStrings = SQLStrings & "FICHAFINANC_HEADER.fihDataCompet = FICHAFINANC_DETALHE.finDataCompet"
                    SQLStrings = SQLStrings & " AND "
                    SQLStrings = SQLStrings & "FICHAFINANC_HEADER.fihTipoFolhaSecund = FICHAFINANC_DETALHE.finTipoFolhaSecund"
                    SQLStrings = SQLStrings & " AND "
                    SQLStrings = SQLStrings & "FICHAFINANC_HEADER.fihTipoFolha = FICHAFINANC_DETALHE.finTipoFolha"
                    SQLStrings = SQLStrings & " AND "
                    SQLStrings = SQLStrings & "FICHAFINANC_HEADER.fihCodPessoa = FICHAFINANC_DETALHE.finCodPessoa"

                    SQLStrings = SQLStrings & ") "
                    ' EMPRESA_DESCRITOR supplies dcrCodEmpRubrica for the header's company, and
                    ' that code is matched against RUBRICA.rubcodempresa.
                    SQLStrings = SQLStrings & "INNER JOIN EMPRESA_DESCRITOR ON "
                    SQLStrings = SQLStrings & "FICHAFINANC_HEADER.fihCodEmpresa = EMPRESA_DESCRITOR.dcrCodEmpresa"
                    SQLStrings = SQLStrings & ") "
                    SQLStrings = SQLStrings & "INNER JOIN RUBRICA ON "
                    SQLStrings = SQLStrings & "FICHAFINANC_DETALHE.finCodigoRubrica = RUBRICA.rubCodigoRubrica"
                    SQLStrings = SQLStrings & " AND "
                    SQLStrings = SQLStrings & "EMPRESA_DESCRITOR.dcrCodEmpRubrica = RUBRICA.rubcodempresa"
                    SQLStrings = SQLStrings & ") "

                    If vFiltros(10).Grupo Then
                        SQLStrings = SQLStrings & "INNER JOIN GRUPAMENTO_RUBRICA ON "
                        SQLStrings = SQLStrings & "RUBRICA.rubCodigoRubrica = GRUPAMENTO_RUBRICA.grrCodigoRubrica"
                        SQLStrings = SQLStrings & " AND "
                        SQLStrings = SQLStrings & "RUBRICA.rubcodempresa = GRUPAMENTO_RUBRICA.grrCodEmpresa"
                    End If

                    SQLStrings = SQLStrings & " WHERE "

                    If vFiltros(10).Grupo Then
                        ' Val keeps only a leading number from the group box, so the condition is
                        ' always numeric; an empty box gives 0.
                        SQLStrings = SQLStrings & "GRUPAMENTO_RUBRICA.grrCodGrupo = " & CStr(Val("" & pFrm.txtCodGrupo(1).Text))
                        SQLStrings = SQLStrings & " AND "
                    End If

                    ' Only rubricas that appear in FICHAFINANC rows of the competence typed in
                    ' mskCompetencia are listed.
                    SQLStrings = SQLStrings & "FICHAFINANC_HEADER.fihDataCompet = " & CStr(Val(oModObj.GetTextBoxValue(pFrm.mskCompetencia)))

                    ' fMontaFiltroNovo is called with 9 (10 - 1), and its text is appended
                    ' directly after the competence condition.
                    SQLStrings = SQLStrings & fMontaFiltroNovo(pFrm, pFiltros, 10 - 1, pFolha)

                    'Se o checkbox estiver marcado - Nao gerar o proc lazy
                    If vFiltros(pIdxDad).Habilitado And (pFrm.ChkHabilitado(pIdxObj).value = System.Windows.Forms.CheckState.Unchecked) Then
                        SQLStrings = SQLStrings & " AND "
                        SQLStrings = SQLStrings & "("
                        SQLStrings = SQLStrings & "RUBRICA.rubHabilitada IS NULL"
                        SQLStrings = SQLStrings & " OR "
                        SQLStrings = SQLStrings & "RUBRICA.rubHabilitada = 0"
                        SQLStrings = SQLStrings & ")"
                    End If

                    SQLStrings = SQLStrings & " ORDER BY "
                    If vFiltros(10).Grupo Then
                        SQLStrings = SQLStrings & "grrCodSubGrupo ASC, rubCodigoRubrica ASC"
                    Else
                        SQLStrings = SQLStrings & "rubCodigoRubrica ASC"
                    End If

                    Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)

                    pFrm.lstDados(pIdxObj).Clear()

                    If vFiltros(10).Grupo Then
                        Do While Not Rst.EOF
                            ' Right("0000" & code, 4) zero-pads the subgroup to 4 digits, so 7
                            ' becomes 0007. In group mode every added rubrica starts selected.
                            pFrm.lstDados(pIdxObj).AddItem(Right(VB6Methods.String6(4, "0") & Rst.Fields("grrCodSubGrupo").Value, 4) & " - " & Left(Rst.Fields("rubCodigoRubrica").Value & Space(8), 8) & " - " & Rst.Fields("rubDenominacao").Value)
                            pFrm.lstDados(pIdxObj).ItemData(pFrm.lstDados(pIdxObj).NewIndex) = Rst.Fields("rubCodigoRubrica").Value
                            pFrm.lstDados(pIdxObj).Selected(pFrm.lstDados(pIdxObj).NewIndex) = True

                            Rst.MoveNext()
                        Loop
                    Else
                        Do While Not Rst.EOF
                            pFrm.lstDados(pIdxObj).AddItem(Left(Rst.Fields("rubCodigoRubrica").Value & Space(8), 8) & " - " & Rst.Fields("rubDenominacao").Value)
                            ' ItemData keeps the rubrica code; in this mode lines are added
                            ' unselected.
                            pFrm.lstDados(pIdxObj).ItemData(pFrm.lstDados(pIdxObj).NewIndex) = Rst.Fields("rubCodigoRubrica").Value

                            Rst.MoveNext()
                        Loop
                    End If
                End If

                '-------------------------------------------------
                '--- Pesquisa Servidor
                '-------------------------------------------------
            Case 11
                If Not pLoad Then
                    ' The list is cleared before the SQL is built, so an error while building it
                    ' leaves the list empty.
                    pFrm.lstDados(pIdxObj).Clear()

                    ' sTop starts with the text from fMontaLinks and then collects one
                    ' fMontaFiltroNovo result per pFiltros entry, each given that entry's Dados.
                    ' It is appended right after the select list, so it must supply the rest of
                    ' the query up to ORDER BY.
                    [sTop] = fMontaLinks(pFrm, pFolha)

                    For I = 1 To VB6ArrayMethods.UBound6(pFiltros, 1)
                        [sTop] = [sTop] & fMontaFiltroNovo(pFrm, pFiltros, pFiltros(I).Dados, pFolha)
                    Next I

                    ' A positive pFolha reads the fih columns and any other value reads the mte
                    ' columns; both branches use the same line format.
                    If pFolha > 0 Then
                        SQLStrings = "SELECT DISTINCT "
                        SQLStrings = SQLStrings & "fihCodPessoa, fihCodEmpresa, fihNroFilial, fihNroMatrExterno, fihNomeExtenso, mteUltSituacao"
                        SQLStrings = SQLStrings & [sTop]

                        SQLStrings = SQLStrings & " ORDER BY "
                        SQLStrings = SQLStrings & "fihCodEmpresa ASC, fihNroFilial ASC, fihNroMatrExterno ASC, fihNomeExtenso ASC"

                        Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)

                        Do While Not Rst.EOF
                            ' Line format: company - branch(4) - external registration(10) - name
                            ' padded or cut to 38 - two-digit situation. A blank mteUltSituacao
                            ' shows as 01 and "3" shows as 03. Every person found starts selected,
                            ' with the person code in ItemData.
                            pFrm.lstDados(pIdxObj).AddItem(Rst.Fields("fihCodEmpresa").Value & " - " & oLib.CR_fAjustaDireita(Rst.Fields("fihNroFilial").Value, 4, "0") & " - " & oLib.CR_fAjustaDireita(Rst.Fields("fihNroMatrExterno").Value, 10, "0") & " - " & Left(Trim(Rst.Fields("fihNomeExtenso").Value) & Space(38), 38) & " - " & Right(VB6Methods.String6(2, "0") & If(Trim(Rst.Fields("mteUltSituacao").Value) = "", "1", Trim(Rst.Fields("mteUltSituacao").Value)), 2))
                            pFrm.lstDados(pIdxObj).ItemData(pFrm.lstDados(pIdxObj).NewIndex) = Rst.Fields("fihCodPessoa").Value
                            pFrm.lstDados(pIdxObj).Selected(pFrm.lstDados(pIdxObj).NewIndex) = True

                            Rst.MoveNext()
                        Loop
                    Else
                        SQLStrings = "SELECT DISTINCT "
                        SQLStrings = SQLStrings & "mteCodPessoa, mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteNomeExtenso, mteUltSituacao"
                        SQLStrings = SQLStrings & [sTop]

                        SQLStrings = SQLStrings & " ORDER BY "
                        SQLStrings = SQLStrings & "mteCodEmpresa ASC, mteNroFilial ASC, mteNroMatrExterno ASC, mteNomeExtenso ASC"

                        Rst = HSIS.BDConexao.Execute(SQLStrings, , 0)

                        Do While Not Rst.EOF
                            pFrm.lstDados(pIdxObj).AddItem(Rst.Fields("mteCodEmpresa").Value & " - " & oLib.CR_fAjustaDireita(Rst.Fields("mteNroFilial").Value, 4, "0") & " - " & oLib.CR_fAjustaDireita(Rst.Fields("mteNroMatrExterno").Value, 10, "0") & " - " & Left(Trim(Rst.Fields("mteNomeExtenso").Value) & Space(38), 38) & " - " & Right(VB6Methods.String6(2, "0") & If(Trim(Rst.Fields("mteUltSituacao").Value) = "", "1", Trim(Rst.Fields("mteUltSituacao").Value)), 2))
                            pFrm.lstDados(pIdxObj).ItemData(pFrm.lstDados(pIdxObj).NewIndex) = Rst.Fields("mteCodPessoa").Value
                            pFrm.lstDados(pIdxObj).Selected(pFrm.lstDados(pIdxObj).NewIndex) = True

                            Rst.MoveNext()
                        Loop
                    End If
                End If

        End Select

LR_Saida:
        ' Rst is Nothing when the case ran no query, as in the company and folha cases, or cases
        ' 10 and 11 with pLoad set.
        If Not Rst Is Nothing Then
            Rst.Close()
        End If

		Rst = Nothing
        oParamCalc = Nothing
		VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		
ErrorHandler: 
		' A handler result of 5 resumes at the statement after the failing one, and any other
		' result goes to cleanup so the cursor and objects are reset.
		If oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Sub: sCarregaDadosNovo") = 5 Then
			Resume Next
		End If
		Resume LR_Saida
		Resume
		
	End Sub
End Module
