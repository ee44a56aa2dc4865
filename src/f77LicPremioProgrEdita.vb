Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
''' <summary>
''' Screen for one employee's premium-leave programação. lfModoEdicao 1 means inclusion (a new
''' programação) and 0 means editing an existing one. lfVerif 1 means there are changes not yet
''' verified. lfLoading keeps the change handlers quiet while fields are filled in code.
''' </summary>
Friend Class f77LicPremioProgrEdita
    Inherits VBLibrary.VB6Form
	' - Variável que diz: Cancela Operação de Edição / Inclusão de Licença
	Private lfCancela As Short
	' - Variável que diz: o modo de acesso é inclusão
	Private lfModoEdicao As Short
	' - Variável que diz: a tela mudou de estado
	Private lfVerif As Short
	' - Variável que controla o fluxo dos eventos de carga da tela
	Private lfLoading As Boolean
	' - Variável que diz: a última gravação foi concluída
	Private lfSalvou As Boolean
    ' - Variável que guarda o número do período aquisitivo vigente
    Private liNroPer As Short
    ' - Variável que guarda o mês e ano de competência da Licença Prêmio
    Private llCompetLP As Integer
	' - Variável que diz: número de dias contados por antigüidade
	Private DireitoPadrao As Single
	' - Variável que diz: data de admissão do empregado
	Private ldDtAdmin As Object
	' - Variável que diz: saldo de período a gozar de Licença Prêmio
	Private liSaldo As Single
	' - Variável que diz: período aquisitivo de Licença Prêmio em aberto ou a programar
	Private Direito As Single
	' - Variável que diz: quantidade de dias de antecedência para programação da Licença Prêmio
	Private liDiasAntes As Short
    ' - Variável que guarda a opção do tratamento da pecúnia automática para colaboradores com data de admissão anterior ao PAQ
    Private liOptTratamPAQ As Short
	' - Objeto de negócio Programação de Licença Prêmio
	Private oProgLP As New o77LicPremioProgramacao
	' - Objeto de negócio Histórico de Licença Prêmio Gozo
	Private oHistLP As New oHistLicPremioGozo
	' - Código de Afastamento de Licença Prêmio
	Private mCodAfastamentoLP As String = ""
	''' <summary>
	''' Set by Form_Load on error; Form_Activate then unloads the form.
	''' </summary>
	Private Descarrega As Boolean
	''' <summary>
	''' True only while sMostraTela calls CR_SetPessoa. It keeps CRMATR1_Resposta from reloading the
	''' person.
	''' </summary>
	Private SetaNome As Boolean
	Private EmlLimProgLP As Short
    Private bAlterouPeriodoAqs As Boolean
    Private bAlterouCompetPagamento As Boolean
    Private bAlterouDatasFruicao As Boolean
    ''' <summary>
    ''' Enjoyment start of the programação as loaded. The save deletes the absence record at this
    ''' date.
    ''' </summary>
    Private sInicUsofruicaoEdita As String = ""
    ''' <summary>
    ''' Absence code from parameter 69, used to find and delete absence records.
    ''' </summary>
    Private sCodAfastamentoLPEdita As String = ""
    Private sInicUsofruicaoAnterior As String = ""
    ''' <summary>
    ''' Number of marked grid rows. Zero means the next mark must be the first available period.
    ''' </summary>
    Private iRowSelCount As Short
	' - Procedimento interno de alteração de status
	Private Sub cbStatus_Click() Handles cbStatus.Click
		' - Altera o estado da tela
		lfVerif = 1
		' - Filtra a barra de botões
		CRTBAR1.CR_SetBarra("00011")
		' Status code 5 (Judicial) chosen outside a load forces ListIndex 8, which is the item
		' "9 - Reintegração", because the types are added in code order.
		If Not lfLoading AndAlso Trim(VB.Left(cbStatus.List(cbStatus.ListIndex), InStr(cbStatus.List(cbStatus.ListIndex), "-") - 1)) = 5 Then
			cbTipoLicenca.ListIndex = 8
		End If
	End Sub
	' - Procedimento interno de alteração de tipo de licença
	Private Sub cbTipoLicenca_Click() Handles cbTipoLicenca.Click
		' - Altera o estado da tela
		lfVerif = 1
		' - Auxiliar
		Dim iLinha As Short
		' - Filtra o tipo de licença selecionado
		Select Case Trim(VB.Left(cbTipoLicenca.List(cbTipoLicenca.ListIndex), InStr(cbTipoLicenca.List(cbTipoLicenca.ListIndex), "-") - 1))
			' Codes 1, 2, 3, 8 and 10 take enjoyment dates. Codes 4, 5, 6, 7, 11 and 12 take a
			' payment competence instead. Codes 9 and 13 match neither case and leave the fields
			' as they were.
			Case 1, 2, 3, 8, 10
				' - Não permite digitar valor na competência de pagamento
				txeCompetPagto.Text = ""
				txeCompetPagto.Enabled = False
				txeDtIniUsu.Enabled = True
				txeDtFimUsu.Enabled = True
			Case 4, 5, 6, 7, 11, 12
				' - Permite digitar valor na competência de pagamento
				txeCompetPagto.Text = CStr(F_REM.F_plpDataCompet)
				txeCompetPagto.Enabled = True
				' - Limpa datas de fruição
				txeDtIniUsu.Text = ""
				txeDtFimUsu.Text = ""
				txeDtIniUsu.Enabled = False
				txeDtFimUsu.Enabled = False
		End Select
		' Type 7 marks rows by replaying grCot_Click row by row, so the same sequence and avos
		' checks apply as for a user click.
		If Trim(VB6VariantMethods.Left6(cbTipoLicenca.List(cbTipoLicenca.ListIndex), InStr(cbTipoLicenca.List(cbTipoLicenca.ListIndex), "-") - 1)) = 7 Then
			' - Seleciona todos os períodos aquisitivos da grid
			For iLinha = 1 To grCot.Rows - 1
				grCot.Row = iLinha
				grCot.Col = 0
				Call grCot_Click()
			Next
			' Status goes back to the first item, "3 - Usufruido".
			cbStatus.ListIndex = 0
		End If
		' - Filtra a barra de botões
		CRTBAR1.CR_SetBarra("00011")
	End Sub
	' - Procedimento interno de seleção na grid de PAQ's
	' - Muda a cor do PAQ selecionado
	' - Atualiza os dados do PAQ selecionado
	Private Sub grCot_Click() Handles grCot.Click
		' - Última linha selecionada
		Dim i As Short
		' - Auxiliares
		Dim iLinha, iLin As Short
		' - Linha selecionada
		Dim iLinhaSel As Short
		' - Tipo de licença selecionado
		Dim iTipoLicenca As Short
		' The type code is the number before the dash in the item text, so "10 - Gozo Parcelado"
		' gives 10. The same parsing is used for every combo in this form.
		iTipoLicenca = CShort(Trim(VB.Left(cbTipoLicenca.List(cbTipoLicenca.ListIndex), InStr(cbTipoLicenca.List(cbTipoLicenca.ListIndex), "-") - 1)))
		' - Olha para o PAQ selecionado
		grCot.Col = 1
		' RowSel is the clicked row. The loops below move Row and Col and return to it; a click on
		' a row with an empty start cell is ignored.
		iLinhaSel = CShort(grCot.RowSel)
		' - Se não vazio
		If grCot.Text <> "" Then
			' - PAQ já foi indicado como selecionado?
			grCot.Col = 0
			' An unmarked row must pass the checks below. A row that is already marked goes
			' straight to unmarking.
			If grCot.CellPicture IsNot picOk.Picture Then
				' - Não... Se período não foi apurado (exceção: Indenização por Rescisão)
				grCot.Col = 3
				' And binds tighter than Or. A row is refused when it has fewer than 12 avos and
				' the type is not 7, or when it has 0 avos or less. Type 7 can take a row with 4
				' avos, but never one with 0.
				If VB.Val(grCot.Text) < 12 And iTipoLicenca <> 7 Or VB.Val(grCot.Text) <= 0 Then
					GoTo sai_outro
				End If
				' - Só permite selecionar um período apurado em modo de inclusão
				grCot.Col = 4
				' In inclusion mode only rows whose status text starts with 1 (Apurado) can be
				' picked, except for type 7.
				If Not (Trim(VB.Left(grCot.Text, 2)) = 1) And lfModoEdicao = 1 And iTipoLicenca <> 7 Then
					GoTo sai_outro
				End If
				' - Só permite selecionar caso não haja nada na coluna de controle
				grCot.Col = 4
				' A row whose status is not 1 already belongs to a programação. It can be picked
				' only when hidden column 5 is not "0"; sCarregaGrid sets that column to "1" only
				' for rows marked as part of the programação being edited.
				If Trim(VB.Left(grCot.Text, 2)) <> 1 Then
					grCot.Col = 5
					If Trim(VB.Left(grCot.Text, 2)) = 0 And iTipoLicenca <> 7 Then GoTo sai_outro
				End If
			End If

			' - Filtra a seleção dos PAQ's
			' - Varre o GRID...
			For iLin = 1 To grCot.Rows - 1
				grCot.Row = iLin
				' - Se não há linhas selecionadas, a seleção deve começar do primeiro período disponível
				If iRowSelCount <= 0 Then
					If iLinhaSel > iLin Then
						If Trim(VB.Left(grCot.Text, 2)) = "1" Then
							If VB6Support.GetPictureHandle6(grCot.CellPicture) <> VB6Support.GetPictureHandle6(picOk.Picture) Then
								grCot.Col = 5
								If grCot.Text <> "1" Then
									VB6Methods.MsgBox6("O intervalo de seleção dos períodos deve começar do primeiro período disponível!", MsgBoxStyle.Critical, "Aviso")
									Exit Sub
								End If
							End If
						End If
					End If
				End If
			Next
			grCot.Row = iLinhaSel

			' - Processa o período selecionado
			' - Verifica se o PAQ já foi marcado...
			grCot.Col = 0
			' Only the last marked row of the run may be unmarked. If the next row is also marked
			' the click is refused, so the run never gets a gap in the middle.
			If grCot.CellPicture Is picOk.Picture Then
				' - Remove a seleção
				' - Primeiro: Verifica se a linha seguinte também está marcada
				If grCot.Rows > iLinhaSel + 1 Then
					grCot.Row = iLinhaSel + 1
					If grCot.CellPicture Is picOk.Picture Then
						VB6Methods.MsgBox6("O intervalo de seleção dos períodos deve ser sequencial e iniciando do primeiro registro!", MsgBoxStyle.Critical, "Aviso")
						Exit Sub
					End If
				End If
				' - Retorna a linha que se está processando
				grCot.Row = iLinhaSel
				' - Limpa imagem anterior
				grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
				' - Reduz número de linhas de período selecionadas
				iRowSelCount = iRowSelCount - 1
				' - Apresenta o fim da linha anterior, caso exista
				If iLinhaSel > 1 Then
					grCot.Row = iLinhaSel - 1
					grCot.Col = 2
					txDtFimAqs.Text = grCot.Text
				End If
			Else
				' - Inclusão
				If iRowSelCount > 0 Then
					grCot.Row = iLinhaSel - 1
					' - Somente permite selecionar caso a linha anterior já esteja marcada
					If VB6Support.GetPictureHandle6(grCot.CellPicture) <> VB6Support.GetPictureHandle6(picOk.Picture) Then
						VB6Methods.MsgBox6("O intervalo de seleção dos períodos deve ser sequencial e iniciando do primeiro registro!", MsgBoxStyle.Critical, "Aviso")
						Exit Sub
					End If
				End If
				' - Retorna a linha que está sendo processada
				grCot.Row = iLinhaSel
				' - Marca PAQ...
				grCot.CellPicture = picOk.Picture
				iRowSelCount = iRowSelCount + 1
				' - Obtém datas de início e fim do período aquisitivo
				grCot.Col = 1
				' - Se a data inicial estiver em branco utiliza a primeira
				If Trim(txDtIniAqs.Text) = "" Then txDtIniAqs.Text = grCot.Text
				grCot.Col = 2
				txDtFimAqs.Text = grCot.Text
			End If

			' - Altera estado da tela
			lfVerif = 1

			lfVerif = 1

			' - Modifica a barra de botões
			CRTBAR1.CR_SetBarra("00011")

            ' - Já houve alteração?
            If lfModoEdicao = 0 Then
                bAlterouPeriodoAqs = True
            End If

            ' - Obtém datas de início e fim do período aquisitivo a partir dos PAQs selecionados
            For iLinha = 1 To grCot.Rows - 1
                grCot.Row = iLinha
                grCot.Col = 0
                If grCot.CellPicture Is picOk.Picture Then
                    ' - Verifica se os itens selecionados são sequenciais
                    If i <> 0 And iLinha - i > 1 Then
                        VB6Methods.MsgBox6("O intervalo de seleção dos períodos deve ser sequencial!", MsgBoxStyle.Critical, "Aviso")
                        Exit For
                    End If

                    ' - Caso uma data inicial do período já tenha sido adicionada, não a atualiza
                    grCot.Col = 1
                    If txDtIniAqs.Text = "" Then txDtIniAqs.Text = grCot.Text
                    ' - Sempre atualiza a data final do período aquisitivo
                    grCot.Col = 2
                    txDtFimAqs.Text = grCot.Text
                    ' - Linha selecionada
                    i = iLinha
                End If
            Next
            ' - Nenhum PAQ marcado: limpa as datas do período aquisitivo
            If i = 0 Then
                txDtIniAqs.Text = ""
                txDtFimAqs.Text = ""
            End If
            grCot.Row = iLinhaSel
            grCot.Col = 0
        End If
sai_outro:
		Exit Sub
	End Sub
	' - Recalcula a data final de fruição
	Private Sub txDias_Change() Handles txDias.Change
		' For example, a start of 01/03/2021 with 12 days gives 13/03/2021. cmdVerifica and
		' lfPresetDeLP later rewrite the end from the period count.
		Dim iDias As Short
		iDias = VB.Val(txDias.Text)
		lfVerif = 1
		If VB6Methods.IsDate6(txeDtIniUsu.FormattedText) Then
			If iDias >= 0 Then
                txeDtFimUsu.Text = CStr(VB6VariantMethods.DateAdd6("d", iDias, txeDtIniUsu.FormattedText))
            End If
		End If
	End Sub
	' - Procedimento de alteração de estado do checkbox de pagamento de abono
	Private Sub chkCalcPecunia_Click()
		If lfLoading = False Then
			' - Modifica a barra de botões
			CRTBAR1.CR_SetBarra("00011")
			lfVerif = 1
			' - Limpa as datas de usufruição
			txeDtFimUsu.Text = ""
			txeCompetPagto.Text = ""
		End If
	End Sub
	' - Subrotina que controla as operações do sistema
	Private Sub sOperacao(ByRef Index As Short)
		' - Auxiliar
		Dim rs As ADODB.Recordset
		' - Verifica se existe programação de licença prêmio para a matrícula selecionada
		Dim bLPProgramada As Boolean
		' - Tipo de licença selecionado
        Dim TipoLicenca As Short
		' - SQL dos Históricos de Afastamento...
		Dim sSQL As String = ""
		' - Início do período aquisitivo da programação gravada
		Dim sIniPerAquis As String = ""
		' - Linha da grid
		Dim i As Short
		' - Contador de períodos gravados
		Dim iCont As Short
		' - Início do período aquisitivo seguinte
		Dim sIniPerAquisFinal As String = ""
		On Error GoTo TrataErro
		' - Número sequencial da programação
		Dim lfNroSeq As Short
		' Index 0 exits, 1 clears the screen for another employee, 3 cancels, and 4 saves; other
		' values do nothing.
		Select Case Index
			Case 0
				' - Sair
				Call VB6Methods.Unload6(Me)
			Case 1
				' - Mudar Empresa/Matrícula
				Call sMostraTela(1)
            Case 3  ' - Cancelar Edição / Inclusão
                Call CRTBAR1.CR_SetBarra("00022")
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                bAlterouPeriodoAqs = False
                bAlterouCompetPagamento = False
                ' Both branches set lfModoEdicao to 0 before unloading. Form_QueryUnload prompts
                ' only when it is non-zero, so it does not prompt a second time.
                If lfModoEdicao = 1 Then
                    ' - Modo de inclusão
                    lfModoEdicao = 0
                    Call VB6Methods.Unload6(Me)
                Else
                    ' - Sai da edição
                    lfModoEdicao = 0
                    Call VB6Methods.Unload6(Me)
                End If
            Case 4  ' - Salvar Edição / Inclusão
                lfSalvou = False
                ' Saving needs the insert privilege. Without it the screen reloads the stored
                ' programação.
                If Not CR77Lib.CR_f76ChecaUsrPriv(F_REM.F_Priv.LicProgr, CRSegMgr80.crEnumPrivilegios.crRDB_PrivInclui, 0) Then
                    ' - Usuário sem privilégio de inclusão
                    Call sMostraTela(0)
                Else
                    ' cmdVerifica_Click is a Sub and cannot stop the save. Its refusals only show
                    ' a message; lfPresetDeLP below is the check that decides. A full pass in it
                    ' clears lfVerif.
                    If lfVerif = 1 Then
                        Call cmdVerifica_Click()
                    End If
                    ' lfPresetDeLP returns -1 only when every check passes and 0 otherwise. Not 0
                    ' is -1 (True), so a failed check ends the save here, before anything is
                    ' deleted or written.
                    If Not lfPresetDeLP() Then
                        Exit Sub
                    End If

                    ' - Hampulheta
                    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                    ' - Obtém o tipo de licença
                    TipoLicenca = CShort(Trim(VB.Left(cbTipoLicenca.List(cbTipoLicenca.ListIndex), InStr(cbTipoLicenca.List(cbTipoLicenca.ListIndex), "-") - 1)))

                    ' - Hampulheta
                    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

                    ' Apaga toda a programação atual do colaborador efetuando também a exclusão de histórico de afastamento para que posteriormente a tela possa ser reprogramada.
                    If lfModoEdicao = 0 Then
                        ' - Verifica sobreposição de fruição antes de excluir a programação atual
                        If CR77Lib.oModObj.CR_fPessoaComLicPremio(lfModoEdicao, CR77Lib.PP.lCodPess, txDtIniAqs.Text, txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText) Then
                            VB6Methods.MsgBox6("Colaborador já possui licença prêmio programada para este período de fruição!", MsgBoxStyle.Critical, "Crítica")
                            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                        ' With InicPerAquisitivo blank, the competence and sequence from F_REM
                        ' pick the programação being edited. MontaSet loads its enjoyment start,
                        ' which is used below to find its absence record before Exclui removes it.
                        With oProgLP
                            .CodPessoa = F_REM.F_plpCodPessoa
                            .InicPerAquisitivo = ""
                            .CompetLP = F_REM.F_plpDataCompet
                            .NroSeq = F_REM.F_plpNroSeq
                            .TotalSet = False
                            .MontaSet()
                            ' - Carrega os códigos de licença
                            Call CR77Lib.oFAD.CR_fGetParamGEF(0, "", 0, 69, sCodAfastamentoLPEdita)
                            If .Retorno = 0 Then ' verifica coerencia de matricula antes de deletar
                                If Trim(sCodAfastamentoLPEdita) <> "" Then
                                    If .Retorno = 0 Then
                                        If .InicUsofruicao <> "" Then
                                            'Exclusao do Historico de Afastamento
                                            sSQL = "DELETE FROM HIST_AFASTAMENTO "
                                            sSQL = sSQL & " WHERE hafCodPessoa = " & .CodPessoa
                                            sSQL = sSQL & " AND hafDataInicioAfast = " & CR77Lib.oLib.CR_fFormatData(.InicUsofruicao, HSIS.BDClasse)
                                            sSQL = sSQL & " AND hafTipoAfastamento = '" & Replace(sCodAfastamentoLPEdita, "'", "''") & "'"
                                            'Rodando SQL
                                            HSIS.BDConexao.Execute(sSQL)
                                        End If
                                    End If
                                End If
                            End If

                            ' - Exclui as licenças prêmio programadas para o período
                            Call .Exclui()
                        End With
                    End If

                    ' - Seta lfNroSeq
                    If lfModoEdicao = 1 Then
                        With oProgLP
                            .CodPessoa = CR77Lib.PP.lCodPess
                            .CompetLP = llCompetLP
                            lfNroSeq = CShort(oProgLP.fVerifLicPremioCompet())
                            If lfModoEdicao = 1 Then lfNroSeq = lfNroSeq + 1
                        End With
                    Else
                        lfNroSeq = F_REM.F_plpNroSeq
                    End If

                    ' - Altera o modo de acesso
                    lfModoEdicao = 1

                    ' One PROGRAMACAO_LIC_PREMIO row is written per marked grid row. All share the
                    ' sequence, enjoyment dates, type and observation, and differ only in the
                    ' acquisition period.
                    iCont = 1
                    For i = 1 To grCot.Rows - 1
                        grCot.Row = i
                        grCot.Col = 0
                        If grCot.CellPicture Is picOk.Picture Then
                            grCot.Col = 1
                            ' Col is 1 here. When the marked row is row 5 (or 10, ...) and another
                            ' row follows, sIniPerAquisFinal takes the start date of that
                            ' following row; after the loop it is passed to fAlteraInicioPerAqsLP.
                            If i Mod 5 = 0 Then
                                If grCot.Rows - 1 > i Then
                                    grCot.Row = i + 1
                                    sIniPerAquisFinal = grCot.Text
                                End If
                            End If
                            grCot.Row = i
                            ' The overlap check runs once, for the first marked row, with that
                            ' row's start and the enjoyment dates. In editing mode the same check
                            ' also runs above, before the old programação and its absence are
                            ' deleted.
                            If iCont = 1 Then
                                bLPProgramada = CR77Lib.oModObj.CR_fPessoaComLicPremio(lfModoEdicao, CR77Lib.PP.lCodPess, grCot.Text, txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText)
                                If bLPProgramada Then
                                    VB6Methods.MsgBox6("Colaborador já possui licença prêmio programada para este período de fruição!", MsgBoxStyle.Critical, "Crítica")
                                    Exit Sub
                                End If
                            End If
                            ' - Monta o objeto
                            With oProgLP
                                .CodPessoa = CR77Lib.PP.lCodPess
                                .CompetLP = llCompetLP
                                .NroSeq = lfNroSeq
                                grCot.Col = 1
                                .InicPerAquisitivo = grCot.Text
                                .CodEmpresa = HSIS.CodEmpresa
                                grCot.Col = 2
                                .FimPerAquisitivo = grCot.Text
                                .NroFilial = F_REM.F_plpNroFilial
                                .NroMatrExterno = F_REM.F_plpMatricula
                                .InicUsofruicao = txeDtIniUsu.FormattedText
                                .FimUsofruicao = txeDtFimUsu.FormattedText
                                .TipoLicenca = TipoLicenca
                                .AbonoPecuniario = 0
                                .CompetPagamento = 0
                                .DataPagamento = ""
                                Select Case TipoLicenca
                                    Case 4, 5, 6, 7, 11, 12
                                        ' - Licença com pecúnia
                                        .AbonoPecuniario = 1
                                        .CompetPagamento = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetPagto)
                                        .DataPagamento = txeDtPgto.Text
                                        .Status = 3
                                        .Situacao = 2
                                    Case Else
                                        .Situacao = 0
                                        .Status = CShort(Trim(VB6VariantMethods.Left6(cbStatus.List(cbStatus.ListIndex), InStr(cbStatus.List(cbStatus.ListIndex), "-") - 1)))
                                End Select
                                .NroDias = VB.Val(txDias.Text)
                                .Observacao = txObservacao.Text
                                Select Case TipoLicenca
                                    Case 4, 5, 6, 7, 11, 12
                                    Case Else
                                        ' iCont counts the saved periods. The absence lookup and
                                        ' write below happen only for the first marked row; other
                                        ' marked rows get only their programação and history rows.
                                        If iCont = 1 Then
                                            ' - Verifica existência de Afastamento na HIST_AFASTAMENTO
                                            sSQL = "SELECT * FROM HIST_AFASTAMENTO "
                                            sSQL = sSQL & " WHERE hafCodPessoa = " & .CodPessoa
                                            sSQL = sSQL & " AND hafDataInicioAfast = " & CR77Lib.oLib.CR_fFormatData(txeDtIniUsu.FormattedText, HSIS.BDClasse)
                                            sSQL = sSQL & " AND hafTipoAfastamento = '" & Replace(sCodAfastamentoLPEdita, "'", "''") & "'"
                                            ' - Execução
                                            rs = HSIS.BDConexao.Execute(sSQL, , 0)
                                        End If
                                End Select
                                ' - Salva
                                .Salva(lfModoEdicao)
                                ' Retorno 0 is success, and values above 2 show the error. Values
                                ' 1 and 2 fall through with no message and no absence write.
                                Select Case .Retorno
                                    Case Is > 2
                                        Call CR77Lib.oErr.CR_Msg(.Retorno, 16, "Atualização")
                                    Case 0
                                        Call CR77Lib.oAudit.CR_Registra("Program. Lic. Prêmio/" & IIf(lfModoEdicao = 1, "Inclui", "Edita") & "/Matr.: " & F_REM.F_plpMatricula)
                                        Select Case TipoLicenca
                                            Case 4, 5, 6, 7, 11, 12
                                            Case Else
                                                If iCont = 1 Then
                                                    ' Order matters here. The absence at the old
                                                    ' enjoyment start (sInicUsofruicaoEdita) and any
                                                    ' absence already at the new start are deleted
                                                    ' before the insert, so the insert does not add a
                                                    ' second row at the new start date.
                                                    If (Trim(sInicUsofruicaoEdita) <> "") Then
                                                        'Exclusao do Historico de Afastamento
                                                        sSQL = "DELETE FROM HIST_AFASTAMENTO "
                                                        sSQL = sSQL & " WHERE hafCodPessoa = " & .CodPessoa
                                                        sSQL = sSQL & " AND hafDataInicioAfast = " & CR77Lib.oLib.CR_fFormatData(sInicUsofruicaoEdita, HSIS.BDClasse)
                                                        sSQL = sSQL & " AND hafTipoAfastamento = '" & Replace(sCodAfastamentoLPEdita, "'", "''") & "'"
                                                        'Rodando SQL
                                                        HSIS.BDConexao.Execute(sSQL)
                                                    End If
                                                    ' - Já existe afastamento na data de início de fruição
                                                    If Not rs.EOF Then
                                                        sSQL = "DELETE FROM HIST_AFASTAMENTO "
                                                        sSQL = sSQL & " WHERE hafCodPessoa = " & .CodPessoa
                                                        sSQL = sSQL & " AND hafDataInicioAfast = " & CR77Lib.oLib.CR_fFormatData(txeDtIniUsu.FormattedText, HSIS.BDClasse)
                                                        sSQL = sSQL & " AND hafTipoAfastamento = '" & Replace(sCodAfastamentoLPEdita, "'", "''") & "'"
                                                        'Rodando SQL
                                                        HSIS.BDConexao.Execute(sSQL)
                                                    End If
                                                    ' - Inclusão do histórico de afastamento
                                                    sSQL = "INSERT INTO HIST_AFASTAMENTO ("
                                                    sSQL = sSQL & " hafCodPessoa, "
                                                    sSQL = sSQL & " hafDataInicioAfast, "
                                                    sSQL = sSQL & " hafTipoAfastamento, "
                                                    sSQL = sSQL & " hafDataRetorno, "
                                                    sSQL = sSQL & " hafCodEmpresa, "
                                                    sSQL = sSQL & " hafNroFilial, "
                                                    sSQL = sSQL & " hafNroMatrExterno "
                                                    sSQL = sSQL & ") VALUES ("
                                                    sSQL = sSQL & .CodPessoa & ", "
                                                    sSQL = sSQL & CR77Lib.oLib.CR_fFormatData(.InicUsofruicao, HSIS.BDClasse) & ", '"
                                                    sSQL = sSQL & Replace(mCodAfastamentoLP, "'", "''") & "', "
                                                    sSQL = sSQL & CR77Lib.oLib.CR_fFormatData(.FimUsofruicao, HSIS.BDClasse) & ", '"
                                                    sSQL = sSQL & Replace(.CodEmpresa, "'", "''") & "', "
                                                    sSQL = sSQL & .NroFilial & ", "
                                                    sSQL = sSQL & .NroMatrExterno
                                                    sSQL = sSQL & ")"
                                                    'Rodando SQL
                                                    HSIS.BDConexao.Execute(sSQL)

                                                    ' - Auditoria
                                                    Call CR77Lib.oAudit.CR_Registra("Afast. Lic. Prêmio/" & IIf(lfModoEdicao = 1, "Inclui", "Edita") & "/Matr.: " & F_REM.F_plpMatricula)
                                                End If
                                        End Select
                                    Case Else
                                End Select
                            End With

                            ' - Salva histórico
                            Call sSalvaHistorico(oProgLP)

                            sIniPerAquis = oProgLP.InicPerAquisitivo & ""
                            If VB6Methods.IsDate6(sIniPerAquis) Then
                                sIniPerAquis = CStr(VB6VariantMethods.DateAdd6("yyyy", (VB.Val(txDias.Text) / 6) - 1, oProgLP.InicPerAquisitivo))
                            End If

                            oHistLP.CodPessoa = CR77Lib.PP.lCodPess
                            ' - Próximo
                            iCont = iCont + 1
                        End If
                    Next

                    ' - Altera os valores de início das programações seguintes, se for o caso
                    If VB6Methods.IsDate6(sIniPerAquisFinal) Then oHistLP.fAlteraInicioPerAqsLP(sIniPerAquisFinal)

                    oHistLP.SincronizaHistorico()

                    ' Reloads the programação just saved; sMostraTela(0) leaves lfModoEdicao at 0.
                    Call sMostraTela(0)
                    lfSalvou = True
                    ' - Hampulheta
                    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                End If
		End Select
		Exit Sub
TrataErro: 
		Select Case Index
			' A failed save reports the error and then asks the toolbar to click its Cancel
			' button.
			Case 4 ' - Salvar
				Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Atualização")
				' - Sai da operação de salvar
				Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBTBotaoCancelar)
		End Select
		' - Hampulheta
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		Exit Sub
		Resume
	End Sub
	' - Função privada que salva os dados no histórico
	Private Sub sSalvaHistorico(ByVal pProgLP As o77LicPremioProgramacao)
		' Copies the saved programação into oHistLP and saves it in the current mode. Errors are
		' reported and swallowed, so the caller goes on to the next period.
		On Error GoTo TrataErro

        ' - Atualiza as informações do histórico
        With oHistLP
            .CodPessoa = pProgLP.CodPessoa
            .InicPerAquisitivo = pProgLP.InicPerAquisitivo
            .FimPerAquisitivo = pProgLP.FimPerAquisitivo
            .NroSeq = pProgLP.NroSeq
            .InicUsofruicao = pProgLP.InicUsofruicao
            .FimUsofruicao = pProgLP.FimUsofruicao
            .TipoLicenca = pProgLP.TipoLicenca
            .AbonoPecuniario = pProgLP.AbonoPecuniario
            .CompetPagamento = pProgLP.CompetPagamento
            .NroDias = pProgLP.NroDias
            .Status = pProgLP.Status
            .Observacao = pProgLP.Observacao
            .DataPagamento = pProgLP.DataPagamento
            ' - Salva o histórico
            .Salva(lfModoEdicao)
            Select Case .Retorno
                Case Is > 2
                    Call CR77Lib.oErr.CR_Msg(.Retorno, 16, "Atualização Histórico")
                Case 0
                    ' - Auditoria
                    Call CR77Lib.oAudit.CR_Registra("Histórico Lic. Prêmio/" & IIf(lfModoEdicao = 1, "Inclui", "Edita") & "/Matr.: " & F_REM.F_plpMatricula)
            End Select
        End With
sai: 
		Exit Sub
TrataErro: 
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sSalvaHistoric")
		Resume sai
	End Sub
	' - Verifica se as datas selecionadas são possíveis
	' - Calculando os dias a partir dos períodos selecionados
	Private Sub cmdVerifica_Click() Handles cmdVerifica.Click
		' - Auxiliar
		Dim iReturn As Short
		' - Mensagem
		Dim sMsg As String = ""
		' - Tipo de licença selecionado
		Dim TipoLicenca As Short
		' - Quantidade de períodos selecionados
		Dim i As Short
		' - Auxiliar
		Dim Z As Short
		' - Lista dos períodos selecionados
		Dim sListaPer As String = ""
		' - Verifica se existem períodos selecionados
		If Trim(txDtIniAqs.Text) = "" Then
			VB6Methods.MsgBox6("Nenhum período selecionado!", MsgBoxStyle.Critical, "Aviso")
			Exit Sub
		End If
		TipoLicenca = CShort(Trim(VB.Left(cbTipoLicenca.List(cbTipoLicenca.ListIndex), InStr(cbTipoLicenca.List(cbTipoLicenca.ListIndex), "-") - 1)))
        ' - Processa a verificação de períodos de acordo com o tipo de licença selecionado
        i = 0
		' - Resultado da verificação de licença prêmio na competência
		Dim iVerifCompet As Short

        ' - Conta os PAQs selecionados
        For iReturn = 1 To grCot.Rows - 1
            grCot.Row = iReturn
            grCot.Col = 0
            If grCot.CellPicture Is picOk.Picture Then
                ' - PAQ não apurado...
                grCot.Col = 3
                If VB.Val(grCot.Text) < 12 And TipoLicenca <> 7 Or VB.Val(grCot.Text) <= 0 Then
                    VB6Methods.MsgBox6("Não é possível selecionar um período não apurado para este tipo de licença!", MsgBoxStyle.Critical, "Aviso")
                    Exit Sub
                End If
                ' - Indica que foram selecionados
                i = i + 1
                grCot.Col = 0
            End If
        Next

        ' Each marked period is worth 6 days, so 3 periods give 18.
        txDias.Text = CStr(i * 6)
		' - Dia da semana do início de fruição
		Dim sDiaSemana As String
        Select Case TipoLicenca

            Case 1, 2, 3, 10
                ' - CAMPO COMPETÊNCIA DE PAGAMENTO NÃO PODE ESTAR PREENCHIDO PARA ESTE TIPO DE LICENÇA
                If Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetPagto))) <> "" Then
                    VB6Methods.MsgBox6("Tipo de Licença não permite preenchimento da Competência de Pagamento!", MsgBoxStyle.Critical, "Aviso")
                    txeCompetPagto.SetFocus()
                    Exit Sub
                End If

                ' - CAMPO DATA DE INÍCIO DE FRUIÇÃO REQUER PREENCHIMENTO VÁLIDO
                If Not VB6Methods.IsDate6(txeDtIniUsu.FormattedText) Then
                    VB6Methods.MsgBox6("Data de Início de Fruição inválida ou faltando!", MsgBoxStyle.Critical, "Aviso")
                    txeDtIniUsu.SetFocus()
                    Exit Sub
                End If

                ' The weekend test compares lblDiaSemIni exactly against "SÁBADO" and "DOMINGO".
                ' It relies on the label holding the weekday of the current date, which is set on
                ' Enter, on leaving the field, by the calendar and by sMostraTela.
                sDiaSemana = UCase(lblDiaSemIni.Caption)
                ' - DATA INICIO NAO PODE SER FINAL DE SEMANA
                If sDiaSemana = "SÁBADO" OrElse sDiaSemana = "DOMINGO" Then
                    VB6Methods.MsgBox6("Data de Início de Fruição deve ser um dia útil!", MsgBoxStyle.Critical, "Aviso")
                    txeDtIniUsu.SetFocus()
                    Exit Sub
                End If

                ' - Sempre recalcula a data de fim a partir da data de início
                txeDtFimUsu.Text = CStr(VB6VariantMethods.DateAdd6("d", (i * 6) - 1, VB6Methods.CDate6(txeDtIniUsu.FormattedText)))

                ' The competence defaults to the one being worked on; a filled payment date
                ' replaces it.
                llCompetLP = F_REM.F_plpDataCompet

                ' - OBTÉM COMPETÊNCIA EM DATA DE PAGAMENTO
                If VB6Methods.IsDate6(txeDtPgto.FormattedText) Then
                    llCompetLP = Year(VB6Methods.CDate6(txeDtPgto.FormattedText)) * 100 + Month(VB6Methods.CDate6(txeDtPgto.FormattedText))
                End If

                ' - Verifica o limite de colaboradores afastados por filial
                For Z = 1 To grCot.Rows - 1
                    grCot.Row = Z
                    grCot.Col = 0
                    If grCot.CellPicture Is picOk.Picture Then
                        grCot.Col = 1
                        If CR77Lib.oModObj.CR_fLimitePessoasComLPOuAfast(F_REM.F_plpCodPessoa, HSIS.CodEmpresa, F_REM.F_plpNroFilial, grCot.Text, txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText) Then
                            sMsg = sMsg & " Esta programação ultrapassa o limite de 20% de colaboradores afastados por filial."
                            VB6Methods.MsgBox6(sMsg, MsgBoxStyle.Critical, "Crítica")
                            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                            Exit Sub
                        End If
                    End If
                Next
            ' Every code outside 1, 2, 3 and 10 lands here, including 8, 9 and 13. These need a
            ' valid competence and empty enjoyment dates.
            Case Else
                ' Type 6 accepts one period at most.
                If TipoLicenca = 6 Then
                    If i > 1 Then
                        VB6Methods.MsgBox6("Somente 20% da Licença Prêmio pode ser selecionada!", MsgBoxStyle.Critical, "Aviso")
                        Exit Sub
                    End If
                End If
                ' - Valida a competência de pagamento
                If CR77Lib.oLib.CR_fValidaCompetencia(txeCompetPagto.Text) <> CRLib80.crEnumValCompetencia.crValOK Then
                    ' - Competência inválida
                    VB6Methods.MsgBox6("Competência inválida!", MsgBoxStyle.Critical, "Aviso")
                    txeCompetPagto.SetFocus()
                    Exit Sub
                End If

                ' - CAMPO DATA DE FRUIÇÃO NÃO PODE ESTAR PREENCHIDO PARA ESTE TIPO DE LICENÇA
                If (Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtIniUsu))) <> "") Or (Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtFimUsu))) <> "") Then
                    VB6Methods.MsgBox6("Tipo de Licença não permite preenchimento de Datas de Fruição!", MsgBoxStyle.Critical, "Aviso")
                    txeDtIniUsu.SetFocus()
                    Exit Sub
                End If

                llCompetLP = F_REM.F_plpDataCompet
                ' - OBTÉM COMPETÊNCIA EM DATA DE PAGAMENTO
                If VB6Methods.IsDate6(txeDtPgto.FormattedText) Then
                    llCompetLP = Year(VB6Methods.CDate6(txeDtPgto.FormattedText)) * 100 + Month(VB6Methods.CDate6(txeDtPgto.FormattedText))
                End If
        End Select
        Select Case TipoLicenca
            Case 4, 5, 6, 7, 11, 12
                ' - Licenças de pagamento exigem data de pagamento
                If Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtPgto))) = "" Then
                    VB6Methods.MsgBox6("Tipo de Licença requer Datas de Pagamento!", MsgBoxStyle.Critical, "Aviso")
                    txeDtPgto.SetFocus()
                    Exit Sub
                End If
            Case Else
                ' Five periods of 6 days make the 30-day ceiling for enjoyment types.
                If (i > 5) Then
                    VB6Methods.MsgBox6("O número de períodos ultrapassa 30 dias!", MsgBoxStyle.Critical, "Aviso")
                    Exit Sub
                End If
        End Select
        ' - Verifica se há mais de uma Licença Prêmio no mesmo mês de competência.
        With oProgLP
            .CodPessoa = CR77Lib.PP.lCodPess
            .CompetLP = llCompetLP
            iVerifCompet = CShort(oProgLP.fVerifLicPremioCompet())
            ' In inclusion mode the programação being checked is not saved yet, so it is added to
            ' the count.
            If lfModoEdicao = 1 Then iVerifCompet = iVerifCompet + 1
        End With
        sListaPer = ""
        ' - Verifica se o colaborador já possui licença prêmio programada para o período aquisitivo selecionado e data de fruição
        For Z = 1 To grCot.Rows - 1
            grCot.Row = Z
            grCot.Col = 0
            If grCot.CellPicture Is picOk.Picture Then
                grCot.Col = 1
                sListaPer = sListaPer & grCot.Text & ","
                ' Each pass sends txDtIniAqs, the start of the whole selection, not the start in
                ' this row. sListaPer collects the per-row starts.
                If CR77Lib.oModObj.CR_fPessoaComLicPremio(lfModoEdicao, CR77Lib.PP.lCodPess, txDtIniAqs.Text, txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText) Then
                    VB6Methods.MsgBox6("Colaborador já possui licença prêmio programada para este período de fruição!", MsgBoxStyle.Critical, "Crítica")
                    Exit Sub
                End If
            End If
        Next
        ' - Verifica o tempo entre as programações (mínimo de 30 dias)
        If sListaPer <> "" Then
            ' Drops the trailing comma, so "01/01/2015,01/01/2016," becomes
            ' "01/01/2015,01/01/2016".
            sListaPer = VB.Left(sListaPer, VB6Methods.Len6(sListaPer) - 1)
            iReturn = CR77Lib.oModObj.CR_fLicPremioInferior30Dias(lfModoEdicao, CR77Lib.PP.lCodPess, llCompetLP, sListaPer, txeDtIniUsu.FormattedText, iVerifCompet)
            ' Result 2 only warns, and only when the dates were changed on screen; verification
            ' goes on.
            If iReturn = 2 And bAlterouDatasFruicao Then
                VB6Methods.MsgBox6("Programação será feita com intervalo inferior a 30 dias!", MsgBoxStyle.Critical, "Aviso")
            End If
            ' - Passa segunda vez com a data de início de fruição em branco, verificando se há mais de uma licença prêmio na mesma competência
            If cbTipoLicenca.ListIndex <> 10 Then
                iReturn = CR77Lib.oModObj.CR_fLicPremioInferior30Dias(lfModoEdicao, CR77Lib.PP.lCodPess, llCompetLP, sListaPer, "", iVerifCompet)
                TipoLicenca = CShort(Trim(VB.Left(cbTipoLicenca.List(cbTipoLicenca.ListIndex), InStr(cbTipoLicenca.List(cbTipoLicenca.ListIndex), "-") - 1)))
                ' Result 1 on the pass without an enjoyment date stops verification, again only
                ' when the dates were changed on screen.
                If iReturn = 1 And bAlterouDatasFruicao And TipoLicenca <> 10 Then
                    VB6Methods.MsgBox6("Colaborador já possui licença prêmio programada para esta competência ou período de fruição!", MsgBoxStyle.Information, "Aviso")
                    Exit Sub
                End If
            End If
        End If
        ' This is reached only when every check passed. Clearing lfVerif lets a later save skip
        ' this verification.
        CRTBAR1.CR_SetBarra("00011")
        lfCancela = 0
        lfVerif = 0
	End Sub
	' - Procura pelos dados da pessoa selecionada
	Private Function fBuscaDados(ByVal pMatric As Integer) As Short
		' - Modo de inclusão
		Dim bModoInclusao As Boolean = True
		On Error GoTo TrataErro
		' - Auxiliar
		Dim sSQL As String = ""
		Dim oMtE As New oMatrExterna
		' - Auxiliar
		Dim rs As ADODB.Recordset
        ' - Data do último pagamento de LP
        Dim dtUltPgtoLP As Date
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		' Returns 0 on success or when the person is not found, 1 when the acquisition start is
		' missing, and -1 on error.
		fBuscaDados = 0
		' - Busca matrícula (os dados do empregado)
        With oMtE
            Call CR77LibLogin.SetaConexao(.BD)
            .Candidato = 0
            .CodEmpresa = HSIS.CodEmpresa
            .NroFilial = F_REM.F_plpNroFilial
            .CodAgrupMatr = F_REM.F_plpCodAgrup
            .SetUltSit = 2
            .UltSituacao = "3"
            .NroMatrExterno = pMatric
            .TotalSet = False
            .MontaSet()
        End With

        If oMtE.Retorno = 0 Then
            CR77Lib.PP.lCodPess = oMtE.CodPessoa

            F_REM.F_plpCodPessoa = CR77Lib.PP.lCodPess
            ' - Busca o período aquisitivo vigente
            F_REM.F_sGetDatasPess(CR77Lib.PP)
            ' - Verifica a Data Inicial da Licença Prêmio
            If IsDBNull(CR77Lib.PP.dtIniAqsLP) Or VB6Methods.Len6(CR77Lib.PP.dtIniAqsLP) = 0 Then
                VB6Methods.MsgBox6("Data de Início do Período Aquisitivo da Licença Prêmio não preenchida! ", MsgBoxStyle.Critical, "Programação de Licença Prêmio")
                fBuscaDados = 1
            Else
                ' - Carrega a data de admissão
                With CR77Lib.PP
                    ldDtAdmin = .dtAdmis
                End With

                ' The oldest history row comes first, so rs holds the earliest acquisition start
                ' on record.
                sSQL = "SELECT hlgInicPerAquisitivo "
                sSQL = sSQL & " FROM HIST_LIC_PREMIO_GOZO "
                sSQL = sSQL & " WHERE "
                sSQL = sSQL & " hlgCodPessoa = " & CR77Lib.PP.lCodPess
                sSQL = sSQL & " ORDER BY hlgInicPerAquisitivo ASC "

                rs = HSIS.BDConexao.Execute(sSQL, , 0)

                ' - Verifica a data do último pagamento de LP
                dtUltPgtoLP = CDate(CR77Lib.PP.dtIniAqsLP)
                If Not rs.EOF Then
                    dtUltPgtoLP = VB6Methods.CDate6(rs.Fields("hlgInicPerAquisitivo").Value)
                    ' - Se a data do histórico for posterior à do cadastro, prevalece a do cadastro
                    If VB6VariantMethods.DateDiff6("d", VB6Methods.CDate6(CR77Lib.PP.dtIniAqsLP), dtUltPgtoLP, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then
                        dtUltPgtoLP = CDate(CR77Lib.PP.dtIniAqsLP)
                    End If
                End If
                ' - VERIFICA O DIREITO
                If CDbl(VB.Left(CStr(F_REM.F_plpDataCompet), 4)) - Year(dtUltPgtoLP) > 5 Then
                    bModoInclusao = False
                ElseIf CDbl(VB.Left(CStr(F_REM.F_plpDataCompet), 4)) - Year(dtUltPgtoLP) = 5 _
                        AndAlso CDbl(VB.Right(CStr(F_REM.F_plpDataCompet), 2)) >= Month(dtUltPgtoLP) _
                        AndAlso DateAndTime.Day(Today) >= DateAndTime.Day(dtUltPgtoLP) Then
                    ' - Habilita o sistema para programação de Licença Prêmio
                    bModoInclusao = False
                End If
                fraEdicao.Enabled = True

                F_REM.F_plpDtIniAqs = CR77Lib.PP.dtIniAqsLP

                ' - Carrega os períodos
                Call sCarregaGrid(grCot)

                If bModoInclusao Then
                    VB6Methods.MsgBox6("Colaborador não possui 05 anos de contratação e ainda não tem direito de Licença Prêmio!", MsgBoxStyle.Critical, "Aviso")
                    ' - Desabilita programação de Licença Prêmio
                    fraEdicao.Enabled = False
                End If
            End If
        End If

sai:
        ' - Ajuda na destruição
        oMtE = Nothing
        ' - Hampulheta
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Function
TrataErro: 
		Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Matrícula")
		fBuscaDados = -1
		Resume sai
	End Function
    ' - Procedimento que trata do clique nos botões de calendário
    Private Sub CRDater1_Click(ByRef Index As Short)
        ' Index 0 is the calendar next to the enjoyment start and index 1 the one next to the
        ' payment date, as ordered in InitializeComponents.
        Dim sData As String = CRDater1(Index).Data
        ' - Prepara o campo
        Select Case Index
            Case 0
                ' - Verifica se está habilitado
                If Not txeDtIniUsu.Enabled Then Exit Sub
                ' - Carrega e trata os dados
                txeDtIniUsu.Text = sData
                ' - Captura dia da semana
                lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtIniUsu.FormattedText, F_REM.F_plpCodPessoa)
            Case 1
                ' - Verifica se está habilitado
                If txeDtPgto.Enabled Then
                    txeDtPgto.Text = sData
                End If
        End Select
    End Sub

    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Call CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)
    End Sub
	' - Resposta da seleção de matrícula
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        ' - Situação atual da pessoa
        Dim sSitAtual As String = ""
        ' Esta linha faz com que o VB Não de a mensagem de Not Responding
        ' (sem responder)
        VB6Methods.DoEvents6()
        ' - Verifica o status da escolha
        If Status Then
            ' - Carrega os dados da matrícula selecionada
            F_REM.F_plpNroFilial = CRMATR1.CR_oNroFilial
            F_REM.F_plpCodAgrup = CRMATR1.CR_oCodAgrupMatr
            F_REM.F_plpTpPessoa = CRMATR1.CR_oTpPessoaCodigo
            F_REM.F_plpCodPessoa = CRMATR1.CR_oCodPessoa
            F_REM.F_plpMatricula = CRMATR1.CR_oMatricula
            ' - Verifica se a pessoa está rescindida
            sSitAtual = CR77Lib.oModObj.CR_fGetUltSitPessoa(F_REM.F_plpCodPessoa)
            ' Situation 3, with or without a leading zero, marks a rescinded employee. Loading
            ' stops and the screen keeps its previous data.
            If Trim(sSitAtual) = "03" Or Trim(sSitAtual) = "3" Then
                VB6Methods.MsgBox6("Colaborador rescindido!", MsgBoxStyle.Critical, "Crítica")
                Exit Sub
            End If

            txDias.Text = ""
            txDtIniAqs.Text = ""
            txDtFimAqs.Text = ""
            txeCompetPagto.Text = ""
            txeDtIniUsu.Text = ""
            txeDtFimUsu.Text = ""
            txObservacao.Text = ""
            If SetaNome = False Then
                ' - Busca os dados relativos à pessoa selecionada
                Call fBuscaDados(F_REM.F_plpMatricula)
            End If
        Else
            ' - Faz reset nos dados do empregado
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
            ' Status False clears the current person and restarts the selection control.
            F_REM.F_plpCodPessoa = 0
            CRLibMatric.MATRIC.Candidato = 0
            Call CRLibMatric.CR_fStartMATRIC(CRMATR1)
            Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        End If
    End Sub

    ' - Procedimento que trata do clique nos botões da CRTBAR
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo TrataErro
        Select Case Button.Key
            Case "SAI"
                Call VB6Methods.Unload6(Me)
                Exit Sub
            Case "SALVA"
                Call sOperacao(4)
                ' The form is unloaded only when the save went through. After a successful
                ' save lfModoEdicao is 0, so no prompt follows.
                If lfSalvou Then Call VB6Methods.Unload6(Me)
                Exit Sub
            Case "CANCELA"
                ' Cancel rebuilds an empty grid and redisplays according to F_plpModoAbre.
                ' lfLoading is set so the resets do not mark the screen as modified.
                lfLoading = True
                Call sMontaGrid(grCot)
                If F_REM.F_plpModoAbre = 0 Then
                    lfModoEdicao = 1
                    fraEdicao.Enabled = False
                    Call sMostraTela(1)
                Else
                    lfModoEdicao = 0
                    fraEdicao.Enabled = True
                    Call sMostraTela(0)
                End If
                lfLoading = False
        End Select
sai:
        ' - Hampulheta
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        Call CR77Lib.CR_sExibeMsg(CShort(Err.Number), "Operação")
        Resume sai
    End Sub
	' - Força a descarga se identificado erro na carga
	Private Sub Form_Activate() Handles MyBase.Activate
        ' Form_Load only sets Descarrega on error; the unload happens here once the form is
        ' activated.
        If Descarrega Then
            Call VB6Methods.Unload6(Me)
        End If
	End Sub
	' - Carrega parametros
	Private Sub Form_Load() Handles MyBase.Load
		Dim Cmd As String
		Call CR77Lib.setaHelpContextID(Me)
		On Error GoTo TrataErro
		Cmd = ""
		Me.Top = 1050
		Me.Left = 5000
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		' - Filtra a barra de botões
		CRTBAR1.CR_SetBarra("00022")
		' - Carrega o parâmetro de código de afastamento de Licença Prêmio
		Call CR77Lib.oFAD.CR_fGetParamGEF(0, "", 0, 69, Cmd)
		' Without parameter 69, mCodAfastamentoLP stays "" and only a warning is shown; loading
		' goes on.
		If Trim(Cmd) <> "" Then
			mCodAfastamentoLP = Cmd & ""
			sCodAfastamentoLPEdita = Cmd & ""
		Else
            VB6Methods.MsgBox6("Código de Afast. por Licença Prêmio não informado no parâmetro global 69.Para gerar históricos de afastamentos este parâmetro deverá estar preenchido!", MsgBoxStyle.Critical, "Aviso")
		End If
		' - Inicia o objeto de negócio de Programação de Licença Prêmio
		With oProgLP
			Call CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
		End With
		' - Inicia o objeto de negócio de Histórico de Licença Prêmio/Gozo
		With oHistLP
			Call CR77LibLogin.SetaConexao(.BD)
			.TipoBanco = HSIS.BDClasse
		End With

        ' - Carrega os tipos de licença
        Call sCarregaCBTipoLicencas()

        ' - Carrega cbStatus
        Call sCarregaCBStatus()

        ' - Não carrega a tela automaticamente...
        lfLoading = True

        lblDiaSemIni.Caption = ""
        lblDiaSemFim.Caption = ""
        ' - Inicia Seleção de Matrículas
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.cadColaboradores
            .Pessoa = CRSelMat80.crEnumTipoPessoa.pesColaborador
            .Situacao = CRSelMat80.crEnumUltimaSituacao.sitTodos
            .PermiteSelecao = True
        End With
        Call CRLibMatric.CR_fStartMATRIC(CRMATR1)
        ' - Monta a grid
        Call sMontaGrid(grCot)
        ' - Modo Normal
        If F_REM.F_plpModoAbre = 0 Then
            ' - Passa para variável global de modificação
            lfModoEdicao = 1
            ' - Desabilita fraEdicao
            fraEdicao.Enabled = False
            ' F_plpModoAbre 0 opens in inclusion mode and waits for an employee.
            Call sMostraTela(1)
        Else
            ' - Modo de inclusão
            lfModoEdicao = 0
            ' - Habilita fraEdicao
            fraEdicao.Enabled = True
            ' Any other F_plpModoAbre loads the programação named in F_REM for editing.
            Call sMostraTela(0)
        End If
        ' - Libera para carregar automaticamente
        lfLoading = False

        ' - Retorna sem erro
        Exit Sub
TrataErro:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Manutenção Programação de Licença Prêmio")
        Descarrega = True
        Exit Sub
        Resume
    End Sub

	' - Pergunta se salva a operação ao sair
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        ' This prompts only in inclusion mode with unverified changes. Yes saves and sets Cancel
        ' so the form stays open. No runs the cancel path, which unloads with lfModoEdicao at 0,
        ' so this handler does not prompt again.
        If lfModoEdicao <> 0 And lfVerif = 1 Then
            If CR77Lib.oErr.CR_Msg(1, 36, "Aviso") = vbYes Then
                ' - Grava e não descarrega
                Call sOperacao(4)
                Cancel = -1
            Else
                ' - Cancela a operação
                Call sOperacao(3)
            End If
        End If
    End Sub
	' - Realiza a descarga do objeto
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
	End Sub

    ''' <summary>
    ''' Final validation before saving. Returns -1 when the selection may be saved and 0 otherwise.
    ''' Along the way it rewrites txDias, may recompute the enjoyment end and sets llCompetLP.
    ''' </summary>
    Private Function lfPresetDeLP() As Short
        ' - Trata Erros
        On Error GoTo TrataErro
        ' - Auxiliar
        Dim i As Short
        ' - Quantidade de períodos selecionados
        Dim iQtdSel As Short
        ' - Tipo de licença selecionado
        Dim iTipoLicenca As Short
        ' - Mensagem
        Dim sMsg As String = ""
        lblDiaSemIni.Caption = ""
        lblDiaSemFim.Caption = ""
        ' This only checks that something is selected; the count rules per type follow.
        If Trim(txDtIniAqs.Text) = "" Then
            VB6Methods.MsgBox6("Selecione no mínimo dois períodos!", MsgBoxStyle.OkOnly, vbNullString)
            Exit Function
        End If
        ' - Zera as linhas selecionadas
        iQtdSel = 0
        ' - Verifica o tipo de licença prêmio selecionado
        iTipoLicenca = CShort(Trim(VB.Left(cbTipoLicenca.List(cbTipoLicenca.ListIndex), InStr(cbTipoLicenca.List(cbTipoLicenca.ListIndex), "-") - 1)))
        ' - Conta os PAQs selecionados
        For i = 1 To grCot.Rows - 1
            grCot.Row = i
            grCot.Col = 0
            If grCot.CellPicture Is picOk.Picture Then
                ' - PAQ não apurado...
                grCot.Col = 3
                If VB.Val(grCot.Text) < 12 And iTipoLicenca <> 7 Or VB.Val(grCot.Text) <= 0 Then
                    VB6Methods.MsgBox6("Não é possível selecionar um período não apurado para este tipo de licença!", MsgBoxStyle.Critical, "Aviso")
                    Exit Function
                End If
                ' - Indica que foram selecionados
                grCot.Col = 0
                iQtdSel = iQtdSel + 1
            End If
        Next

        txDias.Text = CStr(iQtdSel * 6)

        ' - Processa a verificação de períodos de acordo com o tipo de licença selecionado
        Select Case iTipoLicenca
            ' Types 1, 2 and 3 get no date or competence check in this function.
            Case 1, 2, 3
            Case 10
                If iQtdSel < 2 And iTipoLicenca <> 10 Then
                    VB6Methods.MsgBox6("Ao menos 2 períodos devem estar selecionados!", MsgBoxStyle.OkOnly, vbNullString)
                    Exit Function
                End If
                ' - CAMPO COMPETÊNCIA DE PAGAMENTO NÃO PODE ESTAR PREENCHIDO PARA ESTE TIPO DE LICENÇA
                If Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetPagto))) <> "" Then
                    VB6Methods.MsgBox6("Tipo de Licença não permite preenchimento da Competência de Pagamento!", MsgBoxStyle.Critical, "Aviso")
                    txeCompetPagto.SetFocus()
                    GoTo sai
                End If

                ' - CAMPO DATA DE INÍCIO DE FRUIÇÃO REQUER PREENCHIMENTO VÁLIDO
                If Not VB6Methods.IsDate6(txeDtIniUsu.FormattedText) Then
                    VB6Methods.MsgBox6("Data de Início de Fruição inválida ou faltando!", MsgBoxStyle.Critical, "Aviso")
                    txeDtIniUsu.SetFocus()
                    GoTo sai
                End If
                ' - Sempre recalcula a data de fim a partir da data de início
                txeDtFimUsu.Text = CStr(VB6VariantMethods.DateAdd6("d", (iQtdSel * 6) - 1, VB6Methods.CDate6(txeDtIniUsu.FormattedText)))
                llCompetLP = F_REM.F_plpDataCompet

            Case Else
                ' - Valida a competência de pagamento
                If CR77Lib.oLib.CR_fValidaCompetencia(txeCompetPagto.Text) <> CRLib80.crEnumValCompetencia.crValOK Then
                    ' - Competência inválida
                    VB6Methods.MsgBox6("Competência inválida!", MsgBoxStyle.Critical, "Aviso")
                    txeCompetPagto.SetFocus()
                    GoTo sai
                End If
                ' - CAMPO DATA DE FRUIÇÃO NÃO PODE ESTAR PREENCHIDO PARA ESTE TIPO DE LICENÇA
                If (Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtIniUsu))) <> "") Or (Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtFimUsu))) <> "") Then
                    VB6Methods.MsgBox6("Tipo de Licença não permite preenchimento de Datas de Fruição!", MsgBoxStyle.Critical, "Aviso")
                    GoTo sai
                End If
                ' - OBTÉM COMPETÊNCIA DE PAGAMENTO
                llCompetLP = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetPagto)
                If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetPagto) <> "" Then
                    llCompetLP = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetPagto)
                End If
        End Select

        Select Case iTipoLicenca
            Case 4, 5, 6, 7, 11, 12
                ' - Licenças de pagamento exigem data de pagamento
                If Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeDtPgto))) = "" Then
                    VB6Methods.MsgBox6("Tipo de Licença requer Datas de Pagamento!", MsgBoxStyle.Critical, "Aviso")
                    txeDtPgto.SetFocus()
                    Exit Function
                End If
                ' - Verifica se já existe cálculo mensal na competência
                If F_Main.oREMObj.REM_fTemCalculoMensal(CR77Lib.P_EmpTpFolha, CR77Lib.PP.lCodPess, llCompetLP) Then
                    sMsg = "Processo abortado: Já existe um Cálculo de Folha Mensal para esta programação, a continuação deste processo poderá estabelecer"
                    sMsg = sMsg & " um conflito entre programação e cálculo. É necessário cancelar o cálculo e refazer esta programação ou programar para a próxima competência."
                    VB6Methods.MsgBox6(sMsg, MsgBoxStyle.Critical, "Aviso")
                    GoTo sai
                End If
            Case Else
                ' - Verifica se não foram selecionados mais de 05 períodos aquisitivos
                If (iQtdSel > 5) Then
                    VB6Methods.MsgBox6("O número de períodos ultrapassa 30 dias!", MsgBoxStyle.Critical, "Aviso")
                    Exit Function
                End If
        End Select

        ' - Verifica a matrícula
        If Not VB6Methods.IsNumeric6(F_REM.F_plpMatricula) Then
            ' - 190 - O campo '%s' não foi preenchido.
            i = CR77Lib.oErr.CR_Msg(190, 16, "Crítica: Inclusão")
        Else
            ' - Verifica se a pessoa está afastada no período, exceto licenças de pagamento
            Select Case iTipoLicenca
                Case 4, 5, 6, 7, 11, 12
                Case Else
                    ' - Diz se há afastamento no período
                    i = CR77Lib.oModObj.CR_fSePessTemAfast(CR77Lib.PP.lCodPess, txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText)
                    If i = 1 Then
                        If VB6Methods.MsgBox6("Colaborador com Afastamento no Período de Licença Prêmio! Deseja alterar o Afastamento de Licença Prêmio conforme a Nova programação?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") = MsgBoxResult.No Then
                            GoTo sai
                        End If
                    ElseIf i = -1 Then
                        GoTo sai
                    End If
            End Select
            lfLoading = False
            ' - Retorna sem erros
            lfPresetDeLP = -1
            Exit Function
        End If
sai:
        lfLoading = False
        Exit Function
TrataErro:
        i = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Verificação", 0)
        Resume sai
        Resume
    End Function

    ' - Mostra a tela
    Private Sub sMostraTela(ByRef pOper As Short)
        ' pOper 1 clears the screen for a new employee in inclusion mode. Any other value loads
        ' the programação named by F_REM's person, competence and sequence, and leaves editing
        ' mode on.
        On Error GoTo TrataErro
        ' - Hampulheta
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' - Auxiliar
        Dim iAux As Short
        Select Case pOper
            Case 1 ' - Aguardando seleção de empresa/matrícula
                ' - Filtra a barra de botões
                CRTBAR1.CR_SetBarra("00011")

                ' - Modo de operação de edição / inclusão
                lfModoEdicao = 1

                lfLoading = True
                txDtIniAqs.Text = ""
                txDtFimAqs.Text = ""
                txeDtIniUsu.Text = ""
                txeDtFimUsu.Text = ""
                txeCompetPagto.Text = ""
                txeDtPgto.Text = ""
                txDias.Text = ""
                txObservacao.Text = ""
                cbTipoLicenca.ListIndex = 0
                cbStatus.ListIndex = 0
                ' - Limpa a matricula selecionada...
                With CRMATR1
                    .CR_Reset()
                End With
                lfLoading = False
                ' - Hampulheta
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                Exit Sub

            Case Else
                lfLoading = True
                ' - Seleção do nome seguido de uso da matrícula
                With CRMATR1
                    ' SetaNome is True only while CR_SetPessoa runs, so a Resposta raised by it
                    ' does not run fBuscaDados again.
                    SetaNome = True
                    iAux = CShort(.CR_SetPessoa(F_REM.F_plpCodPessoa))
                    SetaNome = False
                    .CR_iBloqueado = True
                End With
                ' - Carrega os dados do objeto
                oProgLP = New o77LicPremioProgramacao
                With oProgLP
                    Call CR77LibLogin.SetaConexao(.BD)
                    .TipoBanco = HSIS.BDClasse
                End With
                ' - Seta os campos para pesquisa da Licença Prêmio
                With oProgLP
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodPessoa = F_REM.F_plpCodPessoa
                    .CompetLP = F_REM.F_plpDataCompet
                    .NroSeq = F_REM.F_plpNroSeq
                    .TotalSet = False
                    .MontaSet()
                    ' Retorno 1 means no programação was found; the screen stays as it was.
                    If .Retorno = 1 Then
                        ' - Programação não encontrada
                        iAux = CR77Lib.oErr.CR_Msg(45, 16, "Programação da Licença Prêmio")
                        ' - Hampulheta
                        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If
                    ' - Codigo Pessoa
                    CR77Lib.PP.lCodPess = .CodPessoa
                    Call .BuscaDados()
                    ' - Carrega a data de admissão
                    ldDtAdmin = .DataAdmissao
                    ' - Tipo de Licença
                    cbTipoLicenca.ListIndex = CInt(Val(.TipoLicenca) - 1)

                    ' The type index above relies on code n sitting at index n - 1. A stored
                    ' status other than 3, 5 or 6 leaves the status selection unchanged.
                    For iAux = 0 To cbStatus.ListCount - 1
                        If Trim(VB.Left(cbStatus.List(iAux), InStr(cbStatus.List(iAux), "-") - 1)) = .Status Then
                            cbStatus.ListIndex = iAux
                            Exit For
                        End If
                    Next
                    ' - Dias
                    txDias.Text = CStr(.NroDias)
                    ' - Data de Início de usufruição
                    txeDtIniUsu.Text = .InicUsofruicao
                    ' - Data de Fim de usufruição
                    txeDtFimUsu.Text = .FimUsofruicao
                    ' Kept so the save can delete the absence written at the old start date.
                    sInicUsofruicaoEdita = .InicUsofruicao
                    sCodAfastamentoLPEdita = mCodAfastamentoLP
                    If VB6Methods.IsDate6(.InicUsofruicao) Then
                        lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtIniUsu.FormattedText, CR77Lib.PP.lCodPess)
                        lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtFimUsu.FormattedText, CR77Lib.PP.lCodPess)
                    End If

                    ' - Competência de pagamento
                    txeCompetPagto.Text = ""
                    ' The payment competence and date are shown only for programações without an
                    ' enjoyment date.
                    If .CompetPagamento > 0 And .InicUsofruicao = "" Then
                        txeCompetPagto.Text = CStr(.CompetPagamento)
                        txeDtPgto.Text = .DataPagamento
                    End If

                    llCompetLP = .CompetLP
                    txObservacao.Text = .Observacao
                    ' - Período aquisitivo da programação
                    txDtIniAqs.Text = VB6Methods.Format6(.InicPerAquisitivo, "dd/mm/yyyy", 0, 0)
                    ' Each LeProximo moves to the next period of the same programação. txDtFimAqs
                    ' ends on the last period's end, so the fields span the whole selection.
                    Do While .Retorno = 0
                        txDtFimAqs.Text = VB6Methods.Format6(.FimPerAquisitivo, "dd/mm/yyyy", 0, 0)
                        .LeProximo()
                    Loop
                End With

                ' - Carrega os períodos
                Call sCarregaGrid(grCot)

                ' - Libera para carregar automaticamente
                lfLoading = False

                ' - Filtra a barra de botões
                CRTBAR1.CR_SetBarra("00022")
                ' Editing mode is set after the grid load. sCarregaGrid marks rows only when
                ' lfModoEdicao is already 0 on entry.
                lfModoEdicao = 0
        End Select
Sai:
        ' - Hampulheta
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
TrataErro:
        iAux = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        Resume Sai
        Resume
    End Sub

	''' <summary>
	''' bAlterouDatasFruicao gates the 30-day and competence messages in cmdVerifica. It is set here
	''' when the period end changes outside a load.
	''' </summary>
	Private Sub txDtFimAqs_Change() Handles txDtFimAqs.Change
		' - Já houve alteração?
		If lfLoading = False Then bAlterouDatasFruicao = True
	End Sub
	''' <summary>
	''' A new start outside a load clears the end. Verification or a change of txDias then derives
	''' the end again from the start.
	''' </summary>
	Private Sub txeDtIniUsu_Change() Handles txeDtIniUsu.Change
		' - Já houve alteração?
		If lfLoading = False Then
			' - Modifica a barra de botões
			CRTBAR1.CR_SetBarra("00011")
			lfVerif = 1

			' - Limpa a data final
			txeDtFimUsu.Text = ""
			lblDiaSemFim.Caption = ""
            bAlterouDatasFruicao = True
        End If
        ' This runs even while loading, so emptying the start always clears its weekday.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeDtIniUsu) = "" Then
            lblDiaSemIni.Caption = ""
        End If
	End Sub
    ' - Procedimento de teclado do objeto txeDtIniUsu
    Private Sub txeDtIniUsu_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txeDtIniUsu.KeyDown
        ' F2 opens the calendar on the current date, or on none when the field does not hold a
        ' valid date.
        Dim vDate As Object = Nothing
        ' - Verifica o keycode
        If keycode = Keys.F2 Then
            ' - Obtém os dados do calendário
            If Not VB6Methods.IsDate6(txeDtIniUsu.FormattedText) Then
                vDate = ""
                lblDiaSemIni.Caption = ""
            Else
                vDate = txeDtIniUsu.FormattedText
            End If
            txeDtIniUsu.Text = CStr(CR77Lib.oCalend.CR_GetData(vDate))
        End If
    End Sub
    ' - Procedimento de teclado acionado para o objeto txeDtIniUsu
    Private Sub txeDtIniUsu_KeyPress(ByRef KeyAscii As Short) Handles txeDtIniUsu.KeyPress
        ' Enter refreshes the weekday that the weekend check in cmdVerifica reads.
        If KeyAscii = System.Windows.Forms.Keys.Enter Then
            ' - Verifica a data inicial
            If VB6Methods.IsDate6(txeDtIniUsu.FormattedText) Then
                lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtIniUsu.FormattedText, CR77Lib.PP.lCodPess)
            End If
        End If
    End Sub
	''' <summary>
	''' Only user edits count as changes; during a load lfLoading suppresses the flags.
	''' </summary>
	Private Sub txeCompetPagto_Change() Handles txeCompetPagto.Change
		If lfLoading = False Then
			' - Modifica a barra de botões
			CRTBAR1.CR_SetBarra("00011")
			lfVerif = 1
			bAlterouCompetPagamento = True
		End If
	End Sub
	''' <summary>
	''' Header row plus six rows; sCarregaGrid resizes Rows as it fills. The columns are: 0
	''' selection picture, 1 period start, 2 period end, 3 avos, 4 status as "code - text", 5 hidden
	''' flag (width 0), 6 days.
	''' </summary>
	Public Sub sMontaGrid(ByRef pObj As VBLibrary.VB6MSFlexGrid)
		pObj.Clear()
		pObj.Rows = 7
		pObj.Cols = 7
		pObj.set_ColWidth(0, 850)
		pObj.set_ColWidth(1, 1250)
		pObj.set_ColWidth(2, 1250)
		pObj.set_ColWidth(3, 750)
		pObj.set_ColWidth(4, 3495)
		pObj.set_ColWidth(5, 0)
		pObj.set_ColWidth(6, 500)
		pObj.set_FixedAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		pObj.set_FixedAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		pObj.set_FixedAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		pObj.set_FixedAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		pObj.set_FixedAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		pObj.set_FixedAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		pObj.Row = 0
		pObj.Col = 0
		pObj.Text = "Selecionar"
		pObj.Col = 1
		pObj.Text = "Período Inicial"
		pObj.Col = 2
		pObj.Text = "Período Final"
		pObj.Col = 3
		pObj.Text = "Avos"
		pObj.Col = 4
		pObj.Text = "Status"
		pObj.Col = 5
		pObj.Text = "x"
		pObj.Col = 6
		pObj.Text = "Dias"
	End Sub
	' - Gera os períodos aquisitivos disponíveis
    Public Sub sCarregaGrid(ByRef pObj As VBLibrary.VB6MSFlexGrid)
        On Error GoTo TrataErro
        ' - Linha de controle
        Dim iLinha As Short = 1
        ' - Auxiliar
        Dim sSQL As String = "SELECT plpInicPerAquisitivo, plpFimPerAquisitivo "
        ' - Auxiliar
        Dim rs As ADODB.Recordset
        ' - Período aquisitivo selecionado na tela
        Dim sIniSel As String = ""
        Dim sFimSel As String = ""
        ' - Datas do período aquisitivo
        Dim dDtIniAqsReal As String = ""
        Dim dFimPeriodo As String = ""
        ' - Avos apurados
        Dim iAvos As Short
        ' - Auxiliar
        Dim iMes As Short
        ' - Flag que diz se o período possui programação
        Dim bInclusivo As Boolean
        ' - Dias de direito
        Dim dDias As Double
        ' - Dias de anos bissextos no afastamento
        Dim iBissextos As Short
        ' - Mês do afastamento
        Dim sDtMes As String = ""
        ' - Afastamento não remunerado no período
        Dim ltAfaUsu As TD_AFA_LP
        ' - Dias até o afastamento
        Dim iDiasAteAfast As Short
        ' - Meses afastados
        Dim iMesesAfast As Short
        ' - Último dia da competência
        Dim sUltDiaCompet As String = ""
        sSQL = sSQL & " FROM PROGRAMACAO_LIC_PREMIO "
        sSQL = sSQL & " WHERE plpCodPessoa=" & CR77Lib.PP.lCodPess
        sSQL = sSQL & " ORDER BY plpInicPerAquisitivo ASC"
        rs = HSIS.BDConexao.Execute(sSQL, , 0)
        ' Without programação rows, the periods are generated from dtIniAqsLP up to today.
        If rs.EOF Then
            ' - Não há programação: gera os períodos a partir do início do período aquisitivo
            dDtIniAqsReal = CR77Lib.PP.dtIniAqsLP
            ' The Or keeps at least five rows even for a recent start: rows are added while the
            ' start is before now or fewer than five rows exist.
            Do While VB6Methods.CDate6(dDtIniAqsReal) < VB6Methods.CDate6(Now) Or iLinha < 6
                If iLinha = 1 Then
                    ' A period ends the day before the same date a year later: a start of
                    ' 15/03/2010 gives an end of 14/03/2011, and the next period starts
                    ' 15/03/2011.
                    dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("d", -1, VB6Methods.CDate6(dDtIniAqsReal)))
                    dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dFimPeriodo)))
                Else
                    dDtIniAqsReal = CStr(VB6VariantMethods.DateAdd6("d", 1, VB6Methods.CDate6(dFimPeriodo)))
                    dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("d", -1, VB6Methods.CDate6(dDtIniAqsReal)))
                    dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dFimPeriodo)))
                End If
                ' - Verifica afastamento não remunerado no período
                ltAfaUsu = fRetornaAfastNaoRemuneradoLP(CR77Lib.PP.lCodPess, dDtIniAqsReal, dFimPeriodo)
                lblMsgAfastamento.Visible = False
                If VB6Methods.IsDate6(ltAfaUsu.DataAfastamento) Then
                    ' An absence with no return date stops the listing at this period and shows
                    ' lblMsgAfastamento.
                    If ltAfaUsu.DataRetorno = "" Then
                        ' - Afastamento sem previsão de retorno
                        lblMsgAfastamento.Visible = True
                        Exit Sub
                    End If
                End If
                iBissextos = 0
                iDiasAteAfast = 0
                iMesesAfast = 0
                If ltAfaUsu.DiasAfastados > 0 Then
                    ' - Prorroga o fim do período pelo tempo afastado
                    iDiasAteAfast = CShort(VB6VariantMethods.DateDiff6("d", VB6Methods.CDate6(dDtIniAqsReal), VB6Methods.CDate6(ltAfaUsu.DataAfastamento), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                    iMesesAfast = CShort(VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(ltAfaUsu.DataAfastamento), VB6Methods.CDate6(ltAfaUsu.DataRetorno), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                    For iMes = 0 To iMesesAfast - 1
                        sDtMes = CStr(VB6VariantMethods.DateAdd6("m", iMes, VB6Methods.CDate6(ltAfaUsu.DataAfastamento)))
                        ' A February inside the absence, other than its last month, adds a day
                        ' when that year has 29/02. The last month adds one only when the return
                        ' date is 29/02. Both tests build dates as dd/mm/yyyy text.
                        If Month(VB6Methods.CDate6(sDtMes)) = 2 And iMes + 1 < iMesesAfast Then
                            If VB6Methods.IsDate6("29/02/" & Year(VB6Methods.CDate6(sDtMes))) Then
                                iBissextos = iBissextos + 1
                            End If
                        End If
                        If iMes = iMesesAfast - 1 And Month(VB6Methods.CDate6(sDtMes)) = 2 Then
                            If ltAfaUsu.DataRetorno = "29/02/" & Year(VB6Methods.CDate6(ltAfaUsu.DataRetorno)) Then
                                iBissextos = iBissextos + 1
                            End If
                        End If
                    Next
                    ' The end is pushed past the absence by the days of the year not yet served.
                    ' Worked example: a period from 01/01/2020 with an absence from 01/03/2020 (60
                    ' days in) to 01/06/2020 (3 months, no February) gives 01/06/2020 + 365 - 60 -
                    ' 1 = 304 days, which is 01/04/2021.
                    dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("d", 365 - iDiasAteAfast - 1 + iBissextos, VB6Methods.CDate6(ltAfaUsu.DataRetorno)))
                End If
                ' - Calcula os avos
                If VB6VariantMethods.DateDiff6("yyyy", VB6Methods.CDate6(dFimPeriodo), Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then
                    iAvos = 12
                Else
                    ' Whole months to today, one less when today's day is before the start day. A
                    ' start of 15/03/2023 and today 10/09/2023 give 6 - 1 = 5 avos.
                    iAvos = CShort(VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(dDtIniAqsReal), Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                    If DateAndTime.Day(VB6Methods.CDate6(dDtIniAqsReal)) > DateAndTime.Day(Today) Then
                        iAvos = iAvos - 1
                    End If
                    If iMesesAfast > 0 Then
                        iAvos = iAvos - iMesesAfast
                    End If
                    If iAvos < 0 Then
                        iAvos = 0
                    End If
                    If iAvos > 12 Then
                        iAvos = 12
                    End If
                End If
                ' - Preenche a linha
                pObj.Rows = iLinha + 1
                pObj.Row = iLinha
                pObj.Col = 1
                pObj.Text = dDtIniAqsReal
                pObj.Col = 2
                pObj.Text = dFimPeriodo
                pObj.Col = 3
                pObj.Text = CStr(iAvos)
                pObj.Col = 4
                If iAvos = 12 Then
                    pObj.Text = "1 - Apurado"
                ElseIf iAvos < 12 Then
                    pObj.Text = "2 - Não Apurado"
                End If
                pObj.Col = 5
                pObj.Text = "0"
                ' Half a day per avo: 12 avos give 6.00, the 6 days a period counts for in
                ' cmdVerifica.
                dDias = iAvos / 2
                pObj.Col = 6
                pObj.Text = VB6Methods.Format6(dDias & "", "#,##0.00;(#,##0.00)", 0, 0)
                pObj.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                pObj.set_ColAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                iLinha = iLinha + 1
            Loop
            Exit Sub
        End If

        ' - Há programação: parte do período enquadrado para a competência
        dDtIniAqsReal = fEnquadraPeriodoLP(CR77Lib.PP.lCodPess, F_REM.F_plpDataCompet) & ""
        sSQL = "SELECT * "
        sSQL = sSQL & " FROM PROGRAMACAO_LIC_PREMIO "
        sSQL = sSQL & " WHERE plpCodPessoa=" & CR77Lib.PP.lCodPess
        sSQL = sSQL & " AND plpInicPerAquisitivo >= " & CR77Lib.oLib.CR_fFormatData(CStr(VB6Methods.CDate6(dDtIniAqsReal)), HSIS.BDClasse)
        sSQL = sSQL & " ORDER BY plpInicPerAquisitivo ASC"
        rs = HSIS.BDConexao.Execute(sSQL, , 0)
        ' The range on screen is read before the loop so that rows of the programação being edited
        ' can be marked.
        If Not rs.EOF Then
            sIniSel = txDtIniAqs.Text & ""
            sFimSel = txDtFimAqs.Text & ""
        End If
        ' - Último dia da competência
        sUltDiaCompet = CStr(CR77Lib.oLib.CR_fUltimoDiaMes(CShort(VB.Right(CStr(F_REM.F_plpDataCompet), 2)), CShort(VB.Left(CStr(F_REM.F_plpDataCompet), 4)))) & "/" & VB.Right("0" & VB.Right(CStr(F_REM.F_plpDataCompet), 2), 2) & "/" & VB.Left(CStr(F_REM.F_plpDataCompet), 4)
        ' sUltDiaCompet is the last day of the competence, built as day/mm/yyyy: 202403 gives
        ' day/03/2024, with the day from CR_fUltimoDiaMes. In this branch avos are counted to that
        ' day, not to today.
        iLinha = 1
        ' Rows are added while the start is before the end of the competence or fewer than five
        ' rows exist.
        Do While VB6Methods.CDate6(dDtIniAqsReal) < VB6Methods.CDate6(sUltDiaCompet) Or iLinha < 6
            If iLinha = 1 Then
                dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("d", -1, VB6Methods.CDate6(dDtIniAqsReal)))
                dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dFimPeriodo)))
            Else
                dDtIniAqsReal = CStr(VB6VariantMethods.DateAdd6("d", 1, VB6Methods.CDate6(dFimPeriodo)))
                dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("d", -1, VB6Methods.CDate6(dDtIniAqsReal)))
                dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dFimPeriodo)))
            End If
            ' - Verifica afastamento não remunerado no período
            ltAfaUsu = fRetornaAfastNaoRemuneradoLP(CR77Lib.PP.lCodPess, dDtIniAqsReal, dFimPeriodo)
            If VB6Methods.IsDate6(ltAfaUsu.DataAfastamento) Then
                If ltAfaUsu.DataRetorno = "" Then
                    Exit Sub
                End If
            End If
            iBissextos = 0
            iDiasAteAfast = 0
            iMesesAfast = 0
            If ltAfaUsu.DiasAfastados > 0 Then
                iDiasAteAfast = CShort(VB6VariantMethods.DateDiff6("d", VB6Methods.CDate6(dDtIniAqsReal), VB6Methods.CDate6(ltAfaUsu.DataAfastamento), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                iMesesAfast = CShort(VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(ltAfaUsu.DataAfastamento), VB6Methods.CDate6(ltAfaUsu.DataRetorno), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                For iMes = 0 To iMesesAfast - 1
                    sDtMes = CStr(VB6VariantMethods.DateAdd6("m", iMes, VB6Methods.CDate6(ltAfaUsu.DataAfastamento)))
                    If Month(VB6Methods.CDate6(sDtMes)) = 2 And iMes + 1 < iMesesAfast Then
                        If VB6Methods.IsDate6("29/02/" & Year(VB6Methods.CDate6(sDtMes))) Then
                            iBissextos = iBissextos + 1
                        End If
                    End If
                    If iMes = iMesesAfast - 1 And Month(VB6Methods.CDate6(sDtMes)) = 2 Then
                        If ltAfaUsu.DataRetorno = "29/02/" & Year(VB6Methods.CDate6(ltAfaUsu.DataRetorno)) Then
                            iBissextos = iBissextos + 1
                        End If
                    End If
                Next
                dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("d", 365 - iDiasAteAfast - 1 + iBissextos, VB6Methods.CDate6(ltAfaUsu.DataRetorno)))
            End If
            ' - Calcula os avos
            If VB6VariantMethods.DateDiff6("yyyy", VB6Methods.CDate6(dFimPeriodo), sUltDiaCompet, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then
                iAvos = CShort(VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(dDtIniAqsReal), sUltDiaCompet, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                If DateAndTime.Day(VB6Methods.CDate6(dDtIniAqsReal)) > DateAndTime.Day(CDate(sUltDiaCompet)) Then
                    iAvos = iAvos - 1
                End If
                If iMesesAfast > 0 Then
                    iAvos = iAvos - iMesesAfast
                End If
                If iAvos < 0 Then
                    iAvos = 0
                End If
                If iAvos > 12 Then
                    iAvos = 12
                End If
            Else
                iAvos = 12
            End If
            ' - Verifica se o período possui programação
            If Not rs.EOF Then
                bInclusivo = True
                If rs.Fields("plpStatus").Value <= 2 Then
                    bInclusivo = False
                End If
            Else
                bInclusivo = False
            End If
            ' Periods ending before the next programação's acquisition start are listed as
            ' computed rows without consuming a programação row.
            If Not rs.EOF Then
                ' - Preenche os períodos anteriores à próxima programação
                Do While CDate(dFimPeriodo) < VB6Methods.CDate6(rs.Fields("plpInicPerAquisitivo").Value)
                    pObj.Rows = iLinha + 1
                    pObj.Row = iLinha
                    pObj.Col = 0
                    grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                    pObj.Col = 1
                    pObj.Text = dDtIniAqsReal
                    pObj.Col = 2
                    pObj.Text = dFimPeriodo
                    pObj.Col = 3
                    pObj.Text = CStr(iAvos)
                    pObj.Col = 4
                    If iAvos = 12 Then
                        pObj.Text = "1 - Apurado"
                    Else
                        pObj.Text = "2 - Não Apurado"
                    End If
                    pObj.Col = 5
                    pObj.Text = "0"
                    dDias = iAvos / 2
                    pObj.Col = 6
                    pObj.Text = VB6Methods.Format6(dDias & "", "#,##0.00;(#,##0.00)", 0, 0)
                    pObj.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
                    pObj.set_ColAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
                    ' - Período seguinte
                    dDtIniAqsReal = CStr(VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dDtIniAqsReal))) & ""
                    dDtIniAqsReal = CStr(VB6VariantMethods.DateAdd6("d", 1, VB6Methods.CDate6(dFimPeriodo)))
                    dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("d", -1, VB6Methods.CDate6(dDtIniAqsReal)))
                    dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dFimPeriodo)))
                    iLinha = iLinha + 1
                    ltAfaUsu = fRetornaAfastNaoRemuneradoLP(CR77Lib.PP.lCodPess, dDtIniAqsReal, dFimPeriodo)
                    If VB6Methods.IsDate6(ltAfaUsu.DataAfastamento) Then
                        If ltAfaUsu.DataRetorno = "" Then
                            Exit Sub
                        End If
                    End If
                    iBissextos = 0
                    iDiasAteAfast = 0
                    iMesesAfast = 0
                    If ltAfaUsu.DiasAfastados > 0 Then
                        iDiasAteAfast = CShort(VB6VariantMethods.DateDiff6("d", VB6Methods.CDate6(dDtIniAqsReal), VB6Methods.CDate6(ltAfaUsu.DataAfastamento), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                        iMesesAfast = CShort(VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(ltAfaUsu.DataAfastamento), VB6Methods.CDate6(ltAfaUsu.DataRetorno), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                        For iMes = 0 To iMesesAfast - 1
                            sDtMes = CStr(VB6VariantMethods.DateAdd6("m", iMes, VB6Methods.CDate6(ltAfaUsu.DataAfastamento)))
                            If Month(VB6Methods.CDate6(sDtMes)) = 2 And iMes + 1 < iMesesAfast Then
                                If VB6Methods.IsDate6("29/02/" & Year(VB6Methods.CDate6(sDtMes))) Then
                                    iBissextos = iBissextos + 1
                                End If
                            End If
                            If iMes = iMesesAfast - 1 And Month(VB6Methods.CDate6(sDtMes)) = 2 Then
                                If ltAfaUsu.DataRetorno = "29/02/" & Year(VB6Methods.CDate6(ltAfaUsu.DataRetorno)) Then
                                    iBissextos = iBissextos + 1
                                End If
                            End If
                        Next
                        dFimPeriodo = CStr(VB6VariantMethods.DateAdd6("d", 365 - iDiasAteAfast - 1 + iBissextos, VB6Methods.CDate6(ltAfaUsu.DataRetorno)))
                    End If
                    If VB6VariantMethods.DateDiff6("yyyy", VB6Methods.CDate6(dFimPeriodo), sUltDiaCompet, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then
                        iAvos = CShort(VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(dDtIniAqsReal), sUltDiaCompet, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                        If DateAndTime.Day(VB6Methods.CDate6(dDtIniAqsReal)) > DateAndTime.Day(CDate(sUltDiaCompet)) Then
                            iAvos = iAvos - 1
                        End If
                        If iMesesAfast > 0 Then
                            iAvos = iAvos - iMesesAfast
                        End If
                        If iAvos < 0 Then
                            iAvos = 0
                        End If
                        If iAvos > 12 Then
                            iAvos = 12
                        End If
                    Else
                        iAvos = 12
                    End If
                Loop
            End If
            ' - Preenche a linha do período
            pObj.Rows = iLinha + 1
            pObj.Row = iLinha
            pObj.Col = 0
            grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            ' A row is marked only in editing mode, and only when both the programação's start and
            ' end fall within the range on screen. iRowSelCount is raised to match.
            If bInclusivo And lfModoEdicao = 0 Then
                ' - Marca os períodos da programação em edição
                If VB6Methods.CDate6(rs.Fields("plpInicPerAquisitivo").Value) >= VB6Methods.CDate6(sIniSel) And VB6Methods.CDate6(rs.Fields("plpInicPerAquisitivo").Value) <= VB6Methods.CDate6(sFimSel) Then
                    If VB6Methods.CDate6(rs.Fields("plpFimPerAquisitivo").Value) >= VB6Methods.CDate6(sIniSel) And VB6Methods.CDate6(rs.Fields("plpFimPerAquisitivo").Value) <= VB6Methods.CDate6(sFimSel) Then
                        grCot.CellPicture = picOk.Picture
                        iRowSelCount = iRowSelCount + 1
                    End If
                End If
            End If
            pObj.Col = 1
            pObj.Text = dDtIniAqsReal
            pObj.Col = 2
            pObj.Text = dFimPeriodo
            pObj.Col = 3
            pObj.Text = CStr(iAvos)
            pObj.Col = 4
            If bInclusivo Then
                pObj.Text = CStr(rs.Fields("plpStatus").Value & " - " & fBuscaDescricaoStatus(CShort(rs.Fields("plpStatus").Value)))
            ElseIf iAvos = 12 Then
                pObj.Text = "1 - Apurado"
            Else
                pObj.Text = "2 - Não Apurado"
            End If
            pObj.Col = 0
            ' Column 5 mirrors the mark: "1" for rows marked above, "0" otherwise. grCot_Click
            ' reads it to allow picking those rows again.
            If VB6Support.GetPictureHandle6(grCot.CellPicture) = 0 Then
                pObj.Col = 5
                pObj.Text = "0"
            Else
                pObj.Col = 5
                pObj.Text = "1"
            End If
            dDias = iAvos / 2
            pObj.Col = 6
            pObj.Text = VB6Methods.Format6(dDias & "", "#,##0.00;(#,##0.00)", 0, 0)
            pObj.set_ColAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom)
            pObj.set_ColAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
            If bInclusivo Then
                If rs.Fields("plpAbonoPecuniario").Value = 0 Then
                    If VB6Methods.CDate6(dFimPeriodo) = VB6Methods.CDate6(rs.Fields("plpFimPerAquisitivo").Value) Then
                    End If
                Else
                    If VB6Methods.CDate6(dFimPeriodo) = VB6Methods.CDate6(rs.Fields("plpFimPerAquisitivo").Value) Then
                    End If
                End If
                If rs.EOF Then
                    bInclusivo = False
                End If
            End If
            ' - Período seguinte
            dDtIniAqsReal = CStr(VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dDtIniAqsReal))) & ""
            ' The recordset advances one programação per listed row. Once it is exhausted, the
            ' remaining rows are computed only.
            If Not rs.EOF Then
                rs.MoveNext()
            End If
            iLinha = iLinha + 1
        Loop
Sai:
        Exit Sub

TrataErro:
        iMes = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sCarregaGrid")
        Resume Sai
        Resume
    End Sub
    ''' <summary>
    ''' Returns the acquisition start from which the grid lists periods for competence pCompetLP, or
    ''' "" on error.
    ''' </summary>
    Private Function fEnquadraPeriodoLP(ByVal pCodPessoa As Integer, ByVal pCompetLP As Integer) As String
        ' - Contador de programações
        Dim iCont As Short
        ' - On Error
        On Error GoTo TrataErro
        ' - Auxiliar
        Dim sSQL As String = "SELECT plpInicPerAquisitivo, plpFimPerAquisitivo, "
        Dim rs As ADODB.Recordset
        Dim dFimPAQLP As String = ""
        Dim sInicPerAquis As String = ""
        ' - Anos entre os períodos
        Dim iAnos As Short

        oHistLP.CodPessoa = pCodPessoa
        ' - SELECIONA O INÍCIO DO PERÍODO AQUISITIVO DE LICENÇA PRÊMIO
        sInicPerAquis = oHistLP.fBuscaInicioPerAqsLP() & ""
        sSQL = sSQL & " plpInicUsofruicao, plpCompetPagamento "
        sSQL = sSQL & " FROM PROGRAMACAO_LIC_PREMIO "
        sSQL = sSQL & " WHERE plpCodPessoa = " & pCodPessoa
        sSQL = sSQL & " AND plpCompetLP = " & pCompetLP
        sSQL = sSQL & " ORDER BY plpInicPerAquisitivo ASC"
        ' - Execução em banco
        rs = HSIS.BDConexao.Execute(sSQL, , 0)
        ' The first programação of that competence gives the reference date. Without one, the day
        ' after the latest programação end is used.
        If Not rs.EOF Then
            dFimPAQLP = "" & rs.Fields("plpInicPerAquisitivo").Value
        End If
        If dFimPAQLP = "" Then
            ' - Última programação para licença prêmio
            sSQL = "SELECT plpFimPerAquisitivo "
            sSQL = sSQL & " FROM PROGRAMACAO_LIC_PREMIO "
            sSQL = sSQL & " WHERE plpCodPessoa = " & pCodPessoa
            sSQL = sSQL & " ORDER BY plpFimPerAquisitivo DESC"
            ' - Execução em banco
            rs = HSIS.BDConexao.Execute(sSQL, , 0)
            dFimPAQLP = ""
            If Not rs.EOF Then
                ' - Seleciona o próximo período aquisitivo de licença prêmio
                dFimPAQLP = CStr(VB6VariantMethods.DateAdd6("d", 1, VB6Methods.CDate6(rs.Fields("plpFimPerAquisitivo").Value))) & ""
            End If
        End If
        ' - Anos entre o início do período aquisitivo e a última programação
        iAnos = CShort(Year(VB6Methods.CDate6(sInicPerAquis)) - Year(VB6Methods.CDate6(dFimPAQLP)))
        ' Whole years from the reference date to the base start, one less when the reference month
        ' is after the base month. A base of 01/05/2020 and a reference of 01/07/2014 give 2020 -
        ' 2014 = 6, and 7 > 5 makes it 5.
        If Month(VB6Methods.CDate6(dFimPAQLP)) > Month(VB6Methods.CDate6(sInicPerAquis)) Then
            iAnos = iAnos - 1
        End If
        ' This adjustment runs only in editing mode (lfModoEdicao 0).
        If lfModoEdicao <> 1 Then
            If iAnos > 0 Then
                If VB6Methods.CDate6(dFimPAQLP) < VB6Methods.CDate6(sInicPerAquis) Then
                    ' - Arredonda para blocos de 5 anos
                    iAnos = CShort(CR77Lib.oModObj.RoundUp(iAnos / 5))
                    iAnos = iAnos * 5
                    sSQL = "SELECT plpInicPerAquisitivo "
                    sSQL = sSQL & " FROM PROGRAMACAO_LIC_PREMIO "
                    sSQL = sSQL & " WHERE plpCodPessoa = " & pCodPessoa
                    sSQL = sSQL & " AND plpInicPerAquisitivo <= " & CR77Lib.oLib.CR_fFormatData(sInicPerAquis, HSIS.BDClasse)
                    sSQL = sSQL & " ORDER BY plpInicPerAquisitivo DESC"
                    rs = HSIS.BDConexao.Execute(sSQL, , 0)
                    Do While Not rs.EOF
                        If iCont = 0 Then
                            If rs.Fields("plpInicPerAquisitivo").Value <> sInicPerAquis Then
                                iAnos = iAnos - 1
                            End If
                        End If
                        If iCont = iAnos Then
                            sInicPerAquis = "" & rs.Fields("plpInicPerAquisitivo").Value
                            Exit Do
                        End If
                        iCont = iCont + 1
                        rs.MoveNext()
                    Loop
                End If
            End If
        End If
        dFimPAQLP = sInicPerAquis & ""
        fEnquadraPeriodoLP = dFimPAQLP
Retorno:
        Exit Function
        ' - Trata Erros
TrataErro:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sCarregaGrid")
        Resume Retorno
        Resume
    End Function

    ''' <summary>
    ''' Returns the latest absence of type 05 or 18 that starts inside the period. An empty
    ''' DataAfastamento means none was found. A DataAfastamento with an empty DataRetorno means
    ''' there is no return date. DiasAfastados counts the days from start to return: 01/03/2020 to
    ''' 01/06/2020 gives 92.
    ''' </summary>
    Private Function fRetornaAfastNaoRemuneradoLP(ByVal pCodPessoa As Integer, ByVal pIniPeriodo As String, ByVal pFimPeriodo As String) As TD_AFA_LP
        ' - On Error
        On Error GoTo TrataErro
        ' - Auxiliar
        Dim sSQL As String = ""
        Dim rs As ADODB.Recordset
        Dim tAfaLP As TD_AFA_LP
        tAfaLP.DataAfastamento = ""
        tAfaLP.DataRetorno = ""
        tAfaLP.DiasAfastados = 0
        sSQL = "SELECT * "
        sSQL = sSQL & " FROM HIST_AFASTAMENTO "
        sSQL = sSQL & " WHERE hafCodPessoa = " & pCodPessoa
        sSQL = sSQL & " AND hafDataInicioAfast >= " & CR77Lib.oLib.CR_fFormatData(pIniPeriodo, HSIS.BDClasse)
        sSQL = sSQL & " AND hafDataInicioAfast <= " & CR77Lib.oLib.CR_fFormatData(pFimPeriodo, HSIS.BDClasse)
        sSQL = sSQL & " AND hafTipoAfastamento IN ('05','18') "
        sSQL = sSQL & " ORDER BY hafDataInicioAfast DESC"
        rs = HSIS.BDConexao.Execute(sSQL, , 0)
        If Not rs.EOF Then ' - Afastamento encontrado
            tAfaLP.DataAfastamento = "" & rs.Fields("hafDataInicioAfast").Value
            If Not IsDBNull(rs.Fields("hafDataRetorno").Value) Then
                If VB6Methods.IsDate6(rs.Fields("hafDataRetorno").Value) Then
                    ' - Data de retorno
                    tAfaLP.DataRetorno = "" & rs.Fields("hafDataRetorno").Value
                    ' - Dias Afastados
                    tAfaLP.DiasAfastados = CShort(VB6VariantMethods.DateDiff6("d", VB6Methods.CDate6(rs.Fields("hafDataInicioAfast").Value), VB6Methods.CDate6(rs.Fields("hafDataRetorno").Value), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))
                End If
            End If
        End If
        fRetornaAfastNaoRemuneradoLP = tAfaLP
Retorno:
        Exit Function
TrataErro:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "fRetornaAfastNaoRemuneradoLP")
        Resume Retorno
        Resume
    End Function

    ''' <summary>
    ''' Items are added in code order, so code n sits at ListIndex n - 1. sMostraTela and
    ''' cbStatus_Click rely on that order.
    ''' </summary>
    Private Sub sCarregaCBTipoLicencas()
        ' - carrega cbTipoLicenca
        With cbTipoLicenca
            .AddItem("1 - Gozo Integral", -1)
            .AddItem("2 - Gozo Primeiro Período", -1)
            .AddItem("3 - Gozo Segundo Período", -1)
            .AddItem("4 - Pecúnia Integral Caso Social", -1)
            .AddItem("5 - Pecúnia Parcial ACT", -1)
            .AddItem("6 - Pecúnia 20%", -1)
            .AddItem("7 - Indenização por Rescisão", -1)
            .AddItem("8 - Licença Sem Vencimento", -1)
            .AddItem("9 - Reintegração", -1)
            .AddItem("10 - Gozo Parcelado", -1)
            .AddItem("11 - Pecúnia Caso Social", -1)
            .AddItem("12 - Pecúnia ACT", -1)
            .AddItem("13 - Sem Direito", -1)
            ' - Seleciona o primeiro
            cbTipoLicenca.ListIndex = 0
        End With
    End Sub

    ''' <summary>
    ''' Only statuses 3, 5 and 6 can be chosen here. fBuscaDescricaoStatus also describes 1, 2, 4
    ''' and 7 for stored programações.
    ''' </summary>
    Private Sub sCarregaCBStatus()
        ' - carrega cbStatus
        With cbStatus
            .AddItem("3 - Usufruido", -1)
            .AddItem("5 - Judicial", -1)
            .AddItem("6 - Rescisão", -1)
            ' - Primeiro item
            cbStatus.ListIndex = 0
        End With

    End Sub
    ''' <summary>
    ''' Unknown codes give an empty description.
    ''' </summary>
    Private Function fBuscaDescricaoStatus(ByVal pStatus As Short) As String
        ' - Descrição do Status
        fBuscaDescricaoStatus = ""
        Select Case pStatus
            Case 1
                fBuscaDescricaoStatus = "Apurado"
            Case 2
                fBuscaDescricaoStatus = "Não Apurado"
            Case 3
                fBuscaDescricaoStatus = "Usufruido"
            Case 4
                fBuscaDescricaoStatus = "Perdido"
            Case 5
                fBuscaDescricaoStatus = "Judicial"
            Case 6
                fBuscaDescricaoStatus = "Rescisão"
            Case 7
                fBuscaDescricaoStatus = "Bloqueado"
        End Select
    End Function

    Private Sub txeDtIniUsu_LostFocus() Handles txeDtIniUsu.LostFocus
        If VB6Methods.IsDate6(txeDtIniUsu.FormattedText) Then
            lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtIniUsu.FormattedText, CR77Lib.PP.lCodPess)
        End If
    End Sub
    Private Sub txObservacao_Change() Handles txObservacao.Change
        lfVerif = 1
        ' - Modifica a barra de botões
        CRTBAR1.CR_SetBarra("00011")
    End Sub
End Class
