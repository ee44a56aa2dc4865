' Validates the IRRF retention print form, builds a report selection formula and parameter
' formulas, and runs `Report1`; it also sets up the `PL1` pick list for the form's lookup buttons.
' `SSTab1.Tab` chooses the mode: tab 0 prints the retention report, and any other tab prints the
' DARF. `sImprime` fills the module arrays `vtTpFol` and `vtNmFol` with the selected folhas, then
' uses them both in the selection formula and in the per-folha report formulas. The filial, group
' and GPS numbers used in the filters come from form-level variables.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f76RetencaoIRRFImp
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Runs in four stages: read the masks, collect the folhas, validate the active tab, then build
	''' the formulas and print. Any validation failure returns before the hourglass is shown. A
	''' runtime error jumps to `Trata_Erro`, which shows the error and resumes at `TrataFim` so the
	''' mouse pointer is always reset.
	''' </summary>
	Private Sub sImprime()

		Dim sSql As String

		Dim IR As Short
		Dim vBenef As Object
		Dim vRescis As Object
		Dim i As Short
		Dim sTpFol As String
		Dim wTpFol As Short
		Dim wExist As Short
		Dim sCodMaskFilial As String = ""
		Dim sCodMaskCPF As String = ""
		Dim sMaskImpFilial, sMaskImpCPF As String
		Dim sMaskImpFilialAux, sMaskImpCPFAux As String
		Dim vrCnpjCentr As String
		Dim sTpEmp As String

		On Error GoTo Trata_Erro

		CR_s77SetRPreviewDim(Report1, Me.Caption)

		' A nonzero return from `CR_fGetMascEdicao` means the mask could not be read, so printing
		' stops before any report state is touched.
		If oModObj.CR_fGetMascEdicao(4, "global", sCodMaskFilial, sMaskImpFilial) > 0 Then
			oErr.CR_Msg(30, 16, "Crítica")
			Exit Sub
		End If

		If oModObj.CR_fGetMascEdicao(6, "global", sCodMaskCPF, sMaskImpCPF) > 0 Then
			oErr.CR_Msg(32, 64, "Crítica")
			Exit Sub
		End If

		' Turns the edit mask into a print mask of at most 30 characters. It stops at the first
		' space, turns `@` into `X`, drops `\` and copies every other character. For example,
		' `@@\.@@@` becomes `XX.XXX`. Only the DARF branch sends these masks to the report.
		For i = 1 To 30
			Select Case Mid(sMaskImpFilial, i, 1)
				Case " "
					Exit For
				Case "@"
					sMaskImpFilialAux = sMaskImpFilialAux & "X"
				Case "\"
				Case Else
					sMaskImpFilialAux = sMaskImpFilialAux & Mid(sMaskImpFilial, i, 1)
			End Select
		Next

		For i = 1 To 30
			Select Case Mid(sMaskImpCPF, i, 1)
				Case " "
					Exit For
				Case "@"
					sMaskImpCPFAux = sMaskImpCPFAux & "X"
				Case "\"
				Case Else
					sMaskImpCPFAux = sMaskImpCPFAux & Mid(sMaskImpCPF, i, 1)
			End Select
		Next

		wTpFol = 0
		' A list entry's code is its first two characters plus characters 4 and 5, so `01-02
		' Mensal` gives `0102`. The arrays are 1-based, so index 0 is never filled.
		For IR = 0 To lstTpFol.ListCount - 1
			If lstTpFol.Selected(IR) Then
				sTpFol = lstTpFol.List(IR)
				sTpFol = VB.Left(sTpFol, 2) & Mid(sTpFol, 4, 2)
				wTpFol = wTpFol + 1
				ReDim Preserve vtTpFol(wTpFol)
				ReDim Preserve vtNmFol(wTpFol)
				vtTpFol(wTpFol) = sTpFol
				vtNmFol(wTpFol) = "Folha: " & lstTpFol.List(IR)

				' Asks for confirmation when the selection disagrees with the folha registry: a
				' selected folha returning 2, or an unselected one returning 1. Answering No
				' cancels the print.
				If oModObj.CR_f77GetFolhaProcesso(3, "000", sTpFol) = 2 Then
					If MsgBox6("A folha " & lstTpFol.List(IR) & " NÃO está assinalada no Cadastro de Folhas" & " como integrando a geração da DARF! Prossegue assim mesmo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Aviso") = MsgBoxResult.Yes Then
					Else
						Exit Sub
					End If
				End If
			Else
				sTpFol = lstTpFol.List(IR)
				sTpFol = VB.Left(sTpFol, 2) & Mid(sTpFol, 4, 2)
				If oModObj.CR_f77GetFolhaProcesso(3, "000", sTpFol) = 1 Then
					If MsgBox6("A folha " & lstTpFol.List(IR) & " está assinalada no Cadastro de Folhas" & " como integrando a geração da DARF! Prossegue assim mesmo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Aviso") = MsgBoxResult.Yes Then
					Else
						Exit Sub
					End If
				End If
			End If
		Next IR
		If wTpFol = 0 Then
			oErr.CR_Msg(267, 16, "Crítica")
			Exit Sub
		End If

		' When every folha is selected, `wExist` stays 0 and no folha filter is added to the
		' selection formula. Otherwise it is -1 and an OR clause is built later.
		If wTpFol = lstTpFol.ListCount Then
			wExist = 0
		Else
			wExist = -1
		End If

		'trata data
		If Not IsDate6(txeDataInicio.Text) Then
			oErr.CR_Msg(22, 64, "Crítica")
			txeDataInicio.SetFocus()
			Exit Sub
		End If

		If Not IsDate6(txeDataFinal.Text) Then
			oErr.CR_Msg(22, 64, "Crítica")
			txeDataFinal.SetFocus()
			Exit Sub
		End If

		' A negative day difference means the final date is before the start date.
		If DateDiff6("d", txeDataInicio.Text, txeDataFinal.Text, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
			oErr.CR_Msg(238, 16, "Crítica")
			txeDataInicio.SetFocus()
			Exit Sub
		End If

		vBenef = txeDataInicio.Text
		vRescis = txeDataFinal.Text

		If SSTab1.Tab = 1 Then
			' The period is passed as an integer made of a four-digit year and a two-digit month.
			' For example, month 3 of year Y gives Y*100+3.
			If oModObj.CR_f77VerifAtivExecutada(HSIS.CodEmpresa, CInt(Format6(Year(CDate(vBenef)), "000#", 0, 0) & Format6(Month(CDate(vBenef)), "0#", 0, 0)), 0, 6) Then
			Else
				MsgBox6("Existem atividades previstas para dias anteriores não realizadas! Verifique.", 16, "Controle de Atividades")
				''esconde a mampulete
				MousePointer = 0
				Exit Sub
			End If
		End If

		If SSTab1.Tab = 0 Then
			''DARF principal
			If opEmissao(1).Value = True Then
				' Focus goes to the pick-list button that fills the missing field, and the tab is
				' set so that button is visible.
				If Trim(txNomeFilial.Text) = "" Then
					oErr.CR_Msg(24, 16, "Crítica")
					SSTab1.Tab = 0
					cmdPLst(0).SetFocus()
					Exit Sub
				End If
			End If

			If opGrupo(1).Value = True Then
				If Trim(txDenomGrupo.Text) = "" Then
					oErr.CR_Msg(24, 16, "Crítica")
					SSTab1.Tab = 0
					cmdPLst(4).SetFocus()
					Exit Sub
				End If
			End If
		Else

			'DARF processos
			sTpEmp = oModObj.CR_fGetTipoEmpresa(HSIS.CodEmpresa)

			' `vrCnpjCentr` is only filled when this option is chosen. Otherwise the `CgcCentr`
			' formula receives an empty quoted value.
			If opTpCNPJ(0).Value = True Then
				If Trim(txNomeFilialCentr.Text) = "" Then
					oErr.CR_Msg(577, 16, "Crítica")
					SSTab2.Tab = 0
					cmdPLst(3).SetFocus()
					Exit Sub
				End If

				''cnpj centralizadora
				vrCnpjCentr = oModObj.CR_fGetCgcCpfCompleto(sTpEmp, vrNroFilialCentr)
			End If

			' Choosing a GPS also requires a filial, because the GPS filter is always combined
			' with a filial filter.
			If Trim(txNomeGpsSelec.Text) <> "" AndAlso Trim(txNomeFilialSelec.Text) = "" Then
				oErr.CR_Msg(577, 16, "Crítica")
				SSTab2.Tab = 0
				cmdPLst(1).SetFocus()
				Exit Sub
			End If

			If Not IsDate6(txePerApuracao.FormattedText) Then
				oErr.CR_Msg(22, 16, "Crítica")
				SSTab2.Tab = 1
				txePerApuracao.SetFocus()
				Exit Sub
			End If

			If Trim(txCdRetIR.Text) = "" Then
				oErr.CR_Msg(24, 16, "Crítica")
				SSTab2.Tab = 1
				txCdRetIR.SetFocus()
				Exit Sub
			End If

			If Not IsDate6(txeDtVencto.FormattedText) Then
				oErr.CR_Msg(22, 16, "Crítica")
				SSTab2.Tab = 1
				txeDtVencto.SetFocus()
				Exit Sub
			End If

			' Fine and interest are optional, but when they are given they must be numeric,
			' because they are later sent to the report unquoted.
			If Trim(txValorMulta.Text) <> "" Then
				If Not IsNumeric6(txValorMulta.Text) Then
					oErr.CR_Msg(24, 16, "Crítica")
					SSTab2.Tab = 1
					txValorMulta.SetFocus()
					Exit Sub
				End If
			End If

			If Trim(txJurosEncargos.Text) <> "" Then
				If Not IsNumeric6(txJurosEncargos.Text) Then
					oErr.CR_Msg(24, 16, "Crítica")
					SSTab2.Tab = 1
					txJurosEncargos.SetFocus()
					Exit Sub
				End If
			End If

			If opGrupoDarf(1).Value = True Then
				If Trim(txDenomGrupoDarf.Text) = "" Then
					oErr.CR_Msg(24, 16, "Crítica")
					SSTab2.Tab = 2
					cmdPLst(6).SetFocus()
					Exit Sub
				End If
			End If

			' seleção darf por regime de apuração
			If opRegCaixaCompet(0).Value = False And opRegCaixaCompet(1).Value = False Then
				MsgBox6("Selecione o regime de apuração da Darf! Caixa ou Competência.", 16, "Crítica")
				SSTab2.Tab = 2
				Exit Sub
			End If

		End If

TrataBotao:
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

		Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

		' The company filter is left out only on tab 0 with `optAbrangencia(0)` chosen. In that
		' case the selection formula starts directly with the date clause, so there is no dangling
		' AND.
		sSql = ""
		If SSTab1.Tab = 0 Then
			If Not optAbrangencia(0).Value Then
				sSql = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "
			End If
		Else
			sSql = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "
		End If
		' Tab 0 always filters by payment date, and so does the cash regime on the DARF tab. The
		' competence regime filters by `fihDtInicVigencia` instead. Dates are written as
		' `Date(y,m,d)` without zero padding.
		If SSTab1.Tab = 0 Or (SSTab1.Tab = 1 And opRegCaixaCompet(0).Value = True) Then
			sSql = sSql & "{FICHAFINANC_HEADER.fihDataPagto} >= " & "Date(" & VB.Year(CDate(CStr(vBenef))) & "," & VB.Month(CDate(CStr(vBenef))) & "," & VB.Day(CDate(CStr(vBenef))) & ")"
			sSql = sSql & " AND "
			sSql = sSql & "{FICHAFINANC_HEADER.fihDataPagto} <= " & "Date(" & VB.Year(CDate(CStr(vRescis))) & "," & VB.Month(CDate(CStr(vRescis))) & "," & VB.Day(CDate(CStr(vRescis))) & ")"
		Else ' compet
			sSql = sSql & "{FICHAFINANC_HEADER.fihDtInicVigencia} >= " & "Date(" & VB.Year(CDate(CStr(vBenef))) & "," & VB.Month(CDate(CStr(vBenef))) & "," & VB.Day(CDate(CStr(vBenef))) & ")"
			sSql = sSql & " AND "
			sSql = sSql & "{FICHAFINANC_HEADER.fihDtInicVigencia} <= " & "Date(" & VB.Year(CDate(CStr(vRescis))) & "," & VB.Month(CDate(CStr(vRescis))) & "," & VB.Day(CDate(CStr(vRescis))) & ")"
		End If

		If wExist = -1 Then
			' With codes `0102` and `0301`, this appends ` AND ({...fihTipoFolhaSecund} = '0102'
			' OR {...fihTipoFolhaSecund} = '0301')`.
			For IR = 1 To wTpFol
				If IR = 1 Then
					sSql = sSql & " AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(IR) & "'"
				Else
					sSql = sSql & " OR {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(IR) & "'"
				End If
			Next IR
			sSql = sSql & ")"
		End If

		If SSTab1.Tab = 0 Then
			If opEmissao(1).Value = True Then
				sSql = sSql & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & vrNroFilial
			End If

			' When no specific rubric group is chosen, group 4 is used.
			If opGrupo(1).Value = True Then
				sSql = sSql & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
			Else
				sSql = sSql & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = 4"
			End If
		Else
			''darf processos
			If vrNroGPSSelec <> 0 Then
				sSql = sSql & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & vrNroFilialSelec
				sSql = sSql & " AND {FICHAFINANC_HEADER.fihCodGrps} = " & vrNroGPSSelec
			Else
				If vrNroFilialSelec <> 0 Then
					sSql = sSql & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & vrNroFilialSelec
				End If
			End If

			If chkFiltraCodRetencao.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
				' Single quotes are doubled so the typed code cannot break the quoted string.
				sSql = sSql & " AND {TIPO_PESSOA.TPPCODRETENCAO} = '" & Replace(txCdRetIR.Text, "'", "''") & "'"
			End If

			If opGrupoDarf(1).Value = True Then
				sSql = sSql & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupoDarf
			Else
				sSql = sSql & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = 4"
			End If
		End If
		Report1.SelectionFormula = sSql
		' The second argument of `SetFormula` is the formula's slot. Slots 1 and 2 carry the
		' period text as typed.
		Report1.SetFormula("PeriodoInic= " & "'" & vBenef & "'", 1)
		Report1.SetFormula("PeriodoFim= " & "'" & vRescis & "'", 2)

		If HSIS.CustomID = "CST0024" Then
			Report1.SetFormula("ImpNomeFilial= " & "'" & UCase(P_sParEmp500) & "'", 16) ' cliente pede para enviar nome da empresa.
		End If

		If SSTab1.Tab = 0 Then
			' Lotação grouping wins when both boxes are checked: 1 means lotação, 2 means GPS and
			' 0 means no grouping.
			If chkQuebraLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
				Report1.SetFormula("QuebraLotac= " & 1, 17)
			Else
				If chkQuebraGPS.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
					Report1.SetFormula("QuebraLotac= " & 2, 17)
				Else
					Report1.SetFormula("QuebraLotac= " & 0, 17)
				End If
			End If

			If opTpRel(0).Value = True Then
				Report1.ReportFileName = CR_f76MontaNomeExterno("rrirfi", False, 0)
			Else

				' For the summary report, folha names go in slots 21 to 40 and codes in slots 41
				' to 60. Names are zero-padded, for example `NmFolha03`. Slots past the selected
				' count are set to empty strings.
				For IR = 1 To wTpFol
					If IR < 10 Then
						Report1.SetFormula("NmFolha0" & IR & "= " & "'" & vtNmFol(IR) & "'", 20 + IR)
					Else
						Report1.SetFormula("NmFolha" & IR & "= " & "'" & vtNmFol(IR) & "'", 20 + IR)
					End If
				Next IR

				For IR = (wTpFol + 1) To 20
					If IR < 10 Then
						Report1.SetFormula("NmFolha0" & IR & "= " & "''", 20 + IR)
					Else
						Report1.SetFormula("NmFolha" & IR & "= " & "''", 20 + IR)
					End If
				Next IR

				For IR = 1 To wTpFol
					If IR < 10 Then
						Report1.SetFormula("CdFolha0" & IR & "= " & "'" & vtTpFol(IR) & "'", 40 + IR)
					Else
						Report1.SetFormula("CdFolha" & IR & "= " & "'" & vtTpFol(IR) & "'", 40 + IR)
					End If
				Next IR

				For IR = (wTpFol + 1) To 20
					If IR < 10 Then
						Report1.SetFormula("CdFolha0" & IR & "= " & "''", 40 + IR)
					Else
						Report1.SetFormula("CdFolha" & IR & "= " & "''", 40 + IR)
					End If
				Next IR

				Report1.ReportFileName = CR_f76MontaNomeExterno("rrirfr", False, 0)
			End If
		Else
			' `TpRes` is 1, 2 or 3 depending on the emission option, and the same centralizing
			' CNPJ is sent in all three cases.
			If opEmissaoDARF(0).Value Then
				Report1.SetFormula("TpRes= " & 1, 3)
				Report1.SetFormula("CgcCentr= " & "'" & vrCnpjCentr & "'", 4)
			ElseIf opEmissaoDARF(1).Value Then
				Report1.SetFormula("TpRes= " & 2, 3)
				Report1.SetFormula("CgcCentr= " & "'" & vrCnpjCentr & "'", 4)
			Else
				Report1.SetFormula("TpRes= " & 3, 3)
				Report1.SetFormula("CgcCentr= " & "'" & vrCnpjCentr & "'", 4)
			End If

			Report1.SetFormula("PeriodoApur= " & "'" & txePerApuracao.FormattedText & "'", 5)
			Report1.SetFormula("CodRetIR= " & "'" & txCdRetIR.Text & "'", 6)
			Report1.SetFormula("NroRefer= " & "'" & txNroRefer.Text & "'", 7)
			Report1.SetFormula("DataVencto= " & "'" & txeDtVencto.FormattedText & "'", 8)

			If Trim(txValorMulta.Text) <> "" Then
				' `CR_DesformatVlr` turns the typed value into an unquoted numeric formula. An
				' empty field is sent as 0.
				Report1.SetFormula("ValorMulta= " & oLib.CR_DesformatVlr(txValorMulta.Text), 9)
			Else
				Report1.SetFormula("ValorMulta= " & "0", 9)
			End If

			If Trim(txJurosEncargos.Text) <> "" Then
				Report1.SetFormula("JurosEncargos= " & oLib.CR_DesformatVlr(txJurosEncargos.Text), 10)
			Else
				Report1.SetFormula("JurosEncargos= " & "0", 10)
			End If

			Report1.SetFormula("Telefone= " & "'" & Replace(txTelef.Text, "'", "''") & "'", 11)
			Report1.SetFormula("Observacao= " & "'" & Replace(txObservacao.Text, "'", "''") & "'", 12)
			Report1.SetFormula("maskImpFilial= " & "'" & sMaskImpFilialAux & "'", 13)
			Report1.SetFormula("maskImpCPF= " & "'" & sMaskImpCPFAux & "'", 14)
			' `TpEmp` is sent without quotes, so the report receives it as a number.
			Report1.SetFormula("TpEmp= " & sTpEmp, 15)
			Report1.SetFormula("CodCustom= " & "'" & HSIS.CustomID & "'", 16)

			Report1.ReportFileName = CR_f76MontaNomeExterno("rrdarf", False, 0)
		End If

		' `Action(1)` returning False means the report did not run, and the report's own error
		' code and message are shown.
		If Not Report1.Action(1) Then
			Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
		End If

TrataFim:
		'esconde a mampulete
		MousePointer = 0
		Exit Sub

Trata_Erro:
		'obtem codigo e descrição do erro e apresenta
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
		Resume TrataFim

	End Sub

	' pickList
	Private Sub cmdPLst_Click(ByRef Index As Short)

		' ajusta o mousePointer e ativa pickList
		MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
		' Configures the shared pick list `PL1` according to the button index, then opens it. The
		' `Tipo` set before the Select applies to any index the Select does not handle.
		PL1.DBClasse = HSIS.BDClasse
		SetaConexao(PL1.DBConexao)
		PL1.Indice = Index
		PL1.Tipo = CRPLst80.crEnumTipoPickList.PickListEmp
		Select Case Index
			' Indexes 0, 1 and 3 list the company's filiais, keeping only those whose
			' `filHabilitado` is null or 0.
			Case 0, 1, 3
				'' pickList de filiais
				PL1.Tipo = CRPLst80.crEnumTipoPickList.PickListEmp
				PL1.Titulo = "Filiais"
				PL1.Campo1 = "filNroFilial"
				PL1.Campo2 = "filNomeFilial"
				PL1.Sql = "FILIAL " & _
				          "WHERE filCodEmpresa='" & HSIS.CodEmpresa & "' AND " & _
				          "(filHabilitado Is Null OR filHabilitado = 0)"
				PL1.SqlOrdCod = "ORDER BY  filNroFilial ASC"
				PL1.SqlOrdAlfa = "ORDER BY filNomeFilial ASC"
			Case 2
				' ''PickList de Códigos de Retenção
				PL1.Tipo = CRPLst80.crEnumTipoPickList.PickListTabEstrang
				PL1.Titulo = "Cód. de Retenção IRRF"
				PL1.Sql = "CDRETIR"
			' Indexes 4 and 6 list rubric groups of company `P_EmpRubrica`, and only code ordering
			' is set.
			Case 4, 6
				PL1.Tipo = CRPLst80.crEnumTipoPickList.PickListEmp
				PL1.Titulo = "Grupos de Rubricas"
				PL1.Campo1 = "grpCodGrupo"
				PL1.Campo2 = "grpDenominacao"
				PL1.Sql = "GRUPO " & _
				          "WHERE grpCodEmpresa='" & P_EmpRubrica & "'"
				PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
			Case 5
				PL1.Tipo = CRPLst80.crEnumTipoPickList.PickListEmp
				PL1.Titulo = "GPS"
				PL1.Campo1 = "grpCodGRPS"
				PL1.Campo2 = "grpDenominacao"
				' Index 5 lists the company's GPS entries, keeping only those whose
				' `grpHabilitado` is 0 or null.
				PL1.Sql = "GPRS " & _
				          "WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND " & _
				          "(grpHabilitado = 0 OR grpHabilitado Is Null)"
				PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
				PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
		End Select
		PL1.Ativa()

	End Sub
End Class
