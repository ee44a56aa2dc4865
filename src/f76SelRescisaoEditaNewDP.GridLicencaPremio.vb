' Fills a flex grid with one row per yearly licença prêmio acquisition period of the person in
' DT.lCodPess, up to the termination date typed in txDtResc. It then writes the total of counted
' months (avos) to txAvosApurLP and the uncounted months to txAvosNaoApurLP. A period lasts one
' year unless an unpaid absence falls in it, in which case its end moves past the return date.
' With no PROGRAMACAO_LIC_PREMIO rows, periods start at the date found through oHistLP. Otherwise
' they start at the period matched by fEnquadraPeriodoLP, and the stored rows, taken in order,
' supply the status shown. Getting focus only repaints the form.
Imports CR77Lib
Imports CR77Lib.PP
Imports CR77LibLogin
Imports VBLibrary
Imports VBLibrary.MSFlexGridLib


Partial Friend Class f76SelRescisaoEditaNewDP
	Inherits VB6Form


	'Variáveis dos tipos definidos

    Public Sub sCarregaGrid(ByRef pObj As VB6MSFlexGrid)

        On Error GoTo ProcError

        Dim iX As Short 'Controla o número de avos apurados
        Dim iY As Short 'Controla o número de avos não apurados

        Dim iCont As Short
        Dim cSQL As String
        Dim rsX As ADODB.Recordset
        Dim dIniX As String
        Dim dFimX As String
        Dim iAvos As Short
        Dim iAvosAqs As Short
        Dim iAux As Short
        Dim bMostre As Boolean
        Dim iAvosFerias As Short
        Dim iAvosAfast As Short
        Dim dAux As String
        Dim tAfastNR As TD_AFA_LP
        Dim dResc As String

        ' oHistLP must know the person before fBuscaInicioPerAqsLP is called, because the start of
        ' the first acquisition period is looked up for that code.
        oHistLP.CodPessoa = DT.lCodPess
        PP.dtIniAqsLP = oHistLP.fBuscaInicioPerAqsLP()
        ' With no acquisition start, the method returns before touching the grid or the two total
        ' boxes.
        If PP.dtIniAqsLP = VB6VariantMethods.Empty6 Then Exit Sub

        dResc = txDtResc.FormattedText

        cSQL = "SELECT plpInicPerAquisitivo, plpFimPerAquisitivo "
        cSQL = cSQL + " FROM PROGRAMACAO_LIC_PREMIO "
        cSQL = cSQL + " WHERE plpCodPessoa=" & (DT.lCodPess)
        cSQL = cSQL + " ORDER BY plpInicPerAquisitivo ASC"

        ' Here the query only chooses the branch: no rows means a first programming, built purely
        ' from dates.
        rsX = HSIS.BDConexao.Execute(cSQL, , 0)

        iCont = 1
        If rsX.EOF Then 'primeira programação de licença prêmio
            dIniX = PP.dtIniAqsLP
            ' The loop continues while the period start is before termination, or until five rows
            ' (iCont 1 to 5) exist, so rows for periods after termination can appear.
            Do While (VB6Methods.CDate6(dIniX) < VB6Methods.CDate6(dResc)) Or (iCont < 6)
                If iCont = 1 Then 'primeiro!
                    ' The first period ends one day before its start date one year later, e.g.
                    ' 10/03/2015 gives 09/03/2016.
                    dFimX = VB6VariantMethods.DateAdd6("d", -1, VB6Methods.CDate6(dIniX))
                    dFimX = VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dFimX))
                Else
                    ' Each later period starts the day after the previous end, so an end pushed
                    ' out by an absence shifts every following period.
                    dIniX = VB6VariantMethods.DateAdd6("d", 1, VB6Methods.CDate6(dFimX))
                    dFimX = VB6VariantMethods.DateAdd6("d", -1, VB6Methods.CDate6(dIniX))
                    dFimX = VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dFimX))
                End If

                'verifica interrupcao
                tAfastNR = fRetornaAfastNaoRemuneradoLP(DT.lCodPess, dIniX, dFimX)
                ' An unpaid absence with no return date ends the method. Rows already added stay
                ' in the grid, and the totals are not written.
                If VB6Methods.IsDate6(tAfastNR.DataAfastamento) Then
                    If tAfastNR.DataRetorno = "" Then
                        Exit Sub 'dispensada da programação
                    End If
                End If

                'calculo de meses
                iAvosAqs = 0
                iAvosFerias = 0
                iAvosAfast = 0

                ' The days of the period before the absence (iAvosFerias) are kept, and the period
                ' ends once the remaining days of a 365-day year have passed after the return.
                ' iAvosAqs adds one day for each 29 February inside the absence.
                If tAfastNR.DiasAfastados > 0 Then
                    iAvosFerias = VB6VariantMethods.DateDiff6("d", VB6Methods.CDate6(dIniX), VB6Methods.CDate6(tAfastNR.DataAfastamento))
                    iAvosAfast = VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(tAfastNR.DataAfastamento), VB6Methods.CDate6(tAfastNR.DataRetorno))
                    For iAux = 0 To (iAvosAfast - 1)
                        dAux = VB6VariantMethods.DateAdd6("m", iAux, VB6Methods.CDate6(tAfastNR.DataAfastamento))
                        ' For every month of the absence except the last, a February adds a day
                        ' when 29/02 of that year is a valid date, i.e. a leap year.
                        If Month(VB6Methods.CDate6(dAux)) = 2 And (iAux + 1) < iAvosAfast Then
                            If VB6Methods.IsDate6("29/02/" & Year(VB6Methods.CDate6(dAux))) Then
                                iAvosAqs = iAvosAqs + 1
                            End If
                        End If
                        ' For the last absence month, a February adds a day only when the return
                        ' date itself is 29/02.
                        If iAux = (iAvosAfast - 1) And Month(VB6Methods.CDate6(dAux)) = 2 Then
                            If tAfastNR.DataRetorno = "29/02/" & Year(VB6Methods.CDate6(tAfastNR.DataRetorno)) Then
                                iAvosAqs = iAvosAqs + 1
                            End If
                        End If
                    Next
                    ' Example: start 01/01/2015, absence 01/04/2015 (90 days in), return
                    ' 01/07/2015 gives 3 absence months, no February, so the end is the return
                    ' plus 274 days, 31/03/2016.
                    dFimX = VB6VariantMethods.DateAdd6("d", (365 - iAvosFerias - 1) + iAvosAqs, VB6Methods.CDate6(tAfastNR.DataRetorno))
                End If

                ' DateDiff by "yyyy" counts calendar-year boundaries, so any termination in a
                ' later calendar year than the period end counts the full 12 months.
                If VB6VariantMethods.DateDiff6("yyyy", VB6Methods.CDate6(dFimX), dResc) > 0 Then
                    iAvos = 12
                Else
                    ' Example: start 10/03/2015, termination 05/11/2015 gives 8 months, and day 10
                    ' > 5 lowers it to 7.
                    iAvos = VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(dIniX), dResc)
                    ' A last month not yet complete on the termination day is not counted.
                    If DateAndTime.Day(VB6Methods.CDate6(dIniX)) > DateAndTime.Day(VB6Methods.CDate6(dResc)) Then
                        iAvos = iAvos - 1
                    End If
                    ' Negative values are cut to zero, before and after the absence months are
                    ' subtracted.
                    If iAvos < 0 Then iAvos = 0
                    If iAvosAfast > 0 Then
                        iAvos = iAvos - iAvosAfast
                        If iAvos < 0 Then iAvos = 0
                    End If
                    If iAvos > 12 Then iAvos = 12
                End If

                With pObj
                    ' The grid grows one row per period, and rows start at 1, so row 0 is not
                    ' written here.
                    .Rows = iCont + 1
                    .Row = iCont
                    .Col = 0
                    .Text = dIniX
                    .Col = 1
                    .Text = dFimX
                    .Col = 2
                    .Text = iAvos
                    .Col = 3
                    ' iAvos is capped at 12 above, so every row falls into one of these two cases
                    ' and adds to exactly one of the totals.
                    If iAvos = 12 Then
                        .Text = "1 - Apurado"
                        iX = iX + 12
                    ElseIf iAvos < 12 Then
                        .Text = "2 - Não Apurado"
                        iY = iY + iAvos
                    End If
                    .Col = 4
                    .Text = "0"
                    .ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(2) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(3) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(4) = AlignmentSettings.flexAlignLeftBottom
                End With
                iCont = iCont + 1
            Loop
        Else
            ' The first period of this branch comes from fEnquadraPeriodoLP for
            ' F_REM.F_plpDataCompet. The appended empty string keeps dIniX a string.
            dIniX = CStr(fEnquadraPeriodoLP(DT.lCodPess, F_REM.F_plpDataCompet)) & ""
            cSQL = "SELECT * "
            cSQL = cSQL + " FROM PROGRAMACAO_LIC_PREMIO "
            cSQL = cSQL + " WHERE plpCodPessoa=" & (DT.lCodPess)
            ' Only programming rows starting on or after that period are read, oldest first. The
            ' date is formatted by oLib.CR_fFormatData for the connected database class.
            cSQL = cSQL + " AND plpInicPerAquisitivo >= " + oLib.CR_fFormatData(VB6Methods.CDate6(dIniX), HSIS.BDClasse)
            cSQL = cSQL + " ORDER BY plpInicPerAquisitivo ASC"
            rsX = HSIS.BDConexao.Execute(cSQL, , 0)
            iCont = 1
            Do While (VB6Methods.CDate6(dIniX) < VB6Methods.CDate6(dResc)) Or (iCont < 6)
                If iCont = 1 Then 'primeiro!
                    dFimX = VB6VariantMethods.DateAdd6("d", -1, VB6Methods.CDate6(dIniX))
                    dFimX = VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dFimX))
                Else
                    dIniX = VB6VariantMethods.DateAdd6("d", 1, VB6Methods.CDate6(dFimX))
                    dFimX = VB6VariantMethods.DateAdd6("d", -1, VB6Methods.CDate6(dIniX))
                    dFimX = VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dFimX))
                End If

                'verifica interrupcao
                tAfastNR = fRetornaAfastNaoRemuneradoLP(DT.lCodPess, dIniX, dFimX)
                If VB6Methods.IsDate6(tAfastNR.DataAfastamento) Then
                    If tAfastNR.DataRetorno = "" Then
                        Exit Sub 'dispensada da programação
                    End If
                End If

                'calculo de meses
                iAvosAqs = 0
                iAvosFerias = 0
                iAvosAfast = 0

                If tAfastNR.DiasAfastados > 0 Then
                    iAvosFerias = VB6VariantMethods.DateDiff6("d", VB6Methods.CDate6(dIniX), VB6Methods.CDate6(tAfastNR.DataAfastamento))
                    iAvosAfast = VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(tAfastNR.DataAfastamento), VB6Methods.CDate6(tAfastNR.DataRetorno))
                    For iAux = 0 To (iAvosAfast - 1)
                        dAux = VB6VariantMethods.DateAdd6("m", iAux, VB6Methods.CDate6(tAfastNR.DataAfastamento))
                        If Month(VB6Methods.CDate6(dAux)) = 2 And (iAux + 1) < iAvosAfast Then
                            If VB6Methods.IsDate6("29/02/" & Year(VB6Methods.CDate6(dAux))) Then
                                iAvosAqs = iAvosAqs + 1
                            End If
                        End If
                        If iAux = (iAvosAfast - 1) And Month(VB6Methods.CDate6(dAux)) = 2 Then
                            If tAfastNR.DataRetorno = "29/02/" & Year(VB6Methods.CDate6(tAfastNR.DataRetorno)) Then
                                iAvosAqs = iAvosAqs + 1
                            End If
                        End If
                    Next
                    dFimX = VB6VariantMethods.DateAdd6("d", (365 - iAvosFerias - 1) + iAvosAqs, VB6Methods.CDate6(tAfastNR.DataRetorno))
                End If

                ' The month count here is the same as in the first branch, but without the
                ' day-of-month reduction.
                If VB6VariantMethods.DateDiff6("yyyy", VB6Methods.CDate6(dFimX), dResc) <= 0 Then
                    iAvos = VB6VariantMethods.DateDiff6("m", VB6Methods.CDate6(dIniX), dResc)
                    If iAvos < 0 Then iAvos = 0
                    If iAvosAfast > 0 Then
                        iAvos = iAvos - iAvosAfast
                        If iAvos < 0 Then iAvos = 0
                    End If
                    If iAvos > 12 Then iAvos = 12
                Else
                    iAvos = 12
                End If

                'começa percorrendo as programações de licença prêmio
                If Not rsX.EOF Then
                    ' A stored programming row with plpStatus above 2 replaces the computed status
                    ' in column 3.
                    bMostre = True
                    If rsX.Fields("plpStatus").Value <= 2 Then
                        bMostre = False
                    End If
                Else
                    bMostre = False
                End If

                With pObj
                    .Rows = iCont + 1
                    .Row = iCont
                    .Col = 0
                    .Text = dIniX
                    .Col = 1
                    .Text = dFimX
                    .Col = 2
                    .Text = iAvos
                    .Col = 3
                    ' Rows showing a stored status add nothing to either total.
                    If bMostre Then
                        .Text = rsX.Fields("plpStatus").Value & " - " & fBuscaDescricaoStatus(rsX.Fields("plpStatus").Value)
                    ElseIf iAvos = 12 Then
                        .Text = "1 - Apurado"
                        iX = iX + 12
                    Else
                        .Text = "2 - Não Apurado"
                        iY = iY + iAvos
                    End If
                    .Col = 0
                    ' Column 4 gets "1" when grCot's current cell holds a picture, otherwise "0".
                    If VB6Support.GetPictureHandle6(grCot.CellPicture) = 0 Then
                        .Col = 4
                        .Text = "0"
                    Else
                        .Col = 4
                        .Text = "1"
                    End If

                    .ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(2) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(3) = AlignmentSettings.flexAlignCenterCenter
                    .ColAlignment(4) = AlignmentSettings.flexAlignLeftBottom

                    If bMostre Then
                        If rsX.Fields("plpAbonoPecuniario").Value = 0 Then
                            If VB6Methods.CDate6(dFimX) = VB6Methods.CDate6(rsX.Fields("plpFimPerAquisitivo").Value) Then
                            End If
                        Else
                            If VB6Methods.CDate6(dFimX) = VB6Methods.CDate6(rsX.Fields("plpFimPerAquisitivo").Value) Then
                            End If
                        End If

                        If rsX.EOF Then
                            bMostre = False
                        End If

                    End If
                End With
                ' This one-year step only matters for the loop test. The next pass rebuilds dIniX
                ' from the day after dFimX.
                dIniX = CStr(VB6VariantMethods.DateAdd6("yyyy", 1, VB6Methods.CDate6(dIniX))) & ""
                ' The recordset moves one row per grid row, pairing the nth stored programming
                ' with the nth period regardless of its dates.
                If Not rsX.EOF Then
                    rsX.MoveNext()
                End If
                iCont = iCont + 1
            Loop
        End If

        'trata avos
        txAvosApurLP.Text = iX
        txAvosNaoApurLP.Text = iY

ProcExitError:
        Exit Sub

ProcError:
        ' Any runtime error in the method is passed to oErr.CR_TrataErros and the method then
        ' exits, leaving the grid as filled so far.
        iAux = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sCarregaGrid")
        Resume ProcExitError
        Resume

	End Sub


	''' <summary>
	''' Repaints the form each time it receives focus.
	''' </summary>
	Private Sub Form_GotFocus() Handles Me.GotFocus
		Me.Refresh()
	End Sub

End Class
