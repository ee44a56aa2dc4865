Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f76SelFolhaEditaESocial30

	''' <summary>
	''' Toolbar of the payroll editor. SALVA checks the screen and writes the payroll selection
	''' (PARAMCALC): a new one through oSelFol.Salva2 for the company in use and for each company
	''' ticked in LstEmpresas, an existing one by updating its dates, appropriation, closed flag
	''' and eSocial data. The saved payroll is then shown again (SF points at it) and the caller
	''' reloads its tree. CANCELA shows the screen again; SAI closes.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error GoTo TrataErro

		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)

			Case "SALVA"
				If Not fSFCritica() Then Exit Sub
				Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
				If fSFGrava() Then
					' The screen now shows the saved payroll, as an edit.
					SF.CodFolha = oSelFol.CodFolha
					SF.Compet = oSelFol.DataCompetencia
					SF.DtVigencia = oSelFol.DtInicVigencia
					SF.DtFimVig = oSelFol.DtFimVigencia
					SF.Carac = oSelFol.CaracFolha
					SF.Valid = oSelFol.ValidFolha
					SF.Edita = True
					lfModoEdicao = 0
					Call sMostraTela(0)
					CRTBAR1.CR_SetBarra("00022")
				End If
				Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

			Case "CANCELA"
				If lfModoEdicao = 1 Then
					Call sMostraTela(1)
				Else
					Call sMostraTela(0)
					CRTBAR1.CR_SetBarra("00022")
				End If
		End Select
		Exit Sub

TrataErro:
		Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
		oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Seleção de Folhas", 0)
	End Sub

	''' <summary>
	''' Checks the payroll code, the competência, the validity dates (a supplementary or DOU
	''' payroll takes them from the appropriated payroll, cmdAprop) and the eSocial dates typed.
	''' </summary>
	Private Function fSFCritica() As Boolean
		Dim lsMsg As String = ""
		Dim loCtl As Object = Nothing

		If Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeTpFolha))) = "" Then
			lsMsg = "Informe a folha!" : loCtl = txeTpFolha
		ElseIf oLib.CR_fValidaCompetencia(txeCompet.FormattedText) <> CRLib80.crEnumValCompetencia.crOK Then
			lsMsg = "Competência inválida!" : loCtl = txeCompet
		ElseIf (liTpIntFl = 3 Or liTpIntFl = 4) And lfModoEdicao = 1 And liApropriada = 0 Then
			lsMsg = "Selecione a folha apropriada!" : loCtl = cmdAprop
		ElseIf fSFData(txeDtIniVig) Is Nothing Then
			lsMsg = "Informe o início da vigência da folha!" : loCtl = txeDtIniVig
		ElseIf fSFTemTexto(txeDtFimVig) And fSFData(txeDtFimVig) Is Nothing Then
			lsMsg = "Fim da vigência inválido!" : loCtl = txeDtFimVig
		ElseIf fSFTemTexto(txeDtPag) And fSFData(txeDtPag) Is Nothing Then
			lsMsg = "Data de pagamento inválida!" : loCtl = txeDtPag
		ElseIf liTpIntFl = 4 And fSFData(txeDtPag) Is Nothing Then
			lsMsg = "Informe a data de pagamento!" : loCtl = txeDtPag
		ElseIf fSFTemTexto(txeDtIniVigOrig) And fSFData(txeDtIniVigOrig) Is Nothing Then
			lsMsg = "Data da vigência original inválida!" : loCtl = txeDtIniVigOrig
		End If
		If lsMsg = "" And Not fSFData(txeDtFimVig) Is Nothing Then
			If CDate(fSFData(txeDtFimVig)) < CDate(fSFData(txeDtIniVig)) Then
				lsMsg = "O fim da vigência é anterior ao início!" : loCtl = txeDtFimVig
			End If
		End If
		If lsMsg = "" Then
			For Each loMsk As VB6MaskEdBox In New VB6MaskEdBox() {txeDtAcordo, txeESDtEfAcConv, txeESDtLei, txeESDtEfLei, _
			                                                   txeDtAcordo1, txeESDtEfAcConv1, txeESDtLei1, txeESDtEfLei1, _
			                                                   txeDtAcordo2, txeESDtEfAcConv2, txeESDtLei2, txeESDtEfLei2}
				If fSFTemTexto(loMsk) And fSFData(loMsk) Is Nothing Then
					lsMsg = "Data inválida nos dados do eSocial!" : loCtl = loMsk
					Exit For
				End If
			Next
		End If

		If lsMsg <> "" Then
			VB6Methods.MsgBox6(lsMsg, MsgBoxStyle.Exclamation, "Aviso")
			If loCtl IsNot Nothing Then
				On Error Resume Next
				loCtl.SetFocus()
			End If
			Return False
		End If
		Return True
	End Function

	''' <summary>
	''' Writes the payroll. A new one goes to the company in use and to every company ticked in
	''' LstEmpresas (those refused are listed); an existing one is updated in the same companies.
	''' </summary>
	Private Function fSFGrava() As Boolean
		Dim i As Short
		Dim lsEmpresa As String
		Dim lsFalhas As String = ""
		Dim lsChave As String

		sSFTelaParaObjeto()
		lsChave = HSIS.CodEmpresa & "/" & oSelFol.CodFolha & "/" & oSelFol.DataCompetencia & "/" & CStr(oSelFol.DtInicVigencia) & "/" & oSelFol.CaracFolha

		If lfModoEdicao = 1 Then
			oSelFol.CodEmpresa = HSIS.CodEmpresa
			oSelFol.Salva2()
			If oSelFol.Retorno = 15 Then
				VB6Methods.MsgBox6("Esta folha já está cadastrada nesta competência e vigência!", MsgBoxStyle.Exclamation, "Aviso")
				Return False
			ElseIf oSelFol.Retorno <> 0 Then
				Return False
			End If
			oAudit.CR_Registra("Inclusão de folha Emp/Folha/Compet/Vigência/Carac: " & lsChave)
		Else
			If Not fSFAtualiza(HSIS.CodEmpresa) Then Return False
			oAudit.CR_Registra("Alteração de folha Emp/Folha/Compet/Vigência/Carac: " & lsChave)
		End If

		' The same payroll for the other companies ticked in the list ("código - nome").
		For i = 0 To LstEmpresas.ListCount - 1
			If LstEmpresas.Selected(i) Then
				lsEmpresa = LstEmpresas.List(i)
				If InStr(lsEmpresa, "-") > 1 Then lsEmpresa = Microsoft.VisualBasic.Left(lsEmpresa, InStr(lsEmpresa, "-") - 1)
				lsEmpresa = Trim(lsEmpresa)
				If lfModoEdicao = 1 Then
					oSelFol.CodEmpresa = lsEmpresa
					oSelFol.Salva2()
					If oSelFol.Retorno <> 0 Then
						lsFalhas = lsFalhas & vbCrLf & LstEmpresas.List(i)
					Else
						oAudit.CR_Registra("Inclusão de folha Emp/Folha/Compet/Vigência/Carac: " & lsEmpresa & Mid(lsChave, Len(HSIS.CodEmpresa) + 1))
					End If
				ElseIf Not fSFAtualiza(lsEmpresa) Then
					lsFalhas = lsFalhas & vbCrLf & LstEmpresas.List(i)
				End If
			End If
		Next
		oSelFol.CodEmpresa = HSIS.CodEmpresa

		If lsFalhas <> "" Then
			VB6Methods.MsgBox6("A folha não foi gravada nas empresas:" & lsFalhas, MsgBoxStyle.Exclamation, "Aviso")
		End If
		Return True
	End Function

	''' <summary>
	''' Updates the payroll of pEmpresa with the key in oSelFol: dates, appropriated payroll,
	''' closed flag (first character of pclReserva) and the eSocial data of the three
	''' consolidated payrolls. False when no such payroll exists there.
	''' </summary>
	Private Function fSFAtualiza(ByVal pEmpresa As String) As Boolean
		Dim lsSql As String
		Dim lsSufixo As String
		Dim lsReserva As String
		Dim i As Integer
		Dim loValores As New System.Collections.Generic.List(Of Object)
		Dim loCmd As ADODB.Command
		Dim lvAfetados As Object = Nothing

		lsReserva = "" & oSelFol.Reserva
		If oSelFol.FolhaFechada Then
			lsReserva = "1" & Mid(lsReserva, 2)
		ElseIf Microsoft.VisualBasic.Left(lsReserva, 1) = "1" Then
			lsReserva = "0" & Mid(lsReserva, 2)
		End If

		lsSql = "UPDATE PARAMCALC SET pclDtFimVigencia = ?, pclDataPagto = ?, pclReserva = ?, pclCodFolhaAprop = ?, pclDataCompetComplem = ?"
		loValores.Add(fSFDataObj(oSelFol.DtFimVigencia))
		loValores.Add(fSFDataObj(oSelFol.DataPagto))
		loValores.Add(lsReserva)
		loValores.Add("" & oSelFol.CodFolhaAprop)
		loValores.Add(fSFDataObj(oSelFol.DataCompetComplem))
		For i = 0 To 2
			lsSufixo = If(i = 0, "", CStr(i))
			For Each lsCampo As String In New String() {"ESCodFolhaCons", "ESDataCompetenciaCons", "ESInicVigenciaCons", "ESCaracFolhaCons", "ESValidFolhaCons", _
			                                          "ESTpAcordo", "ESDtAcordo", "EScompAcConv", "ESDtEfAcConv", "ESDscAcConv", "ESremunSuc", _
			                                          "ESSindAcordo", "ESNrLei", "ESDtLei", "ESDtEfLei"}
				lsSql = lsSql & ", pcl" & lsCampo & lsSufixo & " = ?"
				If lsCampo Like "ESDt*" Or lsCampo = "ESInicVigenciaCons" Then
					loValores.Add(fSFDataObj(CallByName(oSelFol, lsCampo & lsSufixo, CallType.Get)))
				Else
					loValores.Add(CallByName(oSelFol, lsCampo & lsSufixo, CallType.Get))
				End If
			Next
		Next
		lsSql = lsSql & " WHERE pclCodEmpresa = ? AND pclCodFolha = ? AND pclDataCompetencia = ? AND pclDtInicVigencia = ?"
		lsSql = lsSql & " AND pclCaracFolha = ? AND pclValidFolha = ?"
		loValores.Add(pEmpresa)
		loValores.Add("" & oSelFol.CodFolha)
		loValores.Add(oSelFol.DataCompetencia)
		loValores.Add(fSFDataObj(oSelFol.DtInicVigencia))
		loValores.Add(oSelFol.CaracFolha)
		loValores.Add(oSelFol.ValidFolha)

		loCmd = New ADODB.Command
		loCmd.ActiveConnection = oSelFol.BD
		loCmd.CommandText = lsSql
		For Each lvValor As Object In loValores
			If lvValor Is Nothing OrElse IsDBNull(lvValor) Then
				loCmd.Parameters.Append(loCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, DBNull.Value))
			ElseIf TypeOf lvValor Is Date Then
				loCmd.Parameters.Append(loCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 19, lvValor))
			ElseIf TypeOf lvValor Is Short OrElse TypeOf lvValor Is Integer Then
				loCmd.Parameters.Append(loCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(lvValor)))
			Else
				loCmd.Parameters.Append(loCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(lvValor)), 1), CStr(lvValor)))
			End If
		Next
		loCmd.Execute(lvAfetados)
		Return CInt(lvAfetados) > 0
	End Function

	''' <summary>
	''' Copies the screen into oSelFol. The consolidated payrolls picked in PL1_Change are already
	''' in oSelFol; an emptied field clears them.
	''' </summary>
	Private Sub sSFTelaParaObjeto()
		With oSelFol
			.CodEmpresa = HSIS.CodEmpresa
			.CodFolha = Trim(CStr(CRLib80.CRBiblioteca.GetTextBoxValue(txeTpFolha)))
			.DataCompetencia = CInt(Val(Replace(txeCompet.FormattedText, "/", "")))
			.DtInicVigencia = fSFData(txeDtIniVig)
			.DtFimVigencia = fSFData(txeDtFimVig)
			.DataPagto = fSFData(txeDtPag)
			.DataCompetComplem = fSFData(txeDtIniVigOrig)
			.CaracFolha = lfCaracFl
			.ValidFolha = 0
			If lfModoEdicao = 1 Then
				If liTpIntFl = 3 Or liTpIntFl = 4 Then
					.CodFolhaAprop = PC_sTpFolApr
				ElseIf liTpIntFl = 2 Then
					.CodFolhaAprop = lsTpFolApr
				Else
					.CodFolhaAprop = ""
				End If
				.FolhaFechada = False
			Else
				.CodFolhaAprop = PC_sTpFolApr
				.FolhaFechada = PC_fFolhaFechada
			End If

			If Trim(txFolConsolidFolCompl.Text) = "" Then
				.ESCodFolhaCons = "" : .ESDataCompetenciaCons = 0 : .ESInicVigenciaCons = "" : .ESCaracFolhaCons = 0 : .ESValidFolhaCons = 0
			End If
			If Trim(txFolConsolidFolCompl1.Text) = "" Then
				.ESCodFolhaCons1 = "" : .ESDataCompetenciaCons1 = 0 : .ESInicVigenciaCons1 = "" : .ESCaracFolhaCons1 = 0 : .ESValidFolhaCons1 = 0
			End If
			If Trim(txFolConsolidFolCompl2.Text) = "" Then
				.ESCodFolhaCons2 = "" : .ESDataCompetenciaCons2 = 0 : .ESInicVigenciaCons2 = "" : .ESCaracFolhaCons2 = 0 : .ESValidFolhaCons2 = 0
			End If

			.ESTpAcordo = If(cbTpAcordoConv.ListIndex < 0, 0S, CShort(cbTpAcordoConv.ItemData(cbTpAcordoConv.ListIndex)))
			.ESDtAcordo = fSFDataTexto(txeDtAcordo)
			.EScompAcConv = Trim(txeEScompAcConv.Text)
			.ESDtEfAcConv = fSFDataTexto(txeESDtEfAcConv)
			.ESDscAcConv = txDescrSitGeradora.Text
			.ESremunSuc = If(chkESremunSuc.Value = VBRUN.CheckBoxConstants.vbChecked, 1S, 0S)
			.ESSindAcordo = Trim(txCodSind.Text)
			.ESNrLei = Trim(txESNrLei.Text)
			.ESDtLei = fSFDataTexto(txeESDtLei)
			.ESDtEfLei = fSFDataTexto(txeESDtEfLei)

			.ESTpAcordo1 = If(cbTpAcordoConv1.ListIndex < 0, 0S, CShort(cbTpAcordoConv1.ItemData(cbTpAcordoConv1.ListIndex)))
			.ESDtAcordo1 = fSFDataTexto(txeDtAcordo1)
			.EScompAcConv1 = Trim(txeEScompAcConv1.Text)
			.ESDtEfAcConv1 = fSFDataTexto(txeESDtEfAcConv1)
			.ESDscAcConv1 = txDescrSitGeradora1.Text
			.ESremunSuc1 = If(chkESremunSuc1.Value = VBRUN.CheckBoxConstants.vbChecked, 1S, 0S)
			.ESSindAcordo1 = Trim(txCodSind1.Text)
			.ESNrLei1 = Trim(txESNrLei1.Text)
			.ESDtLei1 = fSFDataTexto(txeESDtLei1)
			.ESDtEfLei1 = fSFDataTexto(txeESDtEfLei1)

			.ESTpAcordo2 = If(cbTpAcordoConv2.ListIndex < 0, 0S, CShort(cbTpAcordoConv2.ItemData(cbTpAcordoConv2.ListIndex)))
			.ESDtAcordo2 = fSFDataTexto(txeDtAcordo2)
			.EScompAcConv2 = Trim(txeEScompAcConv2.Text)
			.ESDtEfAcConv2 = fSFDataTexto(txeESDtEfAcConv2)
			.ESDscAcConv2 = txDescrSitGeradora2.Text
			.ESremunSuc2 = If(chkESremunSuc2.Value = VBRUN.CheckBoxConstants.vbChecked, 1S, 0S)
			.ESSindAcordo2 = Trim(txCodSind2.Text)
			.ESNrLei2 = Trim(txESNrLei2.Text)
			.ESDtLei2 = fSFDataTexto(txeESDtLei2)
			.ESDtEfLei2 = fSFDataTexto(txeESDtEfLei2)
		End With
	End Sub

	''' <summary>True when the box holds any digit.</summary>
	Private Function fSFTemTexto(ByVal pMsk As VB6MaskEdBox) As Boolean
		Return pMsk.FormattedText Like "*#*"
	End Function

	''' <summary>The date typed in a dd/mm/yyyy box, or Nothing when empty or invalid.</summary>
	Private Function fSFData(ByVal pMsk As VB6MaskEdBox) As Object
		If fSFTemTexto(pMsk) AndAlso VB6Methods.IsDate6(pMsk.FormattedText) Then Return CDate(pMsk.FormattedText).Date
		Return Nothing
	End Function

	''' <summary>The date typed as dd/mm/yyyy text, "" when empty (the ES* properties are text).</summary>
	Private Function fSFDataTexto(ByVal pMsk As VB6MaskEdBox) As String
		Dim lvData As Object = fSFData(pMsk)
		If lvData Is Nothing Then Return ""
		Return CDate(lvData).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
	End Function

	''' <summary>A Date, date text or empty value of oSelFol as a parameter: a Date or Nothing.</summary>
	Private Function fSFDataObj(ByVal pValor As Object) As Object
		If pValor Is Nothing OrElse IsDBNull(pValor) Then Return Nothing
		If TypeOf pValor Is Date Then Return CDate(pValor).Date
		If Not CStr(pValor) Like "*#*" Then Return Nothing
		Dim ldData As Date
		If Date.TryParseExact(Trim(CStr(pValor)), New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd"}, _
		                      Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, ldData) Then Return ldData
		If VB6Methods.IsDate6(pValor) Then Return CDate(pValor).Date
		Return Nothing
	End Function

End Class
