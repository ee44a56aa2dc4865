' Payroll movement entry form for one employee at a time. Picklist returns and Enter-key handlers
' check each field and then move focus on through sSetFoco. sGravaLanc builds oMovim from the
' fields and saves an entry for the current competence, plus repeats for the following months when
' a repeat count is given. State is shared through F_REM (person, matrícula, lotação), the form
' flags lfLoading, vR and iCodRub, and the chkCmp boxes that mark which fields keep their value
' between entries. The Change handlers update the toolbar only after a person has been chosen,
' which means F_movCodPessoa is greater than 0.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f76MovAutonomos
	Inherits VBLibrary.VB6Form

#Region "Handles Picklist"
	''' <summary>
	''' Indice tells which picklist answered: 0 is lotação, 1 is rubrica, 3 is folha type and 4 is
	''' matrícula. A false Status means no selection was returned.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		Dim iFilial As Short
		Dim sLot As String = ""
		Dim sCodTpPes As String = ""
		Dim sAfast As String = ""
		Dim sAfastFim As String = ""
		Dim lRet As Integer
		
		' For matrícula, the screen is cleared and person and matrícula are set to -1, so the
		' F_movCodPessoa > 0 checks in the Change handlers treat the form as having no person.
		If Status = False Then
			If Indice = 1 Then
				lblRubrica.Caption = ""
			ElseIf Indice = 4 Then 
				Call sLimpaTela()
				F_REM.F_movCodPessoa = -1
				F_REM.F_movMatricula = -1
			End If
			Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
			Exit Sub
		End If
		
		Select Case Indice
			Case 0
				Me.txCodLotac.Text = PL1.Retorno1
				Me.lblLotacao.Caption = PL1.Retorno2
				F_REM.F_sCodLotacao = Me.txCodLotac.Text
				Me.txCodRub.SetFocus()
			Case 1
				Me.txCodRub.Text = PL1.Retorno1
				Me.lblRubrica.Caption = PL1.Retorno3
				' iCodRub is set before sCarregaBases runs, in the same order as
				' txCodRub_KeyPress.
				iCodRub = CShort(Me.txCodRub.Text)
				Call sCarregaBases()
				Me.txRef.SetFocus()
			Case 3
				Me.txeTpFol.Text = PL1.Retorno1
				Me.txNomeFol.Text = F_Main.oREMObj.REM_fGetNomeTpFolha(Me.txeTpFol.Text)
			Case 4
				Me.txMatric.Text = PL1.Retorno1
				' The person code is resolved from the matrícula. The filial argument is 0 when
				' P_InsNumMatr equals 1 and I_iNroFilial otherwise.
				F_REM.F_movCodPessoa = CR77Lib.oModObj.CR_fGetMatrOuPessoa(CR77LibLogin.HSIS.CodEmpresa, CShort(If(CR77Lib.P_InsNumMatr <> 1, CR77Lib.I_iNroFilial, 0)), F_REM.F_movCodAgrupMatr, 0, CLng(Me.txMatric.Text), 1, 2)
				iFilial = CR77Lib.oModObj.CR_fGetFilialPessoa(F_REM.F_movCodPessoa)
				sLot = CR77Lib.oModObj.CR_fGetCodLotPessoa(F_REM.F_movCodPessoa)
				sCodTpPes = CR77Lib.oModObj.CR_fGetTipoPessoa(F_REM.F_movCodPessoa)
				' If either the lotação or the person-type access check fails, the matrícula field
				' and its label are cleared and F_movMatricula and vM are reset to 0. Entries are
				' not loaded.
				If Not CR77Lib.CR_GetAcessoLotacao(CR77LibLogin.HSIS.CodEmpresa, iFilial, sLot, CR77Lib.oModObj.CR_TipoRestricao) Then
					lRet = CR77Lib.oErr.CR_Msg(560, 16, "Crítica")
					Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
					Me.txMatric.Text = ""
					Me.Label17.Caption = ""
					Me.txMatric.SetFocus()
					F_REM.F_movMatricula = 0
					vM = 0
					Exit Sub
				End If
				If Not CR77Lib.CR_GetAcessoTipoPessoa(sCodTpPes, CR77Lib.oModObj.CR_TipoRestricao) Then
					MsgBox6("Tipo de pessoa não liberado para acesso! Contate o administrador do sistema.", 16, "Crítica")
					Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
					Me.txMatric.Text = ""
					Me.Label17.Caption = ""
					Me.txMatric.SetFocus()
					F_REM.F_movMatricula = 0
					vM = 0
					Exit Sub
				End If
				' Situation "03" and an afastamento inside the vigência period only raise
				' informational messages (style 64). They do not block the selection.
				If VB.Trim(CR77Lib.oModObj.CR_fGetUltSitPessoa(F_REM.F_movCodPessoa)) = "03" Then
					lRet = CR77Lib.oErr.CR_Msg(564, 64, "Crítica")
				End If
				
				If CR77Lib.oModObj.CR_f77SePessTemAfast(F_REM.F_movCodPessoa, CR77Lib.PC_dDtIniVig, CR77Lib.PC_dDtFimVig, sAfast, sAfastFim) = 1 Then 
					MsgBox6("Movimento para colaborador com afastamento (" & sAfast & "-" & sAfastFim & ")!" & vbCrLf, 64, "Crítica")
				End If
				Me.Label17.Caption = PL1.Retorno2
				' F_movMatricula is set only after every check has passed.
				F_REM.F_movMatricula = CInt(Me.txMatric.Text)
				Call sCarregaLancamentos()
		End Select
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub

	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		Dim lRet As Short
		' Picklist errors are shown with style 16, and the cursor is restored so it does not stay
		' busy.
		lRet = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
#End Region
	
	''' <summary>
	''' Saves one entry, plus txNroVzs-1 monthly repeats when txNroVzs is greater than 1. Each save
	''' is skipped if a matching movement already exists.
	''' </summary>
	Private Sub sGravaLanc()
		
		On Error GoTo L1
		
		Dim iArgRetF As Short
		Dim iArgRet As Short
		Dim iQtdeMov As Short
		Dim iCntMov As Short
		Dim iMesAno2 As Short
		Dim iMesAno As Short
		Dim dIniVig() As Object
		Dim dIni() As Object
		Dim dCompet() As Integer
		Dim dCompetencia As Integer
		Dim Situacao As Short
		
		Situacao = 0
		Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
		With oMovim
			.NomeFolha = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, Me.txeTpFol.Text)
			.ListaRubricas = sListaRubricas
			.ListaFolhas = sListaFolhas
			.CodUsuario = CR77LibLogin.HSIS.UsrNome
		End With
		
		' A nonzero reference on an hour-based rubrica is converted to centesimal when the
		' fraction-of-minute option is 1. The converted text is written back to txRef, so the main
		' entry, the repeats and the audit text all use it.
		If CDbl(Me.txRef.Text) <> 0 And F_REM.F_iTrataFracaoMinuto = 1 Then 
			If F_REM.F_fRubRefHora(CShort(Me.txCodRub.Text)) Then 'possui referência em horas, converte para centesima
				Me.txRef.Text = CR77Lib.oLib.CR_fConvMinParaCents(CDbl(Me.txRef.Text))
			End If
		End If
		
		If IsNumeric6(Me.txNroVzs.Text) Then 
			iQtdeMov = CShort(Me.txNroVzs.Text)
			' Situacao -1 marks a repeated entry. The count drops by one because the first
			' installment is the current competence.
			If iQtdeMov > 1 Then 
				Situacao = -1
				iQtdeMov = iQtdeMov - 1
				' PC_lCompetencia is read as YYYYMM, so iMesAno holds the year and iMesAno2 the
				' month. Example: 202311 with 3 repeats gives iQtdeMov 2, and the loop produces
				' 202312, then rolls month 13 to 1 of 2024, giving 202401.
				iMesAno = CShort(VB.Left(CR77Lib.PC_lCompetencia, 4))
				iMesAno2 = CShort(VB.Right(CR77Lib.PC_lCompetencia, 2))
				For iCntMov = 1 To iQtdeMov
					iMesAno2 = iMesAno2 + 1
					If iMesAno2 = 13 Then 
						iMesAno2 = 1
						iMesAno = iMesAno + 1
					End If
					dCompetencia = CInt(iMesAno & Format6(iMesAno2, "0#"))
					With oParCalc
						.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
						.CodFolha = CR77Lib.PC_sTpFolha
						.DataCompetencia = dCompetencia
						.CaracFolha = 0
						.ValidFolha = 0
						.IdEspecif = 1
						.MontaSet()
						' When no calculation parameters exist for a future competence, the method
						' exits with message 547 unless LancFutSemParCalc allows it. Nothing has
						' been saved yet at that point, because the first save happens after this
						' loop.
						If .Retorno <> 0 Then 
							If Not F_REM.F_Opcoes.LancFutSemParCalc Then 
								iArgRet = CR77Lib.oErr.CR_Msg(547, 16, "Crítica")
								Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
								Exit Sub
							Else 
								' The arrays grow to index iCntMov, so index 0 is never used.
								' Without parameters, vigência runs from day 01 to the last day of
								' that month.
								ReDim Preserve dIniVig(iCntMov)
								ReDim Preserve dIni(iCntMov)
								ReDim Preserve dCompet(iCntMov)
								dIniVig(iCntMov) = Format6("01/" & Format6(iMesAno2, "0#") & "/" & iMesAno, "dd/mm/yyyy")
								iArgRetF = CR77Lib.oLib.CR_fUltimoDiaMes(iMesAno2, iMesAno)
								dIni(iCntMov) = Format6(Format6(iArgRetF, "0#") & "/" & Format6(iMesAno2, "0#") & "/" & iMesAno, "dd/mm/yyyy")
								dCompet(iCntMov) = dCompetencia
							End If
						Else
							' With parameters, the vigência dates and competence come straight
							' from the parameter set.
							ReDim Preserve dIniVig(iCntMov)
							ReDim Preserve dIni(iCntMov)
							ReDim Preserve dCompet(iCntMov)
							dIniVig(iCntMov) = .DtInicVigencia
							dIni(iCntMov) = .DtFimVigencia
							dCompet(iCntMov) = .DataCompetencia
						End If
					End With
				Next iCntMov
			End If
		End If
		
		With oMovim
			.CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
			.CodPessoa = F_REM.F_movCodPessoa
			.TipoFolha = Trim(CR77Lib.PC_sTpFolApr)
			.TipoFolhaSecund = Me.txeTpFol.Text
			.DataCompetencia = CInt(Me.txeCompet.Text)
			.DtInicVigencial = Me.txeDtIniVig.FormattedText
			.DtFimVigencia = Me.txeDtFimVig.FormattedText
			.CodRubrica = CShort(Me.txCodRub.Text)
			.NroSequencial = 0
			.DtLancamento = Me.txeDtLanc.FormattedText
			.CodLotacao = F_REM.F_sCodLotacao
			.CodCentroCusto = ""
			.NroMatrExterno = F_REM.F_movMatricula
			.NroFilial = CR77Lib.I_iNroFilial
			.Valor = CDbl(Me.txVal.Text)
			.Referencia = CDbl(Me.txRef.Text)
			.NroRegistro = 0
			.IdentProces = ""
			If Me.chkSomaMov.Value = 1 Then 
				.SomaMovim = True
			Else 
				.SomaMovim = False
			End If
			' Reserva holds a 20-character prefix followed by the user name. When vSizeMovReserva
			' is 30, only the last 10 characters of the name are kept. A single entry gets a blank
			' prefix.
			If Situacao = 0 Then 
				If F_REM.vSizeMovReserva = 30 Then
					.Reserva = Space(20) & VB.Right(CR77LibLogin.HSIS.UsrNome, 10)
				Else
					.Reserva = Space(20) & CR77LibLogin.HSIS.UsrNome
				End If
			Else 
				' For repeats, the first installment is labelled "01/NN" and padded to 20.
				' Example: txNroVzs "3" gives "01/03" plus 15 spaces.
				If F_REM.vSizeMovReserva = 30 Then
					.Reserva = "01/" & Format6(Me.txNroVzs.Text, "0#") & Space(20 - Len6("01/" & Format6(Me.txNroVzs.Text, "0#"))) & VB.Right(CR77LibLogin.HSIS.UsrNome, 10)
				Else
					.Reserva = "01/" & Format6(Me.txNroVzs.Text, "0#") & Space(20 - Len6("01/" & Format6(Me.txNroVzs.Text, "0#"))) & CR77LibLogin.HSIS.UsrNome
				End If
			End If
			' The entry is saved only when no movement exists for the same person, secondary
			' folha, competence and rubrica. Otherwise it is skipped without a message. The audit
			' record is written only when Salva returns 0.
			If Not F_REM.F_fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, VB6SpecialMethods.ByVal6(oMovim.DataCompetencia), VB6SpecialMethods.ByVal6(oMovim.CodRubrica)) Then 
				.Salva()
				If .Retorno = 0 Then 
					CR77Lib.oAudit.CR_Registra("Digitação Movimento: Folha " & Me.txeTpFol.Text & " / Rubrica " & Me.txCodRub.Text & " / Ref. " & Me.txRef.Text & " / Valor " & Me.txVal.Text & " / Matricula " & F_REM.F_movMatricula & " Compet.: " & oMovim.DataCompetencia)
				End If
			End If
		End With
		
		' The repeat loop reuses oMovim, keeping every field set above except competence, dates,
		' value, reference and Reserva. DtLancamento moves iArgRet months past the entry date.
		If Situacao Then 
			For iArgRet = 1 To iQtdeMov
				oMovim.DataCompetencia = dCompet(iArgRet)
				oMovim.DtInicVigencial = dIniVig(iArgRet)
				oMovim.DtLancamento = DateAdd6("m", iArgRet, Me.txeDtLanc.FormattedText)
				oMovim.DtFimVigencia = dIni(iArgRet)
				oMovim.Valor = CDbl(Me.txVal.Text)
				oMovim.Referencia = CDbl(Me.txRef.Text)
				If F_REM.vSizeMovReserva = 30 Then
					' The installment number is iArgRet+1, so the first repeat is labelled
					' "02/NN".
					oMovim.Reserva = Format6(iArgRet + 1, "0#") & "/" & Format6(Me.txNroVzs.Text, "0#") & Space(20 - Len6("01/" & Format6(Me.txNroVzs.Text, "0#"))) & VB.Right(CR77LibLogin.HSIS.UsrNome, 10)
				Else
					oMovim.Reserva = Format6(iArgRet + 1, "0#") & "/" & Format6(Me.txNroVzs.Text, "0#") & Space(20 - Len6("01/" & Format6(Me.txNroVzs.Text, "0#"))) & CR77LibLogin.HSIS.UsrNome
				End If
				If Not F_REM.F_fExisteMovimento(oMovim.CodPessoa, oMovim.TipoFolhaSecund, VB6SpecialMethods.ByVal6(oMovim.DataCompetencia), VB6SpecialMethods.ByVal6(oMovim.CodRubrica)) Then 
					oMovim.Salva()
					If oMovim.Retorno = 0 Then 
						CR77Lib.oAudit.CR_Registra("Digitação Movimento: Folha " & Me.txeTpFol.Text & " / Rubrica " & Me.txCodRub.Text & " / Ref. " & Me.txRef.Text & " / Valor " & Me.txVal.Text & " / Matricula " & F_REM.F_movMatricula & " Compet.: " & oMovim.DataCompetencia)
					End If
				End If
			Next iArgRet
		End If
		
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		Exit Sub
' Any runtime error ends up here. Entries already saved before the error stay saved.
L1: 
		iArgRet = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Gravação de Lançamento", 0)
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	Private Sub sLimpaTela()
		
		' lfLoading stays True while fields are cleared, so the Change handlers do not call
		' CR_SetBarra. Only fields whose chkCmp box is 0 are cleared.
		lfLoading = True
		If Me.chkCmp(1).Value = 0 Then
			Me.txeDtLanc.Text = ""
		End If
		If Me.chkCmp(2).Value = 0 Then
			Me.txCodLotac.Text = ""
			Me.lblLotacao.Caption = ""
		End If
		If Me.chkCmp(3).Value = 0 Then
			Me.txCodRub.Text = ""
			Me.lblRubrica.Caption = ""
		End If
		If Me.chkCmp(4).Value = 0 Then
			Me.txRef.Text = ""
		End If
		If Me.chkCmp(5).Value = 0 Then
			Me.txVal.Text = ""
		End If
		If Me.chkCmp(6).Value = 0 Then
			Me.txNroVzs.Text = ""
		End If
		Me.lblCompetencia.Caption = ""
		' Each grid is cut back to its first row and then given Height/235 rows. For example, a
		' height of 2350 gives 10 rows.
		With Me.grBases
			.Rows = 1
			.Rows = .Height / 235
		End With
		With Me.grLanc
			.Rows = 1
			.Rows = .Height / 235
		End With
		lfLoading = False
		Call sSetFoco(0)
	End Sub
	
	''' <summary>
	''' The chkCmp indexes 0 to 6 map to matrícula, entry date, lotação, rubrica, reference, value
	''' and repeat count, matching the final Select. If all seven boxes are checked, message 464 is
	''' shown and focus is left unchanged.
	''' </summary>
	Private Sub sSetFoco(ByVal pOrigem As Short)
		
		Dim iFoco As Short
		Dim iCnt As Short
		Dim iVal As Boolean
		Dim iArgRet As Short
		
		iFoco = -1
		iVal = True
		For iCnt = 0 To 6
			If Me.chkCmp(iCnt).Value = 0 Then 
				iVal = False
				Exit For
			End If
		Next iCnt
		If iVal Then 
			iArgRet = CR77Lib.oErr.CR_Msg(464, 16, "Crítica")
			Exit Sub
		End If
		' pOrigem picks the label to start from. Only 0 runs the default-setting block; the other
		' values skip the fields before their starting point.
		Select Case pOrigem
			Case 0
			Case 1
				GoTo L1
			Case 2
				GoTo L2
			Case 3
				GoTo L3
			Case 4
				GoTo L4
			Case 5
				GoTo L5
			Case 6
				GoTo L6
		End Select
		If Me.chkCmp(1).Value = 0 Then
			Me.txeDtLanc.Text = ""
			' When the date is not kept, focus goes to matrícula unless matrícula is kept, in
			' which case it goes to the date.
			iFoco = If(Me.chkCmp(0).Value = 0, 0, 1)
		End If
		If Me.chkCmp(4).Value = 0 Then
			Me.txRef.Text = Format6(0, "#,##0.0000")
		End If
		If Me.chkCmp(5).Value = 0 Then
			Me.txVal.Text = Format6(0, "fixed")
		End If
		If Me.chkCmp(6).Value = 0 Then
			Me.txNroVzs.Text = ""
		End If
L1: 
		If Me.chkCmp(0).Value = 0 AndAlso iFoco = -1 Then
			iFoco = 0
		End If
L2: 
		' The lotação step does not jump to L7, so its clearing continues into the rubrica step.
		If Me.chkCmp(2).Value = 0 Then
			If iFoco = -1 Then
				iFoco = 2
			End If
			Me.txCodLotac.Text = ""
			Me.lblLotacao.Caption = ""
		End If
L3: 
		' From rubrica onward, the first unchecked field is cleared, takes focus if none is chosen
		' yet, and jumps to L7, so later fields stay untouched. Example: pOrigem 3 with rubrica
		' kept and reference not kept falls through to L4, clears Ref and focuses it.
		If Me.chkCmp(3).Value = 0 Then
			If iFoco = -1 Then
				iFoco = 3
			End If
			Me.txCodRub.Text = ""
			vR = False
			Me.lblRubrica.Caption = ""
			GoTo L7
		End If
L4: 
		If Me.chkCmp(4).Value = 0 Then
			If iFoco = -1 Then
				iFoco = 4
			End If
			Me.txRef.Text = ""
			GoTo L7
		End If
L5: 
		If Me.chkCmp(5).Value = 0 Then
			If iFoco = -1 Then
				iFoco = 5
			End If
			Me.txVal.Text = ""
			GoTo L7
		End If
L6: 
		If Me.chkCmp(6).Value = 0 Then
			If iFoco = -1 Then
				iFoco = 6
			End If
			Me.txNroVzs.Text = ""
		End If
L7: 
		Select Case iFoco
			Case 0 : Me.txMatric.SetFocus() 'Matric.
			Case 1 : Me.txeDtLanc.SetFocus() 'Dt. Lanc.
			Case 2 : Me.txCodLotac.SetFocus() 'Lotação
			Case 3 : Me.txCodRub.SetFocus() 'Rubrica
			Case 4 : Me.txRef.SetFocus() 'Ref.
			Case 5 : Me.txVal.SetFocus() 'Valor
			Case 6 : Me.txNroVzs.SetFocus() 'Nro. Vzs
		End Select
	End Sub
	
	Private Sub txCodLotac_KeyPress(ByRef KeyAscii As Short) Handles txCodLotac.KeyPress
		
		Dim iArgRet As Short
		
		' KeyAscii is set to 0 to consume the Enter key. A blank code is accepted and stored as an
		' empty F_sCodLotacao.
		If KeyAscii = 13 Then
			KeyAscii = 0
			If VB.Trim(Me.txCodLotac.Text) <> "" Then 
				' When MetodoRateio is 1, the code is a lotação checked by name and access.
				' Otherwise it must be a numeric GPS code with a registered name.
				If F_REM.F_Opcoes.MetodoRateio = 1 Then 
					Me.lblLotacao.Caption = CR77Lib.oModObj.CR_fGetNomeLotacao(CR77Lib.P_EmpLotac, Me.txCodLotac.Text)
					If Me.lblLotacao.Caption = "" Then 
						iArgRet = CR77Lib.oErr.CR_Msg(311, 16, "Crítica")
						Me.txCodLotac.SetFocus()
						Exit Sub
					Else 
						If Not CR77Lib.CR_GetAcessoLotacao(CR77LibLogin.HSIS.CodEmpresa, CR77Lib.I_iNroFilial, Me.txCodLotac.Text, CR77Lib.oModObj.CR_TipoRestricao) Then 
							iArgRet = CR77Lib.oErr.CR_Msg(559, 16, "Crítica")
							Me.lblLotacao.Caption = ""
							KeyAscii = 0
							Exit Sub
						End If
					End If
				Else 
					Me.lblLotacao.Caption = If(IsNumeric6(Me.txCodLotac.Text), CR77Lib.oModObj.CR_fGetNomeGPS(CR77LibLogin.HSIS.CodEmpresa, CLng(Me.txCodLotac.Text)), "")
					If Me.lblLotacao.Caption = "" Then 
						MsgBox6("GPS não cadastrada!", 16, "Crítica")
						Me.txCodLotac.SetFocus()
						Exit Sub
					End If
				End If
			End If
			F_REM.F_sCodLotacao = Me.txCodLotac.Text
			' Focus moves on starting from the rubrica step.
			Call sSetFoco(3)
		End If
	End Sub

	Private Sub txCodRub_Change() Handles txCodRub.Change
		If Me.txCodRub.Text = "" Then 
			Me.lblRubrica.Caption = ""
		End If
		' The toolbar is updated only when a person is selected and the screen is not being
		' cleared. The same rule applies in the other Change handlers.
		If F_REM.F_movCodPessoa > 0 AndAlso Not lfLoading Then 
			Me.CRTBAR1.CR_SetBarra("0221102")
		End If
	End Sub
	
	Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress
		
		Dim iArgRet As Short
		
		' vR becomes True only after every rubrica check passes. Every failure path leaves it
		' False.
		vR = False
		If KeyAscii = 13 And VB.Trim(Me.txCodRub.Text) <> "" Then 
			KeyAscii = 0
			' Checks run in this order: numeric and nonzero, a name exists, not disabled
			' (CR_fRubFixa equal to 2), then the folha default check.
			If Not IsNumeric6(Me.txCodRub.Text) Or Val(Me.txCodRub.Text) = 0 Then 'Rubrica Inválida
				iArgRet = CR77Lib.oErr.CR_Msg(47, 16, "Crítica")
				Me.txCodRub.SetFocus()
				vR = False
				Exit Sub
			End If
			Me.lblRubrica.Caption = CR77Lib.oModObj.CR_fGetRubNome(CR77Lib.P_EmpRubrica, CShort(Me.txCodRub.Text))
			If Me.lblRubrica.Caption = "" Then 
				iArgRet = CR77Lib.oErr.CR_Msg(93, 16, "Crítica")
				Me.txCodRub.Text = ""
				vR = False
				Exit Sub
			End If
			' The rubrica's company table is set before the CR_fRubFixa call.
			CR77Lib.oModObj.CR_CodEmpTabela = CR77Lib.P_EmpRubrica
			If CR77Lib.oModObj.CR_fRubFixa(CShort(Me.txCodRub.Text)) = 2 Then 
				MsgBox6("Rubrica Desabilitada!", 16, "Crítica")
				Me.txCodRub.Text = ""
				vR = False
				Exit Sub
			End If
			
			' The rubrica is refused with message 173 only when the lookup returns True and leaves
			' I_sArgRet empty.
			If CR77Lib.oFAD.CR_fGetFolhaRubDef(CShort(Me.txCodRub.Text), CR77Lib.PC_sTpFolha, CR77Lib.I_sArgRet) Then 
				If CR77Lib.I_sArgRet = "" Then 
					iArgRet = CR77Lib.oErr.CR_Msg(173, 16, "Folha: " & Me.txeTpFol.Text)
					Me.txCodRub.SetFocus()
					Exit Sub
				End If
			End If
			' When reference, value and repeat count are all kept, Gravar is clicked at once. This
			' happens before vR, iCodRub and the bases are updated below.
			If Me.chkCmp(4).Value = 1 And Me.chkCmp(5).Value = 1 And Me.chkCmp(6).Value = 1 Then
				Me.CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crEnumGravar)
			Else 
				Call sSetFoco(4)
			End If
			If VB.Trim(Me.txCodRub.Text) <> "" Then 
				vR = True
				iCodRub = CShort(Me.txCodRub.Text)
				Call sCarregaBases()
			End If
		End If
	End Sub
	
	Private Sub txeDtLanc_Change() Handles txeDtLanc.Change
		' Two beeps sound on any text that is not yet a valid date, including partly typed input.
		If Not IsDate6(Me.txeDtLanc.Text) Then 
			Beep()
			Beep()
		End If
		If F_REM.F_movCodPessoa > 0 AndAlso Not lfLoading Then 
			Me.CRTBAR1.CR_SetBarra("0221102")
		End If
	End Sub
	
	Private Sub txeDtLanc_KeyPress(ByRef KeyAscii As Short) Handles txeDtLanc.KeyPress
		If KeyAscii = 13 Then
			KeyAscii = 0
			' The Enter check uses FormattedText. A valid date moves focus on starting from the
			' lotação step.
			If Not IsDate6(Me.txeDtLanc.FormattedText) Then 
				Beep()
				Me.txeDtLanc.SetFocus()
			Else
				Call sSetFoco(2)
			End If
		End If
	End Sub
	
	Private Sub txcodLotac_Change() Handles txCodLotac.Change
		
		' lsCodLotacao follows every keystroke, while F_sCodLotacao changes only on Enter or
		' picklist selection.
		lsCodLotacao = Me.txCodLotac.Text
		If Me.txCodLotac.Text = "" Then 
			Me.lblLotacao.Caption = ""
		End If
		
		If F_REM.F_movCodPessoa > 0 AndAlso Not lfLoading Then 
			Me.CRTBAR1.CR_SetBarra("0221102")
		End If
	End Sub
	
	Private Sub txeTpFol_Change() Handles txeTpFol.Change
		' The frame is enabled only while a folha type is entered.
		If Me.txeTpFol.Text <> "" Then 
			Me.Frame.Enabled = True
		Else
			Me.Frame.Enabled = False
		End If
	End Sub
End Class
