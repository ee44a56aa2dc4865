' These handlers keep the report's filter state in step with the picklist control: a successful
' pick copies its two return values into the lotação, GPS, group or unit fields, and a cancelled
' pick clears them. Lotação and GPS codes can build up into comma-separated lists while their
' multi-select boxes are checked. The year boxes accept only digits. A helper turns a month and
' year into a short label. A loader fills a list box with the company's folha types from
' TIPOFOLHA, optionally filtered by the user's profile, and grows vtTpFol by one for each entry it
' adds.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VBRUN = VBLibrary.VBRUN


Partial Friend Class f76ResumoFinanceiroNvImp2
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' When Status is False, the filter for picklist Indice is cleared; when True, Retorno1 and
	''' Retorno2 are copied in. Indices 2 and 3 change nothing here.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		If Status = False Then
			If Indice = 0 Then
				sLotac = ""
				txNomeLotacao.Text = ""
				sLotacAcm = ""
			ElseIf Indice = 1 Then
				txCodGRPS.Text = ""
				iCodGPRS = 0
				sGPSAcm = ""
			ElseIf Indice = 4 Then
				wgCodGrupo = 0
				txDenomGrupo.Text = ""
			ElseIf Indice = 5 Then
				txtCodUnidade.Text = ""
			End If
		Else
			If Indice = 0 Then
				' A checked box with an earlier pick appends to the list, so "'01'" plus code 02
				' gives "'01','02'"; otherwise the list restarts with this one quoted code.
				If chkSelLotac.Value = VBRUN.CheckBoxConstants.vbChecked And sLotacAcm <> "" Then
					sLotacAcm = sLotacAcm & ",'" & Trim(PL1.Retorno1) & "'"
				Else
					sLotacAcm = "'" & Trim(PL1.Retorno1) & "'"
				End If
				sLotac = PL1.Retorno1
				txNomeLotacao.Text = PL1.Retorno2
				optOpc(2).Value = True
			ElseIf Indice = 1 Then
				txCodGRPS.Text = PL1.Retorno2
				iCodGPRS = PL1.Retorno1
				' GPS codes build up without quotes, e.g. "10,20".
				If chkSelGPS.Value = VBRUN.CheckBoxConstants.vbChecked And sGPSAcm <> "" Then
					sGPSAcm = sGPSAcm & "," & Trim(PL1.Retorno1)
				Else
					sGPSAcm = Trim(PL1.Retorno1)
				End If
				optOpc(2).Value = True
			ElseIf Indice = 4 Then
				wgCodGrupo = Val(PL1.Retorno1)
				txDenomGrupo.Text = PL1.Retorno2
				opGrupo(1).Value = True
			ElseIf Indice = 5 Then
				txtCodUnidade.Text = PL1.Retorno1
			End If
		End If
		' The cursor is reset whichever branch ran.
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub

	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub

	Private Sub txAnoFinal_KeyPress(ByRef KeyAscii As Short) Handles txAnoFinal.KeyPress
		' Only digits and Backspace (8) get through; any other key becomes 0 and is dropped.
		If (KeyAscii < Asc("0") Or KeyAscii > Asc("9")) AndAlso KeyAscii <> 8 Then
			KeyAscii = 0
		End If
	End Sub

	Private Sub txAnoInicial_KeyPress(ByRef KeyAscii As Short) Handles txAnoInicial.KeyPress
		If (KeyAscii < Asc("0") Or KeyAscii > Asc("9")) AndAlso KeyAscii <> 8 Then
			KeyAscii = 0
		End If
	End Sub

	Private Sub txeCompet_GotFocus(ByRef Index As Short)
		' The mask is set on focus: four digits, a slash, then two digits.
		txeCompet(Index).Mask = "####\/##"
	End Sub

	Private Sub txtCodUnidade_GotFocus() Handles txtCodUnidade.GotFocus
		On Error Resume Next
		txtCodUnidade.SelStart = 0
		txtCodUnidade.SelLength = Len(txtCodUnidade.Text)
	End Sub

	''' <summary>
	''' Month 5 with year 24 gives "Mai/24", and year 3 is padded to "03"; a month outside 1–12
	''' returns "".
	''' </summary>
	Private Function fDesComp(ByVal pCpAno As Short, ByVal pCpMes As Short) As String
		On Error Resume Next

		fDesComp = ""
		Select Case pCpMes
			Case 1
				fDesComp = "Jan/" & Format(pCpAno, "0#")
			Case 2
				fDesComp = "Fev/" & Format(pCpAno, "0#")
			Case 3
				fDesComp = "Mar/" & Format(pCpAno, "0#")
			Case 4
				fDesComp = "Abr/" & Format(pCpAno, "0#")
			Case 5
				fDesComp = "Mai/" & Format(pCpAno, "0#")
			Case 6
				fDesComp = "Jun/" & Format(pCpAno, "0#")
			Case 7
				fDesComp = "Jul/" & Format(pCpAno, "0#")
			Case 8
				fDesComp = "Ago/" & Format(pCpAno, "0#")
			Case 9
				fDesComp = "Set/" & Format(pCpAno, "0#")
			Case 10
				fDesComp = "Out/" & Format(pCpAno, "0#")
			Case 11
				fDesComp = "Nov/" & Format(pCpAno, "0#")
			Case 12
				fDesComp = "Dez/" & Format(pCpAno, "0#")
		End Select
	End Function

	Private Sub sCarregaTpFol(ByRef pLstTpFol As VBLibrary.VB6ListBox)
		On Error GoTo L1

		Dim sSql As String
		Dim hRs As ADODB.Recordset = Nothing
		Dim hCmd As ADODB.Command
		Dim sEmpTpFolha As String
		Dim iX As Short
		sSql = "SELECT tflCodFolha,tflDenominRotina "
		sSql = sSql & " FROM TIPOFOLHA WHERE tflCodEmpresa = ?"
		' The parameter size is at least 1, so an empty company code still makes a valid
		' parameter.
		sEmpTpFolha = CStr(CR77Lib.P_EmpTpFolha)
		hCmd = New ADODB.Command
		hCmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
		hCmd.CommandText = sSql
		hCmd.Parameters.Append(hCmd.CreateParameter("tflCodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(sEmpTpFolha)), sEmpTpFolha))
		hRs = hCmd.Execute()
		If Not hRs.EOF Then
			iX = 0
			Do While Not hRs.EOF
				' With this option on, only folha types that pass the profile check are listed.
				If F_REM.F_Opcoes.VincEspFolhaUsr Then
					If CR77Lib.oModObj.CR_f76VerifPerfilFolha((hRs.Fields("tflCodFolha").Value)) = True Then
						' The code is shown with the mask "00\.00", so 101 appears as "01.01".
						pLstTpFol.AddItem(VBLibrary.VB6Methods.Format6(hRs.Fields("tflCodFolha").Value, "00\.00") & " - " & hRs.Fields("tflDenominRotina").Value)
						iX = iX + 1
						' vtTpFol's upper bound is kept equal to the number of items added;
						' existing values are preserved.
						ReDim Preserve vtTpFol(iX)
					End If
				Else
					pLstTpFol.AddItem(VBLibrary.VB6Methods.Format6(hRs.Fields("tflCodFolha").Value, "00\.00") & " - " & hRs.Fields("tflDenominRotina").Value)
					iX = iX + 1
					ReDim Preserve vtTpFol(iX)
				End If
				hRs.MoveNext()
			Loop
		End If
' The error path resumes here, so the recordset is released whether or not an error occurred.
L0:
		CR77Lib.CR_ReleaseObject(hRs)
		hRs = Nothing
		Exit Sub
L1:
		CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Cód. Folhas")
		Resume L0
	End Sub
End Class
