' Fills a grid with one row per one-year acquisition period for the person in PP.lCodPess: start,
' end, months earned, status text, a marker flag and half the months as a value. If
' PROGRAMACAO_LIC_PREMIO holds no rows for the person, periods are generated from PP.dtIniAqsLP
' and measured against today. Otherwise generation starts at the period returned by
' fEnquadraPeriodoLP and is measured against the last day of the competence month, while the
' stored records are walked in start order alongside the generated periods. Each period's end is
' pushed back by unpaid leave from fRetornaAfastNaoRemuneradoLP, and each later period starts the
' day after the previous end, so one leave shifts every following row.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Imports VBLibrary.VB6Support
Imports VBLibrary.MSFlexGridLib
Partial Friend Class f77FeriasProgrEdita
    Inherits VBLibrary.VB6Form

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Writes rows from 1 upward and sets pObj.Rows to the last row plus one, so row 0 is never
    ''' written. Any error is reported through oErr and the recordset is still released, which can
    ''' leave the grid partly filled.
    ''' </summary>
    Public Sub sCarregaGrid(ByRef pObj As VBLibrary.VB6MSFlexGrid)
        On Error GoTo TrataErro
        '---------------------------------------------------------------------------------
        'OBJETIVO: Preencher o Grid com as datas dos Periodos Aquisitivos já existentes
        '---------------------------------------------------------------------------------
        Dim liCont As Short
        Dim lsSql As String
        Dim lrLoc As ADODB.Recordset
        Dim lsIniPerAqs As String
        Dim lsFimPerAqs As String
        Dim lsIniPerAqs_2 As String
        Dim liMeses As Short
        Dim ldValorPago As Double
        Dim lbLantalia As Boolean
        Dim lsUltimoDia As String
        Dim liDiasAfastados As Short
        Dim lrcAf_NR As New TD_AFA_LP 'Type de Frequencia
        Dim liVerifAnoBiss, liCont99 As Short
        Dim lsDataAtual As String
        Dim liDiasAfastadosAnoBiss As Short

        ' Grid row being written; it also counts periods, and both loops use it to force at least
        ' five rows.
        liCont = 1
        lsSql = "SELECT plpInicPerAquisitivo, plpFimPerAquisitivo "
        lsSql = lsSql & " FROM PROGRAMACAO_LIC_PREMIO "
        lsSql = lsSql & " WHERE plpCodPessoa=" & PP.lCodPess
        lsSql = lsSql & " ORDER BY plpInicPerAquisitivo ASC"
        ' This query is only used to test whether any programmed period exists for the person.
        lrLoc = HSIS.BDConexao.Execute(lsSql, , 0)
        'Se não existe PA Gerado
        If lrLoc.EOF Then
            ' With no stored periods, generation starts from the person's acquisition start date.
            lsIniPerAqs = PP.dtIniAqsLP

            ' Keeps going while the start of the last written period is before now or fewer than
            ' five rows exist, so the last row is the first period that starts on or after now.
            While (CDate6(lsIniPerAqs) < CDate6(Now) Or liCont < 6)

                If liCont = 1 Then
                    ' The first period ends one day short of a year, e.g. start 15/03/2020 gives
                    ' 14/03/2020 plus one year, 14/03/2021.
                    lsFimPerAqs = DateAdd6("d", -1, CDate6(lsIniPerAqs))
                    lsFimPerAqs = DateAdd6("yyyy", 1, CDate6(lsFimPerAqs))
                Else 'senao ele pega a data da próxima linha do grid, ou seja, a data da data final do último periodo aquisitivo
                    ' Later periods start the day after the previous end, which may have been
                    ' moved by leave, and end one day short of a year from that start.
                    lsIniPerAqs = DateAdd6("d", 1, CDate6(lsFimPerAqs))
                    lsFimPerAqs = DateAdd6("d", -1, CDate6(lsIniPerAqs))
                    lsFimPerAqs = DateAdd6("yyyy", 1, CDate6(lsFimPerAqs))
                End If

                ' Unpaid leave inside the period; when DiasAfastados is positive, its
                ' DataAfastamento and DataRetorno are used below.
                lrcAf_NR = fRetornaAfastNaoRemuneradoLP(CDbl(PP.lCodPess), CStr(lsIniPerAqs), CStr(lsFimPerAqs))

                liVerifAnoBiss = 0
                liDiasAfastados = 0
                liDiasAfastadosAnoBiss = 0
                If lrcAf_NR.DiasAfastados > 0 Then
                    ' Days already served in the period before the leave began.
                    liDiasAfastados = DateDiff6("d", CDate6(lsIniPerAqs), CDate6(lrcAf_NR.DataAfastamento), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    ' Calendar-month boundaries crossed by the leave. This bounds the leap-day
                    ' scan and is later subtracted from the months earned.
                    liDiasAfastadosAnoBiss = DateDiff6("m", CDate6(lrcAf_NR.DataAfastamento), CDate6(lrcAf_NR.DataRetorno), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    For liCont99 = 0 To liDiasAfastadosAnoBiss - 1
                        'Faz Verificação se existe Ano Bissexto, para que a data fim aqs do cotratado não ganhe mais um dia, acertando a contagem dos dias da qtd de afastamento.
                        lsDataAtual = DateAdd6("m", liCont99, CDate6(lrcAf_NR.DataAfastamento))
                        ' Each February that is not the leave's last month adds one day if 29/02
                        ' exists in that year, so the leap day spent on leave is not lost from the
                        ' recomputed end.
                        If Month(CDate6(lsDataAtual)) = 2 And liCont99 + 1 < liDiasAfastadosAnoBiss Then
                            If (IsDate6("29/02/" & CStr(Year(CDate6(lsDataAtual))))) Then
                                liVerifAnoBiss = liVerifAnoBiss + 1
                            End If
                        End If
                        ' In the leave's last month, a return on 29/02 itself also adds one day.
                        If liCont99 = liDiasAfastadosAnoBiss - 1 And Month(CDate6(lsDataAtual)) = 2 Then
                            If lrcAf_NR.DataRetorno = "29/02/" & CStr(Year(CDate6(lrcAf_NR.DataRetorno))) Then
                                liVerifAnoBiss = liVerifAnoBiss + 1
                            End If
                        End If
                    Next liCont99
                    ' The end becomes the return date plus the days still owed out of 365. E.g.
                    ' start 01/01/2021, leave 01/03/2021 (59 days served), return 01/06/2021 with
                    ' no February crossed: 01/06/2021 + 305 days = 02/04/2022.
                    lsFimPerAqs = DateAdd6("d", (365 - liDiasAfastados - 1 + liVerifAnoBiss), CDate6(lrcAf_NR.DataRetorno))
                End If
                ' An end date in an earlier calendar year than today counts as a full 12 months.
                If DateDiff6("yyyy", CDate6(lsFimPerAqs), Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then
                    liMeses = 12
                Else
                    liMeses = DateDiff6("m", CDate6(lsIniPerAqs), Today, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    ' A start day-of-month later than today's day means the current month is not
                    ' complete and is not counted.
                    If DateAndTime.Day(CDate6(lsIniPerAqs)) > DateAndTime.Day(Today) Then liMeses = liMeses - 1
                    If liDiasAfastadosAnoBiss > 0 Then
                        ' Months crossed by the leave are not earned. The result is clamped to
                        ' 0..12 below.
                        liMeses = liMeses - liDiasAfastadosAnoBiss
                    End If
                    If liMeses < 0 Then liMeses = 0
                    If liMeses > 12 Then liMeses = 12
                End If
                'Atualiza a Linha e Coluna Atual.
                'atualiza o grid da tela com as informações do banco de dados
                pObj.Rows = liCont + 1
                pObj.Row = liCont
                pObj.Col = 1
                pObj.Text = lsIniPerAqs
                pObj.Col = 2
                pObj.Text = lsFimPerAqs
                pObj.Col = 3
                pObj.Text = CStr(liMeses)
                pObj.Col = 4
                ' Only 12 months yields the apurado status; any lower count, including 0, is not
                ' apurado.
                If liMeses = 12 Then
                    pObj.Text = "1 - Apurado"
                ElseIf liMeses < 12 Then
                    pObj.Text = "2 - Não Apurado"
                End If
                pObj.Col = 5
                pObj.Text = "0"
                ' Half a month per month earned, e.g. 12 gives 6.00 and 7 gives 3.50. The format
                ' puts negative values in parentheses.
                ldValorPago = (liMeses / 2)
                pObj.Col = 6
                pObj.Text = Format6(CStr(ldValorPago) & "", "#,##0.00;(#,##0.00)", 0, 0)
                ' Alignment is reapplied on every row; it has the same effect each time.
                pObj.set_ColAlignment(0, AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(1, AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(2, AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(3, AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(4, AlignmentSettings.flexAlignLeftBottom)
                pObj.set_ColAlignment(5, AlignmentSettings.flexAlignCenterCenter)
                pObj.set_ColAlignment(6, AlignmentSettings.flexAlignCenterCenter)
                'atualiza a linha do grid para próxima linha
                liCont = liCont + 1
            End While
            ' The generated-only branch ends here; the record-driven loop below is skipped.
            GoTo Saida
        Else
            ' With stored periods, generation starts at the period that fits the competence date
            ' F_REM.F_plpDataCompet.
            lsIniPerAqs = fEnquadraPeriodoLP(CDbl(PP.lCodPess), F_REM.F_plpDataCompet) & ""
        End If

        lsSql = "SELECT * "
        lsSql = lsSql & " FROM PROGRAMACAO_LIC_PREMIO "
        lsSql = lsSql & " WHERE plpCodPessoa=" & PP.lCodPess
        ' Only stored periods starting on or after that generated start are read, in start order,
        ' so they pair up with the generated rows.
        lsSql = lsSql & " AND plpInicPerAquisitivo >= " & oLib.CR_fFormatData(CStr(CDate6(lsIniPerAqs)), HSIS.BDClasse)
        lsSql = lsSql & " ORDER BY plpInicPerAquisitivo ASC"
        ' The first recordset is closed before the variable is reused for this query.
        lrLoc.Close()
        lrLoc = HSIS.BDConexao.Execute(lsSql, , 0)

        If Not lrLoc.EOF Then
            lsIniPerAqs_2 = txDtIniAqs.Text
            lsFimPerAqs = txDtFimAqs.Text
        End If

        'Verifica se o ultimo PA encerrado foram todos apurados
        lsUltimoDia = CStr(oLib.CR_fUltimoDiaMes((VB.Right(F_REM.F_prfDataCompet, 2)), VB.Left(F_REM.F_prfDataCompet, 4))) & "/" _
                    & VB.Right("0" & VB.Right(F_REM.F_prfDataCompet, 2), 2) & "/" _
                    & VB.Left(F_REM.F_prfDataCompet, 4)

        ' lsUltimoDia above is built as dd/mm/yyyy from F_REM.F_prfDataCompet, taking the year
        ' from its first four characters and the month from its last two, with the day from
        ' oLib.CR_fUltimoDiaMes. Every months-earned figure in this loop is measured up to that
        ' date instead of today.
        liCont = 1
        While (CDate6(lsIniPerAqs) < CDate6(lsUltimoDia) Or liCont < 6)

            If liCont = 1 Then
                lsFimPerAqs = DateAdd6("d", -1, CDate6(lsIniPerAqs))
                lsFimPerAqs = DateAdd6("yyyy", 1, CDate6(lsFimPerAqs))
            Else 'senao ele pega a data da próxima linha do grid, ou seja, a data da data final do último periodo aquisitivo
                lsIniPerAqs = DateAdd6("d", 1, CDate6(lsFimPerAqs))
                lsFimPerAqs = DateAdd6("d", -1, CDate6(lsIniPerAqs))
                lsFimPerAqs = DateAdd6("yyyy", 1, CDate6(lsFimPerAqs))
            End If

            lrcAf_NR = fRetornaAfastNaoRemuneradoLP(CDbl(PP.lCodPess), CStr(lsIniPerAqs), CStr(lsFimPerAqs))
            ' A leave with a start date but no return date stops all filling. The row for that
            ' period and any later rows are not written.
            If (IsDate6(lrcAf_NR.DataAfastamento)) Then
                If (lrcAf_NR.DataRetorno = "") Then
                    GoTo Saida
                End If
            End If

            liVerifAnoBiss = 0
            liDiasAfastados = 0
            liDiasAfastadosAnoBiss = 0

            ' The same end-date extension for leave as in the first branch.
            If lrcAf_NR.DiasAfastados > 0 Then
                liDiasAfastados = DateDiff6("d", CDate6(lsIniPerAqs), CDate6(lrcAf_NR.DataAfastamento), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                liDiasAfastadosAnoBiss = DateDiff6("m", CDate6(lrcAf_NR.DataAfastamento), CDate6(lrcAf_NR.DataRetorno), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                For liCont99 = 0 To liDiasAfastadosAnoBiss - 1
                    'Faz Verificação se existe Ano Bissexto, para que a data fim aqs do cotratado não ganhe mais um dia, acertando a contagem dos dias da qtd de afastamento.
                    lsDataAtual = DateAdd6("m", liCont99, CDate6(lrcAf_NR.DataAfastamento))
                    If Month(CDate6(lsDataAtual)) = 2 And liCont99 + 1 < liDiasAfastadosAnoBiss Then
                        If (IsDate6("29/02/" & CStr(Year(CDate6(lsDataAtual))))) Then
                            liVerifAnoBiss = liVerifAnoBiss + 1
                        End If
                    End If
                    If liCont99 = liDiasAfastadosAnoBiss - 1 And Month(CDate6(lsDataAtual)) = 2 Then
                        If lrcAf_NR.DataRetorno = "29/02/" & CStr(Year(CDate6(lrcAf_NR.DataRetorno))) Then
                            liVerifAnoBiss = liVerifAnoBiss + 1
                        End If
                    End If
                Next liCont99
                lsFimPerAqs = DateAdd6("d", (365 - liDiasAfastados - 1 + liVerifAnoBiss), CDate6(lrcAf_NR.DataRetorno))
            End If

            'verifica qtd de meses de direito por período aquisitivo
            If DateDiff6("yyyy", CDate6(lsFimPerAqs), lsUltimoDia, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then
                ' The year test is the inverse of the first branch. Months are counted up to
                ' lsUltimoDia only when the end is not in an earlier calendar year than that date;
                ' otherwise the period is full.
                liMeses = DateDiff6("m", CDate6(lsIniPerAqs), lsUltimoDia, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                If DateAndTime.Day(CDate6(lsIniPerAqs)) > DateAndTime.Day(CDate(lsUltimoDia)) Then liMeses = liMeses - 1
                If liDiasAfastadosAnoBiss > 0 Then liMeses = liMeses - liDiasAfastadosAnoBiss
                If liMeses < 0 Then liMeses = 0
                If liMeses > 12 Then liMeses = 12
            Else
                liMeses = 12
            End If

            ' A stored record gets record-driven display only when its plpStatus is above 2. At 2
            ' or below, or with no record left, the row is shown like a generated one.
            If Not lrLoc.EOF Then
                lbLantalia = True
                If (lrLoc.Fields("plpStatus").Value <= 2) Then
                    lbLantalia = False
                End If
            Else
                lbLantalia = False
            End If
            'atualiza o grid da tela com as informações do banco de dados
            If Not lrLoc.EOF Then
                ' Generated periods that end before the current stored record starts are gap rows.
                ' They are written with computed values only, and the record is not consumed.
                While (CDate(lsFimPerAqs) < CDate6(lrLoc.Fields("plpInicPerAquisitivo").Value))
                    'Atualiza a Linha e Coluna Atual.
                    pObj.Rows = liCont + 1
                    pObj.Row = liCont
                    pObj.Col = 0
                    ' Column 0's picture is cleared through grCot rather than pObj, so this clears
                    ' the cell just selected only when pObj is grCot.
                    Me.grCot.CellPicture = LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)

                    pObj.Col = 1
                    pObj.Text = lsIniPerAqs
                    pObj.Col = 2
                    pObj.Text = lsFimPerAqs
                    pObj.Col = 3
                    pObj.Text = CStr(liMeses)
                    pObj.Col = 4
                    If liMeses = 12 Then
                        pObj.Text = "1 - Apurado"
                    Else
                        pObj.Text = "2 - Não Apurado"
                    End If
                    pObj.Col = 5
                    pObj.Text = "0"
                    ldValorPago = (liMeses / 2)
                    pObj.Col = 6
                    pObj.Text = Format6(CStr(ldValorPago) & "", "#,##0.00;(#,##0.00)", 0, 0)
                    pObj.set_ColAlignment(0, AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(1, AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(2, AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(3, AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(4, AlignmentSettings.flexAlignLeftBottom)
                    pObj.set_ColAlignment(5, AlignmentSettings.flexAlignCenterCenter)
                    pObj.set_ColAlignment(6, AlignmentSettings.flexAlignCenterCenter)
                    lsIniPerAqs = CStr(DateAdd6("yyyy", 1, CDate6(lsIniPerAqs))) & ""
                    ' Moves to the next period from the end just written, then repeats the
                    ' open-leave stop, the leave extension and the month count for the new period.
                    lsIniPerAqs = DateAdd6("d", 1, CDate6(lsFimPerAqs))
                    lsFimPerAqs = DateAdd6("d", -1, CDate6(lsIniPerAqs))
                    lsFimPerAqs = DateAdd6("yyyy", 1, CDate6(lsFimPerAqs))
                    liCont = liCont + 1

                    lrcAf_NR = fRetornaAfastNaoRemuneradoLP(CDbl(PP.lCodPess), CStr(lsIniPerAqs), CStr(lsFimPerAqs))
                    If (IsDate6(lrcAf_NR.DataAfastamento)) Then
                        If (lrcAf_NR.DataRetorno = "") Then
                            GoTo Saida
                        End If
                    End If
                    liVerifAnoBiss = 0
                    liDiasAfastados = 0
                    liDiasAfastadosAnoBiss = 0

                    If lrcAf_NR.DiasAfastados > 0 Then
                        liDiasAfastados = DateDiff6("d", CDate6(lsIniPerAqs), CDate6(lrcAf_NR.DataAfastamento), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        liDiasAfastadosAnoBiss = DateDiff6("m", CDate6(lrcAf_NR.DataAfastamento), CDate6(lrcAf_NR.DataRetorno), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        For liCont99 = 0 To liDiasAfastadosAnoBiss - 1
                            'Faz Verificação se existe Ano Bissexto, para que a data fim aqs do cotratado não ganhe mais um dia, acertando a contagem dos dias da qtd de afastamento.
                            lsDataAtual = DateAdd6("m", liCont99, CDate6(lrcAf_NR.DataAfastamento))
                            If Month(CDate6(lsDataAtual)) = 2 And liCont99 + 1 < liDiasAfastadosAnoBiss Then
                                If (IsDate6("29/02/" & CStr(Year(CDate6(lsDataAtual))))) Then
                                    liVerifAnoBiss = liVerifAnoBiss + 1
                                End If
                            End If
                            If liCont99 = liDiasAfastadosAnoBiss - 1 And Month(CDate6(lsDataAtual)) = 2 Then
                                If lrcAf_NR.DataRetorno = "29/02/" & CStr(Year(CDate6(lrcAf_NR.DataRetorno))) Then
                                    liVerifAnoBiss = liVerifAnoBiss + 1
                                End If
                            End If
                        Next liCont99
                        lsFimPerAqs = DateAdd6("d", (365 - liDiasAfastados - 1 + liVerifAnoBiss), CDate6(lrcAf_NR.DataRetorno))
                    End If

                    'verifica qtd de meses de direito por período aquisitivo
                    If DateDiff6("yyyy", CDate6(lsFimPerAqs), lsUltimoDia, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then
                        liMeses = DateDiff6("m", CDate6(lsIniPerAqs), lsUltimoDia, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        If DateAndTime.Day(CDate6(lsIniPerAqs)) > DateAndTime.Day(CDate(lsUltimoDia)) Then liMeses = liMeses - 1
                        If liDiasAfastadosAnoBiss > 0 Then
                            liMeses = liMeses - liDiasAfastadosAnoBiss
                        End If
                        If liMeses < 0 Then liMeses = 0
                        If liMeses > 12 Then liMeses = 12
                    Else
                        liMeses = 12
                    End If
                End While
            End If

            'Atualiza a Linha e Coluna Atual.
            pObj.Rows = liCont + 1
            ' Row for the period that pairs with the current stored record, or a plain generated
            ' row once the records run out.
            pObj.Row = liCont
            pObj.Col = 0
            Me.grCot.CellPicture = LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            ' Outside edit mode, a record-driven row whose plpSituacao is 2 and plpTipoLicenca is
            ' 6 gets the picOk picture in column 0.
            If lbLantalia And lfModoEdicao = False Then
                'caso seja um afastamento de licença prêmio aberto, pinta o grid.
                If CBool(lrLoc.Fields("plpSituacao").Value = 2 And lrLoc.Fields("plpTipoLicenca").Value = 6) Then
                    Me.grCot.CellPicture = picOk.Picture
                End If
            End If
            pObj.Col = 1
            pObj.Text = lsIniPerAqs
            pObj.Col = 2
            pObj.Text = lsFimPerAqs
            pObj.Col = 3
            pObj.Text = CStr(liMeses)
            pObj.Col = 4
            If lbLantalia Then
                ' Record-driven rows show the stored status code followed by its description
                ' instead of the computed apurado text.
                pObj.Text = lrLoc.Fields("plpStatus").Value & " - " & fBuscaDescricaoStatus(lrLoc.Fields("plpStatus").Value)
            Else
                If liMeses = 12 Then
                    pObj.Text = "1 - Apurado"
                Else
                    pObj.Text = "2 - Não Apurado"
                End If
            End If
            pObj.Col = 0
            ' Column 5 mirrors the column 0 picture: 1 when a picture is present, 0 when the
            ' handle is zero.
            If GetPictureHandle6(Me.grCot.CellPicture) = 0 Then 'está desapontado
                pObj.Col = 5
                pObj.Text = "0"
            Else
                pObj.Col = 5
                pObj.Text = "1"
            End If
            ' Same half-month value as the other rows, e.g. 5 months gives 2.50.
            ldValorPago = (liMeses / 2)
            pObj.Col = 6
            pObj.Text = Format6(CStr(ldValorPago) & "", "#,##0.00;(#,##0.00)", 0, 0)
            pObj.set_ColAlignment(0, AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(1, AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(2, AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(3, AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(4, AlignmentSettings.flexAlignLeftBottom)
            pObj.set_ColAlignment(5, AlignmentSettings.flexAlignCenterCenter)
            pObj.set_ColAlignment(6, AlignmentSettings.flexAlignCenterCenter)

            If lbLantalia Then
                If lrLoc.Fields("plpAbonoPecuniario").Value = 0 Then
                    If CDate6(lsFimPerAqs) = CDate6(lrLoc.Fields("plpFimPerAquisitivo").Value) Then

                    End If
                Else
                    If Not CDate6(lsFimPerAqs) = CDate6(lrLoc.Fields("plpFimPerAquisitivo").Value) Then

                    End If
                End If
                If lrLoc.EOF Then lbLantalia = False
            End If
            lsIniPerAqs = CStr(DateAdd6("yyyy", 1, CDate6(lsIniPerAqs))) & ""
            ' Each written row consumes one stored record, so records pair with periods in order
            ' until the recordset reaches EOF.
            If Not lrLoc.EOF Then
                lrLoc.MoveNext()
            End If
            liCont = liCont + 1
        End While

Saida:
        ' Both the normal exits and the error path end here, so the recordset is always handed to
        ' CR_ReleaseObject.
        CR77Lib.CR_ReleaseObject(lrLoc)
        Exit Sub

TrataErro:
        ' The error number and text are passed to the shared handler with this routine's name,
        ' then execution resumes at Saida.
        Call oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "sCarregaGrid")
        Resume Saida
        Resume
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

End Class
