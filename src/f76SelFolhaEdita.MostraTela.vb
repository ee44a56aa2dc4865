Option Strict Off
Option Explicit On

Imports System.Runtime
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Partial Friend Class f76SelFolhaEdita
	Inherits VBLibrary.VB6Form
	
	'**************************************************************************************
	'
	' Function Form_Load
	'
	' Element: Form
	'
	' Type   : Event prodedure
	'
	' Daily Business
	'
	' Purpose:  Load procedure of "f76SelFolhaEdita"
	'**************************************************************************************

	Private Sub Form_Load() Handles MyBase.Load

		setaHelpContextID(Me)

		On Error GoTo TrataErro

		CR_s76CenterForm(Me)

		' ** Seta a Barra
        CRTBAR1.CR_SetBarra("00022")

		PL1.DBClasse = HSIS.BDClasse

		' Connections and the database class must be set before the parameter lookup, the company
		' list and sMostraTela query the database.
		SetaConexao(PL1.DBConexao)			  'conexao do BD
		SetaConexao(oEmlCtrAvs.BDConexao)
		oEmlCtrAvs.BDClasse = HSIS.BDClasse

		SetaConexao(oSelFol.BD)
		oSelFol.TipoBanco = HSIS.BDClasse

		'UPGRADE_WARNING: Couldn't resolve default property of object lfLoading. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		lfLoading = True
        ' The third tab of each of these tab sets is hidden at load, and nothing in this form
        ' shows it again.
        SSTab2.TabVisible(2) = False
        SSTab5.TabVisible(2) = False
        SSTab8.TabVisible(2) = False
        lblFolConsolidFolCompl.Caption = ""
        lblFolConsolidFolCompl1.Caption = ""
        lblFolConsolidFolCompl2.Caption = ""

		lblNomeSind.Caption = ""
		lblNomeSind1.Caption = ""
		lblNomeSind2.Caption = ""

		'-------------------------------------------------------------------------------
		' Carrega Combo com os tipos de acordo/convenção/dissídio coletivo
		'-------------------------------------------------------------------------------
		cbTpAcordoConv.Clear()
		' The list position must equal the ItemData code (0 to 7), because sMostraTela sets
		' ListIndex straight from the stored agreement type; reordering or inserting items breaks
		' that mapping.
		cbTpAcordoConv.AddItem("0-Não se aplica", -1)
		cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 0
		cbTpAcordoConv.AddItem("A - Acordo Coletivo de Trabalho (RGPS)", -1)
		cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 1
		cbTpAcordoConv.AddItem("B - Legislação federal, estadual, municipal ou distrital", -1)
		cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 2
		cbTpAcordoConv.AddItem("C - Convenção Coletiva de Trabalho (RGPS)", -1)
		cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 3
		cbTpAcordoConv.AddItem("D - Sentença Normativa - Dissídio (RGPS)", -1)
		cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 4
		cbTpAcordoConv.AddItem("E - Conversão de Licença Saúde em Acidente de Trabalho (RGPS)", -1)
		cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 5
		cbTpAcordoConv.AddItem("F - Verbas de natureza salarial ou não salarial devidas após o desligamento", -1)
		cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 6
		cbTpAcordoConv.AddItem("G - Antecipação de Diferenças de Acordo, Convenção ou Dissídio Coletivo", -1)
		cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 7
		cbTpAcordoConv.ListIndex = 0
		'-------------------------------------------------------------------------------
		cbTpAcordoConv1.Clear()
		' Follows the same order rule as cbTpAcordoConv, which ESTpAcordo1 relies on.
		cbTpAcordoConv1.AddItem("0-Não se aplica", -1)
		cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 0
		cbTpAcordoConv1.AddItem("A - Acordo Coletivo de Trabalho (RGPS)", -1)
		cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 1
		cbTpAcordoConv1.AddItem("B - Legislação federal, estadual, municipal ou distrital", -1)
		cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 2
		cbTpAcordoConv1.AddItem("C - Convenção Coletiva de Trabalho (RGPS)", -1)
		cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 3
		cbTpAcordoConv1.AddItem("D - Sentença Normativa - Dissídio (RGPS)", -1)
		cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 4
		cbTpAcordoConv1.AddItem("E - Conversão de Licença Saúde em Acidente de Trabalho (RGPS)", -1)
		cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 5
		cbTpAcordoConv1.AddItem("F - Verbas de natureza salarial ou não salarial devidas após o desligamento", -1)
		cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 6
		cbTpAcordoConv1.AddItem("G - Antecipação de Diferenças de Acordo, Convenção ou Dissídio Coletivo", -1)
		cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 7
		cbTpAcordoConv1.ListIndex = 0
		'-------------------------------------------------------------------------------
		cbTpAcordoConv2.Clear()
		' Follows the same order rule as cbTpAcordoConv, which ESTpAcordo2 relies on.
		cbTpAcordoConv2.AddItem("0-Não se aplica", -1)
		cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 0
		cbTpAcordoConv2.AddItem("A - Acordo Coletivo de Trabalho (RGPS)", -1)
		cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 1
		cbTpAcordoConv2.AddItem("B - Legislação federal, estadual, municipal ou distrital", -1)
		cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 2
		cbTpAcordoConv2.AddItem("C - Convenção Coletiva de Trabalho (RGPS)", -1)
		cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 3
		cbTpAcordoConv2.AddItem("D - Sentença Normativa - Dissídio (RGPS)", -1)
		cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 4
		cbTpAcordoConv2.AddItem("E - Conversão de Licença Saúde em Acidente de Trabalho (RGPS)", -1)
		cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 5
		cbTpAcordoConv2.AddItem("F - Verbas de natureza salarial ou não salarial devidas após o desligamento", -1)
		cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 6
		cbTpAcordoConv2.AddItem("G - Antecipação de Diferenças de Acordo, Convenção ou Dissídio Coletivo", -1)
		cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 7
		cbTpAcordoConv2.ListIndex = 0

		'UPGRADE_WARNING: Couldn't resolve default property of object lfLoading. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		lfLoading = False

		' Seta conexao do banco de dados
		SetaConexao(oParFer.BD)

		oParFer.NroParametro = 9
		oParFer.NroOcorPar = 1
		oParFer.TotalSet = False
		oParFer.MontaSet()
		If oParFer.Retorno <> 0 Then
			' Parameter 9, occurrence 1 supplies liDiasAntes. Any nonzero Retorno falls back to 2.
			liDiasAntes = 2
		Else
			liDiasAntes = oParFer.Valor
		End If

		oFAD.CR_fGetOpcaoModulo(9, 18, sCodUsrCtrAvs)

		lblStatus.Caption = "Aberta"

		' Carrega combo com empresas
		Call sCarregaEmpresas()

		' No inicio, as informacoes estao como leitura
		' Assim que se pressiona o botao incluir ou altera,
		' os dados podem ser editados
		'UPGRADE_WARNING: Couldn't resolve default property of object lfModoEdicao. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		lfModoEdicao = False

		Label3.Visible = False

		' SF.Edita, set by the caller (EDITA True, INCLUI False), chooses the mode. Mode 0 loads the
		' run selected in SF with its fields locked, and mode 1 clears the screen for a new one.
		If SF.Edita Then
			' Se o cara tiver acesso a edicao, abre a folha
			Call sMostraTela(0)
		Else
			' Se nao tiver acesso, abre apenas para consulta
			Call sMostraTela(1)
		End If

		Exit Sub


TrataErro: 
		' Any error during load is shown and the form is unloaded, so a failed setup does not stay
		' open.
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Seleção de Folhas", 0)
		VB6Methods.Unload6(Me)

	End Sub

	'**************************************************************************************
	'
	' Function Form_QueryUnload
	'
	' Element: Form
	'
	' Type   : Event prodedure
	'
	' Daily Business
	'
	' Purpose:  Query unload procedure of "f76SelFolhaEdita"
	'**************************************************************************************
	Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload

		If CRTBAR1.CR_BotaoAtivo((CRToolBar80.crEnumTBBotoes.tbGrava)) Then
			If VB6Methods.MsgBox6("Salva os dados?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                CRTBAR1.CR_ClicaBotao((CRToolBar80.crEnumTBBotoes.tbGrava))
				' After a Yes the save runs and the close is cancelled, so the form stays open and
				' must be closed again. A No closes without saving, and no question is asked
				' unless the save button is active.
				Cancel = True
			End If
		End If

	End Sub

	'**************************************************************************************
	'
	' Function Form_Unload
	'
	' Element: Form
	'
	' Type   : Event prodedure
	'
	' Daily Business
	'
	' Purpose:  Unload procedure of "f76SelFolhaEdita"
	'**************************************************************************************

	Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

		MyBase.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		On Error Resume Next

		MyBase.MousePointer = VBRUN.MousePointerConstants.vbDefault

	End Sub
	
	Private Sub optFerias_Click(ByRef Index As Short)

        ' -1 is True here, so any change of this option marks the run as appropriated.
        liApropriada = -1

        If Index = 0 Then
            ' Option 0 selected means characteristic 3 with frVigFer shown, and option 1 selected
            ' means characteristic 4 with frVig shown. Each branch also handles a click for the
            ' option being cleared, so either index ends in the same state.
            If optFerias(0).Value Then
                lfCaracFl = 3
                frVig.Visible = False
                frVigFer.Visible = True
            Else
                lfCaracFl = 4
                frVig.Visible = True
                frVigFer.Visible = False
            End If
        Else
            If optFerias(1).Value Then
                lfCaracFl = 4
                frVig.Visible = True
                frVigFer.Visible = False
            Else
                lfCaracFl = 3
                frVig.Visible = False
                frVigFer.Visible = True
            End If
        End If

		'UPGRADE_WARNING: Couldn't resolve default property of object lfLoading. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub

	'**************************************************************************************
	'
	' Function sMostraTela
	'
	' Element: Sub
	'
	' Type   : Private (sub) prodedure
	'
	' Daily Business
	'
	' Purpose:  Shows SubForm "f76SelFolhaEdita" content
	' Receive:   pOper
	' Return:
	'**************************************************************************************
	Private Sub sMostraTela(ByRef pOper As Short)

		On Error GoTo TrataErro

		MyBase.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		'---------------------------------------------------------------------
		' Mostra Folha em edicao
		'---------------------------------------------------------------------
		Select Case pOper
			Case 1
                CRTBAR1.CR_SetBarra("00011")

				cmdSetaParam.Enabled = False

				frEncerramento.Enabled = False
				'--------------------------------------------------------------------------------
				' Inicializa as variaveis de estado
				' 1- inclusao
				'--------------------------------------------------------------------------------
				lfModoEdicao = 1
				Label3.Visible = False

				txeCompet.Enabled = True
				txeDtIniVig.Enabled = True
				cmdPlist(0).Enabled = True

				frNormal.Visible = True
				frFerias.Visible = False

				txeDtFimVig.Enabled = True
				txeDtPag.Enabled = True

				' Limpa todos os boxes da tela
				txeCompet.Text = ""
				txeTpFolha.Text = ""
				txNomeFol.Text = ""

				txeDtIniVig.Text = ""
				txeDtFimVig.Text = ""
				txeDtPag.Text = ""
				'UPGRADE_WARNING: Couldn't resolve default property of object chkComplem.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				chkComplem.Value = VBRUN.CheckBoxConstants.vbUnchecked
				'UPGRADE_WARNING: Couldn't resolve default property of object chkComplem.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				chkComplem.Value = VBRUN.CheckBoxConstants.vbChecked
				'UPGRADE_WARNING: Couldn't resolve default property of object chkComplem.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				chkComplem.Value = VBRUN.CheckBoxConstants.vbUnchecked
				' The checkbox above is set to unchecked, checked, then unchecked. It ends
				' unchecked after at least one real change, so whatever reacts to its value runs
				' even if it was already unchecked.
				txeDtIniVigOrig.Text = ""

				txeCompet.SetFocus()

				MyBase.MousePointer = VBRUN.MousePointerConstants.vbDefault

				' Leaving here skips the shared lfLoading reset and pointer reset below. The
				' pointer is reset just before this line instead.
				Exit Sub
			Case Else
				'--------------------------------------------------------------------------------
				' Inicializa as variaveis de estado
				' 0- Alteracao
				'--------------------------------------------------------------------------------
				'UPGRADE_WARNING: Couldn't resolve default property of object lfLoading. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				lfLoading = True

				oSelFol.CodEmpresa = HSIS.CodEmpresa
				oSelFol.CodFolha = SF.CodFolha
				oSelFol.DataCompetencia = SF.Compet
				oSelFol.DtInicVigencia = SF.DtVigencia
				oSelFol.CaracFolha = SF.Carac
				' Validity is forced to 0 for the lookup, and it is compared again with
				' PC_iValidade below.
				oSelFol.ValidFolha = 0

				'----------------------------------------------------------------------
				' Recupera os dados sobre a vigencia
				'----------------------------------------------------------------------
				oSelFol.TotalSet = False
				oSelFol.MontaSet(P_EmpTpFolha)

				' Retorno 1 reports message 45. Any value above 1 leaves the screen as it was, and
				' only 0 fills it.
				If oSelFol.Retorno = 1 Then
					oErr.CR_Msg(45, 16, "Exibição da Tela")
				ElseIf oSelFol.Retorno > 1 Then 
					' Nao faz nada
				Else
					txeCompet.Enabled = False
					txeDtIniVig.Enabled = False

					txeDtFimVig.Enabled = False
					txeDtPag.Enabled = False

					cmdPlist(0).Enabled = False

					llCompetencia = oSelFol.DataCompetencia
					txeCompet.Text = llCompetencia

					txeTpFolha.Text = oSelFol.CodFolha
					liTpIntFl = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, CRLib80.CRBiblioteca.GetTextBoxValue(txeTpFolha))
					F_pclTipoFolha = liTpIntFl

					lfCaracFl = oSelFol.CaracFolha
					F_pclCaracFolha = lfCaracFl

					' A non-date PC_dDtIniVig is replaced with a fixed date so CDate6 in the
					' comparison below gets a valid value.
					If Not VB6Methods.IsDate6(PC_dDtIniVig) Then
						'UPGRADE_WARNING: Couldn't resolve default property of object PC_dDtIniVig. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
						PC_dDtIniVig = "01/01/1901"
					End If

					'UPGRADE_WARNING: Couldn't resolve default property of object PC_dDtIniVig. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					'UPGRADE_WARNING: Couldn't resolve default property of object PC_iFolhaComplem. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					'UPGRADE_WARNING: Couldn't resolve default property of object PC_iValidade. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					'UPGRADE_WARNING: Couldn't resolve default property of object PC_lCompetencia. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					'UPGRADE_WARNING: Couldn't resolve default property of object PC_sTpFolha. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					If oSelFol.CodFolha = PC_sTpFolha And oSelFol.DataCompetencia = PC_lCompetencia And oSelFol.DtInicVigencia = VB6Methods.CDate6(PC_dDtIniVig) And oSelFol.CaracFolha = PC_iFolhaComplem And oSelFol.ValidFolha = PC_iValidade Then
						' Label3 shows only when code, period, start date, characteristic and
						' validity all equal the matching PC_ values.
						Label3.Visible = True
					Else
						Label3.Visible = False
					End If

					' Runs before liApropriada is recomputed below, so only its frame, option and
					' checkbox changes survive.
					Call sSetaBotoes(liTpIntFl, lfCaracFl, 0)

					'UPGRADE_WARNING: Couldn't resolve default property of object PC_sTpFolApr. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					PC_sTpFolApr = oSelFol.CodFolhaAprop

					'UPGRADE_WARNING: Couldn't resolve default property of object PC_sTpFolApr. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					FF_sTpFolApr = PC_sTpFolApr

					'UPGRADE_WARNING: Couldn't resolve default property of object PC_sTpFolApr. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					If PC_sTpFolApr <> "" Then
						' This replaces the liApropriada value that sSetaBotoes set just above, so
						' a non-empty CodFolhaAprop makes it True whatever the type.
						liApropriada = True
					Else
						liApropriada = False
					End If

					'UPGRADE_WARNING: Couldn't resolve default property of object PC_fFolhaFechada. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					PC_fFolhaFechada = oSelFol.FolhaFechada

					'UPGRADE_WARNING: Couldn't resolve default property of object PC_fFolhaFechada. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					If PC_fFolhaFechada Then
						' A closed run allows only optEncerra(1) and selects it. An open run
						' allows only optEncerra(0).
						lblStatus.Caption = "ENCERRADA"
						'UPGRADE_WARNING: Couldn't resolve default property of object optEncerra.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
						optEncerra(0).Enabled = False
						'UPGRADE_WARNING: Couldn't resolve default property of object optEncerra.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
						optEncerra(1).Enabled = True
						'UPGRADE_WARNING: Couldn't resolve default property of object optEncerra. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
						optEncerra(1).Value = True
					Else
						lblStatus.Caption = "ABERTA"
						'UPGRADE_WARNING: Couldn't resolve default property of object optEncerra.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
						optEncerra(0).Enabled = True
						'UPGRADE_WARNING: Couldn't resolve default property of object optEncerra.Enabled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
						optEncerra(1).Enabled = False
						'UPGRADE_WARNING: Couldn't resolve default property of object optEncerra. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
						optEncerra(0).Value = True
					End If

					' Concatenating with "" turns each date property into text for the masked
					' boxes.
					txeDtIniVig.Text = "" & oSelFol.DtInicVigencia
					txeDtFimVig.Text = "" & oSelFol.DtFimVigencia
					txeDtPag.Text = "" & oSelFol.DataPagto

					' Habilita DATA PAGAMENTO
					If liTpIntFl = 3 Then
						' Types 3 and 4 keep the end and payment dates locked. Only type 2 with
						' characteristic 4 unlocks both.
						txeDtFimVig.Enabled = False
						txeDtPag.Enabled = False
					ElseIf liTpIntFl = 4 Then 
						txeDtFimVig.Enabled = False
						txeDtPag.Enabled = False

					ElseIf liTpIntFl = 2 And lfCaracFl = 4 Then 
						txeDtFimVig.Enabled = True
						txeDtPag.Enabled = True
					Else
						txeDtFimVig.Enabled = False
						txeDtPag.Enabled = False

						' The only exception: with custom ID CST0043 and user level 0, the payment
						' date is unlocked.
						If HSIS.CustomID = "CST0043" And HSIS.UsrNivel = 0 Then
							txeDtPag.Enabled = True
						End If
					End If

					' This only disables txeDtIniVigOrig and never enables it. The box keeps its
					' earlier state when chkComplem is checked and the type is 1 or 3. chkComplem
					' was set from the characteristic by sSetaBotoes.
					If chkComplem.Value = VBRUN.CheckBoxConstants.vbUnchecked Or (chkComplem.Value = VBRUN.CheckBoxConstants.vbChecked And (liTpIntFl <> 3 And liTpIntFl <> 1)) Then
						txeDtIniVigOrig.Enabled = False
					End If

					txeDtIniVigOrig.Text = "" & oSelFol.DataCompetComplem

					' Mostra a descrição da folha Extra que foi consolidada
					txFolConsolidFolCompl.Text = oSelFol.ESCodFolhaCons
					' The name and start date (dd/mm/yyyy) appear only when a consolidated run
					' code exists. Otherwise the label is cleared.
					If oSelFol.ESCodFolhaCons <> "" Then
						lblFolConsolidFolCompl.Caption = oREMObj.REM_fGetNomeTpFolha(txFolConsolidFolCompl.Text) & "  " & VB6Methods.Format6(oSelFol.ESInicVigenciaCons, "dd/mm/yyyy", 0, 0)
					Else
						lblFolConsolidFolCompl.Caption = ""
					End If

					'Leis, datas e vigências
					txeDtAcordo.Text = oSelFol.ESDtAcordo
					txeESDtEfAcConv.Text = oSelFol.ESDtEfAcConv
					'UPGRADE_WARNING: Couldn't resolve default property of object chkESremunSuc.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					chkESremunSuc.Value = oSelFol.ESremunSuc
					txeEScompAcConv.Text = oSelFol.EScompAcConv
					txDescrSitGeradora.Text = oSelFol.ESDscAcConv

					' Codes 0 to 7 map straight to ListIndex because of the order the list was
					' built in. Any other code leaves the previous selection showing.
					Select Case oSelFol.ESTpAcordo
						Case 0
							cbTpAcordoConv.ListIndex = 0
						Case 1
							cbTpAcordoConv.ListIndex = 1
						Case 2
							cbTpAcordoConv.ListIndex = 2
						Case 3
							cbTpAcordoConv.ListIndex = 3
						Case 4
							cbTpAcordoConv.ListIndex = 4
						Case 5
							cbTpAcordoConv.ListIndex = 5
						Case 6
							cbTpAcordoConv.ListIndex = 6
						Case 7
							cbTpAcordoConv.ListIndex = 7
					End Select

					txeESDtLei.Text = oSelFol.ESDtLei
					txESNrLei.Text = oSelFol.ESNrLei
					txeESDtEfLei.Text = oSelFol.ESDtEfLei
					txCodSind.Text = oSelFol.ESSindAcordo
					lblNomeSind.Caption = oModObj.CR_fGetNomeSindicato((txCodSind.Text))

					' Mostra a descrição da Segunda folha Extra que foi consolidada
					txFolConsolidFolCompl1.Text = oSelFol.ESCodFolhaCons1
					' Same rule as the first consolidated run, for the second slot.
					If oSelFol.ESCodFolhaCons1 <> "" Then
						lblFolConsolidFolCompl1.Caption = oREMObj.REM_fGetNomeTpFolha(txFolConsolidFolCompl1.Text) & "  " & VB6Methods.Format6(oSelFol.ESInicVigenciaCons1, "dd/mm/yyyy", 0, 0)
					Else
						lblFolConsolidFolCompl1.Caption = ""
					End If

					'Leis, datas e vigências
					txeDtAcordo1.Text = oSelFol.ESDtAcordo1
					txeESDtEfAcConv1.Text = oSelFol.ESDtEfAcConv1
					'UPGRADE_WARNING: Couldn't resolve default property of object chkESremunSuc1.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					chkESremunSuc1.Value = oSelFol.ESremunSuc1
					txeEScompAcConv1.Text = oSelFol.EScompAcConv1
					txDescrSitGeradora1.Text = oSelFol.ESDscAcConv1

					Select Case oSelFol.ESTpAcordo1
						Case 0
							cbTpAcordoConv1.ListIndex = 0
						Case 1
							cbTpAcordoConv1.ListIndex = 1
						Case 2
							cbTpAcordoConv1.ListIndex = 2
						Case 3
							cbTpAcordoConv1.ListIndex = 3
						Case 4
							cbTpAcordoConv1.ListIndex = 4
						Case 5
							cbTpAcordoConv1.ListIndex = 5
						Case 6
							cbTpAcordoConv1.ListIndex = 6
						Case 7
							cbTpAcordoConv1.ListIndex = 7
					End Select

					txeESDtLei1.Text = oSelFol.ESDtLei1
					txESNrLei1.Text = oSelFol.ESNrLei1
					txeESDtEfLei1.Text = oSelFol.ESDtEfLei1
					txCodSind1.Text = oSelFol.ESSindAcordo1
					lblNomeSind1.Caption = oModObj.CR_fGetNomeSindicato((txCodSind1.Text))

					' Mostra a descrição da Terceira folha Extra que foi consolidada
					txFolConsolidFolCompl2.Text = oSelFol.ESCodFolhaCons2
					' Same rule as the first consolidated run, for the third slot.
					If oSelFol.ESCodFolhaCons2 <> "" Then
						lblFolConsolidFolCompl2.Caption = oREMObj.REM_fGetNomeTpFolha(txFolConsolidFolCompl2.Text) & "  " & VB6Methods.Format6(oSelFol.ESInicVigenciaCons2, "dd/mm/yyyy", 0, 0)
					Else
						lblFolConsolidFolCompl2.Caption = ""
					End If

					'Leis, datas e vigências
					txeDtAcordo2.Text = oSelFol.ESDtAcordo2
					txeESDtEfAcConv2.Text = oSelFol.ESDtEfAcConv2
					'UPGRADE_WARNING: Couldn't resolve default property of object chkESremunSuc2.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
					chkESremunSuc2.Value = oSelFol.ESremunSuc2
					txeEScompAcConv2.Text = oSelFol.EScompAcConv2
					txDescrSitGeradora2.Text = oSelFol.ESDscAcConv2

					Select Case oSelFol.ESTpAcordo2
						Case 0
							cbTpAcordoConv2.ListIndex = 0
						Case 1
							cbTpAcordoConv2.ListIndex = 1
						Case 2
							cbTpAcordoConv2.ListIndex = 2
						Case 3
							cbTpAcordoConv2.ListIndex = 3
						Case 4
							cbTpAcordoConv2.ListIndex = 4
						Case 5
							cbTpAcordoConv2.ListIndex = 5
						Case 6
							cbTpAcordoConv2.ListIndex = 6
						Case 7
							cbTpAcordoConv2.ListIndex = 7
					End Select

					txeESDtLei2.Text = oSelFol.ESDtLei2
					txESNrLei2.Text = oSelFol.ESNrLei2
					txeESDtEfLei2.Text = oSelFol.ESDtEfLei2
					txCodSind2.Text = oSelFol.ESSindAcordo2
					lblNomeSind2.Caption = oModObj.CR_fGetNomeSindicato((txCodSind2.Text))

					' The company table is set just before the name of the run's own type is
					' looked up.
					oREMObj.REM_CodEmpTabela = P_EmpRubrica
					txNomeFol.Text = oREMObj.REM_fGetNomeTpFolha(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeTpFolha)))
					cmdSetaParam.Enabled = True
				End If
		End Select

		'UPGRADE_WARNING: Couldn't resolve default property of object lfLoading. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		lfLoading = False

		MyBase.MousePointer = VBRUN.MousePointerConstants.vbDefault

		Exit Sub

TrataErro: 
		lfLoading = False
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
		MyBase.MousePointer = VBRUN.MousePointerConstants.vbDefault

	End Sub
	
	''' <summary>
	''' pFolha is the internal run type and pModo the characteristic. For type 2, 3 and 4 pick the
	''' validity frame; for other types, any nonzero value checks chkComplem. pOper 1 enables the
	''' frames for entry.
	''' </summary>
	Private Sub sSetaBotoes(ByVal pFolha As Short, ByVal pModo As Short, ByVal pOper As Short)

		MyBase.MousePointer = VBRUN.MousePointerConstants.vbHourglass

		' Type 2 shows frFerias, turns off appropriation and SSTab4, and keeps its own type code
		' in lsTpFolApr.
		If pFolha = 2 Then
			lsTpFolApr = CRLib80.CRBiblioteca.GetTextBoxValue(txeTpFolha)
			cmdAprop.Enabled = False

			frNormal.Visible = False
			frFerias.Visible = True

			SSTab4.Enabled = False

			If pOper = 1 Then
				'UPGRADE_WARNING: Couldn't resolve default property of object optFerias().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optFerias(0).Value = True
				frFerias.Enabled = True
			Else
				frFerias.Enabled = False
			End If

			' For type 2, a characteristic other than 3 or 4 leaves the options and validity
			' frames as they were.
			If pModo = 3 Then
				'UPGRADE_WARNING: Couldn't resolve default property of object optFerias().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optFerias(0).Value = True
				frVig.Visible = False
				frVigFer.Visible = True
			ElseIf pModo = 4 Then 
				'UPGRADE_WARNING: Couldn't resolve default property of object optFerias().Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				optFerias(1).Value = True
				frVig.Visible = True
				frVigFer.Visible = False
			End If
		Else

			frVig.Visible = True
			frVigFer.Visible = False

			'-----------------------------------------------------------------------
			' Liga o botao de apropriação
			'-----------------------------------------------------------------------
			'UPGRADE_WARNING: Couldn't resolve default property of object pFolha. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			'UPGRADE_WARNING: Couldn't resolve default property of object pFolha. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If pFolha > 2 And pFolha < 5 Then
				' Only types 3 and 4 may be appropriated. For them liApropriada starts False, and
				' for every other type it starts True.
				cmdAprop.Enabled = True
				liApropriada = False
			Else
				cmdAprop.Enabled = False
				liApropriada = True
			End If

			frNormal.Visible = True
			frFerias.Visible = False

			If pOper = 1 Then
				'UPGRADE_WARNING: Couldn't resolve default property of object chkComplem.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				chkComplem.Value = VBRUN.CheckBoxConstants.vbUnchecked
				frNormal.Enabled = True
			Else
				frNormal.Enabled = False
			End If

			' The final checkbox state comes from pModo alone, which overrides the uncheck done
			' above for pOper 1. SSTab4 then follows the checkbox.
			If pModo <> 0 Then
				'UPGRADE_WARNING: Couldn't resolve default property of object chkComplem.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				chkComplem.Value = VBRUN.CheckBoxConstants.vbChecked
			Else
				'UPGRADE_WARNING: Couldn't resolve default property of object chkComplem.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
				chkComplem.Value = VBRUN.CheckBoxConstants.vbUnchecked
			End If
			'UPGRADE_WARNING: Couldn't resolve default property of object chkComplem.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			If chkComplem.Value = VBRUN.CheckBoxConstants.vbChecked Then
				SSTab4.Enabled = True
			Else
				SSTab4.Enabled = False
			End If
		End If
		MyBase.MousePointer = VBRUN.MousePointerConstants.vbDefault

	End Sub
End Class
