' Validates and pre-fills one employee's vacation programming (total days, usage days and cash
' allowance days) during mass programming, writing each problem as a line to ArqMsg and setting
' FlagErro. lfPresetDeFerias runs its checks in a fixed order: blank fields, dates, totals against
' Direito, minimum period lengths, whether the acquisition period is complete, then age, leave,
' competence and saldo. For an incomplete first acquisition period it calls fCalcAvosFerias to get
' the proportional right. Hard errors jump to one exit that clears lfLoading and returns False.
' Messages marked Aviso are logged and processing goes on.
Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f76FeriasProgMassa
	Inherits VBLibrary.VB6Form
    '
    '....DEFINICAO DE VARIAVEIS: Form

    Private Function lfPresetDeFerias() As Short
        ' Programa DIAS TOTAIS como default (ao invés dos dias normais)
        Dim lID1, lID2 As Short
        ' lsMyMonth holds the competence as year text followed by a two-digit month, which is then
        ' converted into llCompetFer.
        Dim lsMyMonth As String = ""
        Dim liID1 As Short
        ' liDif holds day counts between dates; liQtdDiasDoMes starts as a month count and becomes
        ' a number of vacation days once multiplied by DireitoPadrao/12.
        Dim liDif, liQtdDiasDoMes As Single
        Dim ldDtAux As Object = Nothing

        'Inicializa
        On Error GoTo tplPresetDeFeriasErro
        ' Blank boxes become "0" so the later CDbl conversions and the "= 0" default checks run
        ' instead of raising on empty text.
        If Microsoft.VisualBasic.Trim(txDiasTotal.Text) = "" Then
            txDiasTotal.Text = CStr(0)
        End If
        If Val(txDiasTotal.Text) = 0 And liNroPer = 2 Then
            sMens = "Para programar 2o. período de férias é necessário haver saldo do 1o. período! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            GoTo tplPresetDeFeriasSair
        ElseIf Val(txDiasTotal.Text) = 0 And liNroPer = 3 Then
            sMens = "Para programar 3o. período de férias é necessário haver saldo do 2o. período! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            GoTo tplPresetDeFeriasSair
        End If
        If Microsoft.VisualBasic.Trim(txDias.Text) = "" Then
            txDias.Text = CStr(0)
        End If
        If Microsoft.VisualBasic.Trim(txDiasAbono.Text) = "" Then
            txDiasAbono.Text = CStr(0)
        End If
        ' Each invalid date logs its message and leaves through tplPresetDeFeriasSair, so the
        ' function returns False without defaulting the other fields.
        If Not VB6Methods.IsDate6(txDtIniAqs) Then
            sMens = "Data período aquisitivo inválida! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            GoTo tplPresetDeFeriasSair
        End If
        If Not VB6Methods.IsDate6(txDtFimAqs) Then
            sMens = "Data período aquisitivo inválida! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            GoTo tplPresetDeFeriasSair
        End If
        If Not VB6Methods.IsDate6(txeDtIniUsu.FormattedText) Then
            sMens = "Data período usofruição inválida! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            GoTo tplPresetDeFeriasSair
        End If

        ' A zero total takes the full Direito, e.g. Direito 30 gives total 30.
        If CDbl(txDiasTotal.Text) = 0 Then txDiasTotal.Text = CStr(Direito)
        If CDbl(txDiasTotal.Text) > Direito Then
            sMens = "Dias de usofruição e de Abono superam os dias de Direito! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            GoTo tplPresetDeFeriasSair
        End If
        ' With abono checked but zero, one third of the total is assumed: total 30 gives abono
        ' "10.00" and dias "20.00"; the message is logged but processing continues.
        If chkAbono.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            If CDbl(txDiasAbono.Text) = 0 Then
                sMens = "Abono Pecuniário não pode ser zero! Assumido 1/3 do direito, conforme o período sendo programado! (" & lNroMatric & " - " & sNomeColab & ")"
                FlagErro = True
                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                txDiasAbono.Text = VB6Methods.Format6(CDbl(txDiasTotal.Text) / 3, "#0.00", 0, 0)
                txDias.Text = VB6Methods.Format6(CDbl(txDiasTotal.Text) - CDbl(txDiasAbono.Text), "#0.00", 0, 0)
            End If
        Else
            txDiasAbono.Text = CStr(0)
        End If

        ' Zero dias takes the remainder, e.g. total 30 minus abono 10 gives 20.
        If CDbl(txDias.Text) = 0 Then
            txDias.Text = VB6Methods.Format6(CDbl(txDiasTotal.Text) - CDbl(txDiasAbono.Text), "#0.00", 0, 0)
        End If

        ' The sum is compared with GrtxDiasTotal rather than the text box, so that value must
        ' agree with the total after the defaults above.
        If CDbl(txDias.Text) + CDbl(txDiasAbono.Text) <> GrtxDiasTotal Then
            sMens = "Dias de usofruição e de Abono não correspondem ao total de dias de férias concedidos! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            GoTo tplPresetDeFeriasSair
        End If

        ldDtAux = VB6VariantMethods.DateAdd6("d", Fix(Me.txDias.Text) - 1, Me.txeDtIniUsu.FormattedText)

        'Adicionada a checagem do número mínimo de dias "a partir do segundo
        'período de gozo". Tais períodos tem 5 dias de mínimo.
        'já o primeiro período de gozo tem como mínimo 14 dias apenas
        'se faltarem mais de 14 dias para o colabo. terminar o tempo de
        'usofruto (com base no direito).
        'CASO CONTRARIO consiste-se em 5 dias mínimos.
        If liLegisCalc = 1 Then
            ' lID1 and lID2 are passed to F_fBuscaPerGozoFeriasAnteriores for this person and
            ' acquisition start and are then read as the lengths of earlier usage periods.
            Call F_REM.F_fBuscaPerGozoFeriasAnteriores(F_REM.F_prfCodPessoa, F_REM.F_prfDtIniAqs, lID1, lID2)

            ' When no earlier period reached 14 days, either this period or the remainder Direito
            ' minus dias must reach 14: Direito 30 with dias 10 leaves 20 and passes; Direito 20
            ' with dias 10 leaves 10 and fails.
            If lID1 < 14 And lID2 < 14 Then
                If Val(txDias.Text) < 14 And Direito - Val(txDias.Text) < 14 Then
                    sMens = "Um período de férias deve ser no mínimo de 14 dias! (" & lNroMatric & " - " & sNomeColab & ")"
                    FlagErro = True
                    VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    GoTo tplPresetDeFeriasSair
                End If

                If Val(txDias.Text) < 5 Then
                    sMens = "Período de férias não pode ser inferior a 5 dias! (" & lNroMatric & " - " & sNomeColab & ")"
                    FlagErro = True
                    VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    GoTo tplPresetDeFeriasSair
                End If
            Else
                ' With a 14-day period already present, the first period may exceed 25 days only
                ' when it takes all of Direito; with a right of 30, dias 26 would leave 4.
                If liNroPer = 1 Then
                    If CDbl(txDias.Text) > 25 And Not Direito = Val(txDias.Text) Then
                        sMens = "O período de férias restante não pode ser inferior a 5 dias! (" & lNroMatric & " - " & sNomeColab & ")"
                        FlagErro = True
                        VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                        GoTo tplPresetDeFeriasSair
                    End If
                End If

                ' For the second period the earlier lID1 days count too: lID1 14 plus dias 12 is
                ' 26, which is rejected unless dias equals Direito.
                If liNroPer = 2 Then
                    If lID1 + CDbl(txDias.Text) > 25 And Not Direito = CDbl(txDias.Text) Then
                        sMens = "O período de férias restante não pode ser inferior a 5 dias! (" & lNroMatric & " - " & sNomeColab & ")"
                        FlagErro = True
                        VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                        GoTo tplPresetDeFeriasSair
                    End If
                End If

                If Val(txDias.Text) < 5 Then
                    sMens = "Período de férias não pode ser inferior a 5 dias! (" & lNroMatric & " - " & sNomeColab & ")"
                    FlagErro = True
                    VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    GoTo tplPresetDeFeriasSair
                End If
            End If
        End If

        'Consiste o comprimento do período aquisitivo:
        If VB6VariantMethods.DateDiff6("d", txDtFimAqs, txeDtIniUsu.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
            'Próximo do primeiro ano de gozo - remanescente
            'Deve ser tratado como sendo pró-rata dia ou 2
            If liNroPer = 1 And liOptTratamPAQ = 1 Then
                ' Reached when usage starts before txDtFimAqs, for the first period with
                ' liOptTratamPAQ 1; liDif counts days from acquisition start to usage start,
                ' rounded to months with 15 or more leftover days counting as a full month.
                liDif = VB6VariantMethods.DateDiff6("d", txDtIniAqs, txeDtIniUsu.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                liQtdDiasDoMes = Fix(liDif / 30)
                If liDif - (liQtdDiasDoMes * 30) >= 15 Then
                    liQtdDiasDoMes = liQtdDiasDoMes + 1
                End If
                ' The month count that feeds the proportional right is the one returned by
                ' fCalcAvosFerias.
                liQtdDiasDoMes = fCalcAvosFerias()
                ' The proportional right is DireitoPadrao twelfths times the avos: DireitoPadrao
                ' 30 and 8 avos give 20 days.
                liQtdDiasDoMes = (DireitoPadrao / 12) * liQtdDiasDoMes
                ' Requesting more than the proportional right is a hard error, exactly equal takes
                ' the branch below, and less only logs the not-acquired warning.
                If GrtxDiasTotal > liQtdDiasDoMes Then
                    sMens = "Direito à férias é menor que dias total de férias concedido (férias + abono). Requer programação individual! (" & lNroMatric & " - " & sNomeColab & ")"
                    FlagErro = True
                    VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    GoTo tplPresetDeFeriasSair
                ElseIf GrtxDiasTotal = liQtdDiasDoMes Then
                    ' Days from usage start to acquisition end are rounded the same way (120 days
                    ' gives 4 months) and turned into the remaining right, 30/12*4 = 10, which is
                    ' taken off the total: a total of 20 becomes 10, and dias, Direito and saldo
                    ' follow it.
                    liDif = VB6VariantMethods.DateDiff6("d", txeDtIniUsu.FormattedText, txDtFimAqs, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    liQtdDiasDoMes = Fix(liDif / 30)
                    If liDif - (liQtdDiasDoMes * 30) >= 15 Then
                        liQtdDiasDoMes = liQtdDiasDoMes + 1
                    End If
                    liQtdDiasDoMes = (DireitoPadrao / 12) * liQtdDiasDoMes 'Informação Direito Remanescente
                    txDiasTotal.Text = txDiasTotal.Text - liQtdDiasDoMes
                    txDias.Text = txDiasTotal.Text
                    txDiasAbono.Text = CStr(0)
                    Direito = txDiasTotal.Text
                    txSaldo = 0
                    'Consistência a partir daqui é Aviso
                    liID1 = oModObj.CR_fSePessTemAfast(PP.lCodPess, txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText)
                    If liID1 = 1 Then
                        sMens = "Colaborador com afastamento no período de férias! (*Aviso*)  (" & lNroMatric & " - " & sNomeColab & ")"
                        FlagErro = True
                        VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    End If
                    lsMyMonth = Year(txeDtIniUsu.FormattedText) & VB6Methods.Format6(Month(txeDtIniUsu.FormattedText), "0#", 0, 0)
                    llCompetFer = CInt(lsMyMonth)
                    ' This branch returns True early, skipping the second-year, age, saldo and
                    ' existing-calculation checks and the weekday labels, while still logging the
                    ' not-acquired warning.
                    lfPresetDeFerias = True
                    sMens = "Direito à férias ainda não adquirido! (*Aviso*)  (" & lNroMatric & " - " & sNomeColab & ")"
                    FlagErro = True
                    VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    lfLoading = 0
                    Exit Function
                Else
                    sMens = "Direito à férias ainda não adquirido! (*Aviso*)  (" & lNroMatric & " - " & sNomeColab & ")"
                    FlagErro = True
                    VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                End If
            Else 'Para o segundo ano de férias logicamente já deve ter completado o período
                sMens = "Direito à férias ainda não adquirido! (*Aviso*)  (" & lNroMatric & " - " & sNomeColab & ")"
                FlagErro = True
                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            End If
        Else
            ' When usage starts on or after the acquisition end, any nonzero liOptTratamPAQ is a
            ' hard error because the period is already complete.
            If liOptTratamPAQ <> 0 Then
                sMens = "'Per.Aqs.Férias Incompleto' para este colaborador"
                sMens = sMens & " deve ser 'Trata como completo'"
                sMens = sMens & " (" & lNroMatric & " - " & sNomeColab & ")"
                FlagErro = True : VB6FileMethods.FilePrintLine6(ArqMsg, sMens) : GoTo tplPresetDeFeriasSair
            End If
        End If
        'Analisa o segundo ano de férias
        ldDtAux = VB6VariantMethods.DateAdd6("yyyy", 1, txDtFimAqs)
        ' A usage end later than one year past txDtFimAqs is flagged as the second period being
        ' expired, as a warning only.
        If VB6VariantMethods.DateDiff6("d", txeDtFimUsu.FormattedText, ldDtAux, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
            'Temos que consistir se já não ficou vencido o segundo período de férias...
            'Consistência a partir daqui é Aviso
            sMens = "Segundo período de férias vencido! (*Aviso*)  (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True : VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
        End If
        ' The age warnings apply only under liLegisCalc 0 and only when the vacation is split,
        ' meaning dias plus abono differ from Direito.
        If liLegisCalc = 0 Then
            If CSng(txDias.Text) + CSng(txDiasAbono.Text) <> Direito Then
                ldDtAux = oModObj.CR_fGetDtNascim(PP.lCodPess)
                If VB6Methods.IsDate6(ldDtAux) Then
                    ldDtAux = VB6VariantMethods.DateAdd6("yyyy", 18, ldDtAux)
                    ' A result of zero or less means usage starts on or before the 18th birthday.
                    If VB6VariantMethods.DateDiff6("d", ldDtAux, txeDtIniUsu.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then
                        'Validar se tem menos de 18 anos - deve gozar tod.o
                        sMens = "Menores de 18 anos devem gozar as férias em um único período! (*Aviso*)  (" & lNroMatric & " - " & sNomeColab & ")"
                        FlagErro = True : VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    End If
                End If
                ldDtAux = oModObj.CR_fGetDtNascim(PP.lCodPess)
                ' The 50th birthday is compared with the usage end, so reaching 50 on or before
                ' the end date triggers the warning.
                If VB6Methods.IsDate6(ldDtAux) Then
                    ldDtAux = VB6VariantMethods.DateAdd6("yyyy", 50, ldDtAux) 'na verdade deve ser na data final,
                    'pois a rigor, quando se completar 50 anos, a concessão de férias é ilegal!
                    If VB6VariantMethods.DateDiff6("d", ldDtAux, txeDtFimUsu.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) >= 0 Then
                        'Validar se tem menos de 50 anos - deve gozar tod.o
                        sMens = "Maiores de 50 anos devem gozar as férias em um único período! (*Aviso*)  (" & lNroMatric & " - " & sNomeColab & ")"
                        FlagErro = True : VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    End If
                End If
            End If
        End If

        'Consiste o Afastamento:
        liID1 = oModObj.CR_fSePessTemAfast(PP.lCodPess, txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText)
        ' A return of 1 from CR_fSePessTemAfast marks a leave overlapping the usage dates; this is
        ' only a warning.
        If liID1 = 1 Then
            sMens = "Colaborador com afastamento no período de férias! (*Aviso*)  (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True : VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
        End If

        'Determina a Competência das próximas férias em formato numérico:
        lsMyMonth = Year(txeDtIniUsu.FormattedText) & VB6Methods.Format6(Month(txeDtIniUsu.FormattedText), "0#", 0, 0)
        ' llCompetFer is the year followed by the two-digit month as a number (March ends in 03);
        ' it keys the existing-calculation check below.
        llCompetFer = CInt(lsMyMonth)

        'Sanção do saldo do período:
        If liNroPer <> 3 Then liSaldo = Direito - (CSng(txDias.Text) + CSng(txDiasAbono.Text))
        ' Saldo is Direito minus dias and abono, except for the third period, where liSaldo keeps
        ' its earlier value; a negative result is clamped to 0, so Direito 30 with 20 plus 10
        ' gives 0.
        If liSaldo < 0 Then liSaldo = 0
        txSaldo = liSaldo : txAntec = 0

        '...consiste se já existe um lançamento de férias nesta comp.
        If oREMObj.REM_fTemCalculo(P_EmpTpFolha, PP.lCodPess, llCompetFer, 1, 0, 0) And lfModoEdicao = 1 Then
            ' An existing calculation in that competence while lfModoEdicao is 1 is logged as a
            ' warning, but it still falls through to the exit and returns False.
            sMens = "Já existe um Cálculo de Férias nesta competência. Cancele-o antes de incluir uma nova Programação! (*Aviso*)  (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True : VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
        Else
            ' Weekday labels for the start, end, payment and return dates are filled only on this
            ' success path.
            lblDiaSemIni.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtIniUsu.FormattedText, PP.lCodPess)
            lblDiaSemFim.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtFimUsu.FormattedText, PP.lCodPess)
            lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtPagto.FormattedText, PP.lCodPess)
            lblDiaSemRet.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txeDtRet.FormattedText, PP.lCodPess)
            lfPresetDeFerias = True 'ÊXITO
            Exit Function
        End If
tplPresetDeFeriasSair:
        ' This is the common exit for hard errors and for the existing-calculation case; the Short
        ' result is True (-1) only on the success paths and False (0) here.
        lfLoading = 0
        lfPresetDeFerias = False
        Exit Function

tplPresetDeFeriasErro:
        ' Runtime errors go to CR_TrataErros and then end through the same exit, so the caller
        ' sees False.
        liID1 = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Verificação")
        lfPresetDeFerias = False
        Resume tplPresetDeFeriasSair
        Resume
    End Function

    ''' <summary>
    ''' Counts the avos (months) from txDtIniAqs to the usage start, counting a final partial month
    ''' of 15 or more days as one more; it returns 0 on error.
    ''' </summary>
    Private Function fCalcAvosFerias() As Double
        ' Calcula a quantidade de avos de férias
        On Error GoTo tplcalc_errh
        Dim ldata_ini As Object = txDtIniAqs
        Dim ldata_fin As Object = txeDtIniUsu.FormattedText
        Dim lliPos, lliQtd_dmes As Single
        Dim lldata_aux As Object = Nothing

        ldata_ini = VB6VariantMethods.DateAdd6("m", 1, ldata_ini)
        ldata_fin = VB6VariantMethods.DateAdd6("m", -1, ldata_fin)
        ' Moving the start forward and the end back by one month makes two dates in the same month
        ' give -2+1 = -1, consecutive months give 0, and each further month adds one.
        lliQtd_dmes = VB6VariantMethods.DateDiff6("m", ldata_ini, ldata_fin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        lliQtd_dmes += 1 ' acrescento 1 para inluir o mes em questão
        ldata_ini = txDtIniAqs
        ldata_fin = txeDtIniUsu.FormattedText

        Select Case lliQtd_dmes
            ' When both dates fall in the same month, the inclusive day count is the only partial
            ' month and no whole months are counted.
            Case -1 ' mesmo mês
                lliPos = VB6VariantMethods.DateDiff6("d", ldata_ini, ldata_fin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                lliQtd_dmes = 0
            Case Is >= 0
                ' mês anterior
                lldata_aux = VB6VariantMethods.DateAdd6("m", -1, ldata_fin)
                lliPos = oLib.CR_fUltimoDiaMes(Month(lldata_aux), Year(lldata_aux))
                If Microsoft.VisualBasic.Day(ldata_ini) > lliPos Then
                    ldata_ini = VB6Methods.Format6(VB6Methods.Format6(lliPos, "0#", 0, 0) & "/" & VB6Methods.Format6(Month(lldata_aux), "0#", 0, 0) & "/" & CStr(Year(lldata_aux)), "dd/mm/yyyy", 0, 0)
                Else
                    ldata_ini = VB6Methods.Format6(VB6Methods.Format6(Microsoft.VisualBasic.Day(ldata_ini), "0#", 0, 0) & "/" & VB6Methods.Format6(Month(lldata_aux), "0#", 0, 0) & "/" & CStr(Year(lldata_aux)), "dd/mm/yyyy", 0, 0)
                End If
                lliPos = VB6VariantMethods.DateDiff6("d", ldata_ini, ldata_fin, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
            ' A usage start in a month before the acquisition start gives 0 avos.
            Case Else
                lliQtd_dmes = 0
                lliPos = 0
        End Select
        ' For a start on the 10th and a usage start on the 25th three months later, the count is 2
        ' and the anchor is the 10th of a 31-day month, giving 47 days. That is over 30, so one
        ' month is added and 16 days remain; 16 is at least 15, so the total is 4.
        If lliPos > 30 Then
            lliQtd_dmes += 1
            lliPos -= oLib.CR_fUltimoDiaMes(Month(ldata_ini), Year(ldata_ini))
        End If
        If lliPos >= 15 Then lliQtd_dmes = lliQtd_dmes + 1
        fCalcAvosFerias = lliQtd_dmes

tplcalc_exit:
        Exit Function
tplcalc_errh:
        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "CalcAvosFerias")
        ' An error returns 0, which makes the proportional right in lfPresetDeFerias zero.
        fCalcAvosFerias = 0
        Resume tplcalc_exit
    End Function

End Class
