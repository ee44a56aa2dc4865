' Validates the rescission entries on the form and presets the fields derived from them: the
' rescission competence, vencidas (FV) and proporcionais (FP) vacation avos with their absence
' counts, 13th-salary avos, service months, days left on a fixed-term contract, and weekday
' captions. Everything runs in one function, in a fixed order. The checks come first, and each one
' can abort through the AvisoErr1 label. The calculations follow, and later blocks reuse the
' projected end date and the FV/FP boxes that earlier blocks wrote. Employee dates are read into
' the shared DT structure and the ldInIAqs/ldFimAqs fields, and lfLoading stays True from the
' first field rewrite until either exit.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods
Partial Class f76SelRescisaoEditaNew
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Returns True (-1 in the Short) when every check passes and the fields are filled, and False
    ''' otherwise. An empty cause of rescission is the one exception: it leaves after its message
    ''' with the default 0, without switching the tab or touching lfLoading.
    ''' </summary>
    Private Function lfPresetDeRescisaoTeste() As Short

        Dim lAuxChar As String = ""
        Dim lcAnoLctoAvos As String = ""
        Dim lcMesLctoAvos As String = ""
        Dim lAuxInt As Short
        Dim lAuxInteger As Integer
        Dim llDtAquisicoes As Integer
        Dim lsAnoesDireito As Single
        Dim lsAuxSng As Single
        Dim lsMesesDireito As Single
        Dim lAuxDate As String = ""
        Dim lAuxDate2 As String = ""
        Dim lAuxDate3 As String = ""
        Dim lAuxDate4 As String = ""
        Dim laAnoLocal2 As String = ""
        Dim laUltimoDia As Single
        Dim laMesAno As String = ""
        Dim lAuxChar2 As String = ""
        Dim lAuxInteger2 As Integer
        Dim lsUltimoDia As Single
        Dim laAnoLocal As Single
        Dim lAuxInt2 As Integer
        Dim lAuxInt3 As Integer
        Dim lAuxInt4 As Integer
        Dim ldAvosAquis As Double
        Dim llFalt As Integer
        Dim ldMesMometo As String
        Dim ldUltimoDia As String
        Dim lAuxCalc As String = ""
        Dim lAuxCalc2 As String = ""
        Dim lAvosDeducsNAq As Short
        Dim lAvosDeducsNP As Short
        Dim lcNomeDeducao As String = ""
        Dim lDiasDeAfast As Short
        Dim lAuxDate_anoDaRes As String = ""
        Dim lAuxDate_anoDoAvisoPrevio As String = ""
        Dim lsRetorno As Short
        Dim ldAnoAqs As Double
        Dim laSaldoAv As Single
        Dim laSaldoAc As Single
        Dim laAvos13 As Single
        Dim liCompetenciaInicio As Integer
        Dim liCompetenciaFim As Integer
        Dim lsMesDataResc As Short
        Dim lAuxCalc3 As String = ""
        Dim lAuxInt5 As Short
        Dim lAuxInt6 As Short
        Dim lcLogComplem As String = ""
        Dim ldAnosAMais As Double
        Dim lsAvosAfast As Short
        ' Any runtime error, such as CDate on a malformed date, lands on the failure exit, so the
        ' caller gets False instead of an exception.
        On Error GoTo AvisoErr1

        If txCausaResc.Text = "" Then
            lsRetorno = oErr.CR_Msg(166, 16, "Crítica")
            Exit Function
        End If

        ' A zero F_rscMatricula is rejected before any employee dates are read.
        If F_REM.F_rscMatricula = 0 Then
            lsRetorno = oErr.CR_Msg(247, 16, "Crítica: Colaborador")
            GoTo AvisoErr1
        End If

        ' Fills DT with the employee's dates. ldFimAqs is one year after the acquisition start,
        ' e.g. 10/01/2022 gives 10/01/2023, the day after that period's last day.
        Call F_REM.F_sGetDatasPess(DT)
        ldInIAqs = DT.dtIniAqs
        ldFimAqs = DateAdd6("yyyy", 1, ldInIAqs)

        txAdmis.Text = Format6(DT.dtAdmis, "dd/mm/yyyy")
        txIniAqs.Text = ldInIAqs

        If txAdmis.Text = "" Then
            lsRetorno = oErr.CR_Msg(247, 16, "Crítica: Colaborador")
            GoTo AvisoErr1
        End If

        If txIniAqs.Text = "" Then
            lsRetorno = oErr.CR_Msg(247, 16, "Crítica: Colaborador")
            GoTo AvisoErr1
        End If

        ' Set before the date boxes are rewritten below, and cleared again on both the success and
        ' failure exits.
        lfLoading = True

        If chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
            ' Or evaluates both sides, and Val of a blank or non-numeric text yields 0, so an
            ' empty or zero day count fails here.
            If Not IsNumeric6(txDias.Text) Or VB.Val(txDias.Text) = 0 Then
                lsRetorno = oErr.CR_Msg(24, 16, "Crítica: Dias de Aviso")
                txDias.SetFocus()
                GoTo AvisoErr1
            End If

            If Not IsDate6(txDtIniAvi.FormattedText) Then
                lsRetorno = oErr.CR_Msg(22, 16, "Crítica")
                txDtIniAvi.SetFocus()
                GoTo AvisoErr1
            End If

            If DateDiff6("d", txAdmis.Text, txDtIniAvi.FormattedText) < 0 Then
                lsRetorno = oErr.CR_Msg(158, 16, "Crítica")
                txDtIniAvi.SetFocus()
                GoTo AvisoErr1
            End If
            ' Indemnified notice ends the contract on the notice start. Worked notice ends on the
            ' start plus the days minus one, e.g. 01/03/2024 with 30 days ends 30/03/2024, and
            ' that end becomes the rescission date.
            If chkAvisoInd.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                txDtResc.Text = txDtIniAvi.FormattedText
                txDtFimAvi.Text = txDtIniAvi.FormattedText
            Else
                txDtFimAvi.Text = DateAdd6("d", CDbl(txDias.Text) - 1, txDtIniAvi.FormattedText)
                txDtResc.Text = txDtFimAvi.FormattedText
            End If
        End If

        If Not IsDate6(txDtResc.FormattedText) Then
            lsRetorno = oErr.CR_Msg(22, 16, "Crítica")
            txDtResc.SetFocus()
            GoTo AvisoErr1
        End If

        ' Stability is checked on the notice start when it is a valid date, otherwise on the
        ' rescission date. The codes 1 to 11 below only choose the caption for the message.
        If IsDate6(txDtIniAvi.FormattedText) Then
            lsRetorno = oModObj.CR_fSePessTemEstab(DT.lCodPess, txDtIniAvi.FormattedText, lcLogComplem)
        Else
            lsRetorno = oModObj.CR_fSePessTemEstab(DT.lCodPess, txDtResc.FormattedText, lcLogComplem)
        End If

        If lsRetorno = 1 Then
            lcNomeDeducao = "Dirigente Sindical"
        ElseIf lsRetorno = 2 Then
            lcNomeDeducao = "Integrante CIPA"
        ElseIf lsRetorno = 3 Then
            lcNomeDeducao = "Afastamento (" & lcLogComplem & ")"
        ElseIf lsRetorno = 4 Then
            lcNomeDeducao = "Estabilidade I - Vias de Aposentadoria"
        ElseIf lsRetorno = 5 Then
            lcNomeDeducao = "Estabilidade II - Vias de Aposentadoria"
        ElseIf lsRetorno = 6 Then
            lcNomeDeducao = "Estabilidade I - Eleições Diretoria"
        ElseIf lsRetorno = 7 Then
            lcNomeDeducao = "Estabilidade II - Eleições Diretoria"
        ElseIf lsRetorno = 8 Then
            lcNomeDeducao = "Estabilidade I - Retorno Férias"
        ElseIf lsRetorno = 9 Then
            lcNomeDeducao = "Estabilidade II - Retorno Férias"
        ElseIf lsRetorno = 10 Then
            lcNomeDeducao = "Estabilidade  - Licença Casamento"
        ElseIf lsRetorno = 11 Then
            lcNomeDeducao = lcLogComplem
        End If

        ' A stability hit continues only when the message returns 6, the VB Yes result. A -1 runs
        ' the empty branch and falls past the Else to the failure exit, and 0 runs the remaining
        ' checks and calculations.
        If lsRetorno >= 1 Then
            lsRetorno = oErr.CR_Msg(248, 292, "Crítica - " & lcNomeDeducao)
            If lsRetorno = 6 Then GoTo AvisoFimDasCriticas

            GoTo AvisoErr1
        ElseIf lsRetorno = -1 Then

        Else
AvisoFimDasCriticas:
            If IsDate6(txDtIniAvi.FormattedText) Then
                lsRetorno = oModObj.CR_fSePessTemFerias(DT.lCodPess, txDtIniAvi.FormattedText)
            Else
                lsRetorno = oModObj.CR_fSePessTemFerias(DT.lCodPess, txDtResc.FormattedText)
            End If

            ' An employee still on vacation needs an explicit Yes before the rescission goes on.
            If lsRetorno = 1 Then
                lAuxDate = "Colaborador ainda não retornou de férias! Continua?"

                If MsgBox6(lAuxDate, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aviso") <> MsgBoxResult.Yes Then
                    GoTo AvisoErr1
                End If
            End If

            lsRetorno = oModObj.CR_fSePessDeficFisico(DT.lCodPess)

            ' Same pattern as stability: 1 asks and continues only on 6, -1 fails outright, and
            ' any other value continues.
            If lsRetorno = 1 Then
                lsRetorno = oErr.CR_Msg(565, 292, "Crítica")
                If lsRetorno = 6 Then GoTo DeficienciaFim
                GoTo AvisoErr1
            ElseIf lsRetorno = -1 Then
                GoTo AvisoErr1
            End If
DeficienciaFim:

            ' The chefia check runs only for this one custom installation ID and, unlike the
            ' checks above, offers no override.
            If CR77LibLogin.HSIS.CustomID = "CST0008" Then
                lsRetorno = oModObj.CR_fSePessChefe(DT.lCodPess)

                If lsRetorno = 1 Then
                    Call MsgBox6("Colaborador ocupa cargo de chefia!", MsgBoxStyle.Critical, "Crítica")
                    GoTo AvisoErr1
                ElseIf lsRetorno = -1 Then
                    GoTo AvisoErr1
                End If
            End If

            ' The payment date is optional, but a filled box must hold a valid date.
            If CRLib80.CRBiblioteca.GetTextBoxValue(txDtPagto) <> "" Then
                If Not IsDate6(txDtPagto.FormattedText) Then
                    lsRetorno = oErr.CR_Msg(22, 16, "Crítica")
                    txDtPagto.SetFocus()
                    GoTo AvisoErr1
                End If
            End If

            ' Builds the competence as yyyymm, e.g. 15/07/2023 gives "2023" + "07" = 202307, shown
            ' as 2023/07 by the mask.
            lAuxCalc = VB.Year(CDate(txDtResc.FormattedText))
            lAuxCalc2 = VB.Month(CDate(txDtResc.FormattedText))
            If Len6(lAuxCalc2) = 1 Then lAuxCalc2 = "0" + lAuxCalc2 ' Transforma mes em 01 a 09.
            lAuxCalc = lAuxCalc + lAuxCalc2

            llCompetResc = CInt(lAuxCalc)

            txCompetResc.Text = Format6(llCompetResc, "####\/##")

            lAuxDate = DT.dtIniAqs
            ' For indemnified notice the rescission date was set to the notice start, so the end
            ' is projected by the notice days, e.g. 01/03/2024 with 30 days projects to
            ' 30/03/2024.
            If chkAvisoInd.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                lAuxDate2 = DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
            Else
                lAuxDate2 = txDtResc.FormattedText
            End If

            ' Comparing one month after the acquisition start with one month before the end counts
            ' the fully elapsed months. For 10/01/2022 to 25/06/2023 it compares 10/02/2022 with
            ' 25/05/2023, which is 15 months, plus one is 16. lsAnoesDireito holds a month count
            ' here.
            lAuxDate = DateAdd6("m", 1, lAuxDate)
            lAuxDate2 = DateAdd6("m", -1, lAuxDate2)

            lsAnoesDireito = DateDiff6("m", lAuxDate, lAuxDate2)
            lsAnoesDireito = lsAnoesDireito + 1

            'INC0018722 - Avos de Ferias e Férias Proporcionais,
            'deve corrigir a quantidade de avos e o Valor, a Diferença de 16 dias
            'diminuindo os avos de Férias Vencidas.
            lAuxDate = DT.dtIniAqs
            If chkAvisoInd.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                lAuxDate2 = DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
            Else
                lAuxDate2 = txDtResc.FormattedText
            End If

            ' A value of -1 means the start and end fall in the same calendar month, so all
            ' inclusive days from the acquisition start are the remainder and no whole month
            ' counts. A value of 0 or more counts the remainder from the start's day-of-month in
            ' the month before the end. Anything lower means the end precedes the start.
            Select Case lsAnoesDireito

                Case -1
                    lsMesesDireito = DateDiff6("d", lAuxDate, lAuxDate2) + 1
                    lsAnoesDireito = 0

                Case Is >= 0
                    laAnoLocal2 = DateAdd6("m", -1, lAuxDate2)
                    laUltimoDia = CR77Lib.oLib.CR_fUltimoDiaMes(VB.Month(laAnoLocal2), VB.Year(laAnoLocal2))

                    ' The start day is clamped to that month's length, e.g. a start on the 31st
                    ' against a 30-day month anchors on the 30th. In the running example the
                    ' anchor is 10/05/2023, and 10/05 to 25/06 inclusive is 47 days.
                    If VB.Day(lAuxDate) > laUltimoDia Then
                        lAuxDate = Format6(Format6(laUltimoDia, "0#") & "/" & Format6(VB.Month(laAnoLocal2), "0#") & "/" & VB.Year(laAnoLocal2), "dd/mm/yyyy")
                    Else
                        lAuxDate = Format6(Format6(VB.Day(lAuxDate), "0#") & "/" & Format6(VB.Month(laAnoLocal2), "0#") & "/" & VB.Year(laAnoLocal2), "dd/mm/yyyy")
                    End If

                    lsMesesDireito = DateDiff6("d", lAuxDate, lAuxDate2) + 1

                Case Else
                    lsAnoesDireito = 0
                    lsMesesDireito = 0
            End Select

            ' More than 30 days is one more whole month, minus the anchor month's length: 47 days
            ' becomes 17 months with 47 - 31 = 16 days left. Since 16 is 15 or more, the total
            ' rounds up to 18 avos.
            If lsMesesDireito > 30 Then
                lsAnoesDireito = lsAnoesDireito + 1
                lsMesesDireito = lsMesesDireito - CR77Lib.oLib.CR_fUltimoDiaMes(VB.Month(CDate(lAuxDate)), VB.Year(CDate(lAuxDate)))
            End If

            If lsMesesDireito >= 15 Then lsAnoesDireito = lsAnoesDireito + 1

            ' Whole years become vencidas in steps of 12 and the rest are proporcionais: 18 gives
            ' Fix(18 / 12) = 1, so FV = 12 and FP = 6. lsMesesDireito is reused for the year
            ' count.
            lsMesesDireito = VB.Fix(lsAnoesDireito / 12) ' 12 = Número de meses em um ano
            txAvosFV.Text = lsMesesDireito * 12 ' 12 = Número de meses em um ano
            txAvosFP.Text = lsAnoesDireito - CDbl(txAvosFV.Text)

            ' With the option on, each complete acquisition year whose CR_f760047 count exceeds
            ' 180 loses all 12 of its vencidas avos. The same excess in the current period zeroes
            ' the proporcionais.
            If F_REM.F_Opcoes.DeducPAFeriasPerdido Then 'Deduzir

                lAvosDeducsNP = 0
                lAvosDeducsNAq = 0

                If CDbl(txAvosFV.Text) <> 0 Then
                    lAuxDate = DT.dtIniAqs
                    ' Each pass covers one year, from its start to the day before its anniversary,
                    ' and then moves the start to the following day.
                    For lAuxInt = 1 To CDbl(txAvosFV.Text) / 12 ' 12 = Número de meses em um ano
                        lAuxDate3 = DateAdd6("yyyy", 1, lAuxDate)
                        lAuxDate3 = DateAdd6("d", -1, lAuxDate3)
                        If oModObj.CR_f760047(DT.lCodPess, lAuxDate, lAuxDate3, 1) > 180 Then
                            lAvosDeducsNAq = lAvosDeducsNAq + 12 ' 12 = Número de meses em um ano
                        End If
                        lAuxDate = DateAdd6("d", 1, lAuxDate3)
                    Next
                End If

                If CDbl(txAvosFP.Text) <> 0 Then
                    ' The current period starts FV months after dtIniAqs, e.g. 12 avos from
                    ' 10/01/2022 covers 10/01/2023 to 09/01/2024.
                    lAuxDate = DateAdd6("m", Convert.ToDouble(txAvosFV.Text), DT.dtIniAqs)
                    lAuxDate3 = DateAdd6("yyyy", 1, lAuxDate)
                    lAuxDate3 = DateAdd6("d", -1, lAuxDate3)
                    If oModObj.CR_f760047(DT.lCodPess, lAuxDate, lAuxDate3, 1) > 180 Then
                        lAvosDeducsNP = lAvosDeducsNP + 1
                    End If
                End If

                If Not lAvosDeducsNAq = 0 Or Not lAvosDeducsNP = 0 Then
                    Call MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", MsgBoxStyle.Critical, "Crítica")
                End If

                ' With Option Strict Off the text is converted to a number for the subtraction,
                ' and the result is written back as text.
                txAvosFV.Text -= lAvosDeducsNAq
                If CDbl(txAvosFV.Text) < 0 Then txAvosFV.Text = 0

                If Not lAvosDeducsNP = 0 Then
                    txAvosFP.Text = 0
                End If

            End If


            ' When a history exists for the same period start, DirMax minus Saldo and then Antecip
            ' are taken off FV at the 2.5 factor. For example, DirMax 30 and Saldo 10 remove 8,
            ' Antecip 5 removes 2 more, and FV 12 becomes 2.0.
            If F_REM.F_fBuscaHistAqs(DT.lCodPess) <> 0 Then

                If DT.dtIniAqs = CR77Lib.HPA.dtIniAqs Then
                    lsAuxSng = CR77Lib.HPA.DirMax / 2.5 ' 2,5 = Fator para mudar Dias para Avos
                    txAvosFV.Text = Format6(CDbl(txAvosFV.Text) - (lsAuxSng - (CR77Lib.HPA.Saldo / 2.5)), "#0.0")
                    txAvosFV.Text = Format6(CDbl(txAvosFV.Text) - (CR77Lib.HPA.Antecip / 2.5), "#0.0")
                    ' A negative FV carries its deficit into FP, e.g. FV -1.5 with FP 6 gives FP
                    ' 4.5 and FV 0. FP is then clamped at zero.
                    If CDbl(txAvosFV.Text) < 0 Then
                        txAvosFP.Text = VB.Val(txAvosFP.Text) + VB.Val(txAvosFV.Text)
                        txAvosFV.Text = 0
                    End If
                    If CDbl(txAvosFP.Text) < 0 Then txAvosFP.Text = 0
                End If

            End If

            ' The vencidas reference date is the last day of the final complete period. FV 24 adds
            ' Fix((24 - 12) / 12) = 1 year to ldFimAqs before stepping back a day, while 12 or
            ' fewer uses the first period's last day.
            If CDbl(txAvosFV.Text) > 0 Then
                If CDbl(txAvosFV.Text) > 12 Then ' 12 = Número de meses em um ano
                    ldAnosAMais = VB.Fix((CDbl(txAvosFV.Text) - 12) / 12) ' 12 = Número de meses em um ano
                    lAuxDate = DateAdd6("yyyy", ldAnosAMais, ldFimAqs)
                Else
                    lAuxDate = ldFimAqs
                End If
                lAuxDate = DateAdd6("d", -1, lAuxDate)
                txFaltasFV.Text = fAvalDireito(1, CDbl(txAvosFV.Text), lAuxDate, "")
            End If

            If CDbl(txAvosFP.Text) > 0 Then
                ' Proporcionais use the projected end date still held in lAuxDate2 from the avos
                ' block above.
                txFaltasFP.Text = fAvalDireito(2, CDbl(txAvosFP.Text), lAuxDate2, "")
            End If

            ' 13th-salary avos run from 1 January of the notice start year (or of the rescission
            ' year without notice) to the projected end. If admission is later than that 1
            ' January, they run from admission instead.
            If chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                lAuxDate = Format6("01/01/" & VB.Year(CDate(txDtIniAvi.FormattedText)), "dd/mm/yyyy")
            Else
                lAuxDate = Format6("01/01/" & VB.Year(CDate(txDtResc.FormattedText)), "dd/mm/yyyy")
            End If
            If DateDiff6("d", DT.dtAdmis, lAuxDate) < 0 Then
                lAuxDate = DT.dtAdmis
            End If
            If chkAvisoInd.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                lAuxDate2 = DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
            Else
                lAuxDate2 = txDtResc.FormattedText
            End If

            ' Counts whole months strictly between the first and last month: 01/01/2023 to
            ' 20/07/2023 compares 01/02 with 20/06, which is 4 months, plus one is 5. Negative
            ' results clamp to 0.
            lsAnoesDireito = DateDiff6("m", DateAdd6("m", 1, lAuxDate), DateAdd6("m", -1, lAuxDate2)) + 1
            If lsAnoesDireito < 0 Then lsAnoesDireito = 0
            ' Within one calendar month only the inclusive day count matters, and 15 or more days
            ' earns one avo.
            If VB.Month(CDate(lAuxDate)) = VB.Month(CDate(lAuxDate2)) And VB.Year(CDate(lAuxDate)) = VB.Year(CDate(lAuxDate2)) Then
                'Quando as datas são do mesmo mês
                lsMesesDireito = VB.Day(CDate(lAuxDate2)) - VB.Day(CDate(lAuxDate)) + 1

                If lsMesesDireito > 30 Then
                    lsAnoesDireito = lsAnoesDireito + 1
                    lsMesesDireito = lsMesesDireito - 30
                End If

                If lsMesesDireito > 30 Then
                    lsAnoesDireito = lsAnoesDireito + 1
                    lsMesesDireito = lsMesesDireito - 30
                End If

                If lsMesesDireito >= 15 Then lsAnoesDireito = lsAnoesDireito + 1

            Else
                'Quando as datas são de meses diferentes

                lsMesesDireito = CR77Lib.oLib.CR_fUltimoDiaMes(VB.Month(CDate(lAuxDate)), VB.Year(CDate(lAuxDate)))

                ' Across months, the first month earns an avo when 15 or more days remain from the
                ' start inclusive, and the last month earns one when the end day is 15 or more. In
                ' the example, January's 31 days and July's day 20 raise 5 to 7.
                lAuxInt = CShort(lsMesesDireito - VB.Day(CDate(lAuxDate)) + 1)
                If lAuxInt >= 15 Then lsAnoesDireito = lsAnoesDireito + 1

                lAuxInt = VB.Day(CDate(lAuxDate2))

                ' An end on day 31 counts as one extra avo, with 1 day left over for the 15-day
                ' test.
                If lAuxInt > 30 Then
                    lsAnoesDireito = lsAnoesDireito + 1
                    lAuxInt = lAuxInt - 30
                End If

                If lAuxInt > 30 Then
                    lsAnoesDireito = lsAnoesDireito + 1
                    lAuxInt = lAuxInt - 30
                End If

                If lAuxInt >= 15 Then lsAnoesDireito = lsAnoesDireito + 1 '15 apos o dia 30

            End If

            ' Absence avos are subtracted, and the paid-13th check made, only when
            ' CR_fAvosAfastamento returns True; a False result sets the 13th avos to 0. The
            ' absence window ends on the rescission date, not on the projected one.
            lDiasDeAfast = 0
            If CR77Lib.oFAD.CR_fAvosAfastamento(DT.lCodPess, lAuxDate, CStr(CDate6(txDtResc.FormattedText)), lsAvosAfast, lDiasDeAfast) Then
                lsAnoesDireito = lsAnoesDireito - lsAvosAfast
                If lsAnoesDireito < 0 Then lsAnoesDireito = 0

                If lsAnoesDireito > 0 Then
                    If chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                        ' Competences are built as integers yyyy01 and yyyy12, e.g. 202301 and
                        ' 202312, for the year of the notice start or of the rescission.
                        lAuxInteger = VB.Year(CDate(txDtIniAvi.FormattedText)) & "01"
                        liCompetenciaFim = VB.Year(CDate(txDtIniAvi.FormattedText)) & "12"
                        lsMesDataResc = VB.Month(CDate(txDtIniAvi.FormattedText))
                    Else
                        lAuxInteger = VB.Year(CDate(txDtResc.FormattedText)) & "01"
                        liCompetenciaFim = VB.Year(CDate(txDtResc.FormattedText)) & "12"
                        lsMesDataResc = VB.Month(CDate(txDtResc.FormattedText))
                    End If

                    ' When a 13th calculation already exists in that year, the user decides. A
                    ' December exit with notice whose projected end reaches 15 January or later
                    ' may get exactly 1 avo, and every other case may be zeroed. Answering No
                    ' keeps the computed count, and lAuxDate is reused for the message text.
                    If F_Main.oREMObj.REM_fTemCalculo(CR77Lib.P_EmpTpFolha, DT.lCodPess, lAuxInteger, 4, 2, liCompetenciaFim) Then 'Verifica se existe 13SSalario Pago na Data de Resc
                        lAuxDate = "Detectado pagamento de 13. Salario."
                        If lsMesDataResc = 12 Then
                            If VB.Month(CDate(lAuxDate2)) = 1 And VB.Day(CDate(lAuxDate2)) >= 15 And chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                                lAuxDate = lAuxDate & " Em função do aviso prévio será gerado 1(um) avo de 13. Salário! Confirma?"
                                If MsgBox6(lAuxDate, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                                    lsAnoesDireito = 1
                                End If
                            Else
                                lAuxDate = lAuxDate & " Avos de 13. Salário serão zerados! Confirma?"
                                If MsgBox6(lAuxDate, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                                    lsAnoesDireito = 0
                                End If
                            End If
                        Else
                            lAuxDate = lAuxDate & " Avos de 13. Salário serão zerados! Confirma?"
                            If MsgBox6(lAuxDate, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                                lsAnoesDireito = 0
                            End If
                        End If

                    End If
                End If
                txAvos13.Text = lsAnoesDireito
            Else
                txAvos13.Text = 0
            End If

            If chkAvisoInd.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked Then
                lAuxDate2 = DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
            Else
                lAuxDate2 = txDtResc.FormattedText
            End If

            ' Service months count month boundaries from admission to the projected end. One month
            ' is then added when the rescission day minus the admission day is 15 or more. For
            ' example, admission 05/03/2020 and rescission 25/06/2023 give 39, then 25 - 5 = 20
            ' adds one, for 40.
            lsAnoesDireito = DateDiff6("m", DT.dtAdmis, lAuxDate2)
            If lsAnoesDireito < 0 Then lsAnoesDireito = 0

            lAuxInt = VB.Day(CDate(DT.dtAdmis))
            ' An admission day beyond the rescission month's length is compared as that month's
            ' last day, e.g. the 31st becomes the 30th.
            If lAuxInt > CR77Lib.oLib.CR_fUltimoDiaMes(VB.Month(CDate(txDtResc.FormattedText)), VB.Year(CDate(txDtResc.FormattedText))) Then
                lAuxInt = CR77Lib.oLib.CR_fUltimoDiaMes(VB.Month(CDate(txDtResc.FormattedText)), VB.Year(CDate(txDtResc.FormattedText)))
            End If

            lsMesesDireito = VB.Day(CDate(txDtResc.FormattedText)) - lAuxInt
            If lsMesesDireito >= 15 Then lsAnoesDireito = lsAnoesDireito + 1

            txTServico.Text = lsAnoesDireito
            ' Days left on a fixed-term contract come from the contract end when it is not yet
            ' past, otherwise from the extension end. For example, rescission 10/05 and end 30/05
            ' give 20, and when both dates are past or empty the box stays 0.
            txDiasFimCtr.Text = 0

            If DT.dtTCtr <> "" Then
                lsMesesDireito = DateDiff6("d", txDtResc.FormattedText, DT.dtTCtr)
                If lsMesesDireito >= 0 Then
                    txDiasFimCtr.Text = lsMesesDireito
                Else
                    If DT.dtTProCtr <> "" Then
                        lsMesesDireito = DateDiff6("d", txDtResc.FormattedText, DT.dtTProCtr)
                        If lsMesesDireito >= 0 Then txDiasFimCtr.Text = lsMesesDireito
                    End If
                End If
            Else
                If DT.dtTProCtr <> "" Then
                    lsMesesDireito = DateDiff6("d", txDtResc.FormattedText, DT.dtTProCtr)
                    If lsMesesDireito >= 0 Then txDiasFimCtr.Text = lsMesesDireito
                End If
            End If

            ' Each of the four date boxes gets its weekday caption, including the notice and
            ' payment boxes when they are empty.
            lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtIniAvi.FormattedText, DT.lCodPess)
            lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtFimAvi.FormattedText, DT.lCodPess)
            lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess)
            lblDiaSemRes.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtResc.FormattedText, DT.lCodPess)

            ' In edit mode 2, a change to any stored notice or rescission value while a rescission
            ' calculation already exists asks whether to stop. Invalid notice dates compare as
            ' empty strings, and answering Yes returns False.
            If lfModoEdicao = 2 Then

                If IsDate6(txDtIniAvi.FormattedText) Then
                    lAuxDate2 = CDate6(txDtIniAvi.FormattedText)
                Else
                    lAuxDate2 = ""
                End If
                If IsDate6(txDtFimAvi.FormattedText) Then
                    lAuxDate3 = CDate6(txDtFimAvi.FormattedText)
                Else
                    lAuxDate3 = ""
                End If

                If oSelRsc.InicAvisoPrevio <> lAuxDate2 Or oSelRsc.FimAvisoPrevio <> lAuxDate3 Or oSelRsc.NroDiasAviso <> VB.Val(txDias.Text) Or oSelRsc.DataRescisao <> CDate6(txDtResc.FormattedText) Or oSelRsc.AvisoIndenizado <> chkAvisoInd.Value Or (oSelRsc.CausaRescisao <> txCausaResc.Text) Then
                    If F_Main.oREMObj.REM_fTemCalculoRescisao(CR77Lib.P_EmpTpFolha, DT.lCodPess, 2, llDtAquisicoes) = True Then
                        lAuxDate = "Já existe um cálculo de rescisão, a alteração de qualquer dado da rescisão poderá estabelecer"
                        lAuxDate = lAuxDate & " um conflito entre programação e cálculo. O ideal é interromper a edição e cancelar o cálculo"
                        lAuxDate = lAuxDate & " de rescisão antes de retornar à edição desta programação. Interrompe Processo?"

                        If MsgBox6(lAuxDate, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Alteração Dados Rescisão") = MsgBoxResult.Yes Then
                            GoTo AvisoErr1
                        End If
                    End If
                End If

            End If

            ' The success exit returns True with all fields filled and clears lfLoading.
            lfPresetDeRescisaoTeste = True
            lfLoading = False
            Exit Function
        End If

' Every failed check, declined prompt and runtime error arrives here. The form switches SSTab1 to
' tab 1 and returns False, keeping any fields already rewritten.
AvisoErr1:
        SSTab1.Tab = 1
        lfPresetDeRescisaoTeste = False
        lfLoading = False
    End Function
End Class
