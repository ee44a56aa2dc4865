' Handles focus, keystroke and change events for this form's edit controls. The numeric boxes
' txRefMin, txValMin and txValMax allow more characters while focused, turn a typed period into a
' comma and swallow Enter. When they lose focus, their limit shrinks and Format6 rewrites the text
' with a fixed pattern. Change handlers on several fields call CRTBAR1.CR_SetBarra("00011") only
' while lfLoading is false, so filling the form in code does not trigger it. Most other GotFocus
' handlers select the whole current text.
Imports VBLibrary
Imports VBLibrary.VB6Methods

Partial Friend Class f76RubricaEditaESocial30
	Inherits VBLibrary.VB6Form

#Region "Field Declarations"

#End Region

	Private Sub txRefMin_GotFocus() Handles txRefMin.GotFocus

		' Raises the limit for editing; LostFocus lowers it to 12 again after formatting.
		txRefMin.MaxLength = 15
	End Sub

	Private Sub txRefMin_KeyPress(ByRef KeyAscii As Short) Handles txRefMin.KeyPress
		' Maps the period to a comma so that typing 1.5 shows 1,5, the comma being the decimal
		' separator the format patterns below are used with.
		If KeyAscii = Asc(".") Then
			KeyAscii = Asc(",")
		End If
		' Enter arrives as KeyAscii 13, and setting it to 0 discards the key, so nothing is
		' inserted.
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			KeyAscii = 0
		End If
	End Sub

	Private Sub txRefMin_LostFocus() Handles txRefMin.LostFocus

		txRefMin.MaxLength = 12
		' Rewrites the text with four decimal places.
		txRefMin.Text = Format6(txRefMin.Text, "#,##0.0000", 0, 0)
	End Sub

	Private Sub txTpRef_Change() Handles txTpRef.Change

		' The comparison is upper-cased, so hs, Hs and HS all enable the frame.
		If (UCase(txTpRef.Text) = "HS") Then
			frDivCHDia.Enabled = True
		Else
			' Any other type clears the checkbox before disabling its frame, so a hidden check
			' cannot stay set.
			chkDivCHDia.Value = VBRUN.CheckBoxConstants.vbUnchecked
			frDivCHDia.Enabled = False
		End If
		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txValMax_Change() Handles txValMax.Change

		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub

	Private Sub txValMax_GotFocus() Handles txValMax.GotFocus

		txValMax.MaxLength = 15
	End Sub

	Private Sub txValMax_KeyPress(ByRef KeyAscii As Short) Handles txValMax.KeyPress
		If KeyAscii = Asc(".") Then
			KeyAscii = Asc(",")
		End If
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			KeyAscii = 0
		End If
	End Sub

	Private Sub txValMax_LostFocus() Handles txValMax.LostFocus

		txValMax.MaxLength = 20
		' Two decimal places, unlike the four used for txRefMin.
		txValMax.Text = Format6(txValMax.Text, "#,##0.00", 0, 0)
	End Sub

	Private Sub txValMin_Change() Handles txValMin.Change

		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub
	Private Sub txValMin_GotFocus() Handles txValMin.GotFocus

		txValMin.MaxLength = 15
	End Sub

	Private Sub txValMin_KeyPress(ByRef KeyAscii As Short) Handles txValMin.KeyPress
		If KeyAscii = Asc(".") Then
			KeyAscii = Asc(",")
		End If
		If KeyAscii = System.Windows.Forms.Keys.Return Then
			KeyAscii = 0
		End If
	End Sub

	Private Sub txValMin_LostFocus() Handles txValMin.LostFocus

		txValMin.MaxLength = 20
		txValMin.Text = Format6(txValMin.Text, "#,##0.00", 0, 0)
	End Sub

	Private Sub txVincul_Change() Handles txVincul.Change

		If Not lfLoading Then
			CRTBAR1.CR_SetBarra("00011")
		End If
	End Sub

	Private Sub txESProcIRRF_GotFocus() Handles txESProcIRRF.GotFocus

		' Any error raised while selecting is ignored, so entering the field never fails.
		On Error Resume Next
		txESProcIRRF.SelStart = 0
		txESProcIRRF.SelLength = Len6(txESProcIRRF.Text)
	End Sub

	Private Sub txPrior_GotFocus() Handles txPrior.GotFocus

		On Error Resume Next
		txPrior.SelStart = 0
		txPrior.SelLength = Len6(txPrior.Text)
	End Sub

	Private Sub txNomeRed_GotFocus() Handles txNomeRed.GotFocus

		On Error Resume Next
		txNomeRed.SelStart = 0
		txNomeRed.SelLength = Len6(txNomeRed.Text)
	End Sub

	Private Sub txTpRef_GotFocus() Handles txTpRef.GotFocus

		On Error Resume Next
		txTpRef.SelStart = 0
		txTpRef.SelLength = Len6(txTpRef.Text)
	End Sub

	Private Sub cbTpRub_GotFocus() Handles cbTpRub.GotFocus

		On Error Resume Next
		cbTpRub.SelStart = 0
		cbTpRub.SelLength = Len6(cbTpRub.Text)
	End Sub

	Private Sub cbNatRub_GotFocus() Handles cbNatRub.GotFocus

		On Error Resume Next
		cbNatRub.SelStart = 0
		cbNatRub.SelLength = Len6(cbNatRub.Text)
	End Sub
	Private Sub txCodReg_GotFocus() Handles txCodReg.GotFocus

		On Error Resume Next
		txCodReg.SelStart = 0
		txCodReg.SelLength = Len6(txCodReg.Text)
	End Sub
	Private Sub txVincul_GotFocus() Handles txVincul.GotFocus

		On Error Resume Next
		txVincul.SelStart = 0
		txVincul.SelLength = Len6(txVincul.Text)
	End Sub

	Private Sub cmdVerObs_Click() Handles cmdVerObs.Click

		' Explains that either event option works for newer eSocial layouts but must be chosen
		' carefully for 2.5.
		MsgBox6("A partir da versão S-R.0 do eSocial não há mais distinção entre eventos de remuneração e pagamento, para estas versões pode ser selecionado qualquer umas das duas opções para que a rubrica seja levada para o eSocial, mas caso esteja sendo utilizada a versão 2.5 do eSocial é preciso identificar criteriosamente os eventos de remuneração e os eventos de pagamento!", MsgBoxStyle.Critical, "Aviso")
	End Sub

	Private Sub f76RubricaEditaESocial30_Layout(ByVal sender As Object, ByVal e As System.Windows.Forms.LayoutEventArgs) Handles Me.Layout

	End Sub
End Class
