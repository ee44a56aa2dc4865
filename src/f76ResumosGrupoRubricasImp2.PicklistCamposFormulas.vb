' Handles the results of the PL1 lookups on this form and builds per-column report formula text.
' PL1_Change fills or clears the matching text boxes and form variables. When chkSelLotac is
' ticked, it also grows comma lists of chosen lotações, cost centres and GRPS codes. fMontaFormula
' and fMontaFormulaEsp turn a column expression such as "C1+C2" into formula text that references
' other formulas named from pNomeBasico. Both read chk19Colunas and chkExpAbs to decide whether
' column numbers are padded to two digits.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Partial Friend Class f76ResumosGrupoRubricasImp2
	Inherits VBLibrary.VB6Form
	
	''' <summary>
	''' Indice says which lookup fired and so which fields are touched; Status True means a row was
	''' chosen, False means the choice was cleared.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		If Status = True Then
			
			If Indice = 0 Then
				sLotac = PL1.Retorno1
				txNomeLotacao.Text = PL1.Retorno1
                ' A chosen lotação is kept only if the access check passes for the company, the
                ' filial in cbFilial and the restriction type; otherwise message 559 is shown, the
                ' value is emptied and sLotacAcm is left as it was.
                If Not CR77Lib.CR_GetAcessoLotacao(CR77LibLogin.HSIS.CodEmpresa, CStr(cbFilial.ItemData(cbFilial.ListIndex)), sLotac, CR77Lib.oModObj.CR_TipoRestricao) Then
                    CR77Lib.oErr.CR_Msg(559, 16, "Crítica")
                    sLotac = ""
                    txNomeLotacao.Text = ""
                    MousePointer = VBRUN.MousePointerConstants.vbDefault
                    Exit Sub
                End If
				
                ' With multi-selection ticked and a list already started, the code is appended
                ' quoted, so "'A'" plus B gives "'A','B'"; otherwise the list restarts with only
                ' the new code.
                If chkSelLotac.Value = VBRUN.CheckBoxConstants.vbChecked And sLotacAcm <> "" Then
                    sLotacAcm = sLotacAcm & ",'" & Trim(PL1.Retorno1) & "'"
                Else
                    sLotacAcm = "'" & Trim(PL1.Retorno1) & "'"
                End If
				
				optOpc(2).Enabled = True
				optOpc(2).Value = True
				
			ElseIf Indice = 1 Then
				nroPrm = PL1.Retorno1
				txSubDvLot.Text = PL1.Retorno2
				opEstrLot(1).Enabled = True
				
			ElseIf Indice = 2 Then
				txCodIndic.Text = PL1.Retorno1
				txNomeIndic.Text = PL1.Retorno2
				cmdCotacao.Enabled = True
				
			ElseIf Indice = 3 Then
				txNomeCentroCusto.Text = PL1.Retorno1
				
                ' Cost centres use the same chkSelLotac tick and quoted form; optOpc(2) is
                ' selected only when the matching break criterion in opCriQbr is chosen.
                If chkSelLotac.Value = VBRUN.CheckBoxConstants.vbChecked And sCCustAcm <> "" Then
                    sCCustAcm = sCCustAcm & ",'" & Trim(PL1.Retorno1) & "'"
                Else
                    sCCustAcm = "'" & Trim(PL1.Retorno1) & "'"
                End If
				
                If opCriQbr(2).Value Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If
				
			ElseIf Indice = 4 Then
				' Val turns a non-numeric return into 0, the value the clear branch stores.
				wgCodGrupo = Val(PL1.Retorno1)
				txDenomGrupo.Text = PL1.Retorno2
				
			ElseIf Indice = 5 Then
				nroPrmCC = PL1.Retorno1
				txSubDvCC.Text = PL1.Retorno2
				opEstrCC(1).Enabled = True
				
			ElseIf Indice = 6 Then
				txCodGRPS.Text = PL1.Retorno1
				
                ' GRPS codes are joined without quotes: "10" then "20" gives "10,20".
                If chkSelLotac.Value = VBRUN.CheckBoxConstants.vbChecked And sGPSAcm <> "" Then
                    sGPSAcm = sGPSAcm & "," & PL1.Retorno1
                Else
                    sGPSAcm = PL1.Retorno1
                End If
				
                If opCriQbr(1).Value Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If
				
			End If
			
		Else
			
			' Clearing the lotação also clears its subdivision and falls back to opEstrLot(0),
			' because opEstrLot(1) is enabled only after a subdivision is picked.
			If Indice = 0 Then
				sLotac = ""
				txNomeLotacao.Text = ""
				nroPrm = 0
				txSubDvLot.Text = ""
				opEstrLot(0).Value = True
				opEstrLot(1).Enabled = False
				
			ElseIf Indice = 1 Then
				nroPrm = 0
				txSubDvLot.Text = ""
				opEstrLot(0).Value = True
				opEstrLot(1).Enabled = False
				
			ElseIf Indice = 2 Then
				txNomeIndic.Text = ""
				cmdCotacao.Enabled = False
				txeDataCotac.Text = ""
				txValorCotac.Text = ""
				txMultiplCotac.Text = ""
				txDivisCotac.Text = ""
				
			ElseIf Indice = 3 Then
				txNomeCentroCusto.Text = ""
				
			ElseIf Indice = 4 Then
				wgCodGrupo = 0
				txDenomGrupo.Text = ""
				
			ElseIf Indice = 5 Then
				nroPrmCC = 0
				txSubDvCC.Text = ""
				opEstrCC(0).Value = True
				opEstrCC(1).Enabled = False
				
			ElseIf Indice = 6 Then
				txCodGRPS.Text = ""
				
			End If
			
		End If
		
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
		
		' Lookup errors go to the shared handler with style 16 and caption "Picklist", and the
		' pointer is restored.
		CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
		
		MousePointer = VBRUN.MousePointerConstants.vbDefault
		
	End Sub
	
	Private Sub subTitulo_Click() Handles subTitulo.Click
		subTitulo.SelStart = 0
		subTitulo.SelLength = VB6Methods.Len6(subTitulo.Text)
	End Sub
	
	Private Sub txDataPgto_GotFocus(ByRef Index As Short)
		' The backslashes make the slashes literal, so the field takes two, two and four digits.
		txDataPgto(Index).Mask = "##\/##\/####"
	End Sub
	
	Private Sub txeCompet_Change(ByRef Index As Short)
		
		If Index = 0 Then
			' Text typed in the first competência box is mirrored into the second.
			txeCompet(1).Text = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet(0))
		End If
		
	End Sub
	
	Private Sub txeCompet_GotFocus(ByRef Index As Short)
		txeCompet(Index).Mask = "####\/##"
	End Sub

    ''' <summary>
    ''' Returns formula text for column pNroCol. It declares the number variables tnvalor and
    ''' tlvalor, sets tnvalor to the expression truncated to two decimals, adds it to tlvalor, and
    ''' ends with tnvalor so that is the value the formula yields. Any run-time error returns an
    ''' empty string.
    ''' </summary>
    Public Function fMontaFormula(ByVal pNomeBasico As String, _
                                  ByVal pNroCol As Short, _
                                  ByVal pTextoFormula As String) As String
        On Error GoTo TrataErro

        Dim ssql As String
        Dim i As Short
        Dim sSqlTr As String

        ssql = ""
        sSqlTr = ""

        ' With both boxes unticked, names use the plain column number (column 3 gives tnvalor3);
        ' otherwise they are padded (tnvalor03), and so are the referenced formula names.
        If chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked And chkExpAbs.Value = VBRUN.CheckBoxConstants.vbUnchecked Then

            ssql = "WhilePrintingRecords;"
            ssql = ssql & "numbervar tnvalor" & pNroCol & ";"
            ssql = ssql & "numbervar tlvalor" & pNroCol & ";"
            ssql = ssql & "tnvalor" & pNroCol & ":=Truncate("

            ' Each "C", in either case, starts a reference to the formula pNomeBasico plus the
            ' digits after it; other characters are copied unchanged. With "qbr", "C1+C12" becomes
            ' "{@qbr1}+{@qbr12}".
            For i = 1 To VB6Methods.Len6(pTextoFormula)

                If UCase(Mid(pTextoFormula, i, 1)) = "C" Then

                    ssql = ssql & "{@" & pNomeBasico

                    'por causa da fórmula qbr14 V2
                    i = i + 1

                    ' The character after "C" is taken without a digit check; only a second one is
                    ' tested, so at most two digits are read. Advancing i makes the loop skip
                    ' characters already used.
                    ssql = ssql & Mid(pTextoFormula, i, 1)

                    If VB6Methods.IsNumeric6(Mid(pTextoFormula, i + 1, 1)) = True Then
                        i = i + 1
                        ssql = ssql & Mid(pTextoFormula, i, 1)
                    End If

                    ssql = ssql & "}"

                Else
                    ssql = ssql & Mid(pTextoFormula, i, 1)
                End If

            Next 'i

            ssql = ssql & ",2);"
            ' tlvalor keeps its value between records, so each printed row adds its truncated
            ' value to the column total.
            ssql = ssql & "tlvalor" & pNroCol & ":=tlvalor" & pNroCol & " + tnvalor" & pNroCol & ";"
            ssql = ssql & "tnvalor" & pNroCol & ";"

        Else
            ssql = "WhilePrintingRecords;"
            ssql = ssql & "numbervar tnvalor" & VB.Right("00" & pNroCol, 2) & ";"
            ssql = ssql & "numbervar tlvalor" & VB.Right("00" & pNroCol, 2) & ";"
            ssql = ssql & "tnvalor" & VB.Right("00" & pNroCol, 2) & ":=Truncate("

            For i = 1 To VB6Methods.Len6(pTextoFormula)

                If UCase(Mid(pTextoFormula, i, 1)) = "C" Then

                    ssql = ssql & "{@" & pNomeBasico

                    'por causa da fórmula qbr14 V2
                    i = i + 1

                    ssql = ssql & Mid(pTextoFormula, i, 1)

                    If VB6Methods.IsNumeric6(Mid(pTextoFormula, i + 1, 1)) = True Then
                        i = i + 1
                        ssql = ssql & Mid(pTextoFormula, i, 1)
                    End If

                    ' A single trailing digit is padded: "{@qbr1" ends in "r1", which is not
                    ' numeric, so it becomes "{@qbr01}". If pNomeBasico ends in a digit, the last
                    ' two characters are numeric and no padding is added.
                    If VB6Methods.IsNumeric6(VB.Right(ssql, 2)) = False Then
                        sSqlTr = VB.Right("00" & VB.Right(ssql, 1), 2)
                        ssql = VB.Left(ssql, VB6Methods.Len6(ssql) - 1) & sSqlTr
                    End If

                    ssql = ssql & "}"

                Else
                    ssql = ssql & Mid(pTextoFormula, i, 1)
                End If

            Next 'i

            ssql = ssql & ",2);"
            ssql = ssql & "tlvalor" & VB.Right("00" & pNroCol, 2) & ":=tlvalor" & VB.Right("00" & pNroCol, 2) & " + tnvalor" & VB.Right("00" & pNroCol, 2) & ";"
            ssql = ssql & "tnvalor" & VB.Right("00" & pNroCol, 2) & ";"

        End If

        fMontaFormula = ssql

        Exit Function

TrataErro:

        fMontaFormula = ""

    End Function
	
    ''' <summary>
    ''' Builds the same truncated expression with the same reference and padding rules as
    ''' fMontaFormula, but without tnvalor and tlvalor, so it only yields the value and adds nothing
    ''' to a column total.
    ''' </summary>
    Public Function fMontaFormulaEsp(ByVal pNomeBasico As String, _
                                     ByVal pNroCol As Short, _
                                     ByVal pTextoFormula As String) As String
        On Error GoTo TrataErro

        Dim ssql As String
        Dim i As Short
        Dim sSqlTr As String

        ssql = ""
        sSqlTr = ""

        If chk19Colunas.Value = VBRUN.CheckBoxConstants.vbUnchecked And chkExpAbs.Value = VBRUN.CheckBoxConstants.vbUnchecked Then

            ssql = "WhilePrintingRecords;"
            ssql = ssql & "Truncate("

            For i = 1 To VB6Methods.Len6(pTextoFormula)

                If UCase(Mid(pTextoFormula, i, 1)) = "C" Then

                    ssql = ssql & "{@" & pNomeBasico

                    'por causa da fórmula qbr14 V2
                    i = i + 1

                    ssql = ssql & Mid(pTextoFormula, i, 1)

                    If VB6Methods.IsNumeric6(Mid(pTextoFormula, i + 1, 1)) = True Then
                        i = i + 1
                        ssql = ssql & Mid(pTextoFormula, i, 1)
                    End If

                    ssql = ssql & "}"

                Else
                    ssql = ssql & Mid(pTextoFormula, i, 1)
                End If

            Next 'i

            ssql = ssql & ",2);"

        Else
            ssql = "WhilePrintingRecords;"
            ssql = ssql & "Truncate("

            For i = 1 To VB6Methods.Len6(pTextoFormula)

                If UCase(Mid(pTextoFormula, i, 1)) = "C" Then

                    ssql = ssql & "{@" & pNomeBasico

                    'por causa da fórmula qbr14 V2
                    i = i + 1

                    ssql = ssql & Mid(pTextoFormula, i, 1)

                    If VB6Methods.IsNumeric6(Mid(pTextoFormula, i + 1, 1)) = True Then
                        i = i + 1
                        ssql = ssql & Mid(pTextoFormula, i, 1)
                    End If

                    If VB6Methods.IsNumeric6(VB.Right(ssql, 2)) = False Then
                        sSqlTr = VB.Right("00" & VB.Right(ssql, 1), 2)
                        ssql = VB.Left(ssql, VB6Methods.Len6(ssql) - 1) & sSqlTr
                    End If

                    ssql = ssql & "}"

                Else
                    ssql = ssql & Mid(pTextoFormula, i, 1)
                End If

            Next 'i

            ssql = ssql & ",2);"

        End If

        fMontaFormulaEsp = ssql

        Exit Function

TrataErro:

        fMontaFormulaEsp = ""

    End Function

End Class
