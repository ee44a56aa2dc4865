' Prints the payroll report from a form where the user picks a scope (company, branch, lotação,
' GPS code, one collaborator or a hand-picked list), a grouping, and either the standard report or
' a user report. sImprime checks these choices and builds a record selection formula from the form
' state and the global PC_* payroll parameters. It then sets the report formulas and file name and
' runs Report1. The pick list PL1 and the matrícula selector CRMATR1 return their results through
' events into lCodPessoa, sListaCodPes, semdCodRelat and the text boxes. Form_Load must run first,
' because it creates Report1 and starts the selector; Form_Activate closes the form when no
' payroll type is loaded.
Imports VBLibrary

Friend Class f76FolhaPagImprime
	Inherits VBLibrary.VB6Form
	'**************************************************************
	'  NOME DO FORMULÁRIO = F76FOLHAPAGIMPRIME
	'--------------------------------------------------------------
	' OBJETIVO = Menu do programa Folha de Pagamento
	'--------------------------------------------------------------
 
	Dim lCodPessoa As Integer
	''' <summary>
	''' Branch number used by the branch, lotação and GPS filters and by the lotação pick list. It
	''' is -1 when the combo has no selection and stays 0 until the combo is first clicked.
	''' </summary>
	Dim iNroFilial As Short
	Dim sTipoPessoa As String = ""
	''' <summary>
	''' Code of the user report chosen in pick list index 2. sImprime passes it to
	''' CR_f76GetNomeExtRel to resolve the report file name.
	''' </summary>
	Dim semdCodRelat As String = ""
    ''' <summary>
    ''' The CGC/CPF and CEI mask pairs are passed to CR_fGetMascEdicao in sImprime. Only the Format
    ''' values are then turned into print masks.
    ''' </summary>
    Dim CgcFormat As String = ""
    Dim CgcMask As String = ""
    Dim CeiMask As String = ""
    Dim CeiFormat As String = ""
    ''' <summary>
    ''' Comma-separated person codes, for example "12,57", built up in CRMATR1_Resposta and inserted
    ''' into an "in [...]" condition. cmdLimpaColab_Click and optOpc_Click reset it to empty, and
    ''' sImprime refuses option 6 while it is empty.
    ''' </summary>
    Dim sListaCodPes As String = ""

    'Apoio para Relatórios
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Keeps iNroFilial in step with the combo, reading the branch number from ItemData rather than
    ''' from the list position.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click

        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

    End Sub

	''' <summary>
	''' The order of steps matters: the checks exit before the hourglass is set, the masks are built
	''' before the formulas that use them, and the selection formula is complete before Action runs.
	''' Any runtime error jumps to TrataErro, which restores the cursor.
	''' </summary>
	Private Sub sImprime()
		'---------------------------------------------------------------------------------------
		' OBJETIVO = Escolher o relatório de acordo com os parâmetros selecionados.
		'---------------------------------------------------------------------------------------
		
		Dim sNmRelatorio As String
		Dim sLoc As String
		Dim J As Short

		Dim sMaskEsq As String
		Dim maskImpressao As String
		Dim maskImpCEI As String

        Dim TipoRestricao As String

        'Campos para selecao de datas
        Dim Ano As Object
        ' Ano and Mes hold the start and end date texts, not a year and a month. They are read
        ' only when the rescission date range is added to the filter.
        Dim Mes As Object
		
		On Error GoTo TrataErro
	
        'Colaborador selecionado
        If optOpc(6).Value = True And sListaCodPes = "" Then
            oErr.CR_Msg(190, 64, "Crítica")
            Exit Sub
        End If
        '---------------------------------------------------------------------------------------
		' Caso nao tenha preenchido o nome do relatório do usuário, emite crítica
		' o usuário pode escolher até o momento, entre o relatório do usuário e o gerado pelo
		' sistema
		'---------------------------------------------------------------------------------------
		If opFolPg(1).Value = True Then
			If txNmRel.Text = "" Then
				oErr.CR_Msg(24, 64, "Crítica")
				cmdPLst(2).SetFocus()
				Exit Sub
			End If
		End If
		
		'---------------------------------------------------------------------------------------
		' Não sejo emitir por Código GPS usando o report do usuário pois não faz sentido
		' o usuário emitir esta quebra sem o cabeçalho do código GPS. Ele precisa usar a
		' mastigação padrão do sistema
		'---------------------------------------------------------------------------------------
		If opFolPg(1).Value = True And optOpc(5).Value = True Then
			oErr.CR_Msg(367, 64, "Crítica")
			Exit Sub
		End If
		
		'---------------------------------------------------------------------------------------
		' Caso tenha selecionado datas, entao eh obrigatorio informar as datas de rescisao
		'---------------------------------------------------------------------------------------
        If PC_iTipoFlCalc = 3 And opSelDatas(0).Value = True Then
            If VB6Methods.IsDate6(txeDataInicio.Text) = False Then
                oErr.CR_Msg(22, 64, "Crítica")
                txeDataInicio.SetFocus()
                Exit Sub
            End If

            If VB6Methods.IsDate6(txeDataFinal.Text) = False Then
                oErr.CR_Msg(22, 64, "Crítica")
                txeDataFinal.SetFocus()
                Exit Sub
            End If

            Ano = txeDataInicio.Text
            Mes = txeDataFinal.Text
        End If

        'Buscando a máscara para a edição do CgcCpf
        If oModObj.CR_fGetMascEdicao(4, "global", CgcMask, CgcFormat) > 0 Then
            oErr.CR_Msg(30, 16, "Crítica")
            Exit Sub
        End If

        'Buscando a máscara para a edição do cei nos formulários
        If oModObj.CR_fGetMascEdicao(5, "global", CeiMask, CeiFormat) > 0 Then
            oErr.CR_Msg(31, 16, "Crítica")
            Exit Sub
        End If

        'Tratamento para a mascara pra impressao no relatório
        For J = 1 To 30
            sMaskEsq = Mid(CgcFormat, J, 1)
            If sMaskEsq = " " Then
                Exit For
            ElseIf sMaskEsq = "@" Then
                maskImpressao = maskImpressao & "X"
            ElseIf sMaskEsq <> "\" Then
                maskImpressao = maskImpressao & Mid(CgcFormat, J, 1)
            End If
        Next J

        'Tratamento para a máscara do CEI na impressão do relatório
        For J = 1 To 30
            sMaskEsq = Mid(CeiFormat, J, 1)
            If sMaskEsq = " " Then
                Exit For
            ElseIf sMaskEsq = "@" Then
                maskImpCEI = maskImpCEI & "X"
            ElseIf sMaskEsq <> "\" Then
                maskImpCEI = maskImpCEI & Mid(CeiFormat, J, 1)
            End If
        Next J
		'---------------------------------------------------------------------------------------
		' Inicio da rotina de impressao dos relatorios
		'---------------------------------------------------------------------------------------
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Both branches log on with the same connection data. The user-report branch also resolves
        ' the external file name first.
        If opFolPg(0).Value = True Then
            Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        Else
            sNmRelatorio = CR77Lib.oModObj.CR_f76GetNomeExtRel("FOLHAPAG", semdCodRelat)
            Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
        End If

        sLoc = ""
        ' When optOpc(4) is selected, the company condition is left out, so headers of any company
        ' can match. Form_Load and optQuebra_Click enable that option only when CR_Restricao is 0.
        If optOpc(4).Value = False Then
            sLoc = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "
        End If
        ' Rows with an empty company code are also accepted for payroll types and rubrics, so
        ' shared entries are included.
        sLoc = sLoc & "{TIPOFOLHA.tflCodEmpresa} in ['" & P_EmpTpFolha & "', '']"
        sLoc = sLoc & " and {RUBRICA.rubCodEmpresa} in ['" & P_EmpRubrica & "', '']"
        sLoc = sLoc & " and {FICHAFINANC_HEADER.fihDataCompet} =" & CStr(PC_lCompetencia)
        sLoc = sLoc & " and {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & PC_sTpFolha & "'"
        ' For characteristic 4 the start of validity must match PC_dDtIniVig exactly; for every
        ' other value it only has to be on or after that date.
        If PC_iFolhaComplem = 4 Then
            sLoc = sLoc & " and {FICHAFINANC_HEADER.fihDtInicVigencia} = " & "Date(" & Year(CDate(PC_dDtIniVig)) & "," & Month(CDate(PC_dDtIniVig)) & "," & DateAndTime.Day(CDate(PC_dDtIniVig)) & ")"
        Else
            sLoc = sLoc & " and {FICHAFINANC_HEADER.fihDtInicVigencia} >= " & "Date(" & Year(CDate(PC_dDtIniVig)) & "," & Month(CDate(PC_dDtIniVig)) & "," & DateAndTime.Day(CDate(PC_dDtIniVig)) & ")"
        End If

        sLoc = sLoc & " and {FICHAFINANC_HEADER.fihCaracFolha} = " & CStr(PC_iFolhaComplem)

        If optOpc(1).Value = True Then 'filial
            sLoc = sLoc & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial)
        End If
        If optOpc(2).Value = True Then 'lotação
            sLoc = sLoc & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial)
            sLoc = sLoc & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & txLotac.Text & "'"
        End If
        If optOpc(5).Value = True Then
            sLoc = sLoc & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(iNroFilial)
            ' The GRPS code from the text box is inserted without quotes, so it is compared as a
            ' number.
            sLoc = sLoc & " and {FICHAFINANC_HEADER.fihCodGRPS} = " & txCodGRPS.Text
        End If

        If optOpc(3).Value = True Then 'colaborador
            sLoc = sLoc & " AND {FICHAFINANC_HEADER.fihCodPessoa} =" & CStr(lCodPessoa)
        End If

        If optOpc(6).Value = True Then 'Colaboradores selecionados uma a uma
            sLoc = sLoc & " AND {FICHAFINANC_HEADER.fihCodPessoa} in [" & sListaCodPes & "]"
        End If


        ' Adds the rescission date range from Ano to Mes, for example Date(2020,1,1) to
        ' Date(2020,1,31). The date frame is enabled only when PC_iTipoFlCalc is 3.
        If opSelDatas(0).Value = True Then
            sLoc = sLoc & " AND {PESSOA_FIS_FUNC.pffDtRescisao} in " & "Date(" & Year(CDate(Ano)) & "," & Month(CDate(Ano)) & "," & DateAndTime.Day(CDate(Ano)) & ") to " & " Date(" & Year(CDate(Mes)) & "," & Month(CDate(Mes)) & "," & DateAndTime.Day(CDate(Mes)) & ")"
        End If

        ' When PC_iTipoFlCalc is 2, no upper bound is placed on the end of validity.
        If PC_iTipoFlCalc <> 2 Then
            sLoc = sLoc & " AND {FICHAFINANC_HEADER.fihDtFimVigencia} <= " & "Date(" & Year(CDate(PC_dDtFimVig)) & "," & Month(CDate(PC_dDtFimVig)) & "," & DateAndTime.Day(CDate(PC_dDtFimVig)) & ")"
        End If

        ' The user's branch or lotação access restriction is appended last, after all the
        ' conditions built above.
        TipoRestricao = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
        sLoc = sLoc & TipoRestricao
        Report1.SelectionFormula = sLoc
		
        ' Formula slots 0 to 3 are filled by position. Report1 lives as long as the form, so slots
        ' 2 and 3 are cleared for the rrflpg layout, which stops masks from an earlier grouped run
        ' being left behind.
        Report1.SetFormula("NomEmpr= '" & HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("DtCompetAux= '" & PC_lCompetencia & "'", 1)
		
		If optQuebra(0).Value = True Then
			Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrflpg", False, 0)
            Report1.SetFormula("", 2)
            Report1.SetFormula("", 3)
		Else
			Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrflgr", False, 0)
            Report1.SetFormula("maskImpFilial= '" & maskImpressao & "'", 2)
            Report1.SetFormula("maskImpCEI= '" & maskImpCEI & "'", 3)
		End If
		
		' A user report replaces the file name chosen by the grouping, but it keeps the formulas
		' set above.
		If opFolPg(0).Value = False Then
			Report1.ReportFileName = sNmRelatorio
		End If
		
        ' Action(1) returning False reports the report manager's own error code and message.
        ' Runtime errors go to TrataErro instead.
        If Not Report1.Action(1) Then
            oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
		
' Known report error numbers are mapped to fixed messages. 20533 and all other numbers go to the
' generic handler.
TrataErro: 
    Select Case Err.Number
        Case 20504
            oErr.CR_Msg(218, 64, "Impressão")
        Case 20506
            oErr.CR_Msg(216, 64, "Impressão")
        Case 20510
            oErr.CR_Msg(217, 64, "Impressão")
        Case 20515
            oErr.CR_Msg(219, 64, "Impressão")
        Case 20533
            oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Impressão")
        Case Else
            oErr.CR_TrataErros(Err.Number, ErrorToString(), vbOKOnly, "Impressão")
    End Select
    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
    ''' <summary>
    ''' Clears the shown registrations and the code list together, so the two stay consistent.
    ''' </summary>
    Private Sub cmdLimpaColab_Click() Handles cmdLimpaColab.Click
        txColabs.Text = ""
        sListaCodPes = ""
    End Sub

	''' <summary>
	''' Sets up PL1 for the pressed button and stores Index so that PL1_Change knows which field to
	''' fill. The hourglass set here is reset in PL1_Change or PL1_TrapError. Index 1 has no case,
	''' so PL1 opens with whatever settings it already had.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		PL1.DBClasse = HSIS.BDClasse
		SetaConexao(PL1.DBConexao)
		'----------------Guarda o indice do botao acionado----------------------------------------
		PL1.Indice = Index
		'-----------------------------------------------------------------------------------------
		
		Select Case Index
			Case 0 'lotação
				PL1.Tipo = CRPLst80.crEnumTipoPickList.PL_TABELAD
				PL1.Titulo = "Lotação"
				PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = iNroFilial
                PL1.Restricao = CR77Lib.oModObj.CR_TipoRestricao
                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome
                                
        Case 2 'Relatórios Livres pelo Usuário
            PL1.Tipo = CRPLst80.crEnumTipoPickList.PL_TABELAA
            PL1.Titulo = "Relatórios Folha de Pagamento"
            PL1.Campo1 = "rldCodDetal"
            PL1.Campo2 = "rldDenominacao"
            PL1.Sql = "RELDOC_DETAL WHERE rldCodIdent='FOLHAPAG'"
            PL1.SqlOrdCod = "ORDER BY rldCodDetal ASC"
            PL1.SqlOrdAlfa = "ORDER BY rldDenominacao ASC"

            Case 3 ' grps
                PL1.Tipo = CRPLst80.crEnumTipoPickList.PL_TABELAA
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' Only GPS codes of the current company whose grpHabilitado is 0 or null are
                ' listed.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"


        End Select
		
		PL1.Ativa()
	End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
		oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
	End Sub

	''' <summary>
	''' Called when the matrícula selector answers. With option 6 the chosen person is appended to
	''' both sListaCodPes and txColabs. Otherwise the single-collaborator option is enabled and
	''' selected.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
		VB6Methods.DoEvents6()
        If Status Then
            lCodPessoa = CRMATR1.CR_oCodPessoa
            If optOpc(6).Value = True Then
                If sListaCodPes = "" Then
                    sListaCodPes &= lCodPessoa
                Else
                    sListaCodPes &= "," & lCodPessoa
                End If

                If txColabs.Text = "" Then
                    txColabs.AppendText(CRMATR1.CR_oMatricula)
                Else
                    txColabs.AppendText(", " & CRMATR1.CR_oMatricula)
                End If
            Else
                optOpc(3).Enabled = True
                optOpc(3).Value = True
            End If
        Else
            ' A failed or cancelled selection sets lCodPessoa to -1 and disables option 3. If
            ' option 3 was selected, the scope falls back to option 0 so that it cannot print with
            ' an invalid person.
            lCodPessoa = -1
            optOpc(3).Enabled = False
            If optOpc(3).Value = True Then
                optOpc(0).Value = True
            End If
        End If
		
	End Sub
	
    ''' <summary>
    ''' Dispatches the toolbar buttons by key. Keys other than SAI and IMPRIME are ignored.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro

        Dim Tecla As String = Button.Key

        Select Case Tecla
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

        Exit Sub
TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub
	
	
	''' <summary>
	''' Runs on every activation. An empty PC_sTpFolha means no payroll type is loaded, and the form
	''' unloads itself.
	''' </summary>
	Private Sub Form_Activate() Handles MyBase.Activate
        'Apaga o Form corrente se Não houver tipo de folha carregada
        If VB6Methods.Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, 16, "Emissão da Folha de Pagamento")
            VB6Methods.Unload6(Me)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Creates Report1 before the preview size is set and before any print. It also applies user
    ''' restrictions to the scope options and sets the defaults: standard report and the first
    ''' grouping.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load

        CR77Lib.setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        Me.Top = 50
        Me.Left = 50

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        '-----------------------------------------------------------------------------
        'Setando as dimensões do form de preview
        '-----------------------------------------------------------------------------

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios()
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        'verificando a restrição do usuário
        If oSegMgr.CR_Restricao = 0 Then
            optOpc(4).Enabled = True
        Else
            optOpc(4).Enabled = False
        End If

        ' verificando se o usuário possui acesso a lotação ou empresa
        If oModObj.CR_TipoRestricao >= 2 Then
            optOpc(5).Enabled = False
            cmdPLst(3).Enabled = False
        End If

        '-----------------------------------------------------------------------------
        'Carregando o cb Filial
        '-----------------------------------------------------------------------------

        CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)

		' The date selection frames are usable only when PC_iTipoFlCalc is 3, and even then the
		' form starts with "no date range" selected.
		If PC_iTipoFlCalc = 3 Then
			opSelDatas(1).Value = True
		Else
			frSelec.Enabled = False
			frDatas.Enabled = False
		End If
		opFolPg(0).Value = True 'relatório padrão como opção default
		optQuebra(0).Value = True
		
		lblLotacao.Caption = ""
		lblGPS.Caption = ""

        '-----------------------------------------------------------------------------
        'Criação do Objeto de Matrícula
        '-----------------------------------------------------------------------------
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.CR_FOLHA
            .Pessoa = CRSelMat80.crEnumTipoPessoa.CR_FISICA
            .Situacao = CRSelMat80.crEnumUltimaSituacao.DEMITIDOS_INCLUSIVE
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        ' If the selector cannot be started, the form unloads, because individual and list
        ' selection depend on it.
        If Not CRLibMatric.CR_fStartMATRIC(CRMATR1) Then
            VB6Methods.Unload6(Me)
        End If
		

	End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    ''' <summary>
    ''' Choosing the standard report disables the user-report pick list and clears its name.
    ''' semdCodRelat is left as it was but is not read in that mode.
    ''' </summary>
    Private Sub opFolPg_Click(ByRef Index As Short)

        '---------------------------------------------------
        'Cod Relatório do usuário é tratado com código livre
        'Deixo apenas um botão de seleção, pros gerados pelo usuário
        '---------------------------------------------------

        If opFolPg(0).Value = True Then 'relatório padrão
            cmdPLst(2).Enabled = False
            txNmRel.Text = ""
        Else
            cmdPLst(2).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Warns as soon as the user-report option gets focus while GPS selection is active, ahead of
    ''' the same check in sImprime.
    ''' </summary>
    Private Sub opFolPg_GotFocus(ByRef Index As Short)
        If Index = 1 And optOpc(5).Value = True Then
            oErr.CR_Msg(367, 64, "Crítica")
        End If

    End Sub

    ''' <summary>
    ''' Option 0 pre-fills the range with the payroll validity dates. The other option removes the
    ''' masks before clearing the text, so the empty value is accepted.
    ''' </summary>
    Private Sub opSelDatas_Click(ByRef Index As Short)
        If Index = 0 Then
            frDatas.Enabled = True
            txeDataInicio.Text = PC_dDtIniVig
            txeDataFinal.Text = PC_dDtFimVig
        Else
            txeDataInicio.Mask = ""
            txeDataFinal.Mask = ""
            txeDataInicio.Text = ""
            txeDataFinal.Text = ""

            frDatas.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Any scope change disables both pick list buttons and clears the lotação, GPS and
    ''' collaborator-list values. It then enables only the button that matches the new scope, so no
    ''' filter value from an earlier scope reaches sImprime.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)

        cmdPLst(0).Enabled = False
        cmdPLst(3).Enabled = False
       
        txLotac.Text = ""
        lblLotacao.Caption = ""
        txCodGRPS.Text = ""
        lblGPS.Caption = ""

        txColabs.Text = ""
        sListaCodPes = ""

        If optOpc(2).Value = True Then
            cmdPLst(0).Enabled = True
        ElseIf optOpc(5).Value = True Then
            cmdPLst(3).Enabled = True
        End If

    End Sub

    Private Sub optQuebra_Click(ByRef Index As Short)
        '----------------------------------------------------------------------------------------------------------
        ' desabilidata opções opção lotação caso a quebra seja por empresa ou filial
        ' e habilitados quando a quebra é por GPS
        '----------------------------------------------------------------------------------------------------------
        If optQuebra(0).Value = True Then 'lotacao habilitada
            optOpc(5).Value = False 'desabilida a selção por GPS
            optOpc(5).Enabled = False
            optOpc(2).Enabled = True

            ' verificando se o usuário possui acesso a lotação ou empresa
            If oSegMgr.CR_Restricao = 0 Then
                optOpc(4).Enabled = True
            Else
                optOpc(4).Enabled = False
            End If


        Else 'Quebra por codigo GPS selecionado
            optOpc(2).Value = False
            optOpc(2).Enabled = False
            ' GPS selection is enabled only when the restriction level is below 2, which matches
            ' the check in Form_Load.
            optOpc(5).Enabled = (oModObj.CR_TipoRestricao < 2)

            If optOpc(4).Value = True Then
                optOpc(0).Value = True
            End If

            optOpc(4).Enabled = False
        End If

        ' Every grouping change ends with branch selection chosen, so the scope is always valid
        ' for the new grouping.
        optOpc(1).Value = True 'selecão por filial

    End Sub

    ''' <summary>
    ''' On a failed pick only the cursor is restored. On success, Indice, which holds the index
    ''' stored in cmdPLst_Click, decides which fields receive Retorno1 and Retorno2.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        '-----------------------------------------------------------------------------------------------
        ' recebe o status de erro e resposta vindos do Pick-list
        '-----------------------------------------------------------------------------------------------
        If Status = False Then
            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        Select Case Indice
            Case 0 'lotação
                txLotac.Text = PL1.Retorno1
                lblLotacao.Caption = PL1.Retorno2
            Case 2 'Relatórios Livres pelo Usuário
                semdCodRelat = PL1.Retorno1
                txNmRel.Text = PL1.Retorno2
            Case 3 'GRPS
                txCodGRPS.Text = CStr(PL1.Retorno1)
                lblGPS.Caption = CStr(PL1.Retorno2)
        End Select

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Shows pick list errors and restores the cursor that cmdPLst_Click changed.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' The date mask is applied only on focus, because opSelDatas_Click clears it to allow empty
    ''' text.
    ''' </summary>
    Private Sub txeDataFinal_GotFocus() Handles txeDataFinal.GotFocus
        txeDataFinal.Mask = "##/##/####"
    End Sub

    Private Sub txeDataInicio_GotFocus() Handles txeDataInicio.GotFocus
        txeDataInicio.Mask = "##/##/####"
    End Sub

   
End Class
