Option Strict Off
Option Explicit On

Imports VBLibrary
Imports VBLibrary.VB6Methods

Partial Friend Class f76RubricaEditaESocial30
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Toolbar of the pay-item editor. SALVA checks the screen, copies it into oRub and writes it
	''' with oRub.Salva (1 new item, 0 existing), then tells f76RubricaCadastro through
	''' F_REM.P_CodRetorno and F_REM.F_rubCodRubrica and shows the saved item again. CANCELA drops
	''' the changes by showing the screen again; SAI closes (Form_QueryUnload asks about unsaved
	''' changes).
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error GoTo TrataErro

		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)

			Case "SALVA"
				If Not fCriticaRubrica() Then Exit Sub
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
				sTelaParaObjeto()
				oRub.Salva(If(lfModoEdicao = 1, 1S, 0S))
				Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
				If oRub.Retorno <> 0 Then Exit Sub

				F_REM.P_CodRetorno = -1
				F_REM.F_rubCodRubrica = CShort(txCodRub.Text)
				F_REM.F_rubDenom = txDenom.Text
				Call sMostraTela(0)
				CRTBAR1.CR_SetBarra("0002200")

			Case "CANCELA"
				If lfModoEdicao = 1 Then
					Call sMostraTela(1)
				Else
					Call sMostraTela(0)
					CRTBAR1.CR_SetBarra("0002200")
				End If
		End Select
		Exit Sub

TrataErro:
		Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
		oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Cadastro de Rubricas - Gravação")
	End Sub

	''' <summary>
	''' Checks what the save needs: a numeric code, the names and the reference type, a print
	''' option when printing is ticked, the base item of the "mutable percentage" allocation and a
	''' branch for the eSocial process table.
	''' </summary>
	Private Function fCriticaRubrica() As Boolean
		Dim lsMsg As String = ""
		Dim loCtl As Object = Nothing

		If Not IsNumeric(txCodRub.Text) OrElse Val(txCodRub.Text) < 1 OrElse Val(txCodRub.Text) > Short.MaxValue Then
			lsMsg = "Informe o código da rubrica (1 a 32767)!" : loCtl = txCodRub
		ElseIf Trim(txDenom.Text) = "" Then
			lsMsg = "Informe a denominação da rubrica!" : loCtl = txDenom
		ElseIf Trim(txNomeRed.Text) = "" Then
			lsMsg = "Informe o nome reduzido da rubrica!" : loCtl = txNomeRed
		ElseIf Trim(txTpRef.Text) = "" Then
			lsMsg = "Informe o tipo de referência da rubrica!" : loCtl = txTpRef
		ElseIf cbTpRub.ListIndex < 0 Or cbNatRub.ListIndex < 0 Then
			lsMsg = "Informe o tipo e a natureza da rubrica!" : loCtl = cbTpRub
		ElseIf chkImprime.Value = 1 And fGetOpcImp() = 0 Then
			lsMsg = "Indique em que relatórios a rubrica é impressa!"
		ElseIf chkImprime.Value = 1 And Not IsNumeric(txOrdEmis.Text) Then
			lsMsg = "Informe a ordem de emissão da rubrica!" : loCtl = txOrdEmis
		ElseIf chkAss(1).Value = 1 And opRateio(1).Value And Not IsNumeric(txRubrBase.Text) Then
			lsMsg = "Informe a rubrica base do rateio!" : loCtl = txRubrBase
		ElseIf Trim(txESCodNatRub.Text) <> "" And Not IsNumeric(txESCodNatRub.Text) Then
			lsMsg = "Natureza da rubrica no eSocial inválida!" : loCtl = txESCodNatRub
		ElseIf cbFilial.ListIndex < 0 Then
			lsMsg = "Selecione a filial da tabela de processos!" : loCtl = cbFilial
		End If

		If lsMsg <> "" Then
			MsgBox6(lsMsg, MsgBoxStyle.Exclamation, "Aviso")
			If loCtl IsNot Nothing Then
				On Error Resume Next
				loCtl.SetFocus()
			End If
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' Copies the screen into oRub, the reverse of what sMostraTela(0) shows: letters for type and
	''' nature, the print mask of fGetOpcImp, the allocation code of the opRateio options, the
	''' eSocial codes from the ItemData of the combos and the process numbers of the branch chosen
	''' in cbFilial (the process type comes from ESO_PROCESSO_ESOCIAL).
	''' </summary>
	Private Sub sTelaParaObjeto()
		Dim liRateio As Short
		Dim i As Integer
		Dim lsSufixo As String
		Dim lsNro As String
		Dim loTx() As Object
		Dim loOpc() As Object

		With oRub
			.CodEmpresa = P_EmpRubrica
			.CodigoRubrica = CShort(txCodRub.Text)
			.Denominacao = Trim(txDenom.Text)
			.NomeReduzido = Trim(txNomeRed.Text)
			.CodigoRegra = Trim(txCodReg.Text)
			.Tipo = Mid("PDAB", cbTpRub.ListIndex + 1, 1)
			.Composicao = Mid("CIFG", cbNatRub.ListIndex + 1, 1)
			.TipoReferencia = Trim(txTpRef.Text)
			.ReferMinima = CR77Lib.oLib.CR_fFormataValor(txRefMin.Text)
			.ReferMaxima = CR77Lib.oLib.CR_fFormataValor(txRefMax.Text)
			.ValorMinimo = CR77Lib.oLib.CR_fFormataValor(txValMin.Text)
			.ValorMaximo = CR77Lib.oLib.CR_fFormataValor(txValMax.Text)
			.Vinculacao = Trim(txVincul.Text)
			.Prioridade = CShort(Val(txPrior.Text))

			'Impressao: mascara das tres opcoes
			If chkImprime.Value = 1 Then
				.IndImpressao = fGetOpcImp()
				.OrdemEmissao = CShort(Val(txOrdEmis.Text))
			Else
				.IndImpressao = 0
				.OrdemEmissao = 0
			End If

			.AutoComplem = If(chkAss(0).Value = 1, 1S, 0S)
			.GravaFicha = If(chkAss(2).Value = 1, 1S, 0S)
			' Habilitada is stored inverted: the ticked box is 0.
			.Habilitada = If(chkHabil.Value = 1, 0S, 1S)
			.ESRefDivCHDia = If(chkDivCHDia.Value = 1, 1S, 0S)

			'Enquadramento da rubrica fixa
			If opVigRFx(1).Value Then
				.EnqRubFixa = 1
			ElseIf opVigRFx(2).Value Then
				.EnqRubFixa = 2
			Else
				.EnqRubFixa = 0
			End If

			'Rateio: 1 percentual fixo, 2 mutavel (com rubrica base), 3 base de incidencia,
			'4 base e 5 a 8 base com soma, subtracao, multiplicacao e divisao
			.RateioRubrBase = 0
			If chkAss(1).Value <> 1 Then
				liRateio = 0
			ElseIf opRateio(0).Value Then
				liRateio = 1
			ElseIf opRateio(1).Value Then
				liRateio = 2
				.RateioRubrBase = CShort(Val(txRubrBase.Text))
			ElseIf opRateio(2).Value Then
				liRateio = 3
			ElseIf opRateio(3).Value Then
				liRateio = 4
				If opRateio(4).Value Then liRateio = 5
				If opRateio(5).Value Then liRateio = 6
				If opRateio(6).Value Then liRateio = 7
				If opRateio(7).Value Then liRateio = 8
			Else
				liRateio = 0
			End If
			.ParticipaRateio = liRateio

			'eSocial
			If (.Tipo = "A" Or .Tipo = "B") And opESInformativa(0).Value Then
				.ESInformativa = 1
			ElseIf (.Tipo = "A" Or .Tipo = "B") And opESInformativa(1).Value Then
				.ESInformativa = 2
			Else
				.ESInformativa = 0
			End If
			.ESindApurIR = If(opESindApurIR(1).Value, 1S, 0S)
			.ESObservacao = txESObservacao.Text
			.ESNatRub = CInt(Val(txESCodNatRub.Text))
			.ESFator = CR77Lib.oLib.CR_fFormataValor(txESFator.Text)
			.ESAlimFator = If(chkAlimFator.Value = 1, 1S, 0S)
			.ESVlUnit = CR77Lib.oLib.CR_fFormataValor(txESVlUnit.Text)
			.ESAlimVlUnit = If(chkAlimVlUnit.Value = 1, 1S, 0S)
			If opCompEvento(0).Value Then
				.ESCompEvento = 1
			ElseIf opCompEvento(1).Value Then
				.ESCompEvento = 2
			Else
				.ESCompEvento = 0
			End If
			If opTetoLantalia(1).Value Then
				.EStetoLantalia = 1
			ElseIf opTetoLantalia(2).Value Then
				.EStetoLantalia = 2
			Else
				.EStetoLantalia = 0
			End If

			' Incidences and their "process" codes (the Proc combos are kept in the ESRep* columns,
			' as sMostraTela reads them).
			.ESINSS = fCodCombo(cbESINSS)
			.ESRepDSR = fCodCombo(cbESINSSProc)
			.ESIRRF = fCodCombo(cbESIRRF)
			.ESRep13S = fCodCombo(cbESIRRFProc)
			.ESFGTS = fCodCombo(cbESFGTS)
			.ESRepFerias = fCodCombo(cbESFGTSProc)
			.ESContrSind = fCodCombo(cbESContrSind)
			.ESRepResc = fCodCombo(cbESContrSindProc)
			.ESCPRP = fCodCombo(cbESContrCPRP)
			.ESCPRPProc = fCodCombo(cbESContrCPRPProc)

			'Tabela de processos da filial escolhida
			.CodEmpLocal = HSIS.CodEmpresa
			.NroFilLocal = CShort(cbFilial.ItemData(cbFilial.ListIndex))
		End With

		' INSS: number, type and the two options (option 0 is ExtDec 1, option 1 is ExtDec 2).
		loTx = New Object() {txESProcINSS, txESProcINSS1, txESProcINSS2, txESProcINSS3, txESProcINSS4, txESProcINSS5, txESProcINSS6, txESProcINSS7, _
		                     txESProcINSS8, txESProcINSS9, txESProcINSS10, txESProcINSS11, txESProcINSS12, txESProcINSS13, txESProcINSS14, txESProcINSS15}
		loOpc = New Object() {opESProcINSSContr, opESProc1INSSContr, opESProc2INSSContr, opESProc3INSSContr, opESProc4INSSContr, opESProc5INSSContr, opESProc6INSSContr, opESProc7INSSContr, _
		                     opESProc8INSSContr, opESProc9INSSContr, opESProc10INSSContr, opESProc11INSSContr, opESProc12INSSContr, opESProc13INSSContr, opESProc14INSSContr, opESProc15INSSContr}
		For i = 0 To 15
			lsSufixo = If(i = 0, "", CStr(i))
			lsNro = Trim(loTx(i).Text)
			sGravaProcesso(lsSufixo & "INSS", lsNro)
			If lsNro = "" Then
				CallByName(oRub, "ESExtDecProcesso" & lsSufixo & "INSS", CallType.Let, 0S)
			ElseIf loOpc(i)(1).Value Then
				CallByName(oRub, "ESExtDecProcesso" & lsSufixo & "INSS", CallType.Let, 2S)
			Else
				CallByName(oRub, "ESExtDecProcesso" & lsSufixo & "INSS", CallType.Let, 1S)
			End If
		Next

		' IRRF, FGTS and union contribution: number and type only.
		loTx = New Object() {txESProcIRRF, txESProcIRRF1, txESProcIRRF2, txESProcIRRF3, txESProcIRRF4, txESProcIRRF5, txESProcIRRF6, txESProcIRRF7, txESProcIRRF8, txESProcIRRF9}
		For i = 0 To 9
			sGravaProcesso(If(i = 0, "", CStr(i)) & "IRRF", Trim(loTx(i).Text))
		Next
		loTx = New Object() {txESProcFGTS, txESProcFGTS1, txESProcFGTS2, txESProcFGTS3, txESProcFGTS4, txESProcFGTS5, txESProcFGTS6, txESProcFGTS7, txESProcFGTS8, txESProcFGTS9}
		For i = 0 To 9
			sGravaProcesso(If(i = 0, "", CStr(i)) & "FGTS", Trim(loTx(i).Text))
		Next
		loTx = New Object() {txESProcContrSind, txESProcContrSind1, txESProcContrSind2, txESProcContrSind3, txESProcContrSind4, txESProcContrSind5, txESProcContrSind6, txESProcContrSind7, txESProcContrSind8, txESProcContrSind9}
		For i = 0 To 9
			sGravaProcesso(If(i = 0, "", CStr(i)) & "SIND", Trim(loTx(i).Text))
		Next

		' RPPS: three options (ExtDec 1, 2 and 3). Slots 8 and 9 have no field on this screen and
		' keep what was read.
		loTx = New Object() {txESProcRPPS, txESProcRPPS1, txESProcRPPS2, txESProcRPPS3, txESProcRPPS4, txESProcRPPS5, txESProcRPPS6, txESProcRPPS7}
		loOpc = New Object() {opESProcRPPSContr, opESProc1RPPSContr, opESProc2RPPSContr, opESProc3RPPSContr, opESProc4RPPSContr, opESProc5RPPSContr, opESProc6RPPSContr, opESProc7RPPSContr}
		For i = 0 To 7
			lsSufixo = If(i = 0, "", CStr(i))
			lsNro = Trim(loTx(i).Text)
			sGravaProcesso(lsSufixo & "RPPS", lsNro)
			If lsNro = "" Then
				CallByName(oRub, "ESExtDecProcesso" & lsSufixo & "RPPS", CallType.Let, 0S)
			ElseIf loOpc(i)(0).Value Then
				CallByName(oRub, "ESExtDecProcesso" & lsSufixo & "RPPS", CallType.Let, 1S)
			ElseIf loOpc(i)(1).Value Then
				CallByName(oRub, "ESExtDecProcesso" & lsSufixo & "RPPS", CallType.Let, 2S)
			Else
				CallByName(oRub, "ESExtDecProcesso" & lsSufixo & "RPPS", CallType.Let, 3S)
			End If
		Next
	End Sub

	''' <summary>Code kept in ItemData of the chosen entry; 0 when nothing is chosen.</summary>
	Private Function fCodCombo(ByVal pCombo As VB6ComboBox) As Short
		If pCombo.ListIndex < 0 Then Return 0
		Return CShort(pCombo.ItemData(pCombo.ListIndex))
	End Function

	''' <summary>
	''' Sets ESNroProcesso&lt;pCampo&gt; and ESTipoProcesso&lt;pCampo&gt; of oRub. The type is the
	''' eprTpProcesso of the process picked from ESO_PROCESSO_ESOCIAL (the list behind the "..."
	''' buttons); 0 when the number is empty or unknown.
	''' </summary>
	Private Sub sGravaProcesso(ByVal pCampo As String, ByVal pNro As String)
		Dim liTipo As Short = 0
		Dim cmd As ADODB.Command
		Dim rs As ADODB.Recordset

		If pNro <> "" Then
			cmd = New ADODB.Command
			cmd.ActiveConnection = HSIS.BDConexao
			cmd.CommandText = "SELECT eprTpProcesso FROM ESO_PROCESSO_ESOCIAL WHERE eprCodEmpresa = ? AND eprNrProcesso = ?"
			cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 20, HSIS.CodEmpresa))
			cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 30, pNro))
			rs = cmd.Execute()
			If Not rs.EOF Then
				If Not IsDBNull(rs.Fields("eprTpProcesso").Value) Then liTipo = CShort(Val(CStr(rs.Fields("eprTpProcesso").Value)))
			End If
			rs.Close()
		End If

		CallByName(oRub, "ESNroProcesso" & pCampo, CallType.Let, pNro)
		CallByName(oRub, "ESTipoProcesso" & pCampo, CallType.Let, liTipo)
	End Sub

End Class
