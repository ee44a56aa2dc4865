' Prepares the rubric editing form for eSocial each time it loads. It resets the shared F_REM
' flags and its own load counters, centres the window, and creates the rubric data object with its
' database connection before any list is loaded. It then fills every eSocial incidence combo with
' its coded entries. Each incidence combo has a matching "Proc" combo that holds only the
' suspended-incidence codes from the 91 range and starts with nothing selected. Once every list is
' ready, it checks the schema to decide whether the process tab is available, and finally calls
' sMostraTela with mode 1 to add a rubric or mode 0 to edit the code passed in through F_REM.
Partial Friend Class f76RubricaEditaESocial30
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Fires once per load through Handles MyBase.Load. The steps are ordered: the connection is
    ''' set before the filial list is read, and every combo is filled before sMostraTela runs at the
    ''' end.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        ' A Short is enough for i because it only walks the filial combo's indices, from 0 to
        ' ListCount - 1.
        Dim i As Short

        CR77Lib.setaHelpContextID(Me)
        Me.Top = 15
        ' Centres the form horizontally: half the screen width minus half the form width. For
        ' example, a screen 15360 wide and a form 9000 wide give 7680 - 4500 = 3180. Top is fixed
        ' near the top edge instead of being centred.
        Me.Left = VisualBasic6_Support.Screen6.Width / 2 - Me.Width / 2
        ' Resets the load error counter and return counter on every open, and raises lfLoading
        ' before any control is filled or any click handler is called below.
        lfLoadErro = 0
        lfLoading = True
        liVolta = 0
        ' Clears the shared return values in F_REM so that each opening of the form starts with
        ' P_CodRetorno at 0 and the name-changed flag off.
        F_REM.F_rubAltNome = False
        F_REM.P_CodRetorno = 0
        CRTBAR1.CR_SetBarra("0002200")
        ' Tab 5 of SSTab2 is hidden on every load, and nothing in this routine shows it again.
        SSTab2.TabVisible(5) = False
        ' A MetodoRateio of exactly 1 gives the apportionment options captions based on the
        ' lotação history. Any other value, including 0, gives the GPS-history wording. Only
        ' opRateio(2) to opRateio(7) are relabelled, so the other options keep their designer
        ' captions.
        If F_REM.F_Opcoes.MetodoRateio = 1 Then
            Me.opRateio(2).Caption = "Conforme Histórico de Lotação Mensal"
            Me.opRateio(2).ToolTipText = "Calcula rateio com base nos históricos lotação da competência selecionada"
            Me.opRateio(3).Caption = "Conforme Histórico de Lotação Completo desde Admissão"
            Me.opRateio(3).ToolTipText = "Calcula rateio com base nos históricos lotação desde a data de admissão"
            Me.opRateio(4).Caption = "Conforme Histórico de Lotação Ano Vigente 13º Salário"
            Me.opRateio(4).ToolTipText = "Calcula rateio com base nos históricos lotação do ano vigente para 13º Salário"
            Me.opRateio(5).Caption = "Conforme Histórico de Lotação Período Aquisitivo Férias Normais"
            Me.opRateio(5).ToolTipText = "Calcula rateio com base nos históricos lotação do período aquisitivo para férias normais"
            Me.opRateio(6).Caption = "Conforme Histórico de Lotação Período Aquisitivo Férias Vencidas Rescisão"
            Me.opRateio(6).ToolTipText = "Calcula rateio com base nos históricos lotação do período aquisitivo para férias vencidas rescisão"
            Me.opRateio(7).Caption = "Conforme Histórico de Lotação Período Aquisitivo Férias Proporcionais Rescisão"
            Me.opRateio(7).ToolTipText = "Calcula rateio com base nos históricos lotação do período aquisitivo para férias proporcionais rescisão"
        Else
            Me.opRateio(2).Caption = "Conforme Histórico de Cód. GPS"
            Me.opRateio(2).ToolTipText = "Calcula rateio com base nos históricos de GPS da competência selecionada"
            Me.opRateio(3).Caption = "Conforme Histórico de GPS Completo desde Admissão"
            Me.opRateio(3).ToolTipText = "Calcula rateio com base nos históricos de GPS desde a data de admissão"
            Me.opRateio(4).Caption = "Conforme Histórico de GPS Ano Vigente 13º Salário"
            Me.opRateio(4).ToolTipText = "Calcula rateio com base nos históricos GPS do ano vigente para 13º Salário"
            Me.opRateio(5).Caption = "Conforme Histórico de GPS Período Aquisitivo Férias Normais"
            Me.opRateio(5).ToolTipText = "Calcula rateio com base nos históricos GPS do período aquisitivo para férias normais"
            Me.opRateio(6).Caption = "Conforme Histórico de GPS Período Aquisitivo Férias Vencidas Rescisão"
            Me.opRateio(6).ToolTipText = "Calcula rateio com base nos históricos GPS do período aquisitivo para férias vencidas rescisão"
            Me.opRateio(7).Caption = "Conforme Histórico de GPS Período Aquisitivo Férias Proporcionais Rescisão"
            Me.opRateio(7).ToolTipText = "Calcula rateio com base nos históricos GPS do período aquisitivo para férias proporcionais rescisão"
        End If

        ' The rubric object must exist before the next line, because its BD connection is the one
        ' SetaConexao configures for later queries.
        oRub = New o76Rubricas30
        CR77LibLogin.SetaConexao(oRub.BD)
        ' Loads the branch list into cbFilial; each item's ItemData holds the branch code that the
        ' loop below compares against.
        CR77Lib.oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)
        ' Clears the nature label so that no leftover text shows before a rubric is displayed.
        lblESNatRub.Caption = ""

        '--- Le o codigo do estabelecimento para o XML do eSocial
        iFilialResp = Val(CR77Lib.oModObj.CR_f77GetParamEmpESocial(CR77LibLogin.HSIS.CodEmpresa, 1))
        ' Val returns 0 for an empty or non-numeric parameter, so in that case the combo is left
        ' unlocked and the user picks the branch. For a value such as 3, the loop selects the
        ' entry whose ItemData is 3 and disables the combo.
        If iFilialResp > 0 Then
            For i = 0 To Me.cbFilial.ListCount - 1
                ' The match is on ItemData, not on list position, because the branch order in the
                ' combo need not follow branch codes.
                If Me.cbFilial.ItemData(i) = iFilialResp Then
                    Me.cbFilial.ListIndex = i
                    ' If no entry matches iFilialResp, the loop ends without selecting anything
                    ' and the combo stays enabled.
                    Me.cbFilial.Enabled = False
                    Exit For
                End If
            Next
        End If


        ' Each entry in the eSocial combos follows the same pair of steps: AddItem appends the
        ' labelled text, then ItemData at NewIndex stores the numeric code that prefixes the
        ' label. Code that reads or selects a value should therefore use ItemData, not the list
        ' position.
        cbESINSS.Clear()
        ' Code 00 is added first, so the ListIndex = 0 set after the list is complete makes "not a
        ' calculation base" the default INSS incidence.
        cbESINSS.AddItem("00-Não é Base de Cálculo", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 0
        cbESINSS.AddItem("01-Não é Base de Cálculo em Função de Acordos Internacionais de Prev.Social", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 1
        cbESINSS.AddItem("11-Base de Cálculo (BC) do Salário de Contribuição (SC) Mensal", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 11
        cbESINSS.AddItem("12-Base de Cálculo da Contrib. Prev. sobre 13o Salário", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 12

        cbESINSS.AddItem("13-Exclusiva do Empregador-Mensal", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 13
        cbESINSS.AddItem("14-Exclusiva do Empregador-13° Salário", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 14
        cbESINSS.AddItem("15-Exclusiva do segurado-Mensal", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 15
        cbESINSS.AddItem("16-Exclusiva do segurado-13° Salário", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 16

        cbESINSS.AddItem("21-Base de Cálculo da Contrib. Prev. Sal. Maternidade Pago pela Empresa", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 21
        cbESINSS.AddItem("22-Base de Cálculo da Contrib. Prev. Sal. Maternidade-13o Salário Pago pela Empresa", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 22
        cbESINSS.AddItem("25-Base de Cálculo da Contrib. Prev. Sal. Maternidade Pago pelo INSS", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 25
        cbESINSS.AddItem("26-Base de Cálculo da Contrib. Prev. Sal. Maternidade-13o Salário Pago pelo INSS", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 26
        cbESINSS.AddItem("31-Contribuição Descontada do Segurado-SC Mensal", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 31
        cbESINSS.AddItem("32-Contribuição Descontada do Segurado-13o Salário", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 32
        cbESINSS.AddItem("34-Contribuição Descontada do Segurado-SEST", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 34
        cbESINSS.AddItem("35-Contribuição Descontada do Segurado-SENAT", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 35
        cbESINSS.AddItem("51-Salário-Família", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 51

        '--- Nó Procedimentos Judiciais
        cbESINSS.AddItem("91-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC SC Mensal)", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 91
        cbESINSS.AddItem("92-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC 13o Salário)", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 92
        cbESINSS.AddItem("93-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC Sal. Maternidade)", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 93
        cbESINSS.AddItem("94-Incid. susp. em dec. de decisão jud. ou cons. interna RFB (BC Sal. Mat. 13o Sal.)", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 94
        cbESINSS.AddItem("95-Exclusiva do Empregador-mensal", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 95
        cbESINSS.AddItem("96-Exclusiva do Empregador-13º salário", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 96
        cbESINSS.AddItem("97-Exclusiva do Empregador-Salário maternidade", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 97
        cbESINSS.AddItem("98-Exclusiva do Empregador-Salário maternidade 13º salário", -1)
        cbESINSS.ItemData(cbESINSS.NewIndex) = 98

        ' Selects index 0, which is code 0, so a new rubric starts as non-base for INSS until
        ' another code is chosen.
        cbESINSS.ListIndex = 0

        '--- Combo do processo individual
        cbESINSSProc.Clear()
        '--- Nó Procedimentos Judiciais
        cbESINSSProc.AddItem("91-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC SC Mensal)", -1)
        ' cbESINSSProc holds only the eight suspended codes, 91 to 98, in the same order as at the
        ' end of cbESINSS, so the process combo offers only codes that also exist in the main
        ' list.
        cbESINSSProc.ItemData(cbESINSSProc.NewIndex) = 91
        cbESINSSProc.AddItem("92-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC 13o Salário)", -1)
        cbESINSSProc.ItemData(cbESINSSProc.NewIndex) = 92
        cbESINSSProc.AddItem("93-Incid. susp. em decorrência de decisão jud. ou cons. interna RFB (BC Sal. Maternidade)", -1)
        cbESINSSProc.ItemData(cbESINSSProc.NewIndex) = 93
        cbESINSSProc.AddItem("94-Incid. susp. em dec. de decisão jud. ou cons. interna RFB (BC Sal. Mat. 13o Sal.)", -1)
        cbESINSSProc.ItemData(cbESINSSProc.NewIndex) = 94
        cbESINSSProc.AddItem("95-Exclusiva do Empregador-mensal", -1)
        cbESINSSProc.ItemData(cbESINSSProc.NewIndex) = 95
        cbESINSSProc.AddItem("96-Exclusiva do Empregador-13º salário", -1)
        cbESINSSProc.ItemData(cbESINSSProc.NewIndex) = 96
        cbESINSSProc.AddItem("97-Exclusiva do Empregador-Salário maternidade", -1)
        cbESINSSProc.ItemData(cbESINSSProc.NewIndex) = 97
        cbESINSSProc.AddItem("98-Exclusiva do Empregador-Salário maternidade 13º salário", -1)
        cbESINSSProc.ItemData(cbESINSSProc.NewIndex) = 98
        ' ListIndex -1 leaves the process combo blank, unlike the main combos, which start on code
        ' 0.
        cbESINSSProc.ListIndex = -1

        ' Rebuilds the IRRF incidence list from empty, so reopening the form does not duplicate
        ' entries.
        cbESIRRF.Clear()

        ' The list opens with codes 00, 01 and 09, so index 0 in this combo is code 0, as in the
        ' INSS combo.
        cbESIRRF.AddItem("00-Rendimento não Tributável - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 0
        cbESIRRF.AddItem("01-Rendimento não Tributável em Função de Acordos Internacionais de bitributação - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 1
        cbESIRRF.AddItem("09-Outras verbas não consideradas como base de cálculo ou rendimento", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9
        cbESIRRF.AddItem("11-Base de cálculo do IRRF-Remuneração Mensal", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 11
        cbESIRRF.AddItem("12-Base de cálculo do IRRF-13o Salário", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 12
        cbESIRRF.AddItem("13-Base de cálculo do IRRF-Férias", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 13
        cbESIRRF.AddItem("14-Base de cálculo do IRRF-PLR", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 14
        cbESIRRF.AddItem("15-Base de cálculo do IRRF-Rendimentos Recebidos Acumuladamente-RRA - 01/10/2015a  30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 15
        cbESIRRF.AddItem("31-Valor do IRRF-Remuneração Mensal", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 31
        cbESIRRF.AddItem("32-Valor do IRRF-13o Salário", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 32
        cbESIRRF.AddItem("33-Valor do IRRF-Férias", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 33
        cbESIRRF.AddItem("34-Valor do IRRF-PLR", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 34
        cbESIRRF.AddItem("35-Valor do IRRF-RRA - 01/10/2015 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 35

        cbESIRRF.AddItem("41-(Ded.)Previdência Social Oficial-Remuneração Mensal", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 41
        cbESIRRF.AddItem("42-(Ded.)Previdência Social Oficial-13° salário", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 42
        cbESIRRF.AddItem("43-(Ded.)Previdência Social Oficial-Férias", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 43
        cbESIRRF.AddItem("44-(Ded.)Previdência Social Oficial-RRA - 01/10/2015 a  30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 44
        cbESIRRF.AddItem("46-(Ded.)Previdência Privada-Remuneração Mensal", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 46
        cbESIRRF.AddItem("47-(Ded.)Previdência Privada-13° salário", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 47
        cbESIRRF.AddItem("48-(Ded.)Previdência Privada-Férias", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 48
        cbESIRRF.AddItem("51-(Ded.)Pensão Alimentícia-Remuneração Mensal", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 51
        cbESIRRF.AddItem("52-(Ded.)Pensão Alimentícia-13° salário", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 52
        cbESIRRF.AddItem("53-(Ded.)Pensão Alimentícia-Férias", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 53
        cbESIRRF.AddItem("54-(Ded.)Pensão Alimentícia-PLR", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 54
        cbESIRRF.AddItem("55-(Ded.)Pensão Alimentícia-RRA - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 55
        cbESIRRF.AddItem("61-(Ded.)Fundo de Aposentadoria Programada Individual-FAPI-Remuneração Mensal", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 61
        cbESIRRF.AddItem("62-(Ded.)Fundo de Aposentadoria Programada Individual-FAPI-13° salário", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 62
        cbESIRRF.AddItem("63-Previdência Complementar do Servidor Público-Remuneração mensal", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 63
        cbESIRRF.AddItem("64-Previdência Complementar do Servidor Público-13° salário", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 64
        cbESIRRF.AddItem("65-Previdência Complementar do Servidor Público-Férias", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 65
        cbESIRRF.AddItem("66-Fundo de Aposentadoria Programada Individual - FAPI - Férias", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 66
        cbESIRRF.AddItem("67-Plano privado coletivo de assistência à saúde", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 67
        cbESIRRF.AddItem("70-(Isenções IRRF)Parcela Isenta 65 anos-Remuneração Mensal", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 70
        cbESIRRF.AddItem("71-(Isenções IRRF)Parcela Isenta 65 anos-13° salário", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 71
        cbESIRRF.AddItem("72-(Isenções IRRF)Diárias", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 72
        cbESIRRF.AddItem("73-(Isenções IRRF)Ajuda de Custo", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 73
        cbESIRRF.AddItem("74-(Isenções IRRF)Indenização e rescisão de contrato, inclusive a título de PDV", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 74
        cbESIRRF.AddItem("75-(Isenções IRRF)Abono pecuniário", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 75
        cbESIRRF.AddItem("76-(Isenções)Pensão, aposent. ou ref. por moléstia grave ou acid. em serviço-Rem.Mensal", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 76
        cbESIRRF.AddItem("77-(Isenções)Pensão, aposent. ou ref. por moléstia grave ou acid. em serviço-13° Sal.", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 77
        cbESIRRF.AddItem("78-(Isenções)Valores pagos a titular ou sócio de ME ou EPP, exceto pró-labore e alugueis - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 78
        ' Codes 700 and 701 are inserted before code 79, so the list is not in numeric order.
        ' Finding an entry by code must scan ItemData and cannot assume a sorted position.
        cbESIRRF.AddItem("700-Auxílio Moradia - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 700
        cbESIRRF.AddItem("701-Parte não tributável do valor de serviço de transporte de passageiros ou cargas - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 701
        cbESIRRF.AddItem("79-(Isenções)Outros (o nome da rubrica deve ser claro para identificação)", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 79

        ' Codes 81 to 83 cover court deposits and court compensation. They are placed between the
        ' exemption group and the suspended group at 91 to 95.
        cbESIRRF.AddItem("81-(Demandas judiciais)Depósito Judicial Até 31/08/2020 - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 81
        cbESIRRF.AddItem("82-(Demandas judiciais)Compensação Judicial do ano calendário - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 82
        cbESIRRF.AddItem("83-(Demandas judiciais)Compensação Judicial de anos anteriore - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 83

        ' Codes 91 to 95 are the two-digit suspended-incidence codes. Only these five are repeated
        ' in cbESIRRFProc.
        cbESIRRF.AddItem("91-Exig. susp. Rend. trib. Rem.Mensal - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 91
        cbESIRRF.AddItem("92-Exig. susp. Rend. trib. 13o Sal. - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 92
        cbESIRRF.AddItem("93-Exig. susp. Rend. trib. Férias - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 93
        cbESIRRF.AddItem("94-Exig. susp. Rend. trib. PLR - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 94
        cbESIRRF.AddItem("95-Exig. susp. Rend. trib. RRA - 01/10/2015 a 30/04/2021", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 95

        ' From here the codes have four digits. Each group starts with 90 or 98 and ends with the
        ' two-digit code it mirrors, for example 9011 to 9014 against 11 to 14, and 9031 to 9034
        ' against 31 to 34. ItemData stores the full four-digit value.
        cbESIRRF.AddItem("9011-Exig. susp. Rend. trib. Mensal - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9011
        cbESIRRF.AddItem("9012-Exig. susp. Rend. trib. 13o Sal. - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9012
        cbESIRRF.AddItem("9013-Exig. susp. Rend. trib. Férias - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9013
        cbESIRRF.AddItem("9014-Exig. susp. Rend. trib. PLR - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9014

        ' This group mirrors the withholding codes 31 to 34 under the 90 prefix, and the next
        ' group uses the 98 prefix for the same suffixes.
        cbESIRRF.AddItem("9031-Exig. susp. Ret. IRRF - Remuneração mensal - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9031
        cbESIRRF.AddItem("9032-Exig. susp. Ret. IRRF - 13º salário - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9032
        cbESIRRF.AddItem("9033-Exig. susp. Ret. IRRF - Férias - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9033
        cbESIRRF.AddItem("9034-Exig. susp. Ret. IRRF - PLR - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9034

        cbESIRRF.AddItem("9831-Exig. susp. Ret. IRRF - Dep. jud. - Mensal - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9831
        cbESIRRF.AddItem("9832-Exig. susp. Ret. IRRF - Dep. jud. - 13º salário - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9832
        cbESIRRF.AddItem("9833-Exig. susp. Ret. IRRF - Dep. jud. - Férias - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9833
        cbESIRRF.AddItem("9834-Exig. susp. Ret. IRRF - Dep. jud. - PLR - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9834

        ' The 9041 to 9043, 9046 to 9048 and 9051 to 9054 groups mirror deduction codes 41 to 43,
        ' 46 to 48 and 51 to 54, with the same suffix as their two-digit counterparts.
        cbESIRRF.AddItem("9041-Exig. susp. Ded. BC IRRF PSO - Remuneração mensal - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9041
        cbESIRRF.AddItem("9042-Exig. susp. Ded. BC IRRF PSO - 13º salário - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9042
        cbESIRRF.AddItem("9043-Exig. susp. Ded. BC IRRF PSO - Férias - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9043

        cbESIRRF.AddItem("9046-Exig. susp. Ded. BC IRRF Prev. Priv. - Salário mensal - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9046
        cbESIRRF.AddItem("9047-Exig. susp. Ded. BC IRRF Prev. Priv. - 13º salário - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9047
        cbESIRRF.AddItem("9048-Exig. susp. Ded. BC IRRF Prev. Priv. - Férias - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9048

        cbESIRRF.AddItem("9051-Exig. susp. Ded. BC IRRF Pensão Alim. - Remuneração mensal - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9051
        cbESIRRF.AddItem("9052-Exig. susp. Ded. BC IRRF Pensão Alim. - 13º salário - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9052
        cbESIRRF.AddItem("9053-Exig. susp. Ded. BC IRRF Pensão Alim. - Férias - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9053
        cbESIRRF.AddItem("9054-Exig. susp. Ded. BC IRRF Pensão Alim. - PLR - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9054

        ' The codes 9061 to 9067 mirror the two-digit deductions 61 to 67, and 9082 and 9083
        ' mirror the court compensations 82 and 83.
        cbESIRRF.AddItem("9061-Exig. susp. Ded. BC IRRF Fundo de Apos. Prog. Indiv. - FAPI Lantalia. mensal -01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9061
        cbESIRRF.AddItem("9062-Exig. susp. Ded. BC IRRF Fundo de Apos. Prog. Indiv. - FAPI - 13 salário - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9062

        cbESIRRF.AddItem("9063-Exig. susp. Ded. BC IRRF Fund. de Prev. Compl. do Serv. Públ. - Lantalia. mensal - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9063
        cbESIRRF.AddItem("9064-Exig. susp. Ded. BC IRRF Fund. de Prev. Compl. do Serv. Públ. - 13 salário - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9064
        cbESIRRF.AddItem("9065-Exig. susp. Ded. BC IRRF Fund. de Prev. Compl. do Serv. Públ. - Férias - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9065

        cbESIRRF.AddItem("9066-Exig. susp. Ded. BC IRRF Fundo de Apos. Progr. Indiv. - FAPI - Férias - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9066
        cbESIRRF.AddItem("9067-Exig. susp. Ded. BC IRRF Plano priv. colet. de assist. à saúde - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9067
        cbESIRRF.AddItem("9082-Compensação judicial do ano-calendário - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9082
        cbESIRRF.AddItem("9083-Compensação judicial de anos anteriores - 01/10/2015", -1)
        cbESIRRF.ItemData(cbESIRRF.NewIndex) = 9083

        ' Defaults the IRRF incidence to index 0, which is code 0, the first item added to the
        ' list.
        cbESIRRF.ListIndex = 0

        cbESIRRFProc.Clear()

        ' The IRRF process combo has five entries, 91 to 95, matching the two-digit suspended
        ' codes of cbESIRRF. It does not include the four-digit 90xx and 98xx codes.
        cbESIRRFProc.AddItem("91-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF Rem.Mensal) - 01/10/2015 a 30/04/2021", -1)
        cbESIRRFProc.ItemData(cbESIRRFProc.NewIndex) = 91
        cbESIRRFProc.AddItem("92-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF 13o Sal.) - 01/10/2015 a  30/04/2021", -1)
        cbESIRRFProc.ItemData(cbESIRRFProc.NewIndex) = 92
        cbESIRRFProc.AddItem("93-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF Férias - 01/10/2015 a  30/04/2021)", -1)
        cbESIRRFProc.ItemData(cbESIRRFProc.NewIndex) = 93
        cbESIRRFProc.AddItem("94-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF PLR) - 01/10/2015  a 30/04/2021", -1)
        cbESIRRFProc.ItemData(cbESIRRFProc.NewIndex) = 94
        cbESIRRFProc.AddItem("95-Inc.susp. em decorrência de decisão jud. ou Cons.Interna RFB (BC IRRF RRA) - 01/10/2015 a  30/04/2021", -1)
        cbESIRRFProc.ItemData(cbESIRRFProc.NewIndex) = 95

        ' Like the other process combos, it starts with no selection.
        cbESIRRFProc.ListIndex = -1

        '----------cbESFGTS
        cbESFGTS.Clear()
        ' The FGTS list has seven codes. The last three, 91 to 93, are the suspended ones, and
        ' those three alone make up cbESFGTSProc.
        cbESFGTS.AddItem("00-Não é Base de Cálculo do FGTS", -1)
        cbESFGTS.ItemData(cbESFGTS.NewIndex) = 0
        cbESFGTS.AddItem("11-Base de Cálculo do FGTS-Remuneração Mensal", -1)
        cbESFGTS.ItemData(cbESFGTS.NewIndex) = 11
        cbESFGTS.AddItem("12-Base de Cálculo do FGTS-13° salário", -1)
        cbESFGTS.ItemData(cbESFGTS.NewIndex) = 12
        cbESFGTS.AddItem("21-Base de Cálculo do FGTS-Rescisório", -1)
        cbESFGTS.ItemData(cbESFGTS.NewIndex) = 21
        cbESFGTS.AddItem("91-Incidência suspensa em decorrência de decisão judicial", -1)
        cbESFGTS.ItemData(cbESFGTS.NewIndex) = 91
        cbESFGTS.AddItem("92-Incidência suspensa em decorrência de decisão judicial-13º Salário", -1)
        cbESFGTS.ItemData(cbESFGTS.NewIndex) = 92
        cbESFGTS.AddItem("93-Incidência suspensa em decorrência de decisão judicial-Rescisório", -1)
        cbESFGTS.ItemData(cbESFGTS.NewIndex) = 93
        ' Defaults FGTS to code 0, which is index 0.
        cbESFGTS.ListIndex = 0

        cbESFGTSProc.Clear()
        ' The FGTS process combo mirrors codes 91 to 93 in the same order as the main list.
        cbESFGTSProc.AddItem("91-Incidência suspensa em decorrência de decisão judicial", -1)
        cbESFGTSProc.ItemData(cbESFGTSProc.NewIndex) = 91
        cbESFGTSProc.AddItem("92-Incidência suspensa em decorrência de decisão judicial-13º Salário", -1)
        cbESFGTSProc.ItemData(cbESFGTSProc.NewIndex) = 92
        cbESFGTSProc.AddItem("93-Incidência suspensa em decorrência de decisão judicial-Rescisório", -1)
        cbESFGTSProc.ItemData(cbESFGTSProc.NewIndex) = 93
        ' Starts with no FGTS process code selected.
        cbESFGTSProc.ListIndex = -1

        '--------cbContrSind
        cbESContrSind.Clear()
        ' The union contribution list has four codes. Only code 91 is repeated in the process
        ' combo.
        cbESContrSind.AddItem("00-Não é Base de Cálculo", -1)
        cbESContrSind.ItemData(cbESContrSind.NewIndex) = 0
        cbESContrSind.AddItem("11-Base de Cálculo", -1)
        cbESContrSind.ItemData(cbESContrSind.NewIndex) = 11
        cbESContrSind.AddItem("31-Valor da contribuição sindical laboral descontada", -1)
        cbESContrSind.ItemData(cbESContrSind.NewIndex) = 31
        cbESContrSind.AddItem("91-Incidência suspensa em decorrência de decisão judicial", -1)
        cbESContrSind.ItemData(cbESContrSind.NewIndex) = 91
        ' Defaults to code 0, then rebuilds the process combo with the single code 91 and leaves
        ' it unselected.
        cbESContrSind.ListIndex = 0
        cbESContrSindProc.Clear()
        cbESContrSindProc.AddItem("91-Incidência suspensa em decorrência de decisão judicial", -1)
        cbESContrSindProc.ItemData(cbESContrSindProc.NewIndex) = 91
        cbESContrSindProc.ListIndex = -1

        '--------cbContrCPRP
        cbESContrCPRP.Clear()
        ' The RPPS and military-regime list has five codes ending with 91, and its process combo
        ' holds only that 91 entry.
        cbESContrCPRP.AddItem("00-Não é base de cálculo de contribuições devidas ao RPPS/regime militar", -1)
        cbESContrCPRP.ItemData(cbESContrCPRP.NewIndex) = 0
        cbESContrCPRP.AddItem("11-Base de cálculo de contribuições devidas ao RPPS/regime militar", -1)
        cbESContrCPRP.ItemData(cbESContrCPRP.NewIndex) = 11
        cbESContrCPRP.AddItem("31-Contribuição descontada do segurado e beneficiário", -1)
        cbESContrCPRP.ItemData(cbESContrCPRP.NewIndex) = 31
        cbESContrCPRP.AddItem("32-Contribuição descontada do segurado e beneficiário - 13º salário", -1)
        cbESContrCPRP.ItemData(cbESContrCPRP.NewIndex) = 32
        cbESContrCPRP.AddItem("91-Suspensão de incidência em decorrência de decisão judicial", -1)
        cbESContrCPRP.ItemData(cbESContrCPRP.NewIndex) = 91

        cbESContrCPRPProc.Clear()

        ' The CPRP process combo carries the single suspended code 91, mirroring the last entry of
        ' cbESContrCPRP.
        cbESContrCPRPProc.AddItem("91-Suspensão de incidência em decorrência de decisão judicial", -1)
        cbESContrCPRPProc.ItemData(cbESContrCPRPProc.NewIndex) = 91

        ' The rubric type entries have no ItemData, so their meaning is positional: 0 Provento, 1
        ' Desconto, 2 Auxiliar, 3 Base. Reordering these lines changes what any code reading
        ' ListIndex receives.
        With Me.cbTpRub
            .AddItem("Provento", -1)
            .AddItem("Desconto", -1)
            .AddItem("Auxiliar", -1)
            .AddItem("Base", -1)
        End With

        ' The nature entries are positional in the same way: 0 Calculada, 1 Informada, 2 Fixa, 3
        ' Gerada.
        With Me.cbNatRub
            .AddItem("Calculada", -1)
            .AddItem("Informada", -1)
            .AddItem("Fixa", -1)
            .AddItem("Gerada", -1)
        End With

        ' Unchecks association box 1 and then calls its click handler directly. This makes the
        ' dependent state follow the unchecked value even when Value was already unchecked.
        Me.chkAss(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        Call chkAss_Click(1)

        ' The print box is handled the same way: it is set unchecked, then its handler is called
        ' explicitly so that related controls match that state.
        Me.chkImprime.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        Call chkImprime_Click()

        ' Marks the rubric editor as open in the shared F_REM state before the rubric is
        ' displayed.
        F_REM.F_EdicaoCadRubrAberto = True

        ' The process features are switched on only when the database table
        ' RUBRICA_ESOCIAL_PROCESSOS has the column rubESTipoProcesso10INSS. oRub.ExpProc and the
        ' visibility of SSTab3 tab 1 are set together, so the tab is shown exactly when the object
        ' is flagged for process data.
        If CR77Lib.oModObj.CR_f77ExisteColunaTabela("RUBRICA_ESOCIAL_PROCESSOS", "rubESTipoProcesso10INSS") Then
            oRub.ExpProc = True
            SSTab3.TabVisible(1) = True
        Else
            oRub.ExpProc = False
            SSTab3.TabVisible(1) = False
        End If

        ' A F_rubModoAbre of 1 opens the form to add a rubric. Any other value loads the rubric
        ' code from F_REM into txCodRub first and then calls sMostraTela(0), so the code box is
        ' filled before the display routine runs.
        If F_REM.F_rubModoAbre = 1 Then
            Call sMostraTela(1)
        Else
            txCodRub.Text = F_REM.F_rubCodRubrica
            Call sMostraTela(0)
        End If

        If F_REM.F_rubModoAbre = 1 Then '--- Inclusão
            Call sMostraTela(1)
        Else
            ' The code from F_REM is placed in txCodRub again before sMostraTela(0), following the
            ' same order as the block above.
            txCodRub.Text = F_REM.F_rubCodRubrica
            Call sMostraTela(0)
        End If

    End Sub

End Class
