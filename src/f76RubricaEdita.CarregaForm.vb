' Prepares the rubric edit form each time it loads, before any rubric is shown. It places the
' window, resets the form's own state (lfLoadErro, lfLoading, liVolta) and the F_REM values it
' reports back, and builds a new o76Rubricas bound to the login connection. It then fills every
' eSocial incidence list with fixed codes and sets the rateio option texts by MetodoRateio. It may
' lock the branch combo to the eSocial responsible branch, and it shows or hides the process tab
' depending on whether a database column exists. Last, it calls sMostraTela, so callers must set
' F_REM.F_rubModoAbre and F_rubCodRubrica before the form loads.
Partial Friend Class f76RubricaEdita
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Steps run strictly in order: connection, lists and checkbox state are all set before the
	''' final sMostraTela call, so new setup that the display step may read belongs above that call.
	''' </summary>
	Private Sub Form_Load() Handles MyBase.Load

		CR77Lib.setaHelpContextID(Me)

		Me.Top = 15
		' Only the horizontal position is centred; Top stays fixed at 15. For example, a screen
		' width of 15360 and a form width of 9000 give Left = 7680 - 4500 = 3180.
		Me.Left = VisualBasic6_Support.Screen6.Width / 2 - Me.Width / 2

		' Per-open state is reset here so nothing from an earlier use of the form carries over;
		' lfLoading is set True and this handler does not set it back.
		lfLoadErro = 0
		lfLoading = True
		liVolta = 0
		' These F_REM values are cleared on every load, so whatever the caller reads after the
		' form closes can only come from this session.
		F_REM.F_rubAltNome = False
		F_REM.P_CodRetorno = 0

		CRTBAR1.CR_SetBarra("0002200")


		'Esconde Abas da rubrica de afastamentos de inicio
		SSTab2.TabVisible(5) = False

		' Only the value 1 selects the lotação-history wording; any other MetodoRateio, zero
		' included, falls to the GPS wording. Both branches change only options 2 to 7, so each
		' index keeps its meaning and only the text differs; the captions of other indexes are
		' left as the designer set them.
		If F_REM.F_Opcoes.MetodoRateio = 1 Then
			opRateio(2).Caption = "Conforme Histórico de Lotação Mensal"
			opRateio(2).ToolTipText = "Calcula rateio com base nos históricos lotação da competência selecionada"
			opRateio(3).Caption = "Conforme Histórico de Lotação Completo desde Admissão"
			opRateio(3).ToolTipText = "Calcula rateio com base nos históricos lotação desde a data de admissão"
			opRateio(4).Caption = "Conforme Histórico de Lotação Ano Vigente 13º Salário"
			opRateio(4).ToolTipText = "Calcula rateio com base nos históricos lotação do ano vigente para 13º Salário"
			opRateio(5).Caption = "Conforme Histórico de Lotação Período Aquisitivo Férias Normais"
			opRateio(5).ToolTipText = "Calcula rateio com base nos históricos lotação do período aquisitivo para férias normais"
			opRateio(6).Caption = "Conforme Histórico de Lotação Período Aquisitivo Férias Vencidas Rescisão"
			opRateio(6).ToolTipText = "Calcula rateio com base nos históricos lotação do período aquisitivo para férias vencidas rescisão"
			opRateio(7).Caption = "Conforme Histórico de Lotação Período Aquisitivo Férias Proporcionais Rescisão"
			opRateio(7).ToolTipText = "Calcula rateio com base nos históricos lotação do período aquisitivo para férias proporcionais rescisão"
		Else
			' GPS wording for the same six option indexes, set in the same order as the branch
			' above.
			opRateio(2).Caption = "Conforme Histórico de Cód. GPS"
			opRateio(2).ToolTipText = "Calcula rateio com base nos históricos de GPS da competência selecionada"
			opRateio(3).Caption = "Conforme Histórico de GPS Completo desde Admissão"
			opRateio(3).ToolTipText = "Calcula rateio com base nos históricos de GPS desde a data de admissão"
			opRateio(4).Caption = "Conforme Histórico de GPS Ano Vigente 13º Salário"
			opRateio(4).ToolTipText = "Calcula rateio com base nos históricos GPS do ano vigente para 13º Salário"
			opRateio(5).Caption = "Conforme Histórico de GPS Período Aquisitivo Férias Normais"
			opRateio(5).ToolTipText = "Calcula rateio com base nos históricos GPS do período aquisitivo para férias normais"
			opRateio(6).Caption = "Conforme Histórico de GPS Período Aquisitivo Férias Vencidas Rescisão"
			opRateio(6).ToolTipText = "Calcula rateio com base nos históricos GPS do período aquisitivo para férias vencidas rescisão"
			opRateio(7).Caption = "Conforme Histórico de GPS Período Aquisitivo Férias Proporcionais Rescisão"
			opRateio(7).ToolTipText = "Calcula rateio com base nos históricos GPS do período aquisitivo para férias proporcionais rescisão"
		End If


		' A new rubric object is created on each load, and its BD connection is set from the login
		' before any other call on oRub.
		oRub = New o76Rubricas
		'Seta Conexao no Objeto de Lancamento
		CR77LibLogin.SetaConexao(oRub.BD)
		'Carrega combo de Filiais
		CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)

		' The eSocial nature label starts empty and is left for later code to fill.
		lblESNatRub.Caption = ""

		'Verifica Filial Responsável para o eSocial
		iFilialResp = Val(CR77Lib.oModObj.CR_f77GetParamEmpESocial(CR77LibLogin.HSIS.CodEmpresa, 1))
		' Val returns 0 for empty or non-numeric text, so a missing parameter leaves the branch
		' combo free. A positive value is matched against ItemData, not ListIndex: with
		' iFilialResp = 3 and ItemData(2) = 3, ListIndex becomes 2 and the combo is locked. If no
		' item matches, the combo stays enabled with its selection unchanged.
		If iFilialResp > 0 Then
			' With an empty list, ListCount - 1 is -1 and the loop body never runs.
			For k As Short = 0 To cbFilial.ListCount - 1
				If cbFilial.ItemData(k) = iFilialResp Then
					cbFilial.ListIndex = k
					cbFilial.Enabled = False
					Exit For
				End If
			Next
		End If

		'Carrega Combo de Código de Incidência para Tributação da Contribuição Previdenciária (eSocial)
		With cbESINSS
			' Each list is cleared before filling, so loading again cannot duplicate entries.
			' Every AddItem is followed by storing the numeric eSocial code in ItemData at
			' NewIndex, and that code always equals the number in the item's text. Code that reads
			' a selection should use ItemData, because positions skip values: "11-Base..." sits at
			' ListIndex 2 but carries code 11.
			.Clear()
			.AddItem("00-Não é Base de Cálculo", -1)
			.ItemData(.NewIndex) = 0
			.AddItem("01-Não é Base de Cálculo em Função de Acordos Internacionais de Prev.Social", -1)
			.ItemData(.NewIndex) = 1
			.AddItem("11-Base de Cálculo (BC) do Salário de Contribuição (SC) Mensal", -1)
			.ItemData(.NewIndex) = 11
			.AddItem("12-Base de Cálculo da Contrib. Prev. sobre 13o Salário", -1)
			.ItemData(.NewIndex) = 12
			.AddItem("13-Exclusiva do Empregador-Mensal", -1)
			.ItemData(.NewIndex) = 13
			.AddItem("14-Exclusiva do Empregador-13° Salário", -1)
			.ItemData(.NewIndex) = 14
			.AddItem("15-Exclusiva do segurado-Mensal", -1)
			.ItemData(.NewIndex) = 15
			.AddItem("16-Exclusiva do segurado-13° Salário", -1)
			.ItemData(.NewIndex) = 16
			.AddItem("21-Base de Cálculo da Contrib. Prev. Sal. Maternidade Pago pela Empresa", -1)
			.ItemData(.NewIndex) = 21
			.AddItem("22-Base de Cálculo da Contrib. Prev. Sal. Maternidade-13o Salário Pago pela Empresa", -1)
			.ItemData(.NewIndex) = 22
			.AddItem("25-Base de Cálculo da Contrib. Prev. Sal. Maternidade Pago pelo INSS", -1)
			.ItemData(.NewIndex) = 25
			.AddItem("26-Base de Cálculo da Contrib. Prev. Sal. Maternidade-13o Salário Pago pelo INSS", -1)
			.ItemData(.NewIndex) = 26
			.AddItem("31-Contribuição Descontada do Segurado-SC Mensal", -1)
			.ItemData(.NewIndex) = 31
			.AddItem("32-Contribuição Descontada do Segurado-13o Salário", -1)
			.ItemData(.NewIndex) = 32
			.AddItem("34-Contribuição Descontada do Segurado-SEST", -1)
			.ItemData(.NewIndex) = 34
			.AddItem("35-Contribuição Descontada do Segurado-SENAT", -1)
			.ItemData(.NewIndex) = 35
			.AddItem("51-Salário-Família", -1)
			.ItemData(.NewIndex) = 51
			' The suspended codes 91 to 98 are in this general list and again in cbESINSSProc
			' below, with the same codes in both.
			.AddItem("91-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC SC Mensal)", -1)
			.ItemData(.NewIndex) = 91
			.AddItem("92-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC 13o Salário)", -1)
			.ItemData(.NewIndex) = 92
			.AddItem("93-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC Sal. Maternidade)", -1)
			.ItemData(.NewIndex) = 93
			.AddItem("94-Incid. susp. em dec. de decisão jud. ou cons. interna RFB (BC Sal. Mat. 13o Sal.)", -1)
			.ItemData(.NewIndex) = 94
			.AddItem("95-Exclusiva do Empregador-mensal", -1)
			.ItemData(.NewIndex) = 95
			.AddItem("96-Exclusiva do Empregador-13º salário", -1)
			.ItemData(.NewIndex) = 96
			.AddItem("97-Exclusiva do Empregador-Salário maternidade", -1)
			.ItemData(.NewIndex) = 97
			.AddItem("98-Exclusiva do Empregador-Salário maternidade 13º salário", -1)
			.ItemData(.NewIndex) = 98
			' Position 0 is code 00, so a new rubric defaults to not being an INSS base.
			.ListIndex = 0
		End With

		'Carrega Combo de Código de Incidência Suspensa em Decorrência de Decisão Judicial (eSocial)
		With cbESINSSProc
			' The suspended-incidence list holds only codes 91 to 98 and starts with no selection
			' (ListIndex -1), so nothing is chosen until the user or later code picks one.
			.Clear()
			.AddItem("91-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC SC Mensal)", -1)
			.ItemData(.NewIndex) = 91
			.AddItem("92-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC 13o Salário)", -1)
			.ItemData(.NewIndex) = 92
			.AddItem("93-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC Sal. Maternidade)", -1)
			.ItemData(.NewIndex) = 93
			.AddItem("94-Incid. susp. em dec. de decisão jud. ou cons. interna RFB (BC Sal. Mat. 13o Sal.)", -1)
			.ItemData(.NewIndex) = 94
			.AddItem("95-Exclusiva do Empregador-mensal", -1)
			.ItemData(.NewIndex) = 95
			.AddItem("96-Exclusiva do Empregador-13º salário", -1)
			.ItemData(.NewIndex) = 96
			.AddItem("97-Exclusiva do Empregador-Salário maternidade", -1)
			.ItemData(.NewIndex) = 97
			.AddItem("98-Exclusiva do Empregador-Salário maternidade 13º salário", -1)
			.ItemData(.NewIndex) = 98
			.ListIndex = -1
		End With

		'Carrega Combo de Incidência para Tributação do Imposto sobre a Renda Retido na Fonte(eSocial)
		With cbESIRRF
			' Same pattern as the INSS list: the text prefix and ItemData always match, and the
			' code sequence has gaps (00, 01, 09, 11...), so ListIndex is never the code.
			.Clear()
			.AddItem("00-Rendimento não Tributável", -1)
			.ItemData(.NewIndex) = 0
			.AddItem("01-Rendimento não Tributável em Função de Acordos Internacionais de Prev.Social", -1)
			.ItemData(.NewIndex) = 1
			.AddItem("09-Outras verbas não consideradas como base de cálculo ou rendimento", -1)
			.ItemData(.NewIndex) = 9
			.AddItem("11-Base de cálculo do IRRF-Remuneração Mensal", -1)
			.ItemData(.NewIndex) = 11
			.AddItem("12-Base de cálculo do IRRF-13o Salário", -1)
			.ItemData(.NewIndex) = 12
			.AddItem("13-Base de cálculo do IRRF-Férias", -1)
			.ItemData(.NewIndex) = 13
			.AddItem("14-Base de cálculo do IRRF-PLR", -1)
			.ItemData(.NewIndex) = 14
			.AddItem("15-Base de cálculo do IRRF-Rendimentos Recebidos Acumuladamente-RRA", -1)
			.ItemData(.NewIndex) = 15
			.AddItem("31-Valor do IRRF-Remuneração Mensal", -1)
			.ItemData(.NewIndex) = 31
			.AddItem("32-Valor do IRRF-13o Salário", -1)
			.ItemData(.NewIndex) = 32
			.AddItem("33-Valor do IRRF-Férias", -1)
			.ItemData(.NewIndex) = 33
			.AddItem("34-Valor do IRRF-PLR", -1)
			.ItemData(.NewIndex) = 34
			.AddItem("35-Valor do IRRF-RR - (01/10/2015 - 30/04/2021)", -1)
			.ItemData(.NewIndex) = 35
			.AddItem("41-(Ded.)Previdência Social Oficial-Remuneração Mensal", -1)
			.ItemData(.NewIndex) = 41
			.AddItem("42-(Ded.)Previdência Social Oficial-13° salário", -1)
			.ItemData(.NewIndex) = 42
			.AddItem("43-(Ded.)Previdência Social Oficial-Férias", -1)
			.ItemData(.NewIndex) = 43
			.AddItem("44-(Ded.)Previdência Social Oficial-RRA", -1)
			.ItemData(.NewIndex) = 44
			.AddItem("46-(Ded.)Previdência Privada-Remuneração Mensal", -1)
			.ItemData(.NewIndex) = 46
			.AddItem("47-(Ded.)Previdência Privada-13° salário", -1)
			.ItemData(.NewIndex) = 47
			.AddItem("51-(Ded.)Pensão Alimentícia-Remuneração Mensal", -1)
			.ItemData(.NewIndex) = 51
			.AddItem("52-(Ded.)Pensão Alimentícia-13° salário", -1)
			.ItemData(.NewIndex) = 52
			.AddItem("53-(Ded.)Pensão Alimentícia-Férias", -1)
			.ItemData(.NewIndex) = 53
			.AddItem("54-(Ded.)Pensão Alimentícia-PLR", -1)
			.ItemData(.NewIndex) = 54
			.AddItem("55-(Ded.)Pensão Alimentícia-RRA", -1)
			.ItemData(.NewIndex) = 55
			.AddItem("61-(Ded.)Fundo de Aposentadoria Programada Individual-FAPI-Remuneração Mensal", -1)
			.ItemData(.NewIndex) = 61
			.AddItem("62-(Ded.)Fundo de Aposentadoria Programada Individual-FAPI-13° salário", -1)
			.ItemData(.NewIndex) = 62
			.AddItem("63-Previdência Complementar do Servidor Público-Remuneração mensal", -1)
			.ItemData(.NewIndex) = 63
			.AddItem("64-Previdência Complementar do Servidor Público-13° salário", -1)
			.ItemData(.NewIndex) = 64
			.AddItem("65-Previdência Complementar do Servidor Público-RRA", -1)
			.ItemData(.NewIndex) = 65
			.AddItem("66-Previdência Complementar do Servidor Público-Contribuição de Risco", -1)
			.ItemData(.NewIndex) = 66
			.AddItem("70-(Isenções IRRF)Parcela Isenta 65 anos-Remuneração Mensal", -1)
			.ItemData(.NewIndex) = 70
			.AddItem("71-(Isenções IRRF)Parcela Isenta 65 anos-13° salário", -1)
			.ItemData(.NewIndex) = 71
			.AddItem("72-(Isenções IRRF)Diárias", -1)
			.ItemData(.NewIndex) = 72
			.AddItem("73-(Isenções IRRF)Ajuda de Custo", -1)
			.ItemData(.NewIndex) = 73
			.AddItem("74-(Isenções IRRF)Indenização e rescisão de contrato, inclusive a título de PDV", -1)
			.ItemData(.NewIndex) = 74
			.AddItem("75-(Isenções IRRF)Abono pecuniário", -1)
			.ItemData(.NewIndex) = 75
			.AddItem("76-(Isenções)Pensão, aposent. ou ref. por moléstia grave ou acid. em serviço-Rem.Mensal", -1)
			.ItemData(.NewIndex) = 76
			.AddItem("77-(Isenções)Pensão, aposent. ou ref. por moléstia grave ou acid. em serviço-13° Sal.", -1)
			.ItemData(.NewIndex) = 77
			.AddItem("78-(Isenções)Valores pagos a titular ou sócio de ME ou EPP, exceto pró-labore e alugueis", -1)
			.ItemData(.NewIndex) = 78
			.AddItem("79-(Isenções)Outros (o nome da rubrica deve ser claro para identificação)", -1)
			.ItemData(.NewIndex) = 79
			.AddItem("81-(Isenções)Depósito Judicial", -1)
			.ItemData(.NewIndex) = 81
			.AddItem("82-(Isenções)Compensação Judicial do ano calendário", -1)
			.ItemData(.NewIndex) = 82
			.AddItem("83-(Isenções)Compensação Judicial de anos anteriores", -1)
			.ItemData(.NewIndex) = 83
			.AddItem("91-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF Rem.Mensal)", -1)
			.ItemData(.NewIndex) = 91
			.AddItem("92-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF 13o Sal.)", -1)
			.ItemData(.NewIndex) = 92
			.AddItem("93-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF Férias)", -1)
			.ItemData(.NewIndex) = 93
			.AddItem("94-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF PLR)", -1)
			.ItemData(.NewIndex) = 94
			.AddItem("95-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF RRA)", -1)
			.ItemData(.NewIndex) = 95
			' The IRRF list defaults to position 0, code 00.
			.ListIndex = 0
		End With

		'Carrega Combo de Incidência do Imposto sobre a Renda Retido na Fonte por Ação Judicial(eSocial)
		With cbESIRRFProc
			' Only the suspended IRRF codes 91 to 95, the same five that close cbESIRRF, with no
			' initial selection.
			.Clear()
			.AddItem("91-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF Rem.Mensal)", -1)
			.ItemData(.NewIndex) = 91
			.AddItem("92-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF 13o Sal.)", -1)
			.ItemData(.NewIndex) = 92
			.AddItem("93-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF Férias)", -1)
			.ItemData(.NewIndex) = 93
			.AddItem("94-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF PLR)", -1)
			.ItemData(.NewIndex) = 94
			.AddItem("95-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF RRA)", -1)
			.ItemData(.NewIndex) = 95
			.ListIndex = -1
		End With

		'Carrega Combo de Código de Incidência para Tributação do FGTS(eSocial)
		With cbESFGTS
			' Five FGTS codes; position 0 (code 00) is the default, so position 4 holds code 91,
			' not 4.
			.Clear()
			.AddItem("00-Não é Base de Cálculo do FGTS", -1)
			.ItemData(.NewIndex) = 0
			.AddItem("11-Base de Cálculo do FGTS-Remuneração Mensal", -1)
			.ItemData(.NewIndex) = 11
			.AddItem("12-Base de Cálculo do FGTS-13° salário", -1)
			.ItemData(.NewIndex) = 12
			.AddItem("21-Base de Cálculo do FGTS-Rescisório", -1)
			.ItemData(.NewIndex) = 21
			.AddItem("91-Incidência suspensa em decorrência de decisão judicial", -1)
			.ItemData(.NewIndex) = 91
			.ListIndex = 0
		End With

		'Carrega Combo de Código de Incidência Suspensa em Decorrência de Decisão Judicial da Base de Cálculo do FGTS(eSocial)
		With cbESFGTSProc
			' A single entry, code 91, left unselected.
			.Clear()
			.AddItem("91-Incidência suspensa em decorrência de decisão judicial", -1)
			.ItemData(.NewIndex) = 91
			.ListIndex = -1
		End With

		'Carrega Combo de Código de Incidência para Tributação da Contribuição Sindical Laboral(eSocial)
		With cbESContrSind
			' Four codes with position 0 (code 00) preselected; code 91 sits at position 3.
			.Clear()
			.AddItem("00-Não é Base de Cálculo", -1)
			.ItemData(.NewIndex) = 0
			.AddItem("11-Base de Cálculo", -1)
			.ItemData(.NewIndex) = 11
			.AddItem("31-Valor da contribuição sindical laboral descontada", -1)
			.ItemData(.NewIndex) = 31
			.AddItem("91-Incidência suspensa em decorrência de decisão judicial", -1)
			.ItemData(.NewIndex) = 91
			.ListIndex = 0
		End With

		'Carrega Combo de Código de Incidência Suspensa em Decorrência de Decisão Judicial Contribuição Sindica Laboral(eSocial)
		With cbESContrSindProc
			' One suspended code, 91, with no initial selection.
			.Clear()
			.AddItem("91-Incidência suspensa em decorrência de decisão judicial", -1)
			.ItemData(.NewIndex) = 91
			.ListIndex = -1
		End With

		'Carrega Combo de Código de Incidência Da Contribuição Social para o Plano de Previdência Do Regime Próprio(eSocial)
		With cbESContrCPRP
			' This block sets no ListIndex, unlike the INSS, IRRF, FGTS and union-contribution
			' lists, so it chooses no default code. Several descriptions repeat under different
			' codes (10 and 21, 12 and 23, 31 and 41 share text), so only ItemData tells those
			' items apart.
			.Clear()
			.AddItem("00-Sem incidência para RPPS/regime militar", -1)
			.ItemData(.NewIndex) = 0
			.AddItem("01-Sem incidência em função de acordos internacionais de previdência social", -1)
			.ItemData(.NewIndex) = 1
			.AddItem("10-Do segurado de RPPS/militar e a cargo do ente público-mensal", -1)
			.ItemData(.NewIndex) = 10
			.AddItem("11-Do segurado de RPPS/militar e a cargo do ente público-13º salário", -1)
			.ItemData(.NewIndex) = 11
			.AddItem("12-Somente para o ente público-mensal", -1)
			.ItemData(.NewIndex) = 12
			.AddItem("13-Somente para o ente público-13° salário", -1)
			.ItemData(.NewIndex) = 13
			.AddItem("14-Somente do segurado-mensal", -1)
			.ItemData(.NewIndex) = 14
			.AddItem("15-Somente do segurado-13° salário", -1)
			.ItemData(.NewIndex) = 15
			.AddItem("16-Verbas temporárias-contribuição do segurado e a cargo do ente-mensal", -1)
			.ItemData(.NewIndex) = 16
			.AddItem("17-Verbas temporárias-contribuição do segurado e a cargo do ente-13º salário", -1)
			.ItemData(.NewIndex) = 17
			.AddItem("18-Verbas temporárias-contribuição somente do segurado-mensal", -1)
			.ItemData(.NewIndex) = 18
			.AddItem("19-Verbas temporárias-contribuição somente do segurado-13° salário", -1)
			.ItemData(.NewIndex) = 19
			.AddItem("20-Provento/pensão considerado para apuração da parcela excedente a teto RGPS", -1)
			.ItemData(.NewIndex) = 20
			.AddItem("21-Do segurado de RPPS/militar e a cargo do ente público-mensal", -1)
			.ItemData(.NewIndex) = 21
			.AddItem("22-Do segurado de RPPS/militar e a cargo do ente público-13º salário", -1)
			.ItemData(.NewIndex) = 22
			.AddItem("23-Somente para o ente público-mensal", -1)
			.ItemData(.NewIndex) = 23
			.AddItem("24-Somente para o ente público-13° salário", -1)
			.ItemData(.NewIndex) = 24
			.AddItem("25-Verbas temporárias-contribuição do segurado e a cargo do ente-mensal", -1)
			.ItemData(.NewIndex) = 25
			.AddItem("26-Verbas temporárias-contribuição do segurado e a cargo do ente-13º salário", -1)
			.ItemData(.NewIndex) = 26
			.AddItem("27-Verbas temporárias-contribuição somente do segurado-mensal", -1)
			.ItemData(.NewIndex) = 27
			.AddItem("28-Verbas temporárias-contribuição somente do segurado-13° salário", -1)
			.ItemData(.NewIndex) = 28
			.AddItem("31-Do segurado ativo RPPS/militar-mensal", -1)
			.ItemData(.NewIndex) = 31
			.AddItem("32-Do segurado ativo RPPS/militar-13º salário", -1)
			.ItemData(.NewIndex) = 32
			.AddItem("33-Do aposentado RPPS/reforma/reserva-mensal", -1)
			.ItemData(.NewIndex) = 33
			.AddItem("34-Do aposentado RPPS /reforma/reserva-13º salário", -1)
			.ItemData(.NewIndex) = 34
			.AddItem("35-Do pensionista RPPS/militar-mensal", -1)
			.ItemData(.NewIndex) = 35
			.AddItem("36-Do pensionista RPPS/militar-13º salário", -1)
			.ItemData(.NewIndex) = 36
			.AddItem("41-Do segurado ativo RPPS/militar-mensal", -1)
			.ItemData(.NewIndex) = 41
			.AddItem("42-Do segurado ativo RPPS/militar-13º salário", -1)
			.ItemData(.NewIndex) = 42
			.AddItem("51 - Pensão, aposentadoria ou reforma por moléstia grave ou acidente em serviço-mensal;", -1)
			.ItemData(.NewIndex) = 51
			.AddItem("52 - Pensão, aposentadoria ou reforma por moléstia grave ou acidente em serviço-13º salário", -1)
			.ItemData(.NewIndex) = 52
			.AddItem("91 - Contribuição do segurado ativo RPPS/militar-mensal", -1)
			.ItemData(.NewIndex) = 91
			.AddItem("92-Contribuição do segurado ativo RPPS/militar-13º salário", -1)
			.ItemData(.NewIndex) = 92
			.AddItem("93-Contribuição do aposentado/reforma/reserva-mensal", -1)
			.ItemData(.NewIndex) = 93
			.AddItem("94-Contribuição do aposentado/reforma/reserva-13º salário", -1)
			.ItemData(.NewIndex) = 94
			.AddItem("95-Contribuição do pensionista-mensal", -1)
			.ItemData(.NewIndex) = 95
			.AddItem("96-Contribuição do pensionista-13º salário", -1)
			.ItemData(.NewIndex) = 96
		End With

		'Carrega Combo de Contribuição Social Suspensa em Decorrência de Decisão Judicial para o Plano de Previdência do Regime Próprio(eSocial)
		With cbESContrCPRPProc
			' Codes 91 to 96, matching the last six items of cbESContrCPRP; no ListIndex is set in
			' this block.
			.Clear()
			.AddItem("91 - Contribuição do segurado ativo RPPS/militar-mensal", -1)
			.ItemData(.NewIndex) = 91
			.AddItem("92-Contribuição do segurado ativo RPPS/militar-13º salário", -1)
			.ItemData(.NewIndex) = 92
			.AddItem("93-Contribuição do aposentado/reforma/reserva-mensal", -1)
			.ItemData(.NewIndex) = 93
			.AddItem("94-Contribuição do aposentado/reforma/reserva-13º salário", -1)
			.ItemData(.NewIndex) = 94
			.AddItem("95-Contribuição do pensionista-mensal", -1)
			.ItemData(.NewIndex) = 95
			.AddItem("96-Contribuição do pensionista-13º salário", -1)
			.ItemData(.NewIndex) = 96
		End With

		'Carrega Combos
		cbTpRub.AddItem("Provento", -1)
		' No ItemData is stored for the rubric type list, so the position itself is the value:
		' Provento, added just before, is 0, Desconto 1, Auxiliar 2 and Base 3. Changing the order
		' of these calls changes what each position means.
		cbTpRub.AddItem("Desconto", -1)
		cbTpRub.AddItem("Auxiliar", -1)
		cbTpRub.AddItem("Base", -1)

		' Rubric nature also goes by position only: Calculada 0, Informada 1, Fixa 2, Gerada 3.
		cbNatRub.AddItem("Calculada", -1)
		cbNatRub.AddItem("Informada", -1)
		cbNatRub.AddItem("Fixa", -1)
		cbNatRub.AddItem("Gerada", -1)

		' The box is unchecked and its click handler is then called directly with index 1. The
		' handler's effects for the unchecked state are therefore applied whether or not the
		' assignment raised a click event itself.
		chkAss(1).Value = 0
		chkAss_Click(1)

		' Same pattern for the print checkbox: set it to 0, then run its handler explicitly so
		' that dependent state matches the unchecked value.
		chkImprime.Value = 0
		chkImprime_Click()


		' Marks in F_REM that the rubric edit screen is open; it is set only after all lists and
		' checkbox state are ready.
		F_REM.F_EdicaoCadRubrAberto = True


		'Verifica se exporta processos (S-5002/S-5012/S-5503)
		If CR77Lib.oModObj.CR_f77ExisteColunaTabela("RUBRICA_ESOCIAL_PROCESSOS", "rubESTipoProcesso10INSS") Then
			' Process export depends on whether column rubESTipoProcesso10INSS exists in
			' RUBRICA_ESOCIAL_PROCESSOS. The flag on oRub and the visibility of SSTab3 tab 1 are
			' set together in each branch, so the tab is shown exactly when ExpProc is True.
			oRub.ExpProc = True
			SSTab3.TabVisible(1) = True
		Else
			' Without the column, the process tab is hidden and oRub does not export processes.
			oRub.ExpProc = False
			SSTab3.TabVisible(1) = False
		End If

		' Only F_rubModoAbre = 1 calls sMostraTela(1) and leaves txCodRub untouched. Any other
		' value first writes the caller's rubric code into the text box and then calls
		' sMostraTela(0). For example, F_rubCodRubrica = 150 puts "150" in txCodRub before the
		' display call runs.
		If F_REM.F_rubModoAbre = 1 Then
			sMostraTela(1)
		Else
			' The code is copied into the text box before sMostraTela(0), so that call already
			' sees the rubric code in txCodRub.
			txCodRub.Text = CStr(F_REM.F_rubCodRubrica)
			sMostraTela(0)
		End If

	End Sub

End Class
