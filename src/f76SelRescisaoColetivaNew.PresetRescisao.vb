' Builds the termination preset for one employee in a collective dismissal: it checks the
' employee's dates and blocking conditions, then derives the vacation months (full years and a
' proportional part), the 13th-salary months, the length of service and the days left on a
' fixed-term contract. Every problem is written as a line to ArqMsg, tagged with lNroMatric and
' sNomeColab, and sets FlagErro; some only warn and let the calculation go on, others end it.
' Results are left in outer variables (llCompetResc, iAvosFV, iAvosFP, iAvos13, iTServico,
' iDiasFimCtr, ldInIAqs, ldFimAqs) rather than returned. The function returns -1 only when it
' reaches the end of the calculation, and 0 otherwise.
Imports VBLibrary

Partial Class f76SelRescisaoColetivaNew
    Inherits VBLibrary.VB6Form

    'Variáveis da Rescisao Coletiva

#Region "LIBERAÇÃO PARA RESCISÃO DE TODOS COLABORADORES ATIVOS"

    'Código da Rescisão de Todos os Colaboradores
    Private Function lfPresetDeRescisao() As Short
        Dim liAvosPerdidos As Short
        Dim lCompDtResc As String = ""
        Dim lDia As String = ""
        Dim iTpSituEsp As Short
        ' lQtDias and lQtAvos are reused by the vacation, 13th-salary and service sections; each
        ' section reassigns them before reading, and lQtDias briefly holds the count of full
        ' years.
        Dim lQtDias, lQtAvos As Single
        Dim lDtIni As String = ""
        Dim lCompDtResc13 As String = ""
        Dim liDia As Short
        Dim lPA As Single
        Dim liTpAfast As Short
        Dim lMesAnoIni, lMesAnoFim As Integer
        Dim lTexto As String = ""
        Dim iCont As Short
        Dim ldAvIndAvos As String = ""
        Dim ldAvIndDias As String = ""
        Dim liAuxAvos, liTotalAvosPerdidos As Short
        Dim lSituesp As String = ""
        Dim sEstabilidade As String = ""
        Dim iAfasta760_047 As Integer
        Dim iMesFechAlt As Short
        ' Any runtime error, such as CDate on a text box holding no valid date or CDbl on an empty
        ' txDias, jumps to PROC_ERR, which logs Err.Description and returns 0.
        On Error GoTo PROC_ERR

        ' Every check and count below reads DT.dtAdmis, DT.dtIniAqs and related fields after this
        ' call, so it must come first. The acquisition period end is one calendar year after its
        ' start.
        F_REM.F_sGetDatasPess(DT)
        ldInIAqs = DT.dtIniAqs
        ldFimAqs = VB6VariantMethods.DateAdd6("yyyy", 1, ldInIAqs)

        ' A missing admission or acquisition start date ends the function with 0, since every
        ' later count is measured from them.
        If DT.dtAdmis = "" Then
            sMens = "Data de admissão inválida! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            lfPresetDeRescisao = 0
            Exit Function
        End If
        If ldInIAqs = "" Then
            sMens = "Início per.aquisitivo inválida! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            lfPresetDeRescisao = 0
            Exit Function
        End If
        ' With the notice option on, admission is compared with the notice start date; otherwise
        ' with the rescission date. A negative day difference means dismissal before admission and
        ' ends the function.
        If chkAvisoPrevio.Value = 1 Then
            If VB6VariantMethods.DateDiff6("d", DT.dtAdmis, txDtIniAvi.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                sMens = "Demissão não pode ser anterior à admissão!! (" & lNroMatric & " - " & sNomeColab & ")"
                FlagErro = True
                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                lfPresetDeRescisao = 0
                Exit Function
            End If
        Else
            If VB6VariantMethods.DateDiff6("d", DT.dtAdmis, txDtResc.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                sMens = "Demissão não pode ser anterior à admissão!! (" & lNroMatric & " - " & sNomeColab & ")"
                FlagErro = True
                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                lfPresetDeRescisao = 0
                Exit Function
            End If
        End If

        'Verificação se data de início do aviso prévio é dia útil
        If VB6Methods.IsDate6(txDtIniAvi.FormattedText) Then
            ' This check only warns: FlagErro is set and the message logged, but the calculation
            ' continues.
            If CR77Lib.oModObj.CR_f77VerificaFeriado(CR77Lib.P_EmpHorar, txDtIniAvi.FormattedText, DT.lCodPess) = True Then
                sMens = "A data de início do aviso prévio não é dia útil! (" & lNroMatric & " - " & sNomeColab & ") - Rescisão programada"
                FlagErro = True
                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            End If
        End If

        'Verifica se data de pagamento da rescisao é util
        If VB6Methods.IsDate6(txDtPagto.FormattedText) And txDtPagto.FormattedText <> txDtIniAvi.FormattedText Then
            If CR77Lib.oModObj.CR_f77VerificaFeriado(CR77Lib.P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess) = True Then
                sMens = "A data de pagamento da rescisão não é dia útil! (" & lNroMatric & " - " & sNomeColab & ") - Rescisão programada"
                FlagErro = True
                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            End If
        End If

        'Verificação se colaborador tem algum tipo de estabilidade na data de início do aviso
        If VB6Methods.IsDate6(txDtIniAvi.FormattedText) = True Then
            ' Stability is checked on the notice start date when it is a valid date, falling back
            ' to the rescission date.
            iTpSituEsp = CR77Lib.oModObj.CR_fSePessTemEstab(DT.lCodPess, txDtIniAvi.FormattedText, sEstabilidade)
        Else
            iTpSituEsp = CR77Lib.oModObj.CR_fSePessTemEstab(DT.lCodPess, txDtResc.FormattedText, sEstabilidade)
        End If
        ' Codes 1 to 10 only choose the label; a code above 10 still triggers the message below,
        ' with an empty label.
        If iTpSituEsp = 1 Then
            lSituesp = "Dirigente Sindical"
        ElseIf iTpSituEsp = 2 Then
            lSituesp = "Integrante CIPA"
        ElseIf iTpSituEsp = 3 Then
            lSituesp = "Afastamento (" & sEstabilidade & ")"
        ElseIf iTpSituEsp = 4 Then
            lSituesp = "Estabilidade I - Vias de Aposentadoria"
        ElseIf iTpSituEsp = 5 Then
            lSituesp = "Estabilidade II - Vias de Aposentadoria"
        ElseIf iTpSituEsp = 6 Then
            lSituesp = "Estabilidade I - Eleições Diretoria"
        ElseIf iTpSituEsp = 7 Then
            lSituesp = "Estabilidade II - Eleições Diretoria"
        ElseIf iTpSituEsp = 8 Then
            lSituesp = "Estabilidade I - Retorno Férias"
        ElseIf iTpSituEsp = 9 Then
            lSituesp = "Estabilidade II - Retorno Férias"
        ElseIf iTpSituEsp = 10 Then
            lSituesp = "Estabilidade  - Licença Casamento"
        End If
        ' Any stability (code 1 or more) or a failed check (-1) logs the message and skips every
        ' later step; control then falls through to PROC_ERR, where Err.Number is 0, so the
        ' function returns 0 without a second message. Only code 0 leads on to the vacation check.
        If iTpSituEsp >= 1 Then
            sMens = "Colaborador possui estabilidade - " & lSituesp & "! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
        ElseIf iTpSituEsp = -1 Then
            sMens = "Verificação estabilidade! (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
        Else
            'Verificação se colaborador ainda não retornou de férias
            If VB6Methods.IsDate6(txDtIniAvi.FormattedText) Then
                iTpSituEsp = CR77Lib.oModObj.CR_fSePessTemFerias(DT.lCodPess, txDtIniAvi.FormattedText)
            Else
                iTpSituEsp = CR77Lib.oModObj.CR_fSePessTemFerias(DT.lCodPess, txDtResc.FormattedText)
            End If
            ' Same rule as for stability: 1 or -1 logs and ends with 0 through PROC_ERR; only 0
            ' goes on.
            If iTpSituEsp = 1 Then
                sMens = "Colaborador ainda não retornou de férias! (" & lNroMatric & " - " & sNomeColab & ")"
                FlagErro = True
                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            ElseIf iTpSituEsp = -1 Then
                sMens = "Verificação de férias! (" & lNroMatric & " - " & sNomeColab & ")"
                FlagErro = True
                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
            Else
                'Verificação Deficiente Fisico
                iTpSituEsp = CR77Lib.oModObj.CR_fSePessDeficFisico(DT.lCodPess)
                ' A disability (1) only warns and the calculation continues; a failed check (-1)
                ' exits at once, returning 0 because no result has been assigned.
                If iTpSituEsp = 1 Then
                    sMens = "Colaborador é deficiente físico! (" & lNroMatric & " - " & sNomeColab & ") - Rescisão programada"
                    FlagErro = True
                    VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                ElseIf iTpSituEsp = -1 Then
                    sMens = "Verificação deficiência física! (" & lNroMatric & " - " & sNomeColab & ")"
                    FlagErro = True
                    VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    Exit Function
                End If
                'Verificação de Cargo de Chefia
                If CR77LibLogin.HSIS.CustomID = "CST0008" Then
                    iTpSituEsp = CR77Lib.oModObj.CR_fSePessChefe(DT.lCodPess)
                    If iTpSituEsp = 1 Then
                        sMens = "Colaborador ocupa cargo de chefia! (" & lNroMatric & " - " & sNomeColab & ") - Rescisão programada"
                        FlagErro = True
                        VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                    ElseIf iTpSituEsp = -1 Then
                        sMens = "Verificação de chefia! (" & lNroMatric & " - " & sNomeColab & ")"
                        FlagErro = True
                        VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                        Exit Function
                    End If
                End If

                'Competência Atual da Rescisão
                lCompDtResc = Year(CDate(txDtResc.FormattedText))
                lDia = Month(CDate(txDtResc.FormattedText))
                If VB6Methods.Len6(lDia) = 1 Then
                    lDia = "0" & lDia
                End If
                lCompDtResc = lCompDtResc & lDia
                llCompetResc = CInt(lCompDtResc)

                'Avos de Férias
                lDtIni = DT.dtIniAqs
                ' Vacation months count up to the end of the indemnified notice when that option
                ' is on: rescission date plus txDias minus one day, so 30 days from 01/06/2024
                ' reach 30/06/2024.
                If chkAvisoInd.Value = 1 Then
                    lCompDtResc13 = VB6VariantMethods.DateAdd6("d", (CDbl(txDias.Text) - 1), txDtResc.FormattedText)
                Else
                    lCompDtResc13 = txDtResc.FormattedText
                End If
                ' Whole months are counted from one month after the acquisition start to one month
                ' before the end, plus one; the partial stretch at the end is handled by the day
                ' count below.
                lDtIni = VB6VariantMethods.DateAdd6("m", 1, lDtIni)
                lCompDtResc13 = VB6VariantMethods.DateAdd6("m", -1, lCompDtResc13)
                lQtAvos = VB6VariantMethods.DateDiff6("m", lDtIni, lCompDtResc13, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                lQtAvos = lQtAvos + 1
                lDtIni = DT.dtIniAqs
                If chkAvisoInd.Value = 1 Then
                    lCompDtResc13 = VB6VariantMethods.DateAdd6("d", (CDbl(txDias.Text) - 1), txDtResc.FormattedText)
                Else
                    lCompDtResc13 = txDtResc.FormattedText
                End If
                ' Worked case: acquisition start 10/03/2023, rescission 20/08/2024, no indemnified
                ' notice. The count above is DateDiff(10/04/2023, 20/07/2024) + 1 = 16; the Is >=
                ' 0 branch moves the start to day 10 of the month before the end, 10/07/2024,
                ' giving 42 days up to 20/08/2024.
                Select Case lQtAvos
                    ' A count of -1 means the period is shorter than the shifted window, so days
                    ' are counted from the acquisition start itself and no whole month is kept.
                    Case -1
                        lQtDias = VB6VariantMethods.DateDiff6("d", lDtIni, lCompDtResc13, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                        lQtAvos = 0
                    Case Is >= 0
                        ldAvIndAvos = VB6VariantMethods.DateAdd6("m", -1, lCompDtResc13)
                        lQtDias = CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(ldAvIndAvos)), Year(CDate(ldAvIndAvos)))
                        ' The start day is clamped to the last day of that month, e.g. day 31 in a
                        ' 30-day month becomes 30, so the rebuilt dd/mm/yyyy string is a real
                        ' date.
                        If DateAndTime.Day(CDate(lDtIni)) > lQtDias Then
                            lDtIni = VB6Methods.Format6(lQtDias, "0#", 0, 0) & "/" & VB6Methods.Format6(Month(CDate(ldAvIndAvos)), "0#", 0, 0) & "/" & Year(CDate(ldAvIndAvos))
                            lDtIni = VB6Methods.Format6(lDtIni, "dd/mm/yyyy", 0, 0)
                        Else
                            lDtIni = VB6Methods.Format6(DateAndTime.Day(CDate(lDtIni)), "0#", 0, 0) & "/" & VB6Methods.Format6(Month(CDate(ldAvIndAvos)), "0#", 0, 0) & "/" & Year(CDate(ldAvIndAvos))
                            lDtIni = VB6Methods.Format6(lDtIni, "dd/mm/yyyy", 0, 0)
                        End If
                        lQtDias = VB6VariantMethods.DateDiff6("d", lDtIni, lCompDtResc13, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                    ' A count below -1 means the end precedes the period, so nothing is earned.
                    Case Else
                        lQtAvos = 0
                        lQtDias = 0
                End Select
                ' More than 30 days turn into one more month, keeping the rest: in the example 42
                ' days give 17 months with 42 - 31 (July) = 11 days left. A remainder of 15 days
                ' or more adds one month; 11 does not.
                If lQtDias > 30 Then
                    lQtAvos = lQtAvos + 1
                    lQtDias = lQtDias - CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(lDtIni)), Year(CDate(lDtIni)))
                End If
                If lQtDias >= 15 Then lQtAvos = lQtAvos + 1
                ' Full years go to iAvosFV as multiples of 12 and the remainder to iAvosFP: 17
                ' months give 1 year, so iAvosFV = 12 and iAvosFP = 5.
                lQtDias = Fix(lQtAvos / 12)
                iAvosFV = lQtDias * 12
                iAvosFP = lQtAvos - iAvosFV
                ' With the DeducPAFeriasPerdido option on, each full year, and then the one-year
                ' window after them, is checked with CR_f760047; a result above 180 in any window
                ' logs the loss and exits with 0.
                If F_REM.F_Opcoes.DeducPAFeriasPerdido Then
                    'Verifica se colaborador teve afastamentos a partir de 180 dias durante o PA
                    liAuxAvos = 0
                    liTotalAvosPerdidos = 0
                    If iAvosFV <> 0 Then
                        ldAvIndAvos = DT.dtIniAqs
                        ' iAvosFV is a multiple of 12 here, so the loop runs once per full year;
                        ' each window runs from its start to one day before the same date next
                        ' year, and the next window begins the day after.
                        For iCont = 1 To CShort(iAvosFV / 12)
                            ldAvIndDias = VB6VariantMethods.DateAdd6("yyyy", 1, ldAvIndAvos)
                            ldAvIndDias = VB6VariantMethods.DateAdd6("d", -1, ldAvIndDias)
                            iAfasta760_047 = CR77Lib.oModObj.CR_f760047(DT.lCodPess, ldAvIndAvos, ldAvIndDias, 1)
                            If iAfasta760_047 > 180 Then
                                liAuxAvos = liAuxAvos + 12 '1 Ano
                            End If
                            ldAvIndAvos = VB6VariantMethods.DateAdd6("d", 1, ldAvIndDias)
                        Next
                    End If
                    If iAvosFP <> 0 Then
                        ' The proportional window starts iAvosFV months after the acquisition
                        ' start, e.g. 12 months after 10/03/2023 gives 10/03/2024 to 09/03/2025.
                        ldAvIndAvos = VB6VariantMethods.DateAdd6("m", iAvosFV, DT.dtIniAqs)
                        ldAvIndDias = VB6VariantMethods.DateAdd6("yyyy", 1, ldAvIndAvos)
                        ldAvIndDias = VB6VariantMethods.DateAdd6("d", -1, ldAvIndDias)
                        iAfasta760_047 = CR77Lib.oModObj.CR_f760047(DT.lCodPess, ldAvIndAvos, ldAvIndDias, 1)
                        If iAfasta760_047 > 180 Then
                            liTotalAvosPerdidos = liTotalAvosPerdidos + 1 ' 1 mês
                        End If
                    End If
                    If liAuxAvos <> 0 Or liTotalAvosPerdidos <> 0 Then
                        sMens = "Colaborador com perda de férias (afastamentos superiores a 180 dias)! (" & lNroMatric & " - " & sNomeColab & ")"
                        FlagErro = True
                        VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                        Exit Function
                    End If
                    iAvosFV -= liAuxAvos
                    If iAvosFV < 0 Then
                        iAvosFV = 0
                    End If
                    If liTotalAvosPerdidos <> 0 Then
                        iAvosFP = 0
                    End If
                End If
                ' When F_fBuscaHistAqs returns non-zero and the stored period starts on the same
                ' date, DirMax minus Saldo, and then Antecip, are converted to months at 2.5 days
                ' each and subtracted from iAvosFV, floored at 0. Example: DirMax 30 and Saldo 10
                ' give 12 - 4 = 8, so 12 months drop to 4; Antecip 5 removes 2 more, leaving 2.
                If F_REM.F_fBuscaHistAqs(DT.lCodPess) <> 0 Then
                    If DT.dtIniAqs = CR77Lib.HPA.dtIniAqs Then
                        lPA = CR77Lib.HPA.DirMax / 2.5
                        iAvosFV = VB6Methods.Format6(iAvosFV - (lPA - (CR77Lib.HPA.Saldo / 2.5)), "#0.0", 0, 0)
                        iAvosFV = VB6Methods.Format6(iAvosFV - (CR77Lib.HPA.Antecip / 2.5), "#0.0", 0, 0)
                        If iAvosFV < 0 Then
                            iAvosFV = 0
                        End If
                    End If
                End If

                '-------------------DATA PARA VERIFICAR FALTAS SUPERIOR A 15 NO ANO DE DEMISSAO-----------------
                If chkAvisoPrevio.Value = 1 Then
                    lDtIni = VB6Methods.Format6("01/01/" & Year(CDate(txDtIniAvi.FormattedText)), "dd/mm/yyyy", 0, 0)
                Else
                    lDtIni = VB6Methods.Format6("01/01/" & Year(CDate(txDtResc.FormattedText)), "dd/mm/yyyy", 0, 0)
                End If
                If VB6VariantMethods.DateDiff6("d", DT.dtAdmis, lDtIni, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                    lDtIni = DT.dtAdmis
                End If

                'Desconto de avos de 13 em função do aviso previo
                If chkAvisoInd.Value = 1 Then
                    If txDtResc.FormattedText = txDtIniAvi.FormattedText Then
                        lCompDtResc13 = VB6VariantMethods.DateAdd6("d", (CDbl(txDias.Text) - 0), txDtResc.FormattedText)
                    Else
                        lCompDtResc13 = VB6VariantMethods.DateAdd6("d", (CDbl(txDias.Text) - 1), txDtResc.FormattedText)
                    End If
                Else
                    lCompDtResc13 = txDtResc.FormattedText
                End If
                ' Whole months lie strictly between the start and end months, floored at 0;
                ' partial first and last months are added below when they reach 15 days.
                lQtAvos = VB6VariantMethods.DateDiff6("m", VB6VariantMethods.DateAdd6("m", 1, lDtIni), VB6VariantMethods.DateAdd6("m", -1, lCompDtResc13), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                If lQtAvos < 0 Then lQtAvos = 0
                ' Same-month case: admission 05/03/2024 and end 25/03/2024 give 0 whole months and
                ' 21 days, so one month is counted.
                If Month(CDate(lDtIni)) = Month(CDate(lCompDtResc13)) And Year(CDate(lDtIni)) = Year(CDate(lCompDtResc13)) Then
                    lQtDias = DateAndTime.Day(CDate(lCompDtResc13)) - DateAndTime.Day(CDate(lDtIni)) + 1
                    If lQtDias > 30 Then
                        lQtAvos = lQtAvos + 1
                        lQtDias = lQtDias - 30
                    End If
                    If lQtDias > 30 Then
                        lQtAvos = lQtAvos + 1
                        lQtDias = lQtDias - 30
                    End If
                    If lQtDias >= 15 Then lQtAvos = lQtAvos + 1
                Else
                    ' Different months: start 01/01/2024 and end 17/07/2024 give 5 whole months
                    ' (February to June); January's 31 days add one and July's 17 days add one, so
                    ' 7.
                    lQtDias = CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(lDtIni)), Year(CDate(lDtIni)))
                    liDia = lQtDias - DateAndTime.Day(CDate(lDtIni)) + 1
                    If liDia >= 15 Then lQtAvos = lQtAvos + 1
                    liDia = DateAndTime.Day(CDate(lCompDtResc13))
                    If liDia > 30 Then
                        lQtAvos = lQtAvos + 1
                        liDia = liDia - 30
                    End If
                    If liDia > 30 Then
                        lQtAvos = lQtAvos + 1
                        liDia = liDia - 30
                    End If
                    If liDia >= 15 Then lQtAvos = lQtAvos + 1
                End If

                'Desconto de avos de 13.Salário em função das situações de afastamento/licença
                'e aviso previo
                liTpAfast = 0
                ' The 13th count is kept only when CR_fAvosAfastamento returns True, after
                ' subtracting the months it reports in liAvosPerdidos; otherwise iAvos13 becomes
                ' 0.
                If CR77Lib.oFAD.CR_fAvosAfastamento(DT.lCodPess, lDtIni, lCompDtResc13, liAvosPerdidos, liTpAfast) Then
                    'Abate avos de licença, etc
                    lQtAvos = lQtAvos - liAvosPerdidos
                    'Se após abater avos de licença forem negativos, zera-los
                    If lQtAvos < 0 Then lQtAvos = 0

                    'Verifica se no período que foi abatido foram gerados meses de 13.Salário
                    If lQtAvos > 0 Then
                        ' The search covers January to December of the notice or rescission year,
                        ' as year and month integers such as 202401 to 202412.
                        If chkAvisoPrevio.Value = 1 Then
                            lMesAnoIni = CStr(Year(CDate(txDtIniAvi.FormattedText))) & "01"
                            lMesAnoFim = CStr(Year(CDate(txDtIniAvi.FormattedText))) & "12"

                            iMesFechAlt = Month(CDate(txDtIniAvi.FormattedText))
                        Else
                            lMesAnoIni = CStr(Year(CDate(txDtResc.FormattedText))) & "01"
                            lMesAnoFim = CStr(Year(CDate(txDtResc.FormattedText))) & "12"
                            iMesFechAlt = Month(CDate(txDtResc.FormattedText))
                        End If

                        ' When a calculation is found, months are reset: if the notice pushes the
                        ' end into a later year, only the months from 1 January of that year to
                        ' the end are kept, from CR_f77GetAvosEntreDatas; otherwise they drop to
                        ' 0. Both cases only warn and the calculation continues.
                        If F_Main.oREMObj.REM_fTemCalculo(CR77Lib.P_EmpTpFolha, DT.lCodPess, lMesAnoIni, 4, 2, lMesAnoFim) Then
                            lTexto = "Detectado pagamento de 13. Salário."

                            If chkAvisoPrevio.Value = 1 And Year(CDate(lCompDtResc13)) > Year(CDate(lDtIni)) Then
                                iTpSituEsp = CR77Lib.oModObj.CR_f77GetAvosEntreDatas(VB6Methods.Format6("01/01/" & Year(CDate(lCompDtResc13)), "dd/mm/yyyy", 0, 0), lCompDtResc13)
                                lQtAvos = iTpSituEsp
                                lTexto = lTexto & " Em função do aviso prévio foi gerado " & CStr(CInt(iTpSituEsp)) & " avo(s) de 13.Salário. Verifique!"
                                sMens = lTexto & " (" & lNroMatric & " - " & sNomeColab & ") - Rescisão programada"
                                FlagErro = True
                                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                            Else
                                lQtAvos = 0
                                lTexto = lTexto & " Avos de 13.Salário foram zeradas. Verifique!"
                                sMens = lTexto & " (" & lNroMatric & " - " & sNomeColab & ") - Rescisão programada"
                                FlagErro = True
                                VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
                            End If
                        End If
                    End If

                    'Registra avos entre os meses de um ano
                    iAvos13 = lQtAvos
                Else
                    iAvos13 = 0
                End If
                '-------------------DATA PARA VERIFICAR FALTAS SUPERIOR A 15 NO ANO DE DEMISSAO-----------------


                '-------------------DEFINIÇÃO TEMPO DE SERVIÇO -----------------
                lCompDtResc13 = txDtResc.FormattedText
                If chkAvisoInd.Value = 1 Then lCompDtResc13 = VB6VariantMethods.DateAdd6("d", (CDbl(txDias.Text) - 1), txDtResc.FormattedText)
                lQtAvos = VB6VariantMethods.DateDiff6("m", DT.dtAdmis, lCompDtResc13, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                If lQtAvos < 0 Then lQtAvos = 0
                'Verificação de faltas superior a 15 no ano de admissão
                liDia = DateAndTime.Day(CDate(DT.dtAdmis))
                If liDia > CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(txDtResc.FormattedText)), Year(CDate(txDtResc.FormattedText))) Then liDia = CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(txDtResc.FormattedText)), Year(CDate(txDtResc.FormattedText)))
                lQtDias = DateAndTime.Day(CDate(txDtResc.FormattedText)) - liDia
                If lQtDias >= 15 Then lQtAvos = lQtAvos + 1
                iTServico = lQtAvos
                '------------------------------------------------------------------

                'Verifica data final do contrato para gravar na base
                iDiasFimCtr = 0
                If DT.dtTCtr <> "" Then
                    lQtDias = VB6VariantMethods.DateDiff6("d", txDtResc.FormattedText, DT.dtTCtr, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                    If lQtDias >= 0 Then
                        iDiasFimCtr = CShort(lQtDias)
                    Else
                        'Final Contrato
                        If DT.dtTProCtr <> "" Then
                            lQtDias = VB6VariantMethods.DateDiff6("d", txDtResc.FormattedText, DT.dtTProCtr, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                            If lQtDias >= 0 Then
                                iDiasFimCtr = CShort(lQtDias)
                            End If
                        End If
                    End If
                Else
                    'Final Contrato Provisório
                    If DT.dtTProCtr <> "" Then
                        lQtDias = VB6VariantMethods.DateDiff6("d", txDtResc.FormattedText, DT.dtTProCtr, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                        If lQtDias >= 0 Then
                            iDiasFimCtr = CShort(lQtDias)
                        End If
                    End If
                End If
                ' Reached only after every calculation above; -1 is the success value.
                lfPresetDeRescisao = -1
                Exit Function
            End If
        End If
' Reached by runtime errors and by the stability and vacation stops; in the latter Err.Number is 0
' and nothing more is logged.
PROC_ERR:
        If Err.Number <> 0 Then
            sMens = "Erro no cálculo da rescisão: " & Err.Description & " (" & lNroMatric & " - " & sNomeColab & ")"
            FlagErro = True
            VB6FileMethods.FilePrintLine6(ArqMsg, sMens)
        End If
        lfPresetDeRescisao = 0
    End Function

#End Region

End Class
