' Validates the termination inputs on this form and fills in its derived fields before a
' rescission is programmed. lfPresetDeRescisaoTeste runs as one linear pass. It checks the cause,
' the registration and the dates, and derives the notice end and the rescission date. It then asks
' the user about stability, vacation, disability and, for one customer ID, a management role. Last
' it computes vacation avos, 13th-salary avos, months of service and days to contract end.
' Employee dates come from DT after F_REM.F_sGetDatasPess fills it, and ldInIAqs, ldFimAqs and
' llCompetResc are written as form-level fields, not locals. Most failures and any runtime error
' end at one label that returns 0 and shows tab 1; success returns -1.
Imports VBLibrary
Imports VBLibrary.VB6Number
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Imports CRCadPes80
Imports CRPDR80

Partial Friend Class f76SelRescisaoEditaNewDP
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Returns -1 when every check passes and all derived fields are written, and 0 otherwise. The
    ''' empty-cause check exits before the error label, so it returns the default 0 without
    ''' switching tabs.
    ''' </summary>
    Private Function lfPresetDeRescisaoTeste() As Short
        Dim lsMesAno As String = ""
        Dim lsMes As String = ""
        Dim llAuxAlt As Short
        Dim llNroDiasMeses, llAvos As Single
        Dim ldIniAus As Object = Nothing
        Dim ldFimAus As Object = Nothing
        Dim llAuxDias As Short
        Dim llAvosAfast As Short
        Dim lldAuxDir As Single
        Dim llAuxAfast As Short
        Dim llIniAno, llFimAno As Integer
        Dim llMsg As Short
        Dim lsMens As String = ""
        Dim ldAux As Double
        Dim ldFimAvoDir As Object = Nothing
        Dim ldAuxIni As Object = Nothing
        Dim ldAuxFim As Object = Nothing
        Dim lsAfast As String = ""
        Dim lldAuxIniAqs As Object = Nothing
        Dim lldAuxFimAqs As Object = Nothing
        Dim lsAuxMotivoRsc As String = ""
        Dim ldIniAvi As Object = Nothing
        Dim ldFimAvi As Object = Nothing
        Dim ldFimContr As Object = Nothing
        Dim ldFimAvoFP As Object = Nothing
        Dim lVrSit As Integer
        ' Any runtime error, such as a CDate or CDbl on bad text, lands on the same label as a
        ' failed validation, so callers see 0 either way.
        On Error GoTo lbErro_PresetDeRescisao

        If txCausaResc.Text = "" Then
            CR77Lib.oErr.CR_Msg(166, 16, "Crítica")
            Exit Function
        End If

        ' A zero registration means no employee is selected, so none of the date lookups below
        ' would be meaningful.
        If F_REM.F_rscMatricula = 0 Then
            CR77Lib.oErr.CR_Msg(247, 16, "Crítica: Colaborador")
            GoTo lbErro_PresetDeRescisao
        End If

        ' DT must be filled before anything below reads admission, acquisition, contract or
        ' person-code values from it. ldFimAqs is the anniversary one year after the acquisition
        ' start, and later steps subtract a day to get the last day of the period.
        F_REM.F_sGetDatasPess(DT)
        ldInIAqs = DT.dtIniAqs
        ldFimAqs = DateAdd6("yyyy", 1, ldInIAqs)
        txAdmis.Text = Format6(DT.dtAdmis, "dd/mm/yyyy")
        txIniAqs.Text = CStr(ldInIAqs)

        If txAdmis.Text = "" Then
            CR77Lib.oErr.CR_Msg(247, 16, "Crítica: Colaborador")
            GoTo lbErro_PresetDeRescisao
        ElseIf txIniAqs.Text = "" Then
            CR77Lib.oErr.CR_Msg(247, 16, "Crítica: Colaborador")
            GoTo lbErro_PresetDeRescisao
        End If

        ' Stays True while the text boxes below are rewritten, and is cleared on both the success
        ' and the failure exits.
        lfLoading = True

        If chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            If Not IsNumeric6(txDias.Text) Or Val(txDias.Text) = 0 Then
                CR77Lib.oErr.CR_Msg(24, 16, "Crítica: Dias de Aviso")
                txDias.SetFocus()
                GoTo lbErro_PresetDeRescisao
            End If

            If Not IsDate6(txDtIniAvi.FormattedText) Then
                CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                txDtIniAvi.SetFocus()
                GoTo lbErro_PresetDeRescisao
            End If

            If DateDiff6("d", txAdmis.Text, txDtIniAvi.FormattedText) < 0 Then
                CR77Lib.oErr.CR_Msg(158, 16, "Crítica")
                txDtIniAvi.SetFocus()
                GoTo lbErro_PresetDeRescisao
            End If

            ' With indemnified notice the contract ends on the notice start itself. With worked
            ' notice the end is start + days − 1: a 30-day notice starting on the 1st ends on the
            ' 30th, and that day becomes the rescission date.
            If chkAvisoInd.Value Then
                txDtResc.Text = txDtIniAvi.FormattedText
                txDtFimAvi.Text = txDtIniAvi.FormattedText
            Else
                txDtFimAvi.Text = DateAdd6("d", CDbl(txDias.Text) - 1, txDtIniAvi.FormattedText)
                txDtResc.Text = txDtFimAvi.FormattedText
            End If
        End If

        If Not IsDate6(txDtResc.FormattedText) Then
            CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txDtResc.SetFocus()
            GoTo lbErro_PresetDeRescisao
        End If

        ' The stability lookup uses the notice start when one exists, otherwise the rescission
        ' date. It also fills lsAuxMotivoRsc, which is shown for codes 3 and 11.
        If IsDate6(txDtIniAvi.FormattedText) Then
            llAuxAlt = CR77Lib.oModObj.CR_fSePessTemEstab(DT.lCodPess, txDtIniAvi.FormattedText, lsAuxMotivoRsc)
        Else
            llAuxAlt = CR77Lib.oModObj.CR_fSePessTemEstab(DT.lCodPess, txDtResc.FormattedText, lsAuxMotivoRsc)
        End If

        If llAuxAlt = 1 Then
            lsAfast = "Dirigente Sindical"
        ElseIf llAuxAlt = 2 Then
            lsAfast = "Integrante CIPA"
        ElseIf llAuxAlt = 3 Then
            lsAfast = "Afastamento (" & lsAuxMotivoRsc & ")"
        ElseIf llAuxAlt = 4 Then
            lsAfast = "Estabilidade I - Vias de Aposentadoria"
        ElseIf llAuxAlt = 5 Then
            lsAfast = "Estabilidade II - Vias de Aposentadoria"
        ElseIf llAuxAlt = 6 Then
            lsAfast = "Estabilidade I - Eleições Diretoria"
        ElseIf llAuxAlt = 7 Then
            lsAfast = "Estabilidade II - Eleições Diretoria"
        ElseIf llAuxAlt = 8 Then
            lsAfast = "Estabilidade I - Retorno Férias"
        ElseIf llAuxAlt = 9 Then
            lsAfast = "Estabilidade II - Retorno Férias"
        ElseIf llAuxAlt = 10 Then
            lsAfast = "Estabilidade  - Licença Casamento"
        ElseIf llAuxAlt = 11 Then
            lsAfast = lsAuxMotivoRsc
        End If

        ' Any code of 1 or more asks a Yes/No question, and only a result of 6 (Yes) lets the
        ' process continue. A code of 0 passes silently and -1 aborts with no prompt. A code above
        ' 11 still prompts, with an empty reason text.
        If llAuxAlt >= 1 Then
            If CR77Lib.oErr.CR_Msg(248, 292, "Crítica - " & lsAfast) = 6 Then
                GoTo No_Erro_Afast
            End If
            GoTo lbErro_PresetDeRescisao
        ElseIf llAuxAlt = -1 Then
            GoTo lbErro_PresetDeRescisao
        End If

No_Erro_Afast:

        ' Uses the same reference date as the stability check. A result of 1 means the employee
        ' has not yet returned from vacation, and the user must confirm to go on.
        If IsDate6(txDtIniAvi.FormattedText) Then
            llAuxAlt = CR77Lib.oModObj.CR_fSePessTemFerias(DT.lCodPess, txDtIniAvi.FormattedText)
        Else
            llAuxAlt = CR77Lib.oModObj.CR_fSePessTemFerias(DT.lCodPess, txDtResc.FormattedText)
        End If
        If llAuxAlt = 1 Then
            lsMens = "Colaborador ainda não retornou de férias! Continua?"
            If MsgBox6(lsMens, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Aviso") <> MsgBoxResult.Yes Then
                GoTo lbErro_PresetDeRescisao
            End If
        End If

        ' Same pattern as the stability prompt: 1 asks for confirmation (6 continues), -1 aborts,
        ' and anything else passes.
        llAuxAlt = CR77Lib.oModObj.CR_fSePessDeficFisico(DT.lCodPess)
        If llAuxAlt = 1 Then
            If CR77Lib.oErr.CR_Msg(565, 292, "Crítica") = 6 Then
                GoTo No_Erro_DefFisico
            End If
            GoTo lbErro_PresetDeRescisao
        ElseIf llAuxAlt = -1 Then
            GoTo lbErro_PresetDeRescisao
        End If

No_Erro_DefFisico:

        ' Applies only when the login's CustomID matches this exact code. For that case a
        ' management position blocks the rescission outright, with no option to continue.
        If CR77LibLogin.HSIS.CustomID = "CST0008" Then
            llAuxAlt = CR77Lib.oModObj.CR_fSePessChefe(DT.lCodPess)
            If llAuxAlt = 1 Then
                MsgBox6("Colaborador ocupa cargo de chefia!", MsgBoxStyle.Critical, "Crítica")
                GoTo lbErro_PresetDeRescisao
            ElseIf llAuxAlt = -1 Then
                GoTo lbErro_PresetDeRescisao
            End If
        End If

        ' The payment date is optional. It is rejected only when something was typed that does not
        ' parse as a date.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txDtPagto) <> "" AndAlso Not IsDate6(txDtPagto.FormattedText) Then
            CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txDtPagto.SetFocus()
            GoTo lbErro_PresetDeRescisao
        End If

        ' Builds the competence as a yyyymm integer, zero-padding the month. Month 3 of year Y
        ' gives Y & "03", which the format mask shows as Y/03.
        lsMesAno = CStr(Year(CDate(txDtResc.FormattedText)))
        lsMes = CStr(Month(CDate(txDtResc.FormattedText)))
        If Len6(lsMes) = 1 Then lsMes = "0" & lsMes
        lsMesAno = lsMesAno & lsMes
        llCompetResc = CInt(lsMesAno)
        txCompetResc.Text = Format6(llCompetResc, "####\/##")

        ' Vacation avos run from the acquisition start to the projected end. With indemnified
        ' notice the end is pushed forward by the notice days. Moving the start one month later
        ' and the end one month earlier and then counting month boundaries gives the whole months
        ' in between.
        ldIniAus = DT.dtIniAqs

        If chkAvisoInd.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ldFimAus = DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
        Else
            ldFimAus = txDtResc.FormattedText
        End If
        ldIniAus = DateAdd6("m", 1, ldIniAus)
        ldFimAus = DateAdd6("m", -1, ldFimAus)

        ' Example: acquisition start on Jan 10 and end on Jun 20 give Feb 10 to May 20. That is 3
        ' boundaries, plus 1, for 4 provisional avos; the day count below settles the rest.
        llAvos = DateDiff6("m", ldIniAus, ldFimAus)
        llAvos = llAvos + 1

        ' Restores the unshifted start and end, because the day count below needs the real dates.
        ldIniAus = DT.dtIniAqs

        If chkAvisoInd.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ldFimAus = DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
        Else
            ldFimAus = txDtResc.FormattedText
        End If

        ' A value of -1 means the span lies within roughly one month, so all of its days are
        ' counted and the avos stay 0. Values below -1 mean the end falls before the start, and
        ' both counts become 0.
        Select Case llAvos
            Case -1
                llNroDiasMeses = DateDiff6("d", ldIniAus, ldFimAus) + 1
                llAvos = 0
            Case Is >= 0
                ' Moves the start's day into the month before the end, clamping it to that month's
                ' last day, e.g. day 31 into a 30-day month. Continuing the example: the start
                ' becomes May 10, and May 10 to Jun 20 is 42 days.
                ldAuxIni = DateAdd6("m", -1, ldFimAus)
                llNroDiasMeses = CR77Lib.oLib.CR_fUltimoDiaMes(Month(ldAuxIni), Year(ldAuxIni))
                If DateAndTime.Day(ldIniAus) > llNroDiasMeses Then
                    ldIniAus = Format6(Format6(llNroDiasMeses, "0#") & "/" & Format6(Month(ldAuxIni), "0#") & "/" & CStr(Year(ldAuxIni)), "dd/mm/yyyy")
                Else
                    ldIniAus = Format6(Format6(DateAndTime.Day(ldIniAus), "0#") & "/" & Format6(Month(ldAuxIni), "0#") & "/" & CStr(Year(ldAuxIni)), "dd/mm/yyyy")
                End If
                llNroDiasMeses = DateDiff6("d", ldIniAus, ldFimAus) + 1
            Case Else
                llAvos = 0
                llNroDiasMeses = 0
        End Select

        ' More than 30 leftover days holds one full month: 42 days gives 5 avos and leaves 42 − 31
        ' (days in May) = 11. Fifteen or more remaining days would add one more avo; 11 does not,
        ' so the total is 5.
        If llNroDiasMeses > 30 Then
            llAvos = llAvos + 1
            llNroDiasMeses = llNroDiasMeses - CR77Lib.oLib.CR_fUltimoDiaMes(Month(ldIniAus), Year(ldIniAus))
        End If

        If llNroDiasMeses >= 15 Then
            llAvos = llAvos + 1
        End If

        ' llNroDiasMeses is reused here for complete years. For 29 avos, Fix gives 2, so 24 avos
        ' go to full vacation (FV) and 5 to proportional vacation (FP).
        llNroDiasMeses = Fix(llAvos / 12)

        txAvosFV.Text = llNroDiasMeses * 12
        txAvosFP.Text = llAvos - txAvosFV.Text

        ' For each complete acquisition year, and for the one-year window that starts where the FV
        ' months end, a CR_f760047 result above 180 forfeits that period. It removes 12 FV avos
        ' per affected year, or zeroes FP entirely.
        If F_REM.F_Opcoes.DeducPAFeriasPerdido Then
            Dim llIdx As Short
            Dim llDifFer As Short
            Dim llDifFer2 As Short

            llDifFer = 0
            llDifFer2 = 0

            If txAvosFV.Text <> 0 Then
                ldAuxIni = DT.dtIniAqs
                For llIdx = 1 To txAvosFV.Text / 12
                    ldAuxFim = DateAdd6("yyyy", 1, ldAuxIni)
                    ldAuxFim = DateAdd6("d", -1, ldAuxFim)
                    If CR77Lib.oModObj.CR_f760047(DT.lCodPess, ldAuxIni, ldAuxFim, 1) > 180 Then
                        llDifFer = llDifFer + 12
                    End If
                    ldAuxIni = DateAdd6("d", 1, ldAuxFim)
                Next llIdx
            End If

            If txAvosFP.Text <> 0 Then
                ' The "0" prefix keeps the month count numeric for DateAdd6, so "24" becomes
                ' "024", which is still 24 months past the acquisition start.
                ldAuxIni = DateAdd6("m", "0" & txAvosFV.Text, DT.dtIniAqs)
                ldAuxFim = DateAdd6("yyyy", 1, ldAuxIni)
                ldAuxFim = DateAdd6("d", -1, ldAuxFim)
                If CR77Lib.oModObj.CR_f760047(DT.lCodPess, ldAuxIni, ldAuxFim, 1) > 180 Then
                    llDifFer2 = llDifFer2 + 1
                End If
            End If

            If llDifFer <> 0 Or llDifFer2 <> 0 Then
                MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", MsgBoxStyle.Critical, "Crítica")
            End If

            ' FV never goes below 0. Any nonzero llDifFer2 counts as True and clears FP.
            txAvosFV.Text = txAvosFV.Text - llDifFer
            If txAvosFV.Text < 0 Then
                txAvosFV.Text = CStr(0)
            End If

            If llDifFer2 Then
                txAvosFP.Text = CStr(0)
            End If
        End If

        ' Applies only when the stored history refers to this same acquisition start. The maximum
        ' entitlement, the balance and the advance are each divided by 2.5 and the results are
        ' taken off FV. For example, DirMax 30, Saldo 10, Antecip 0 and FV 12 give 12 − (12 − 4) =
        ' 4.0.
        If F_REM.F_fBuscaHistAqs(DT.lCodPess) Then
            If DT.dtIniAqs = CR77Lib.HPA.dtIniAqs Then
                lldAuxDir = CR77Lib.HPA.DirMax / 2.5
                txAvosFV.Text = Format6(txAvosFV.Text - (lldAuxDir - CR77Lib.HPA.Saldo / 2.5), "#0.0")
                txAvosFV.Text = Format6(txAvosFV.Text - CR77Lib.HPA.Antecip / 2.5, "#0.0")
                ' A negative FV carries into FP: FV −2 with FP 5 becomes FP 3 and FV 0. FP is then
                ' floored at 0.
                If txAvosFV.Text < 0 Then
                    txAvosFP.Text = Val(txAvosFP.Text) + Val(txAvosFV.Text)
                    txAvosFV.Text = CStr(0)
                End If
                If txAvosFP.Text < 0 Then txAvosFP.Text = CStr(0)
            End If
        End If

        ' The end date for FV is the last day of the last complete period counted. FV 24 adds
        ' Fix(12/12) = 1 year to ldFimAqs, and FV 12 or less uses ldFimAqs itself, each minus one
        ' day. fAvalDireito kind 1 uses that date.
        If txAvosFV.Text > 0 Then
            If txAvosFV.Text > 12 Then
                ldAux = Fix((txAvosFV.Text - 12) / 12)
                ldFimAvoDir = DateAdd6("yyyy", ldAux, ldFimAqs)
            Else
                ldFimAvoDir = ldFimAqs
            End If
            ldFimAvoDir = DateAdd6("d", -1, ldFimAvoDir)
            txFaltasFV.Text = fAvalDireito(1, txAvosFV.Text, ldFimAvoDir, "")
        End If

        If txAvosFP.Text > 0 Then
            ' FP uses the projected end still held in ldFimAus from the vacation block above.
            txFaltasFP.Text = fAvalDireito(2, txAvosFP.Text, ldFimAus, "")
        End If

        ' 13th-salary avos run from Jan 1 of the reference year, or from admission if that comes
        ' later, to the projected end. Whole months in between are counted the same way as for
        ' vacation.
        If chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ldIniAus = Format6("01/01/" & Year(txDtIniAvi.FormattedText), "dd/mm/yyyy")
        Else
            ldIniAus = Format6("01/01/" & Year(txDtResc.FormattedText), "dd/mm/yyyy")
        End If

        If DateDiff6("d", DT.dtAdmis, ldIniAus) < 0 Then
            ldIniAus = DT.dtAdmis
        End If

        If chkAvisoInd.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ldFimAus = DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
        Else
            ldFimAus = txDtResc.FormattedText
        End If

        llAvos = DateDiff6("m", DateAdd6("m", 1, ldIniAus), DateAdd6("m", -1, ldFimAus)) + 1
        If llAvos < 0 Then llAvos = 0

        ' Within one month only the day span matters, and at most one month is added when it is 31
        ' days. Otherwise the first month counts if 15 or more days remain in it, and the last
        ' month counts if the end day is 15 or more. Example: Jan 1 to Jun 20 gives 4 (Feb–May) +
        ' 1 + 1 = 6.
        If Month(ldIniAus) = Month(ldFimAus) And Year(ldIniAus) = Year(ldFimAus) Then
            llNroDiasMeses = DateAndTime.Day(ldFimAus) - DateAndTime.Day(ldIniAus) + 1
            If llNroDiasMeses > 30 Then
                llAvos = llAvos + 1
                llNroDiasMeses = llNroDiasMeses - 30
            End If
            If llNroDiasMeses > 30 Then
                llAvos = llAvos + 1
                llNroDiasMeses = llNroDiasMeses - 30
            End If
            If llNroDiasMeses >= 15 Then
                llAvos = llAvos + 1
            End If
        Else
            llNroDiasMeses = CR77Lib.oLib.CR_fUltimoDiaMes(Month(ldIniAus), Year(ldIniAus))
            llAuxDias = llNroDiasMeses - DateAndTime.Day(ldIniAus) + 1
            If llAuxDias >= 15 Then
                llAvos = llAvos + 1
            End If
            llAuxDias = DateAndTime.Day(ldFimAus)
            If llAuxDias > 30 Then
                llAvos = llAvos + 1
                llAuxDias = llAuxDias - 30
            End If
            If llAuxDias > 30 Then
                llAvos = llAvos + 1
                llAuxDias = llAuxDias - 30
            End If
            If llAuxDias >= 15 Then
                llAvos = llAvos + 1
            End If
        End If

        llAuxAfast = 0
        ' When the call succeeds, llAvosAfast (left at 0 unless the call sets it) is taken off the
        ' count, floored at 0. When it fails, the 13th avos are 0.
        If CR77Lib.oFAD.CR_fAvosAfastamento(DT.lCodPess, ldIniAus, CDate6(txDtResc.FormattedText), llAvosAfast, llAuxAfast) Then
            'verificar meses sem pagto  13.

            llAvos = llAvos - llAvosAfast
            If llAvos < 0 Then llAvos = 0

            If llAvos > 0 Then
                If chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                    ' Builds yyyy01 and yyyy12 as integers for the reference year, and keeps that
                    ' year's reference month in llMsg for the December case below.
                    llIniAno = Year(txDtIniAvi.FormattedText) & "01"
                    llFimAno = Year(txDtIniAvi.FormattedText) & "12"
                    llMsg = Month(txDtIniAvi.FormattedText)
                Else
                    llIniAno = Year(txDtResc.FormattedText) & "01"
                    llFimAno = Year(txDtResc.FormattedText) & "12"
                    llMsg = Month(txDtResc.FormattedText)
                End If

                ' If a 13th-salary payment already exists for that year, the user is offered zero
                ' avos. When the reference month is December, the notice is checked, and the
                ' projected end falls on January 15 or later, one avo is offered instead.
                ' Answering No keeps the computed count.
                If F_Main.oREMObj.REM_fTemCalculo(CR77Lib.P_EmpTpFolha, DT.lCodPess, llIniAno, 4, 2, llFimAno) Then
                    lsMens = "Detectado pagamento de 13. Salario."
                    If llMsg = 12 Then
                        If Month(ldFimAus) = 1 And DateAndTime.Day(ldFimAus) >= 15 And chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                            lsMens = lsMens & " Em função do aviso prévio será gerado 1(um) avo de 13. Salário! Confirma?"
                            If MsgBox6(lsMens, vbQuestion Or vbYesNo, "Aviso") = vbYes Then
                                llAvos = 1
                            End If
                        Else
                            lsMens = lsMens & " Avos de 13. Salário serão zerados! Confirma?"
                            If MsgBox6(lsMens, vbQuestion Or vbYesNo, "Aviso") = vbYes Then
                                llAvos = 0
                            End If
                        End If
                    Else
                        lsMens = lsMens & " Avos de 13. Salário serão zerados! Confirma?"
                        If MsgBox6(lsMens, vbQuestion Or vbYesNo, "Aviso") = vbYes Then
                            llAvos = 0
                        End If
                    End If
                End If
            End If
            txAvos13.Text = llAvos
        Else
            txAvos13.Text = 0
        End If

        If chkAvisoInd.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ldFimAus = DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
        Else
            ldFimAus = txDtResc.FormattedText
        End If

        ' Months of service from admission to the projected end, floored at 0. One more is added
        ' when the rescission day minus the admission day is 15 or more. The admission day is
        ' clamped to the rescission month's length, so day 31 becomes 28 in a 28-day February.
        llAvos = DateDiff6("m", DT.dtAdmis, ldFimAus)
        If llAvos < 0 Then llAvos = 0

        llAuxDias = DateAndTime.Day(DT.dtAdmis)
        If llAuxDias > CR77Lib.oLib.CR_fUltimoDiaMes(Month(txDtResc.FormattedText), Year(txDtResc.FormattedText)) Then
            llAuxDias = CR77Lib.oLib.CR_fUltimoDiaMes(Month(txDtResc.FormattedText), Year(txDtResc.FormattedText))
        End If
        llNroDiasMeses = DateAndTime.Day(txDtResc.FormattedText) - llAuxDias
        If llNroDiasMeses >= 15 Then
            llAvos = llAvos + 1
        End If

        txTServico.Text = llAvos

        ' Defaults to 0. The contract end date is tried first and the probation end second, and
        ' either counts only when it is on or after the rescission date.
        txDiasFimCtr.Text = CStr(0)

        If DT.dtTCtr <> "" Then

            llNroDiasMeses = DateDiff6("d", txDtResc.FormattedText, DT.dtTCtr)
            If llNroDiasMeses >= 0 Then
                txDiasFimCtr.Text = llNroDiasMeses
            Else
                If DT.dtTProCtr <> "" Then

                    llNroDiasMeses = DateDiff6("d", txDtResc.FormattedText, DT.dtTProCtr)
                    If llNroDiasMeses >= 0 Then
                        txDiasFimCtr.Text = llNroDiasMeses
                    End If
                End If
            End If
        Else

            If DT.dtTProCtr <> "" Then
                llNroDiasMeses = DateDiff6("d", txDtResc.FormattedText, DT.dtTProCtr)
                If llNroDiasMeses >= 0 Then
                    txDiasFimCtr.Text = llNroDiasMeses
                End If
            End If
        End If

        ' Fills the weekday labels for the four dates from the company schedule. The call is made
        ' even when a date box is empty.
        lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtIniAvi.FormattedText, DT.lCodPess)
        lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtFimAvi.FormattedText, DT.lCodPess)
        lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess)
        lblDiaSemRes.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtResc.FormattedText, DT.lCodPess)

        ' In edit mode 2, the saved rescission values are compared with the current inputs. An
        ' empty notice date becomes "" so it can be compared with the stored value.
        If lfModoEdicao = 2 Then
            If IsDate6(txDtIniAvi.FormattedText) Then
                lldAuxIniAqs = CDate6(txDtIniAvi.FormattedText)
            Else
                lldAuxIniAqs = ""
            End If

            If IsDate6(txDtFimAvi.FormattedText) Then
                lldAuxFimAqs = CDate6(txDtFimAvi.FormattedText)
            Else
                lldAuxFimAqs = ""
            End If

            ' utilizar a qtd de dias de aviso para não gerar mensagem de conflito à restrição do dial
            If oSelRsc.InicAvisoPrevio <> lldAuxIniAqs _
              Or oSelRsc.FimAvisoPrevio <> lldAuxFimAqs _
              Or oSelRsc.NroDiasAviso <> Val(txDias.Text) _
              Or oSelRsc.DataRescisao <> CDate6(txDtResc.FormattedText) _
              Or oSelRsc.AvisoIndenizado <> chkAvisoInd.Value _
              Or oSelRsc.CausaRescisao <> txCausaResc.Text Then
                ' If any of those values changed and a rescission calculation already exists, a
                ' Yes answer aborts so the calculation can be cancelled first. A No answer
                ' continues.
                If F_Main.oREMObj.REM_fTemCalculoRescisao(CR77Lib.P_EmpTpFolha, DT.lCodPess, 2, lVrSit) Then
                    lsMens = "Já existe um cálculo de rescisão, a alteração de qualquer dado da rescisão poderá estabelecer"
                    lsMens = lsMens & " um conflito entre programação e cálculo. O ideal é interromper a edição e cancelar o cálculo"
                    lsMens = lsMens & " de rescisão antes de retornar à edição desta programação. Interrompe Processo?"
                    If MsgBox6(lsMens, vbQuestion Or vbYesNo, "Alteração Dados Rescisão") = vbYes Then
                        GoTo lbErro_PresetDeRescisao
                    End If
                End If
            End If
        End If

        ' -1 is True in VB, so callers can test the result as a Boolean.
        lfPresetDeRescisaoTeste = -1
        lfLoading = False
        Exit Function

' Shared exit for every jump above and for runtime errors. It returns the user to tab 1 and clears
' lfLoading.
lbErro_PresetDeRescisao:
        SSTab1.Tab = 1
        lfPresetDeRescisaoTeste = 0
        lfLoading = False
        Exit Function

    End Function

End Class
