' Handles the events of the payroll-item editing form: picklist results, text edits, option clicks
' and key presses across its many fields. Each edit handler checks the shared lfLoading flag, so
' values written while the form is being filled leave the toolbar alone; outside loading it calls
' CRTBAR1.CR_SetBarra with the same pattern string. PL1_Change is the one place every picklist
' result arrives, and it routes by index to the field group that index serves. sMostraTela and
' sLimpaCampos are the shared steps for showing or clearing a whole item. Numeric fields turn a
' typed period into a comma and reformat their text on Enter or when focus leaves.
Option Strict Off
Option Explicit On

Imports VBLibrary
Partial Friend Class f76RubricaEdita
	Inherits VB6Form
	
	''' <summary>
	''' Option clicks count as edits just like text changes: outside loading they set the same
	''' toolbar pattern, and during loading they do nothing.
	''' </summary>
	Private Sub opESInformativa_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub opTetoLantalia_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub opVigRFx_Click(ByRef Index As Short)
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' Runs when picklist PL1 closes. Status False means nothing was chosen, so the field tied to
	''' Indice is emptied; True copies the picklist's returned values into it. In both cases the
	''' mouse pointer is reset at the end.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		If Status = False Then
			' Index groups: 0 to 5 are single code fields, 6 and 10 to 18 the IRRF process fields,
			' 7 and 37 to 51 INSS, 8 and 19 to 27 FGTS, 9 and 28 to 36 ContrSind, and 52 to 59
			' RPPS. An index outside these cases changes nothing.
			Select Case Indice
				Case 0
					' Clearing this text fires txESCodNatRub_Change, which outside loading also
					' blanks the caption, so the caption ends up empty either way.
					txESCodNatRub.Text = ""
					lblESNatRub.Caption = ""
				Case 1
					txCodReg.Text = ""
				Case 2
					txVincul.Text = ""
				Case 3
					txTpRef.Text = ""
				Case 4
					txRubrBase.Text = ""
				Case 5
					' Cancelling the item-code picklist clears the whole screen, not just one
					' field, the same as a failed typed lookup in txCodRub_KeyPress.
					sLimpaCampos()
				Case 6
					txESProcIRRF.Text = ""
				Case 10
					txESProcIRRF1.Text = ""
				Case 11
					txESProcIRRF2.Text = ""
				Case 12
					txESProcIRRF3.Text = ""
				Case 13
					txESProcIRRF4.Text = ""
				Case 14
					txESProcIRRF5.Text = ""
				Case 15
					txESProcIRRF6.Text = ""
				Case 16
					txESProcIRRF7.Text = ""
				Case 17
					txESProcIRRF8.Text = ""
				Case 18
					txESProcIRRF9.Text = ""
				Case 7
					txESProcINSS.Text = ""
					' Each INSS process slot pairs its text box with a two-button option array.
					' Both buttons are set to 0 so no earlier choice is left selected.
					opESProcINSSContr(0).Value = 0
					opESProcINSSContr(1).Value = 0
				Case 37
					txESProcINSS1.Text = ""
					opESProc1INSSContr(0).Value = 0
					opESProc1INSSContr(1).Value = 0
				Case 38
					txESProcINSS2.Text = ""
					opESProc2INSSContr(0).Value = 0
					opESProc2INSSContr(1).Value = 0
				Case 39
					txESProcINSS3.Text = ""
					opESProc3INSSContr(0).Value = 0
					opESProc3INSSContr(1).Value = 0
				Case 40
					txESProcINSS4.Text = ""
					opESProc4INSSContr(0).Value = 0
					opESProc4INSSContr(1).Value = 0
				Case 41
					txESProcINSS5.Text = ""
					opESProc5INSSContr(0).Value = 0
					opESProc5INSSContr(1).Value = 0
				Case 42
					txESProcINSS6.Text = ""
					opESProc6INSSContr(0).Value = 0
					opESProc6INSSContr(1).Value = 0
				Case 43
					txESProcINSS7.Text = ""
					opESProc7INSSContr(0).Value = 0
					opESProc7INSSContr(1).Value = 0
				Case 44
					txESProcINSS8.Text = ""
					opESProc8INSSContr(0).Value = 0
					opESProc8INSSContr(1).Value = 0
				Case 45
					txESProcINSS9.Text = ""
					opESProc9INSSContr(0).Value = 0
					opESProc9INSSContr(1).Value = 0
				Case 46
					txESProcINSS10.Text = ""
					opESProc10INSSContr(0).Value = 0
					opESProc10INSSContr(1).Value = 0
				Case 47
					txESProcINSS11.Text = ""
					opESProc11INSSContr(0).Value = 0
					opESProc11INSSContr(1).Value = 0
				Case 48
					txESProcINSS12.Text = ""
					opESProc12INSSContr(0).Value = 0
					opESProc12INSSContr(1).Value = 0
				Case 49
					txESProcINSS13.Text = ""
					opESProc13INSSContr(0).Value = 0
					opESProc13INSSContr(1).Value = 0
				Case 50
					txESProcINSS14.Text = ""
					opESProc14INSSContr(0).Value = 0
					opESProc14INSSContr(1).Value = 0
				Case 51
					txESProcINSS15.Text = ""
					opESProc15INSSContr(0).Value = 0
					opESProc15INSSContr(1).Value = 0
				Case 8
					txESProcFGTS.Text = ""
				Case 19
					txESProcFGTS1.Text = ""
				Case 20
					txESProcFGTS2.Text = ""
				Case 21
					txESProcFGTS3.Text = ""
				Case 22
					txESProcFGTS4.Text = ""
				Case 23
					txESProcFGTS5.Text = ""
				Case 24
					txESProcFGTS6.Text = ""
				Case 25
					txESProcFGTS7.Text = ""
				Case 26
					txESProcFGTS8.Text = ""
				Case 27
					txESProcFGTS9.Text = ""
				Case 9
					txESProcContrSind.Text = ""
				Case 28
					txESProcContrSind1.Text = ""
				Case 29
					txESProcContrSind2.Text = ""
				Case 30
					txESProcContrSind3.Text = ""
				Case 31
					txESProcContrSind4.Text = ""
				Case 32
					txESProcContrSind5.Text = ""
				Case 33
					txESProcContrSind6.Text = ""
				Case 34
					txESProcContrSind7.Text = ""
				Case 35
					txESProcContrSind8.Text = ""
				Case 36
					txESProcContrSind9.Text = ""
				Case 52
					txESProcRPPS.Text = ""
					' On cancel, all three RPPS contribution options go back to 0, as in the INSS
					' groups above.
					opESProcRPPSContr(0).Value = 0
					opESProcRPPSContr(1).Value = 0
					opESProcRPPSContr(2).Value = 0
				Case 53
					txESProcRPPS1.Text = ""
					opESProc1RPPSContr(0).Value = 0
					opESProc1RPPSContr(1).Value = 0
					opESProc1RPPSContr(2).Value = 0
				Case 54
					txESProcRPPS2.Text = ""
					opESProc2RPPSContr(0).Value = 0
					opESProc2RPPSContr(1).Value = 0
					opESProc2RPPSContr(2).Value = 0
				Case 55
					txESProcRPPS3.Text = ""
					opESProc3RPPSContr(0).Value = 0
					opESProc3RPPSContr(1).Value = 0
					opESProc3RPPSContr(2).Value = 0
				Case 56
					txESProcRPPS4.Text = ""
					opESProc4RPPSContr(0).Value = 0
					opESProc4RPPSContr(1).Value = 0
					opESProc4RPPSContr(2).Value = 0
				Case 57
					txESProcRPPS5.Text = ""
					opESProc5RPPSContr(0).Value = 0
					opESProc5RPPSContr(1).Value = 0
					opESProc5RPPSContr(2).Value = 0
				Case 58
					txESProcRPPS6.Text = ""
					opESProc6RPPSContr(0).Value = 0
					opESProc6RPPSContr(1).Value = 0
					opESProc6RPPSContr(2).Value = 0
				Case 59
					txESProcRPPS7.Text = ""
					opESProc7RPPSContr(0).Value = 0
					opESProc7RPPSContr(1).Value = 0
					opESProc7RPPSContr(2).Value = 0
			End Select
		Else
			Select Case Indice
				Case 0
					' Order matters here: assigning Text fires txESCodNatRub_Change, which blanks
					' lblESNatRub. The description from Retorno2 must therefore be written
					' afterwards, or it would be wiped.
					txESCodNatRub.Text = PL1.Retorno1
					lblESNatRub.Caption = PL1.Retorno2
				Case 1
					txCodReg.Text = PL1.Retorno1
				Case 2
					txVincul.Text = PL1.Retorno1
				Case 3
					txTpRef.Text = PL1.Retorno1
				Case 4
					txRubrBase.Text = PL1.Retorno1
				' Choosing an item fills the code and name, then loads the full item through
				' sMostraTela(0), the same call txCodRub_KeyPress makes after a successful check.
				' Writing txDenom also fires its Change handler, which sets F_rubAltNome when not
				' loading.
				Case 5
					txCodRub.Text = PL1.Retorno1
					txDenom.Text = PL1.Retorno2
					sMostraTela(0)
				' Process fields take Retorno2, while the code fields above take Retorno1; only
				' indices 0 and 5 use both values.
				Case 6
					txESProcIRRF.Text = PL1.Retorno2
				Case 10
					txESProcIRRF1.Text = PL1.Retorno2
				Case 11
					txESProcIRRF2.Text = PL1.Retorno2
				Case 12
					txESProcIRRF3.Text = PL1.Retorno2
				Case 13
					txESProcIRRF4.Text = PL1.Retorno2
				Case 14
					txESProcIRRF5.Text = PL1.Retorno2
				Case 15
					txESProcIRRF6.Text = PL1.Retorno2
				Case 16
					txESProcIRRF7.Text = PL1.Retorno2
				Case 17
					txESProcIRRF8.Text = PL1.Retorno2
				Case 18
					txESProcIRRF9.Text = PL1.Retorno2
				' Selecting an INSS process leaves its option array as it is; only cancelling
				' resets the buttons.
				Case 7
					txESProcINSS.Text = PL1.Retorno2
				Case 37
					txESProcINSS1.Text = PL1.Retorno2
				Case 38
					txESProcINSS2.Text = PL1.Retorno2
				Case 39
					txESProcINSS3.Text = PL1.Retorno2
				Case 40
					txESProcINSS4.Text = PL1.Retorno2
				Case 41
					txESProcINSS5.Text = PL1.Retorno2
				Case 42
					txESProcINSS6.Text = PL1.Retorno2
				Case 43
					txESProcINSS7.Text = PL1.Retorno2
				Case 44
					txESProcINSS8.Text = PL1.Retorno2
				Case 45
					txESProcINSS9.Text = PL1.Retorno2
				Case 46
					txESProcINSS10.Text = PL1.Retorno2
				Case 47
					txESProcINSS11.Text = PL1.Retorno2
				Case 48
					txESProcINSS12.Text = PL1.Retorno2
				Case 49
					txESProcINSS13.Text = PL1.Retorno2
				Case 50
					txESProcINSS14.Text = PL1.Retorno2
				Case 51
					txESProcINSS15.Text = PL1.Retorno2
				Case 8
					txESProcFGTS.Text = PL1.Retorno2
				Case 19
					txESProcFGTS1.Text = PL1.Retorno2
				Case 20
					txESProcFGTS2.Text = PL1.Retorno2
				Case 21
					txESProcFGTS3.Text = PL1.Retorno2
				Case 22
					txESProcFGTS4.Text = PL1.Retorno2
				Case 23
					txESProcFGTS5.Text = PL1.Retorno2
				Case 24
					txESProcFGTS6.Text = PL1.Retorno2
				Case 25
					txESProcFGTS7.Text = PL1.Retorno2
				Case 26
					txESProcFGTS8.Text = PL1.Retorno2
				Case 27
					txESProcFGTS9.Text = PL1.Retorno2
				Case 9
					txESProcContrSind.Text = PL1.Retorno2
				Case 28
					txESProcContrSind1.Text = PL1.Retorno2
				Case 29
					txESProcContrSind2.Text = PL1.Retorno2
				Case 30
					txESProcContrSind3.Text = PL1.Retorno2
				Case 31
					txESProcContrSind4.Text = PL1.Retorno2
				Case 32
					txESProcContrSind5.Text = PL1.Retorno2
				Case 33
					txESProcContrSind6.Text = PL1.Retorno2
				Case 34
					txESProcContrSind7.Text = PL1.Retorno2
				Case 35
					txESProcContrSind8.Text = PL1.Retorno2
				Case 36
					txESProcContrSind9.Text = PL1.Retorno2
				Case 52
					txESProcRPPS.Text = PL1.Retorno2
				Case 53
					txESProcRPPS1.Text = PL1.Retorno2
				Case 54
					txESProcRPPS2.Text = PL1.Retorno2
				Case 55
					txESProcRPPS3.Text = PL1.Retorno2
				Case 56
					txESProcRPPS4.Text = PL1.Retorno2
				Case 57
					txESProcRPPS5.Text = PL1.Retorno2
				Case 58
					txESProcRPPS6.Text = PL1.Retorno2
				Case 59
					txESProcRPPS7.Text = PL1.Retorno2
			End Select
		End If
		' Reached on both branches and for unmatched indices, so the pointer is restored every
		' time PL1 raises Change.
		MousePointer = 0
	End Sub
	
	
	''' <summary>
	''' Picklist failures go to the shared error handler with a "Picklist" caption, and the pointer
	''' is reset so the form is not left showing a busy state.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		MousePointer = 0
	End Sub
	
	
	''' <summary>
	''' Besides the toolbar, this sets F_rubAltNome on F_REM; txDenom_Change is the only other
	''' handler in this file that does so.
	''' </summary>
	Private Sub txCodReg_Change() Handles txCodReg.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			F_REM.F_rubAltNome = True
		End If
	End Sub
	
	
	''' <summary>
	''' Selects the whole code on entry, so typing replaces it instead of appending to it.
	''' </summary>
	Private Sub txCodRub_GotFocus() Handles txCodRub.GotFocus
		txCodRub.SelStart = 0
		txCodRub.SelLength = VB6Methods.Len6(txCodRub.Text)
	End Sub
	
	
	''' <summary>
	''' On Enter, checks the typed item code in three stages, and each failing stage clears the
	''' fields. Example: "42" is numeric and within 1 to 5000, so it reaches the existence check;
	''' "6000" fails the range check and shows message 170.
	''' </summary>
	Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress
		' Errors do not stop the handler; the existence branch reads Err.Number afterwards to tell
		' a missing item from a failed lookup.
		On Error Resume Next
		If KeyAscii = 13 Then
			If Not VB6Methods.IsNumeric6(txCodRub.Text) Then
				oErr.CR_Msg(170, 16, "Crítica")
				sLimpaCampos()
				txCodRub.SetFocus()
			ElseIf Val(txCodRub.Text) < 1 Or Val(txCodRub.Text) > 5000 Then 
				oErr.CR_Msg(170, 16, "Crítica")
				sLimpaCampos()
				txCodRub.SetFocus()
			ElseIf Not oModObj.CR_fExisteRubrica(P_EmpRubrica, CShort(txCodRub.Text)) Then 
				' Err.Number 0 means the lookup ran and found nothing, so message 93 is shown and
				' the fields are cleared. Any other number is a lookup error, reported without
				' clearing.
				If Err.Number = 0 Then
					oErr.CR_Msg(93, 16, "Crítica")
					sLimpaCampos()
				Else
					oErr.CR_TrataErros(Err.Number, Err.Description, 16, "Crítica")
				End If
			Else
				' The item exists, so sMostraTela(0) fills the form with it.
				sMostraTela(0)
			End If
		End If
	End Sub
	
	
	Private Sub txDenom_Change() Handles txDenom.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			F_REM.F_rubAltNome = True
		End If
	End Sub
	
	
	''' <summary>
	''' Any edit to the code makes the shown description stale, so it is blanked until Enter or the
	''' picklist supplies a new one.
	''' </summary>
	Private Sub txESCodNatRub_Change() Handles txESCodNatRub.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
			lblESNatRub.Caption = ""
		End If
	End Sub
	
	
	''' <summary>
	''' On Enter, looks the code up in the "RBSOCIAL" table through CR_fGetDescrCarac. An empty
	''' description means the code was not found, so the message is shown and focus stays on the
	''' field. Other keys pass through untouched.
	''' </summary>
	Private Sub txESCodNatRub_KeyPress(ByRef KeyAscii As Short) Handles txESCodNatRub.KeyPress
		Dim sDescricao As String = ""
		If KeyAscii = 13 Then
			sDescricao = oModObj.CR_fGetDescrCarac("RBSOCIAL", txESCodNatRub.Text)
			If sDescricao = "" Then
				VB6Methods.MsgBox6("Rubrica inexistente na tabela de rubricas do eSocial!", MsgBoxStyle.Critical, "Crítica")
				txESCodNatRub.SetFocus()
			Else
				lblESNatRub.Caption = sDescricao
			End If
		End If
	End Sub
	
	
	Private Sub txESFator_Change() Handles txESFator.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' A typed period is replaced by a comma before the key reaches the box, so "1.5" is entered as
	''' "1,5". On Enter, non-numeric text becomes 0 and the value is formatted with two decimals;
	''' for example "1,5" becomes "1,50" where the comma is the decimal separator. Enter itself is
	''' not swallowed here, unlike in txRefMax_KeyPress.
	''' </summary>
	Private Sub txESFator_KeyPress(ByRef KeyAscii As Short) Handles txESFator.KeyPress
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
		
		If KeyAscii = 13 Then
			If Not VB6Methods.IsNumeric6(txESFator.Text) Then
				txESFator.Text = 0
			End If
			
			txESFator.Text = VB6Methods.Format6(txESFator.Text, "##0.00", 0, 0)
		End If
	End Sub
	
	
	''' <summary>
	''' Applies the same two-decimal format when focus leaves by Tab or mouse, but without replacing
	''' non-numeric text with 0.
	''' </summary>
	Private Sub txESFator_LostFocus() Handles txESFator.LostFocus
		txESFator.Text = VB6Methods.Format6(txESFator.Text, "##0.00", 0, 0)
	End Sub
	
	
	Private Sub txESObservacao_Change() Handles txESObservacao.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' The ContrSind, FGTS, INSS, IRRF and RPPS process boxes below all share this body. It reacts
	''' both to typing and to values PL1_Change writes, except while lfLoading is set. ContrSind
	''' slots are filled from picklist indices 9 and 28 to 36.
	''' </summary>
	Private Sub txESProcContrSind_Change() Handles txESProcContrSind.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcContrSind1_Change() Handles txESProcContrSind1.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcContrSind2_Change() Handles txESProcContrSind2.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcContrSind3_Change() Handles txESProcContrSind3.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcContrSind4_Change() Handles txESProcContrSind4.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcContrSind5_Change() Handles txESProcContrSind5.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcContrSind6_Change() Handles txESProcContrSind6.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcContrSind7_Change() Handles txESProcContrSind7.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcContrSind8_Change() Handles txESProcContrSind8.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcContrSind9_Change() Handles txESProcContrSind9.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' FGTS slots: filled from picklist indices 8 and 19 to 27.
	''' </summary>
	Private Sub txESProcFGTS_Change() Handles txESProcFGTS.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcFGTS1_Change() Handles txESProcFGTS1.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcFGTS2_Change() Handles txESProcFGTS2.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcFGTS3_Change() Handles txESProcFGTS3.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcFGTS4_Change() Handles txESProcFGTS4.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcFGTS5_Change() Handles txESProcFGTS5.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcFGTS6_Change() Handles txESProcFGTS6.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcFGTS7_Change() Handles txESProcFGTS7.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcFGTS8_Change() Handles txESProcFGTS8.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcFGTS9_Change() Handles txESProcFGTS9.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' INSS slots 0 to 15: filled from picklist indices 7 and 37 to 51. The handlers are declared
	''' in text order (1, 10 to 15, then 2 to 9), which does not affect event wiring.
	''' </summary>
	Private Sub txESProcINSS_Change() Handles txESProcINSS.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS1_Change() Handles txESProcINSS1.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS10_Change() Handles txESProcINSS10.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS11_Change() Handles txESProcINSS11.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS12_Change() Handles txESProcINSS12.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS13_Change() Handles txESProcINSS13.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS14_Change() Handles txESProcINSS14.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS15_Change() Handles txESProcINSS15.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS2_Change() Handles txESProcINSS2.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS3_Change() Handles txESProcINSS3.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS4_Change() Handles txESProcINSS4.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS5_Change() Handles txESProcINSS5.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS6_Change() Handles txESProcINSS6.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS7_Change() Handles txESProcINSS7.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS8_Change() Handles txESProcINSS8.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcINSS9_Change() Handles txESProcINSS9.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' IRRF slots: filled from picklist indices 6 and 10 to 18.
	''' </summary>
	Private Sub txESProcIRRF_Change() Handles txESProcIRRF.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcIRRF1_Change() Handles txESProcIRRF1.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcIRRF2_Change() Handles txESProcIRRF2.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcIRRF3_Change() Handles txESProcIRRF3.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcIRRF4_Change() Handles txESProcIRRF4.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcIRRF5_Change() Handles txESProcIRRF5.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcIRRF6_Change() Handles txESProcIRRF6.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcIRRF7_Change() Handles txESProcIRRF7.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcIRRF8_Change() Handles txESProcIRRF8.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcIRRF9_Change() Handles txESProcIRRF9.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' RPPS slots: filled from picklist indices 52 to 59; their three-button option arrays are
	''' reset only by PL1_Change on cancel.
	''' </summary>
	Private Sub txESProcRPPS_Change() Handles txESProcRPPS.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcRPPS1_Change() Handles txESProcRPPS1.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcRPPS2_Change() Handles txESProcRPPS2.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcRPPS3_Change() Handles txESProcRPPS3.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcRPPS4_Change() Handles txESProcRPPS4.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcRPPS5_Change() Handles txESProcRPPS5.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcRPPS6_Change() Handles txESProcRPPS6.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESProcRPPS7_Change() Handles txESProcRPPS7.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txESVlUnit_Change() Handles txESVlUnit.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' Mirrors txESFator_KeyPress: a period becomes a comma, and on Enter non-numeric text becomes
	''' 0 before the "##0.00" format is applied.
	''' </summary>
	Private Sub txESVlUnit_KeyPress(ByRef KeyAscii As Short) Handles txESVlUnit.KeyPress
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
		
		If KeyAscii = 13 Then
			If Not VB6Methods.IsNumeric6(txESVlUnit.Text) Then
				txESVlUnit.Text = 0
			End If
			
			txESVlUnit.Text = VB6Methods.Format6(txESVlUnit.Text, "##0.00", 0, 0)
		End If
	End Sub
	
	
	''' <summary>
	''' Formats when focus leaves; non-numeric text is not replaced by 0 here.
	''' </summary>
	Private Sub txESVlUnit_LostFocus() Handles txESVlUnit.LostFocus
		txESVlUnit.Text = VB6Methods.Format6(txESVlUnit.Text, "##0.00", 0, 0)
	End Sub
	
	
	''' <summary>
	''' The name, order, priority and reference fields that follow only mark the toolbar on user
	''' edits.
	''' </summary>
	Private Sub txNomeRed_Change() Handles txNomeRed.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txOrdEmis_Change() Handles txOrdEmis.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txPrior_Change() Handles txPrior.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	Private Sub txRefMax_Change() Handles txRefMax.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' MaxLength is raised to 15 while the field has focus and set back to 12 in
	''' txRefMax_LostFocus, so the limit while typing differs from the limit after formatting.
	''' </summary>
	Private Sub txRefMax_GotFocus() Handles txRefMax.GotFocus
		txRefMax.MaxLength = 15
	End Sub
	
	
	''' <summary>
	''' A period becomes a comma. Enter is set to 0, so the key is discarded and no formatting
	''' happens until focus leaves.
	''' </summary>
	Private Sub txRefMax_KeyPress(ByRef KeyAscii As Short) Handles txRefMax.KeyPress
		If KeyAscii = 46 Then
			KeyAscii = 44
		End If
		
		If KeyAscii = 13 Then
			KeyAscii = 0
		End If
	End Sub
	
	
	''' <summary>
	''' Restores the 12-character limit, then formats with thousands grouping and four decimals. For
	''' example, "1234,5" becomes "1.234,5000" where the comma is the decimal separator and the
	''' period groups thousands.
	''' </summary>
	Private Sub txRefMax_LostFocus() Handles txRefMax.LostFocus
		txRefMax.MaxLength = 12
		txRefMax.Text = VB6Methods.Format6(txRefMax.Text, "#,##0.0000", 0, 0)
	End Sub
	
	
	Private Sub txRefMin_Change() Handles txRefMin.Change
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	
	
	''' <summary>
	''' Widens the limit while the field has focus, the same way txRefMax_GotFocus does.
	''' </summary>
	Private Sub txRefMin_GotFocus() Handles txRefMin.GotFocus
		txRefMin.MaxLength = 15
	End Sub
End Class
