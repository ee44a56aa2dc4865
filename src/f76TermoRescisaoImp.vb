' Builds and prints the Termo de Rescisão report for a branch, a lotação, one person or a GRPS
' code. sImprime checks the form and turns the stored print masks into report masks. It then
' clears this workstation's rows in the oTRH/oTRD work tables, lays each selected person's
' provento and desconto lines onto 29-line pages, and saves a header with totals. Last, it filters
' the report to this workstation's rows and runs it. Pick-list and person-selection events fill
' the fields sImprime reads, cbFilial_Click fills the preposto boxes, and Form_Load/Form_Unload
' keep the shared I_ProcGeracaoAtivo counter balanced.
Option Strict Off
Option Explicit On

Friend Class f76TermoRescisaoImp
	Inherits VBLibrary.VB6Form
	
	'
	Private lCodPessoa As Integer 'cód da pessoa no BD
	''' <summary>
	''' Taken from the selected item's ItemData in cbFilial_Click, or -1 when nothing is selected;
	''' feeds the branch parameter lookups, the lotação pick list and the header filter.
	''' </summary>
	Private iNroFilial As Short
    ''' <summary>
    ''' Refilled by fPesqPrRmgFil from parameter sequence 1 on every print.
    ''' </summary>
    Private inscr_empr As String = ""
    ''' <summary>
    ''' Report code chosen in pick list 1; used as the report file name only when opTermResc(0) is
    ''' not selected.
    ''' </summary>
    Private semdCodRelat As String = ""
    ''' <summary>
    ''' Refilled by fPesqPrRmgFil from parameter sequence 3, and passed to the report as the
    ''' CodAtivEcon formula.
    ''' </summary>
    Private cod_ativ As String = ""
	'
	Private oEstCUs As New oEstrCmpUsr
	''' <summary>
	''' Header work table: MontaSet/LeProximo iterate the selected people, and the same object saves
	''' one header row per person keyed by workstation.
	''' </summary>
	Private oTRH As New oTermRescHeader
	''' <summary>
	''' Detail work table: MontaSet/LeProximo iterate one person's items, and the same object saves
	''' the laid-out page lines.
	''' </summary>
	Private oTRD As New oTermRescDetalh
	''' <summary>
	''' Replaced with a fresh instance in Form_Load before its preview is set up.
	''' </summary>
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    'Rotina de Pesquisa filial
    Private Function fPesqPrRmgFil(ByRef PNroFilial As Object) As Short

        Dim Sql As String = ""
        Dim rs As ADODB.Recordset
        Dim cmdSql As ADODB.Command
        Dim iResp As Short
        'verifica os parâmetros de gestão da filial
        '
        On Error GoTo Erro_Pesquisa
        '
        inscr_empr = ""
        cod_ativ = ""
        '
        Sql = "SELECT * FROM PARAMETRO_FILIAL WHERE parFilCodEmpresa = ?"
        Sql = Sql & " AND parFilNroFilial = ?"
        ' Only sequences 1 to 5 are fetched. Of these, only 1 and 3 are kept by the loop below.
        Sql = Sql & " AND parFilNroSequencial > 0 AND parFilNroSequencial < 6"

        cmdSql = New ADODB.Command
        cmdSql.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        cmdSql.CommandText = Sql
        ' Parameterised command: the company code goes in as text of up to 255 characters and the
        ' branch number as an integer, matching the two ? markers in order.
        cmdSql.Parameters.Append(cmdSql.CreateParameter("parFilCodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CR77LibLogin.HSIS.CodEmpresa & ""))
        cmdSql.Parameters.Append(cmdSql.CreateParameter("parFilNroFilial", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , PNroFilial))
        rs = cmdSql.Execute()

        Do While Not rs.EOF
            ' If a sequence appears more than once, the last row read wins.
            Select Case rs.Fields.Item("parFilNroSequencial").Value
                Case 1
                    inscr_empr = Trim(rs.Fields.Item("parFilConteudoParam").Value)
                Case 3
                    cod_ativ = Trim(rs.Fields.Item("parFilConteudoParam").Value)
            End Select
            rs.MoveNext()
        Loop
        '
        If inscr_empr = "" Or cod_ativ = "" Then
            '   Exibe a mensagem ao usuário
            iResp = CR77Lib.oErr.CR_Msg(261, 16, "Termo de Rescisão")
            fPesqPrRmgFil = -1 ' Ocorreu uma critica
            GoTo Saida
        Else
            fPesqPrRmgFil = 0 ' Não ocorreu uma critica
        End If
Saida:
        ' rs stays Nothing when the error jumps here before Execute returns, so the test avoids
        ' calling Close on nothing.
        If Not rs Is Nothing Then : rs.Close() : End If
        rs = Nothing
        Sql = ""
        '
        On Error GoTo 0
        Exit Function
Erro_Pesquisa:
        iResp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Termo de Rescisão")
        ' CR_TrataErros decides the outcome: 4 retries the failing statement, 5 skips it, and any
        ' other answer returns -1 through Saida.
        Select Case iResp
            Case 4      'Exibir a mensagem e tratar o erro
                Resume
            Case 5      'retornar a mensagem de erro para que seja exibida
                Resume Next
        End Select
        fPesqPrRmgFil = -1 'Ocorreu uma crítica
        '
        Resume Saida
        '
    End Function

    ''' <summary>
    ''' Fills the preposto name, RG and cargo boxes for the chosen branch using the same three-step
    ''' fallback for each. Example for the name: branch code 43 (first argument 2) is tried first.
    ''' If it is blank, code 33 at first argument 1 is tried, but its answer is thrown away for the
    ''' four listed custom IDs. If the value is still blank, code 33 at first argument 0 is used.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        '
        Dim TT As String = ""
        '
        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If
        '
        ' SE NÃO EXISTIR OS VALORES DE NOME DO PREPOSTO, RG, CPF E CARGO CADASTRADO PARA A FILIAL SELECIONADA, LISTAR OS VALORES ASSOCIADOS A EMPRESA
        TT = ""
        ' With no branch selected, iNroFilial is -1 and this lookup runs with that number.
        CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 43, TT)
        If Trim(TT) = "" Then
            ' OBTÉM OS PARÂMETROS GERAIS DE FOLHA DE PAGAMENTO
            CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 33, TT)
            ' Clearing TT forces the step below, so for these custom IDs the first-argument-1
            ' value is never shown.
            If CR77LibLogin.HSIS.CustomID = "CST0038" Or CR77LibLogin.HSIS.CustomID = "CST0033" Or CR77LibLogin.HSIS.CustomID = "CST0019" Or CR77LibLogin.HSIS.CustomID = "CST0046" Then
                TT = ""
            End If
        End If
        If Trim(TT) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(0, CR77LibLogin.HSIS.CodEmpresa, 0, 33, TT)
        End If
        ' The untrimmed value is shown, so spaces around a found value are kept.
        txNomePreposto.Text = TT
        '
        TT = ""
        ' Same chain as above for the RG: branch code 44, then code 34.
        CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 44, TT)
        If Trim(TT) = "" Then
            ' OBTÉM OS PARÂMETROS GERAIS DE FOLHA DE PAGAMENTO
            CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 34, TT)
            If CR77LibLogin.HSIS.CustomID = "CST0038" Or CR77LibLogin.HSIS.CustomID = "CST0033" Or CR77LibLogin.HSIS.CustomID = "CST0019" Or CR77LibLogin.HSIS.CustomID = "CST0046" Then
                TT = ""
            End If
        End If
        If Trim(TT) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(0, CR77LibLogin.HSIS.CodEmpresa, 0, 34, TT)
        End If
        txRGPreposto.Text = TT
        '
        TT = ""
        ' Same chain for the cargo: branch code 45, then code 35.
        CR77Lib.oFAD.CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 45, TT)
        If Trim(TT) = "" Then
            ' OBTÉM OS PARÂMETROS GERAIS DE FOLHA DE PAGAMENTO
            CR77Lib.oFAD.CR_fGetParamGEF(1, CR77LibLogin.HSIS.CodEmpresa, 0, 35, TT)
            If CR77LibLogin.HSIS.CustomID = "CST0038" Or CR77LibLogin.HSIS.CustomID = "CST0033" Or CR77LibLogin.HSIS.CustomID = "CST0019" Or CR77LibLogin.HSIS.CustomID = "CST0046" Then
                TT = ""
            End If
        End If
        If Trim(TT) = "" Then
            CR77Lib.oFAD.CR_fGetParamGEF(0, CR77LibLogin.HSIS.CodEmpresa, 0, 35, TT)
        End If
        txCargoPreposto.Text = TT
        '
    End Sub
	
	''' <summary>
	''' Runs the whole print. Validation and mask lookups come first, so a failure there leaves the
	''' work tables untouched. After that, every exit path resets the mouse pointer.
	''' </summary>
	Private Sub sImprime()
		'
		Dim iEMD As Short
		Dim iLoop As Short
		Dim dtDataInicio As Object
		Dim dtDataTermino As Object
		Dim sMaskCEI As String = ""
		Dim sMaskFilial As String = ""
		Dim sMaskCPF As String = ""
		Dim sMaskPIS As String = ""
		
		Dim sMaskImpCPF As String = ""
        Dim sMaskImpFilial As String = ""
        Dim sMaskImpCEI As String = ""
        Dim sMaskImpPIS As String = ""

        Dim KMaskPIS As String = ""
        Dim KMaskCEI As String = ""
        Dim KmaskCPF As String = ""
        Dim KmaskFilial As String = ""

		Dim CT As Short
		Dim fQtdeLinhasQuadro As Short
		Dim fQtdeLinhasQuadro1 As Short
        Dim fQtdeLinhasQuadro2 As Short
		Dim iUltimaPagDet As Short
		Dim iMaiorPag As Short
		Dim eTotProv As Double
		Dim eTotDesc As Double
		Dim eLiquido As Double
		Dim eMaiorRem As Double
		Dim eREMCAGED As Double
		
		On Error GoTo Erro_Impressao
		'
		If Not VBLibrary.VB6Methods.IsDate6(txeDataInicio.FormattedText) Then
			CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
			txeDataInicio.SetFocus()
			Exit Sub
		End If
		If Not VBLibrary.VB6Methods.IsDate6(txeDataFinal.FormattedText) Then
			CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
			txeDataFinal.SetFocus()
			Exit Sub
		End If
		' A chosen report name is required only when option 1 (a report picked from the list) is
		' selected.
		If opTermResc(1).Value Then
			If txNmRel.Text = "" Then
				CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
				cmdPLst(1).SetFocus()
				Exit Sub
			End If
		End If
		'
		dtDataInicio = txeDataInicio.FormattedText
		dtDataTermino = txeDataFinal.FormattedText
		'
		If CR77Lib.oModObj.CR_fGetMascEdicao(4, "global", sMaskFilial, sMaskImpFilial) > 0 Then
			CR77Lib.oErr.CR_Msg(30, 16, "Crítica")
			Exit Sub
		End If
		If CR77Lib.oModObj.CR_fGetMascEdicao(5, "global", sMaskCEI, sMaskImpCEI) > 0 Then
			CR77Lib.oErr.CR_Msg(31, 16, "Crítica")
			Exit Sub
		End If
        If CR77Lib.oModObj.CR_fGetMascEdicao(14, "global", sMaskPIS, sMaskImpPIS) > 0 Then
            CR77Lib.oErr.CR_Msg(34, 16, "Crítica")
            Exit Sub
        End If
        If CR77Lib.oModObj.CR_fGetMascEdicao(6, "global", sMaskCPF, sMaskImpCPF) > 0 Then
            CR77Lib.oErr.CR_Msg(30, 64, "Crítica")
            Exit Sub
        End If
        '
        For iLoop = 1 To 30
            Select Case Mid(sMaskImpFilial, iLoop, 1)
                Case " "
                    Exit For
                Case "@"
                    KmaskFilial = KmaskFilial & "X"
                Case "\"
                Case Else
                    KmaskFilial = KmaskFilial + Mid(sMaskImpFilial, iLoop, 1)
            End Select
        Next iLoop
        '
        For iLoop = 1 To 30
            Select Case Mid(sMaskImpCEI, iLoop, 1)
                Case " "
                    Exit For
                Case "@"
                    KMaskCEI = KMaskCEI & "X"
                Case "\"
                Case Else
                    KMaskCEI = KMaskCEI + Mid(sMaskImpCEI, iLoop, 1)
            End Select
        Next iLoop
        '
        For iLoop = 1 To 30
            Select Case Mid(sMaskImpPIS, iLoop, 1)
                Case " "
                    Exit For
                Case "@"
                    KMaskPIS = KMaskPIS & "X"
                Case "\"
                Case Else
                    KMaskPIS = KMaskPIS + Mid(sMaskImpPIS, iLoop, 1)
            End Select
        Next iLoop
        '
        For iLoop = 1 To 30
            Select Case Mid(sMaskImpCPF, iLoop, 1)
                Case " "
                    Exit For
                Case "@"
                    KmaskCPF = KmaskCPF & "X"
                Case "\"
                Case Else
                    KmaskCPF = KmaskCPF + Mid(sMaskImpCPF, iLoop, 1)
            End Select
        Next iLoop
        '
        Me.MousePointer = 11
        ' Rows are keyed by workstation number, so clearing them first keeps leftovers from an
        ' earlier print out of this report without touching other stations' rows.
        oTRH.NroEstacao = CR77LibLogin.HSIS.NroEstacao
        oTRH.Exclui()
        oTRD.NroEstacao = CR77LibLogin.HSIS.NroEstacao
        oTRD.Exclui()
        '
        Dim Xcodsal As String = CR77Lib.oModObj.CR_fGetParamGlobal(10) 'pessoal
        '
        If fPesqPrRmgFil(iNroFilial) = -1 Then
            Me.MousePointer = 0
            Exit Sub
        End If
        '
        With oTRH
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .Competencia = CR77Lib.PC_lCompetencia
            .TpFolha = CR77Lib.PC_sTpFolha
            .DtIniVig = CR77Lib.PC_dDtIniVig
            .DtFimVig = CR77Lib.PC_dDtFimVig
            .FolhaComplem = CR77Lib.PC_iFolhaComplem
            .DataIni = dtDataInicio
            .DataFim = dtDataTermino
            .IdProc = txIdProc.Text
            ' The selected option decides the filter: 0 is the branch, 1 is branch plus lotação, 2
            ' is the person from the selection control, and 5 is the GRPS code. Option 5 applies
            ' only when a code is filled in. If no branch matches, this call sets no Opc or
            ' filter.
            If optOpc(0).Value Then
                .Opc = 0
                .Filial = iNroFilial
            ElseIf optOpc(1).Value Then
                .Opc = 1
                .Filial = iNroFilial
                .Lotac = txLotac.Text
            ElseIf optOpc(2).Value Then
                .Opc = 2
                .CodPessoa = lCodPessoa
            ElseIf optOpc(5).Value And Trim(txCodGRPS.Text) <> "" Then
                .Opc = 5
                .CodGPS = txCodGRPS.Text
            End If
            .TipoFlCalc = CR77Lib.PC_iTipoFlCalc
            '
            .TotalSet = True
            ' MontaSet opens the set of selected people; Retorno 0 means a current row exists, and
            ' LeProximo at the end of the loop advances it.
            .MontaSet()
            If .Retorno <> 0 Then
                VBLibrary.VB6Methods.MsgBox6("Nenhum colaborador foi selecionado Header!", MsgBoxStyle.Critical, "Crítica")
                Me.MousePointer = 0
                Exit Sub
            End If
        End With

        ' One pass per person. Counters and totals are reset here so that values never carry over
        ' from the previous person.
        Do While oTRH.Retorno = 0
            'Incializa as variáveis de controle
            iEMD = 1
            iUltimaPagDet = 1
            fQtdeLinhasQuadro1 = 0
            fQtdeLinhasQuadro2 = 0
            fQtdeLinhasQuadro = 0
            eTotProv = 0
            eTotDesc = 0
            eLiquido = 0
            eMaiorRem = 0
            eREMCAGED = 0
            ' 
            With oTRD
                .CodPessoa = oTRH.CodPessoa
                .Competencia = CR77Lib.PC_lCompetencia
                .TpFolha = CR77Lib.PC_sTpFolha
                .DtIniVig = CR77Lib.PC_dDtIniVig
                .FolhaComplem = CR77Lib.PC_iFolhaComplem
                '
                .TotalSet = True
                ' A person with no detail rows aborts the whole print, but headers already saved
                ' for earlier people stay in the work tables.
                .MontaSet()
                If .Retorno <> 0 Then 'Fim da tabela
                    VBLibrary.VB6Methods.MsgBox6("Nenhum colaborador foi selecionado Detalhe!", MsgBoxStyle.Critical, "Crítica")
                    Me.MousePointer = 0
                    Exit Sub
                End If
            End With

            Do While oTRD.Retorno = 0 'Fim da tabela
                ' Rows tagged TOTPROV, TOTDESC, LIQUIDO, MAIORREM or REMCAGED hold totals for the
                ' header. The match ignores case, and a later row with the same tag overwrites the
                ' earlier one.
                If UCase(oTRD.Vinculacao) = "TOTPROV" Then
                    eTotProv = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "TOTDESC" Then
                    eTotDesc = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "LIQUIDO" Then
                    eLiquido = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "MAIORREM" Then
                    eMaiorRem = oTRD.ValorMonetario
                ElseIf UCase(oTRD.Vinculacao) = "REMCAGED" Then
                    eREMCAGED = oTRD.ValorMonetario
                End If
                'Proventos
                If oTRD.Tipo = "P" Then
                    'Controle de Originação do quadro e quantidade de linhas do mesmo.
                    fQtdeLinhasQuadro1 = fQtdeLinhasQuadro1 + 1
                    If fQtdeLinhasQuadro1 > 29 Then 'Verifica se esgotaram-se as linhas desse quadro
                        fQtdeLinhasQuadro1 = 1 'Setando o numero de linhas par 1 linha e incrementa uma pagina
                        iEMD = iEMD + 1
                    End If
                    '
                    If fQtdeLinhasQuadro1 = 5 Then
                        oTRD.TituloQuadro = "DISCRIMINAÇAO"
                    ElseIf fQtdeLinhasQuadro1 = 11 Then
                        oTRD.TituloQuadro = "DAS"
                    ElseIf fQtdeLinhasQuadro1 = 17 Then
                        oTRD.TituloQuadro = "VERBAS"
                    ElseIf fQtdeLinhasQuadro1 = 23 Then
                        oTRD.TituloQuadro = "RESCISÓRIAS"
                    Else
                        oTRD.TituloQuadro = ""
                    End If
                    '
                    With oTRD
                        .NroEstacao = CR77LibLogin.HSIS.NroEstacao
                        .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                        .CodPessoa = oTRH.CodPessoa
                        .NroPagina = iEMD
                        .NroLinha = fQtdeLinhasQuadro1
                        ' Proventos fill the first column (CodRubrica1/Referencia1/Valor1) and
                        ' zero the second.
                        .CodRubrica1 = .CodigoRubrica
                        .Referencia1 = .ValorReferencia
                        .Valor1 = .ValorMonetario
                        .CodRubrica2 = 0
                        .Referencia2 = 0
                        .Valor2 = 0
                        ' BuscaChave decides the mode: Salva(2, 1) when the key is found,
                        ' otherwise Salva(1, 1). The second argument marks the provento column.
                        If .BuscaChave() Then
                            .Salva(2, 1)
                        Else
                            .Salva(1, 1)
                        End If
                    End With
                'Descontos
                ElseIf oTRD.Tipo = "D" Then
                    'Controle de Originação do quadro
                    fQtdeLinhasQuadro2 = fQtdeLinhasQuadro2 + 1
                    If fQtdeLinhasQuadro2 > 29 Then 'Verifica se esgotaram-se as linhas desse quadro
                        fQtdeLinhasQuadro2 = 1 'Setando o retorno para 1 linha no quadro e mais uma pagina
                        iUltimaPagDet = iUltimaPagDet + 1
                    End If
                    '
                    If fQtdeLinhasQuadro2 = 5 Then
                        oTRD.TituloQuadro = "DISCRIMINAÇAO"
                    ElseIf fQtdeLinhasQuadro2 = 11 Then
                        oTRD.TituloQuadro = "DAS"
                    ElseIf fQtdeLinhasQuadro2 = 17 Then
                        oTRD.TituloQuadro = "VERBAS"
                    ElseIf fQtdeLinhasQuadro2 = 23 Then
                        oTRD.TituloQuadro = "RESCISÓRIAS"
                    Else
                        oTRD.TituloQuadro = ""
                    End If
                    '
                    With oTRD
                        .NroEstacao = CR77LibLogin.HSIS.NroEstacao
                        .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                        .CodPessoa = oTRH.CodPessoa
                        .NroPagina = iUltimaPagDet
                        .NroLinha = fQtdeLinhasQuadro2
                        ' Descontos zero the first column and fill the second; the second Salva
                        ' argument is 2.
                        .CodRubrica1 = 0
                        .Referencia1 = 0
                        .Valor1 = 0
                        .CodRubrica2 = .CodigoRubrica
                        .Referencia2 = .ValorReferencia
                        .Valor2 = .ValorMonetario
                        '
                        If .BuscaChave() Then
                            .Salva(2, 2)
                        Else
                            .Salva(1, 2)
                        End If
                    End With
                End If
                '
                oTRD.LeProximo()
            Loop
            'Completa as linhas restantes dos quadros.
            If iEMD > iUltimaPagDet Or (iEMD = iUltimaPagDet And fQtdeLinhasQuadro1 > fQtdeLinhasQuadro2) Then
                fQtdeLinhasQuadro = fQtdeLinhasQuadro1
            Else
                fQtdeLinhasQuadro = fQtdeLinhasQuadro2
            End If
            '
            If iEMD > iUltimaPagDet Then
                iMaiorPag = iEMD
            Else
                iMaiorPag = iUltimaPagDet
            End If

            For CT = fQtdeLinhasQuadro + 1 To 29
                If CT = 5 Then
                    oTRD.TituloQuadro = "DISCRIMINAÇAO"
                ElseIf CT = 11 Then
                    oTRD.TituloQuadro = "DAS"
                ElseIf CT = 17 Then
                    oTRD.TituloQuadro = "VERBAS"
                ElseIf CT = 23 Then
                    oTRD.TituloQuadro = "RESCISÓRIAS"
                Else
                    oTRD.TituloQuadro = ""
                End If
                '
                With oTRD
                    .NroEstacao = CR77LibLogin.HSIS.NroEstacao
                    .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                    .CodPessoa = oTRH.CodPessoa
                    .NroPagina = iMaiorPag
                    .NroLinha = CT
                    .CodRubrica1 = 0
                    .Referencia1 = 0
                    .Valor1 = 0
                    .CodRubrica2 = 0
                    .Referencia2 = 0
                    .Valor2 = 0
                    If .BuscaChave() Then
                        .Salva(2, 2)
                    Else
                        .Salva(1, 2)
                    End If
                End With
            Next CT
            '
            With oTRH
                .NroEstacao = CR77LibLogin.HSIS.NroEstacao
                .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                .CodPessoa = oTRH.CodPessoa
                ' Options 0 and 1 both take the MAIORREM total; any other choice takes REMCAGED.
                If opAprRem(0).Value Then
                    .RemFinsResc = eMaiorRem
                ElseIf opAprRem(1).Value Then
                    .RemFinsResc = eMaiorRem
                Else
                    .RemFinsResc = eREMCAGED
                End If
                ' The Double value is used when non-zero, else the Integer value, else 0. A person
                ' without the field also gets 0.
                If oEstCUs.BuscaValorCmpUsr(oTRH.CodPessoa, Val(Trim(Xcodsal))) Then
                    If oEstCUs.VcuValorDbl <> 0 Then
                        .PensaoAlim = oEstCUs.VcuValorDbl
                    ElseIf oEstCUs.VcuValorInt <> 0 Then
                        .PensaoAlim = oEstCUs.VcuValorInt
                    Else
                        .PensaoAlim = 0
                    End If
                Else
                    .PensaoAlim = 0
                End If
                .totProv = eTotProv
                .totDesc = eTotDesc
                .TotLiq = eLiquido
                '
                .Valor1 = 0
                .Valor2 = 0
                .Valor3 = 0
                .Valor4 = 0
                .Valor5 = 0
                .TotPag = iMaiorPag
                ' TipoSal is 1 only for opAprRem(0); every other choice stores 2.
                If opAprRem(0).Value Then
                    .TipoSal = 1
                Else
                    .TipoSal = 2
                End If
                '
                If .BuscaChave() Then
                    .Salva(2)
                Else
                    .Salva(1)
                End If
            End With
            oTRH.LeProximo()
        Loop

        ' Runs after all work rows are written and before the report is opened.
        Call sOcupaTempo()
		'
		Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
		Dim TT As String = ""
		' Builds a report selection formula in the report engine's syntax. The date bound is
		' rebuilt as Date(year, month, day) from PC_dDtIniVig. The station test ties the report to
		' the rows this run just wrote.
		TT = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
		TT = TT & " and {FICHAFINANC_HEADER.fihDataCompet} =" & CR77Lib.PC_lCompetencia
		TT = TT & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & CR77Lib.PC_sTpFolha & "'"
		TT = TT & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(CDate(CR77Lib.PC_dDtIniVig)) & "," & Month(CDate(CR77Lib.PC_dDtIniVig)) & "," & DateAndTime.Day(CDate(CR77Lib.PC_dDtIniVig)) & ")"
		TT = TT & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & CR77Lib.PC_iFolhaComplem
		TT = TT & " and {TERMO_RESC_HEADER.trhNroEstacao} = " & CR77LibLogin.HSIS.NroEstacao
		Report1.SelectionFormula = TT
		' Single quotes are doubled in these user-typed values so they cannot end the formula's
		' string literal early. The number after each formula is its slot, 0 to 9.
		Report1.SetFormula("NomEmpr= '" & Replace(CR77LibLogin.HSIS.NomeEmpresa, "'", "''") & "'", 0)
        Report1.SetFormula("maskImpPIS= '" & KMaskPIS & "'", 1)
        Report1.SetFormula("maskImpFilial= '" & KmaskFilial & "'", 2)
        Report1.SetFormula("maskImpCEI= '" & KMaskCEI & "'", 3)
        Report1.SetFormula("maskImpCPF= '" & KmaskCPF & "'", 4)
        Report1.SetFormula("CodAtivEcon= '" & cod_ativ & "'", 5)
        Report1.SetFormula("NomePreposto= '" & Replace(txNomePreposto.Text, "'", "''") & "'", 6)
        Report1.SetFormula("RGPreposto= '" & Replace(txRGPreposto.Text, "'", "''") & "'", 7)
        Report1.SetFormula("CargoPreposto= '" & Replace(txCargoPreposto.Text, "'", "''") & "'", 8)
        Report1.SetFormula("P_CstGlb= '" & CR77LibLogin.HSIS.CustomID & "'", 9)
        '
        If opTermResc(0).Value Then
            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrcrn", False, 0)
        Else
            Report1.ReportFileName = semdCodRelat
        End If
        '
		If Report1.Action(1) = False Then
			CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If
		'
		Me.MousePointer = 0
		'
		Exit Sub
		'
Erro_Impressao: 
		'
		Select Case Err.Number
			Case 20504
				CR77Lib.oErr.CR_Msg(218, 64, "Impressão")
			Case 20506
				CR77Lib.oErr.CR_Msg(216, 64, "Impressão")
			Case 20510
				CR77Lib.oErr.CR_Msg(217, 64, "Impressão")
			Case 20515
				CR77Lib.oErr.CR_Msg(219, 64, "Impressão")
			Case 20533
				Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Impressão")
			Case Else
				Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Impressão")
		End Select
		Me.MousePointer = 0
		Exit Sub
	End Sub
	
	''' <summary>
	''' Reads every row of BANCO_AGENCIA in code order and counts them in xTemp; the rows themselves
	''' are not kept.
	''' </summary>
	Private Sub sOcupaTempo()
		'OTIMIZA O BANCO DE CONSULTA, SERVE PARA DEIXAR O SQL RODAR MAIS RÁPIDO.
		Dim xTemp As Short
		Dim sSqlTmp As String = ""
		Dim rsTmp As ADODB.Recordset
		'
		On Error GoTo Erro_Tempo
		'
		sSqlTmp = "SELECT * FROM BANCO_AGENCIA"
		sSqlTmp = sSqlTmp & " ORDER BY bcoCodBancoAgencia"
		rsTmp = CR77LibLogin.HSIS.BDConexao.Execute(sSqlTmp)
		'
		Do While Not rsTmp.EOF
			xTemp = xTemp + 1
			rsTmp.MoveNext()
		Loop
Sair: 
		' Skipped when Execute failed and rsTmp was never assigned.
		If Not rsTmp Is Nothing Then
			rsTmp.Close()
		End If
		rsTmp = Nothing
		'
		On Error GoTo 0
		'
		Exit Sub
		'
Erro_Tempo: 
		'
		xTemp = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Rotina de Varredura")
		' Answer 5 skips the failing statement; any other answer ends the routine through Sair.
		If xTemp = 5 Then
			Resume Next
		End If
		Resume Sair
	End Sub
	
	''' <summary>
	''' Sets up the shared pick list PL1 for the clicked button and opens it. Indice carries the
	''' button index, so PL1_Change knows which field to fill, and the hourglass pointer is reset
	''' there or in PL1_TrapError.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)
		Dim TT As String = ""
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		'
		PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
		CR77LibLogin.SetaConexao(PL1.DBConexao)
		PL1.Indice = Index
		Select Case Index
			Case 0 'selecão de  lotacao
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLLotac
				PL1.Titulo = "Lotação"
				PL1.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
				' Limits lotações to the branch last chosen in cbFilial.
				PL1.NroFilial = iNroFilial
				PL1.Restricao = CR77Lib.oModObj.CR_TipoRestricao
				PL1.UserGrupo = CR77LibLogin.HSIS.UsrNivel
				PL1.UserID = CR77LibLogin.HSIS.UsrNome
			Case 1 'Termos de Rescisão
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLFree
				PL1.Titulo = "Termos de Rescisão"
				PL1.Campo1 = "rldCodDetal"
				PL1.Campo2 = "rldDenominacao"
				' For crPLFree lists, Sql holds the FROM/WHERE part while Campo1 and Campo2 give
				' the code and description columns.
				PL1.Sql = "RELDOC_DETAL WHERE rldCodIdent='TERMRESC'"
				PL1.SqlOrdCod = "ORDER BY rldCodDetal ASC"
				PL1.SqlOrdAlfa = "ORDER BY rldDenominacao ASC"
            Case 2 'ID do processo de Seleção (Seleção de Candidatos)
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLFree
                PL1.Titulo = "Identificação de Seleção"
                PL1.TituloCol2 = "Cód. Empresa"
				' DISTINCT drops repeated selection IDs, because the join gives one row per
				' person.
				PL1.Campo1 = "DISTINCT rscIdSelecao"
                PL1.Campo2 = "mteCodEmpresa"
                TT = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
                ' Joins the two tables on the person code, for this company, non-candidates only,
                ' and the rescission competência PC_lCompetOrig.
                TT = TT & " WHERE mteCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "'"
                TT = TT & " AND mteCandidato=0"
                TT = TT & " AND mteCodPessoa=rscCodPessoa"
                TT = TT & " AND rscCompetRescisao=" & CR77Lib.PC_lCompetOrig
                PL1.Sql = TT
                PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"
			Case 3 'GRPS
				PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLFree
				PL1.Titulo = "Grps"
				PL1.Campo1 = "grpCodGRPS"
				PL1.Campo2 = "grpDenominacao"
				' Lists only GRPS of this company whose grpHabilitado is 0 or null.
				PL1.Sql = "GPRS WHERE grpCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
				PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
				PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
		End Select
		PL1.Ativa()
	End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Call CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub
	
	''' <summary>
	''' A positive answer stores the chosen person and selects option 2. A negative one resets
	''' lCodPessoa to -1 and moves the choice back to option 0, if option 2 was selected, so that
	''' sImprime never filters by an empty person.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		VBLibrary.VB6Methods.DoEvents6()
		If Status Then 'Em caso de resposta positiva
			With CRMATR1
				lCodPessoa = .CR_oCodPessoa
			End With
			optOpc(2).Enabled = True
			optOpc(2).Value = True
		Else 'Em caso de resposta negativa.
			lCodPessoa = -1
			optOpc(2).Enabled = False
			If optOpc(2).Value Then
				optOpc(0).Value = True
			End If
		End If
	End Sub
	
	''' <summary>
	''' Routes toolbar keys: "SAI" closes the form and "IMPRIME" runs sImprime; errors from either
	''' are shown here.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error GoTo Erro_Click 'Ativa o tratamento de erro
		Select Case Button.Key 'Carrega qual botão foi clicado
			Case "SAI" 'Quando for opção SAI
				VBLibrary.VB6Methods.Unload6(Me) 'Encerra a Operação com a Janela
			Case "IMPRIME"
				Call sImprime() 'Imprime relatório
		End Select
		Exit Sub
Erro_Click: 
		Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
	End Sub
	
	Private Sub Form_Activate() Handles MyBase.Activate
		' Without a folha type in PC_sTpFolha the work-table filters and selection formula have no
		' value to use, so the form closes.
		If VBLibrary.VB6Methods.Len6(CR77Lib.PC_sTpFolha) = 0 Then
			CR77Lib.oErr.CR_Msg(131, 16, "Emissão da Folha de Pagamento")
			VBLibrary.VB6Methods.Unload6(Me)
		End If
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		'
		CR77Lib.setaHelpContextID(Me)
		'
		Me.Icon = CR77LibView.FMDI.Icon
		Me.Top = 20
		Me.Left = 50

		' Counts this form as an active process; Form_Unload subtracts one, including when the
		' form closes because CR_fStartMATRIC fails below.
		CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1
		'
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        '
        '
        With oTRH
            ' Each data object gets the session connection and database class before any query
            ' runs.
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        With oTRD
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        With oEstCUs
            CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With
        '
        ' Carrega o Report
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        '
        Call CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)
        ' The date boxes start at the current vigência; sImprime reads them back as the report's
        ' start and end dates.
        txeDataInicio.Text = CR77Lib.PC_dDtIniVig
		txeDataFinal.Text = CR77Lib.PC_dDtFimVig
		'
		lCodPessoa = -1
		'
		'seleção de matricula
		With CRLibMatric.MATRIC
			.Cadastro = CRSelMat80.crEnumTipoCadastro.crCadPess
			.Pessoa = CRSelMat80.crEnumTipoPessoa.crFisica
			.Situacao = CRSelMat80.crEnumUltimaSituacao.crTodas
			.PermiteSelecao = True
			.TituloQuadro = "Emissão Individual"
		End With
        If CRLibMatric.CR_fStartMATRIC(CRMATR1) = False Then
            VBLibrary.VB6Methods.Unload6(Me)
        End If
        '
    End Sub
    '
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1
    End Sub
	
	''' <summary>
	''' Option 0 (standard report) disables the report pick list and clears its name. semdCodRelat
	''' is left as is, but sImprime ignores it while option 0 is selected.
	''' </summary>
	Private Sub opTermResc_Click(ByRef Index As Short)
		If opTermResc(0).Value Then
			cmdPLst(1).Enabled = False
			txNmRel.Text = ""
		Else
			cmdPLst(1).Enabled = True
		End If
	End Sub
	
	''' <summary>
	''' Writes the picked values into the field for the pick list given by Indice. Choosing a
	''' lotação selects option 1, and choosing a GRPS enables and selects option 5. A cancel on the
	''' GRPS list clears the code, so option 5 is skipped in sImprime.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		If Status Then
			Select Case Indice
				Case 0
					txLotac.Text = PL1.Retorno1
					optOpc(1).Value = True
				Case 1
                    ' Retorno1 is the report code used as the file name, and Retorno2 is the name
                    ' shown to the user.
                    semdCodRelat = PL1.Retorno1
					txNmRel.Text = PL1.Retorno2
                Case 2
                    txIdProc.Text = PL1.Retorno1
                Case 3
                    txCodGRPS.Text = PL1.Retorno1
                    optOpc(5).Enabled = True
                    optOpc(5).Value = True
            End Select
		Else
			Select Case Indice
				Case 3 'GRPS
					txCodGRPS.Text = ""
			End Select
		End If
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Shows the pick list's error and restores the pointer that cmdPLst_Click set to hourglass.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Call CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
	End Sub
End Class
