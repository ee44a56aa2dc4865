' Checks the period, sheet-type, group and payment-date choices on the form, then turns them into
' a selection formula and a set of numbered formula values for the report manager held in Report1,
' and runs the report. sImprime is the one routine: each check that fails shows a message, moves
' focus to the control at fault and leaves before anything is sent to the report. After the checks
' it logs on with the shared connection record, builds sFormula and picks one of four report files
' from the period mode and its options. Finally it calls Action(1). It reads form state kept
' outside the routine: vtTpFol, wgCodGrupo, lCodPessoa, iCodGPRS and the accumulated lists
' sLotacAcm and sGPSAcm.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBGlobal = VBLibrary.Global1
Imports VBGlobal1 = VBLibrary.Global2
Imports VBRUN = VBLibrary.VBRUN
Imports VBLibrary.Events
Imports System.Runtime.CompilerServices

Partial Friend Class f76ResumoFinanceiroNvImp2
	Inherits VBLibrary.VB6Form

	Dim sLotac As String = ""
	''' <summary>
	''' Pasted as-is between the brackets of the fihCodLotacao IN list, so it must already hold
	''' comma-separated quoted codes; when it is blank the list becomes ['0'].
	''' </summary>
	Dim sLotacAcm As String = ""
	''' <summary>
	''' One manager per form instance, reused by every call of sImprime; SelectionFormula and
	''' ReportFileName are set again on each run.
	''' </summary>
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
	''' <summary>
	''' Pasted as-is into the fihCodGrps IN list; when it is blank an unquoted 0 is used instead.
	''' </summary>
	Dim sGPSAcm As String = ""

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub
	
	''' <summary>
	''' Produces the report in four stages: check the inputs, collect the sheet types, build the
	''' selection formula, then set the numbered formulas. In the competence mode, the iCompI and
	''' iCompF values from the checks are reused later to write the per-month formulas.
	''' </summary>
	Private Sub sImprime()
        ' Any run-time error jumps to Imprime2_Err, which shows it and resumes at Imprime2End so
        ' the mouse pointer is always reset.
        On Error GoTo Imprime2_Err
        Dim iCompI As Integer
		Dim iCompF As Integer
		Dim wgFilialAux As Short
		Dim wgTFolAux As Short
		Dim wtFolAux As String = ""
		Dim wgCriQbr As Short
        Dim sFormula As String = ""
        Dim xAno As Short
		Dim xMesInic As Short
        Dim wgContComp As Short
        Dim xANOMES As Integer
		
        If opSelPeriodo(0).Value Then
            If Trim(txAnoInicial.Text) <> "" Then
                ' A year is accepted only if it is numeric, is not "0" and has at least four
                ' characters; a blank year is allowed at this point.
                If Not IsNumeric6((txAnoInicial.Text)) Or Trim(txAnoInicial.Text) = "0" Or Len6(txAnoInicial.Text) < 4 Then
                    oErr.CR_Msg(24, 64, "Crítica")
                    txAnoInicial.SetFocus()
                    Exit Sub
                End If
            End If
            ' A blank final year takes the initial year, so entering only 2019 gives a range of
            ' 2019 to 2019.
            If Trim(txAnoInicial.Text) <> "" Then
                If Trim(txAnoFinal.Text) = "" Then
                    txAnoFinal.Text = txAnoInicial.Text
                End If
            End If
            If Trim(txAnoFinal.Text) <> "" Then
                If Not IsNumeric6((txAnoFinal.Text)) Or Trim(txAnoFinal.Text) = "0" Or Len6(txAnoFinal.Text) < 4 Then
                    oErr.CR_Msg(24, 64, "Crítica")
                    txAnoFinal.SetFocus()
                    Exit Sub
                End If
            End If
            ' Because of the copy above, this can only trigger when the initial year is blank and
            ' the final year is filled.
            If Trim(txAnoFinal.Text) <> "" Then
                If Trim(txAnoInicial.Text) = "" Then
                    oErr.CR_Msg(24, 64, "Crítica")
                    txAnoInicial.SetFocus()
                    Exit Sub
                End If
            End If
            ' Val gives 0 for blank text, so two blank years pass this check and add no year
            ' filter later.
            If Val(txAnoFinal.Text) < Val(txAnoInicial.Text) Then
                oErr.CR_Msg(238, 16, "Crítica")
                txAnoFinal.SetFocus()
                Exit Sub
            End If
        Else
            ' A True result from CR_fValidaCompetencia is treated as invalid.
            If oLib.CR_fValidaCompetencia(txeCompet(0).Text) Then
                oErr.CR_Msg(535, 16, "Crítica")
                txeCompet(0).SetFocus()
                Exit Sub
            End If
            If oLib.CR_fValidaCompetencia(txeCompet(1).Text) Then
                oErr.CR_Msg(535, 16, "Crítica")
                txeCompet(1).SetFocus()
                Exit Sub
            End If

            ' Builds a yyyymm integer from characters 1–4 and 6–7, skipping the fifth character,
            ' so "2021/11" becomes 202111.
            iCompI = Val(Mid(txeCompet(0).Text, 1, 4) & Mid(txeCompet(0).Text, 6, 2))
            iCompF = Val(Mid(txeCompet(1).Text, 1, 4) & Mid(txeCompet(1).Text, 6, 2))
            If iCompI > iCompF Then
                oErr.CR_Msg(283, 16, "Crítica")
                txeCompet(1).SetFocus()
                Exit Sub
            End If

            ' Counts the months from iCompI to iCompF, both included, by stepping one month at a
            ' time; for example 202111 to 202202 passes 202111, 202112, 202201 and 202202, giving
            ' wgContComp = 4.
            wgContComp = 0
            xANOMES = iCompI
            Do
                wgContComp = wgContComp + 1
                xAno = Val(VB.Left(CStr(xANOMES), 4))
                xMesInic = Val(VB.Right(CStr(xANOMES), 2))
                xMesInic = xMesInic + 1
                If xMesInic = 13 Then
                    xAno = xAno + 1
                    xMesInic = 1
                End If
                ' The formatted year and month strings are joined and converted implicitly to the
                ' integer yyyymm used by the loop test.
                xANOMES = Format6(xAno, "000#") & Format6(xMesInic, "0#")
            Loop While xANOMES <= iCompF
            ' The competence layout has twelve label slots (indexes 11–22) and twelve value slots
            ' (23–34), so more than 12 months cannot be shown.
            If wgContComp > 12 Then
                MsgBox6("O intervalo de seleção de competências abrange um período superior a 12 competências!", MsgBoxStyle.Information, "Crítica")
                Exit Sub
            End If
        End If

        wgTFolAux = 0
        ' Copies each selected list item into vtTpFol, starting at index 1, and counts the items
        ' in wgTFolAux.
        For wgFilialAux = 0 To (lstTpFol.ListCount - 1)
            If lstTpFol.Selected(wgFilialAux) = True Then
                wtFolAux = lstTpFol.List(wgFilialAux)

                ' Keeps characters 1–2 and 4–5 of the item, so an item starting "01-02" is stored
                ' as "0102".
                wtFolAux = VB.Left(wtFolAux, 2) & Mid(wtFolAux, 4, 2)
                wgTFolAux = wgTFolAux + 1
                vtTpFol(wgTFolAux) = wtFolAux
            End If
        Next wgFilialAux

        If wgTFolAux = 0 Then
            oErr.CR_Msg(267, 16, "Crítica")
            Exit Sub
        End If

        ' When every type is selected, wgCriQbr stays 0 and no sheet-type condition is added; -1
        ' means only some types were picked and they must be filtered.
        If wgTFolAux = lstTpFol.ListCount Then
            wgCriQbr = 0
        Else
            wgCriQbr = -1
        End If

        If opGrupo(1).Value = True Then
            If Trim(txDenomGrupo.Text) = "" Then
                oErr.CR_Msg(24, 16, "Crítica")
                cmdPLst(4).SetFocus()
                Exit Sub
            End If
        End If

        ' A payment date that is filled in must parse as a date; the two checks after this one
        ' then require both dates or neither.
        If Trim(txDataPgto(0).Text) <> "" Then
            If Not IsDate6(Trim(txDataPgto(0).FormattedText)) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txDataPgto(0).SetFocus()
                Exit Sub
            End If
        End If

        If Trim(txDataPgto(1).Text) <> "" Then
            If Not IsDate6(Trim(txDataPgto(1).FormattedText)) Then
                oErr.CR_Msg(22, 64, "Crítica")
                txDataPgto(1).SetFocus()
                Exit Sub
            End If
        End If

        If Trim(txDataPgto(0).Text) <> "" And Trim(txDataPgto(1).Text) = "" Then
            oErr.CR_Msg(22, 64, "Crítica")
            txDataPgto(1).SetFocus()
            Exit Sub
        End If

        If Trim(txDataPgto(0).Text) = "" And Trim(txDataPgto(1).Text) <> "" Then
            oErr.CR_Msg(22, 64, "Crítica")
            txDataPgto(0).SetFocus()
            Exit Sub
        End If

        ' AndAlso runs DateDiff only when the start date is filled, and by this point the end date
        ' is filled too; a negative day difference means the start is after the end.
        If Trim(txDataPgto(0).Text) <> "" AndAlso (DateDiff6("d", (txDataPgto(0).FormattedText), (txDataPgto(1).FormattedText)) < 0) Then
            oErr.CR_Msg(238, 16, "Crítica")
            txDataPgto(0).SetFocus()
            Exit Sub
        End If

        ' Option 0 forces group 10; otherwise wgCodGrupo keeps whatever value it already had.
        If opGrupo(0).Value = True Then
            wgCodGrupo = 10
        End If

		' The hourglass is reset at Imprime2End on both the normal path and the error path.
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Call CR_s77SetRPreviewDim(Report1, Caption)
        Call Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)
		
		sFormula = ""
        ' The company filter is left out only when optOpc(3) is chosen.
        If optOpc(3).Value = False Then
            sFormula = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & HSIS.CodEmpresa & "' AND "
        End If
        ' Keeps rows with no lotação match, and otherwise requires the lotação company to match
        ' the descriptor company.
        sFormula = sFormula & "(IsNull({LOTACAO.lotCodEmpresa}) OR {EMPRESA_DESCRITOR.DCRCODEMPLOTAC}={LOTACAO.LOTCODEMPRESA})"
		' optOpc(1) filters by the selected filial. optOpc(2) adds either the lotação list or the
		' fihCodGrps list, depending on opCriQbr.
		If optOpc(1).Value Then
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
        ElseIf optOpc(2).Value Then
            If opCriQbr(0).Value Then
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodLotacao} IN [" & If(Trim(sLotacAcm) <> "", sLotacAcm, "'0'") & "]"
            ElseIf opCriQbr(1).Value Then
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & CStr(cbFilial.ItemData(cbFilial.ListIndex))
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodGrps} IN [" & If(Trim(sGPSAcm) <> "", sGPSAcm, 0) & "]"
            End If
        End If
        If optOpc(4).Value Then
            ' Single quotes are doubled so the typed code cannot end the string literal early.
            sFormula = sFormula & " AND {UNIDADE_NEGOCIO.CODUNIDADE} = '" & Replace(Trim(txtCodUnidade.Text), "'", "''") & "'"
        End If
        If opSelPeriodo(0).Value Then
            'período a partir de ... até...
            If txAnoInicial.Text <> "" Then
                ' Year mode widens the years to whole-year yyyymm bounds; 2020 to 2021 gives >=
                ' 202001 and <= 202112.
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} >= " & CStr(Val(txAnoInicial.Text)) & "01"
            End If
            If txAnoFinal.Text <> "" Then
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} <= " & CStr(Val(txAnoFinal.Text)) & "12"
            End If
        Else
            'período competência a competência
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} >= " & CStr(iCompI)
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataCompet} <= " & CStr(iCompF)
        End If
        ' Adds the selected types as a bracketed OR chain, for example AND (x = '0102' OR x =
        ' '0304').
        If wgCriQbr = -1 Then
            For wgFilialAux = 1 To wgTFolAux
                If wgFilialAux = 1 Then
                    sFormula = sFormula & " AND ({FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(wgFilialAux) & "'"
                Else
                    sFormula = sFormula & " OR {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & vtTpFol(wgFilialAux) & "'"
                End If
            Next wgFilialAux
            sFormula = sFormula & ")"
        End If
        ' With opResBase(0), the query is filtered by group code. Otherwise it filters by a fixed
        ' RUBINDIMPRESSAO set chosen by opCritImpr, or by group code when neither of its first two
        ' options is set.
        If opResBase(0).Value Then
            sFormula = sFormula & " AND {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
        Else
            If opCritImpr(0).Value Then
                sFormula = sFormula & " and {RUBRICA.RUBINDIMPRESSAO} in [4,5,6,7]"
            ElseIf opCritImpr(1).Value Then
                sFormula = sFormula & " and {RUBRICA.RUBINDIMPRESSAO} in [2,3,6,7]"
            Else
                sFormula = sFormula & " and {GRUPAMENTO_RUBRICA.grrCodGrupo} = " & wgCodGrupo
            End If
        End If
        If OptAb(1).Value Then
            ' The person filter is added only for a positive lCodPessoa.
            If lCodPessoa > 0 Then
                sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihCodPessoa} = " & CStr(lCodPessoa)
            End If
        End If
        ' The Date(year,month,day) values are built from the parsed parts, so the text's display
        ' format does not affect the formula.
        If oLib.CR_fIsDate(txDataPgto(0).FormattedText) And oLib.CR_fIsDate(txDataPgto(1).FormattedText) Then
            sFormula = sFormula & " AND ({FICHAFINANC_HEADER.fihDataPagto} >= Date(" & Year(CDate(txDataPgto(0).FormattedText)) & "," & Month(CDate(txDataPgto(0).FormattedText)) & "," & DateAndTime.Day(CDate(txDataPgto(0).FormattedText)) & ")"
            sFormula = sFormula & " AND {FICHAFINANC_HEADER.fihDataPagto} <= Date(" & Year(CDate(txDataPgto(1).FormattedText)) & "," & Month(CDate(txDataPgto(1).FormattedText)) & "," & DateAndTime.Day(CDate(txDataPgto(1).FormattedText)) & "))"
        End If

		Report1.SelectionFormula = sFormula
		' A True comparison is -1, and Abs6 turns it into 1, so Consolidado is 1 or 0.
		Report1.SetFormula("Consolidado = " & CStr(Abs6(optOpc(5).Value <> 0)), 0)

        ' Formula slot numbers depend on the layout: the year-mode files use slots 2–7, while the
        ' competence files use 2–10, 11–34 and 35.
        If opSelPeriodo(0).Value Then
            ' The two year-mode branches set the same formulas and differ only in the report file
            ' name.
            If opFolPg(0).Value Then
                If opRes(0).Value Then
                    Report1.SetFormula("TpRes= 1", 2)
                ElseIf opRes(1).Value Then 
					Report1.SetFormula("TpRes= 2", 2)
                ElseIf opRes(2).Value Then 
					Report1.SetFormula("TpRes= 3", 2)
                Else
					Report1.SetFormula("TpRes= 4", 2)
                End If
                If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("QbrPag= 0", 3)
                Else
                    Report1.SetFormula("QbrPag= 1", 3)
                End If
                ' NomeGPS is set only when a code description is present; single quotes in it are
                ' doubled.
                If Trim(txCodGRPS.Text) <> "" Then
                    Report1.SetFormula("NomeGPS= 'GPS: " & CStr(iCodGPRS) & "-" & Replace(txCodGRPS.Text, "'", "''") & "'", 4)
                End If
                If chkExibRef.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    Report1.SetFormula("ExibRef= 1", 5)
                Else
                    Report1.SetFormula("ExibRef= 0", 5)
                End If
                If chkExibVlr.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    Report1.SetFormula("ExibVlr= 1", 6)
                Else
                    Report1.SetFormula("ExibVlr= 0", 6)
                End If

                If opCriQbr(0).Value Then
                    Report1.SetFormula("opCriQbr= 0", 7)
                Else
                    Report1.SetFormula("opCriQbr= 1", 7)
                End If
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrfglSch", False, 0)

            ElseIf opFolPg(1).Value Then
                If opRes(0).Value Then
                    Report1.SetFormula("TpRes= 1", 2)
                ElseIf opRes(1).Value Then 
					Report1.SetFormula("TpRes= 2", 2)
                ElseIf opRes(2).Value Then 
					Report1.SetFormula("TpRes= 3", 2)
                Else
					Report1.SetFormula("TpRes= 4", 2)
                End If
                If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("QbrPag= 0", 3)
                Else
                    Report1.SetFormula("QbrPag= 1", 3)
                End If
                If Trim(txCodGRPS.Text) <> "" Then
                    Report1.SetFormula("NomeGPS= 'GPS: " & CStr(iCodGPRS) & "-" & Replace(txCodGRPS.Text, "'", "''") & "'", 4)
                End If
                If chkExibRef.Value = VBRUN.CheckBoxConstants.vbChecked Then 
					Report1.SetFormula("ExibRef= 1", 5)
                Else
					Report1.SetFormula("ExibRef= 0", 5)
                End If

                If chkExibVlr.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    Report1.SetFormula("ExibVlr= 1", 6)
                Else
                    Report1.SetFormula("ExibVlr= 0", 6)
                End If
                If opCriQbr(0).Value Then
                    Report1.SetFormula("opCriQbr= 0", 7)
                Else
                    Report1.SetFormula("opCriQbr= 1", 7)
                End If
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrfplSch", False, 0)
            End If
        Else
            If opRes(0).Value Then
                Report1.SetFormula("TpRes= 1", 2)
            ElseIf opRes(1).Value Then 
				Report1.SetFormula("TpRes= 2", 2)
            ElseIf opRes(2).Value Then 
				Report1.SetFormula("TpRes= 3", 2)
            Else
				Report1.SetFormula("TpRes= 4", 2)
            End If
            ' ImpNom is 'N' when OptAb(0) is chosen and 'S' otherwise.
            If OptAb(0).Value = True Then
                Report1.SetFormula("ImpNom= 'N'", 3)
            Else
                Report1.SetFormula("ImpNom= 'S'", 3)
            End If
            If opOrdem(0).Value Then
                Report1.SetFormula("OrdemQuebra= 1", 4)
            Else
                Report1.SetFormula("OrdemQuebra= 2", 4)
            End If
            If chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                Report1.SetFormula("QbrPag= 0", 5)
            Else
                Report1.SetFormula("QbrPag= 1", 5)
            End If
            ' wgContComp still holds the month count from the checking loop, because this branch
            ' runs only in competence mode.
            Report1.SetFormula("NrCompet= " & wgContComp, 6)
            If Trim(txCodGRPS.Text) <> "" Then
                Report1.SetFormula("NomeGPS= 'GPS: " & CStr(iCodGPRS) & "-" & Replace(txCodGRPS.Text, "'", "''") & "'", 7)
            End If
            If chkExibRef.Value = VBRUN.CheckBoxConstants.vbChecked Then
                Report1.SetFormula("ExibRef= 1", 8)
            Else
                Report1.SetFormula("ExibRef= 0", 8)
            End If

            If chkExibVlr.Value = VBRUN.CheckBoxConstants.vbChecked Then
                Report1.SetFormula("ExibVlr= 1", 9)
            Else
                Report1.SetFormula("ExibVlr= 0", 9)
            End If
            If chkPaginaNovaCol.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                Report1.SetFormula("QbrPagCol= 0", 10)
            Else
                Report1.SetFormula("QbrPagCol= 1", 10)
            End If

            ' Walks the same months again and sends each one's display label from fDesComp as Cp1,
            ' Cp2 and so on, at slots 11 onward.
            xANOMES = iCompI
            wgContComp = 0
            Do
                wgContComp = wgContComp + 1
                xAno = Val(VB.Left(CStr(xANOMES), 4))
                xMesInic = Val(VB.Right(CStr(xANOMES), 2))
                Report1.SetFormula("Cp" & wgContComp & "= '" & fDesComp(xAno, xMesInic) & "'", wgContComp + 10)
                xMesInic = xMesInic + 1
                If xMesInic = 13 Then
                    xAno = xAno + 1
                    xMesInic = 1
                End If
                xANOMES = Format6(xAno, "000#") & Format6(xMesInic, "0#")
            Loop While xANOMES <= iCompF
            ' A third walk sends the raw yyyymm numbers as Comp1, Comp2 and so on; for 202111 to
            ' 202202 that is Comp1=202111 at slot 23 through Comp4=202202 at slot 26.
            xANOMES = iCompI
            wgContComp = 0
            Do
                wgContComp = wgContComp + 1
                xAno = Val(VB.Left(CStr(xANOMES), 4))
                xMesInic = Val(VB.Right(CStr(xANOMES), 2))
                Report1.SetFormula("Comp" & wgContComp & "= " & xANOMES, wgContComp + 22)
                xMesInic = xMesInic + 1
                If xMesInic = 13 Then
                    xAno = xAno + 1
                    xMesInic = 1
                End If
                xANOMES = Format6(xAno, "000#") & Format6(xMesInic, "0#")
            Loop While xANOMES <= iCompF

            If opCriQbr(0).Value Then
                Report1.SetFormula("opCriQbr= 0", 35)
            Else
                Report1.SetFormula("opCriQbr= 1", 35)
            End If

            ' opResBase decides which of the two competence report files is used.
            If opResBase(0).Value Then
                'resultado base
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrfcpSch", False, 0)
            Else
                Report1.ReportFileName = CR_f76MontaNomeExterno("rrrfcrSch", False, 0)
            End If
        End If
        ' A False result means the report failed; its own error code and message are then shown.
        If Report1.Action(1) = False Then
            wgFilialAux = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Common exit for both the success path and the error path; it resets the mouse pointer.
Imprime2End:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Shows the run-time error, then resumes at Imprime2End so the cleanup still runs.
Imprime2_Err: 
        wgFilialAux = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume Imprime2End

    End Sub
End Class
