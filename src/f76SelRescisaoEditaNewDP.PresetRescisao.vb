' Validates the termination being edited and fills the form's vacation, 13th-salary, service-time
' and contract-end fields before the data is confirmed. Control runs from the required-field and
' stability checks, through the competence month and the standard split of vested (FV) and
' proportional (FP) vacation avos, to the 13th-salary avos, months of service, contract-end days
' and weekday captions. When CustomID is "CST1234XYZ", the FV/FP work is done instead by the block
' at rotina_Zentatra, which jumps back through StackPrint. Every abort and every runtime error
' goes through Exit_PresetDeRescisao, which returns 0 and shows tab 1. The form-level flag
' lfLoading is held True during the calculation.
Imports VBLibrary

Partial Friend Class f76SelRescisaoEditaNewDP
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Executa as validações e os cálculos de avos (férias vencidas, férias proporcionais, 13. salário e tempo de serviço)
    ''' da rescisão que está em edição, antes da confirmação das informações.
    ''' </summary>
    ''' <returns>
    ''' -1 quando os dados foram validados; 0 caso contrário.
    ''' </returns>
    Private Function lfPresetDeRescisao() As Short

        '-----------------
        'DECLARAÇÃO PADRÃO
        '-----------------

        'DECLARACAO DE VARIAVEIS LOCAIS
        '------------------------------
        Dim YY_str As String = ""
        Dim MM_str As String = ""
        Dim LoopMov As Short
        Dim Limite As Single
        ' LaborFixa only holds return codes from messages and lookups, and it is overwritten by
        ' each check in turn.
        Dim LaborFixa As Short
        Dim DiffMes As Single
        Dim DiffDia As Single
        Dim MesesFVPerdidos As Short
        Dim dTotal As Double
        Dim oTotal As Double
        Dim iMes As Short
        Dim iMesesSusp As Short
        Dim StMV As Short
        Dim sMotivoAfast As String = ""
        Dim sTipoEstab As String = ""
        Dim Sts As String = ""
        Dim Est As Boolean
        Dim nLoopIter As Short
        ' This stack stands in for GoSub/Return. A 1 is pushed before jumping to rotina_Zentatra,
        ' and popping it jumps back to lb_retorno_zentatra.
        Dim StackPrint As New Stack(Of Integer)
        Dim lFaltasAFixaFVNaoGozados As Short
        Dim lFaltasAFixaFPNaoGozados As Short
        Dim dtComp As Object
        Dim dtFimPerAqs As Object
        Dim flg_FimPerAquisitivo As Boolean
        Dim sdtIniPerAqs As Object
        Dim sdtFimPerAqs As Object
        Dim gfRet As Boolean
        Dim MovAtual_K As Object
        Dim YY010101_Int As Integer
        Dim YY123112_Int As Integer
        Dim flg_CodFolha As Integer
        Dim LDTIniAvi As Object
        Dim LDTFimAvi As Object
        Dim sSQL As String = ""
        Dim sAuxTmp As String = ""
        Dim RegTotal As ADODB.Recordset
        Dim RegAux As ADODB.Recordset
        Dim sDtIniZentatra As String
        Dim dtCompAux As Object
        Dim InicAFixo As Object
        Dim FimAFixo As Object
        Dim RetAFixo As Object
        Dim llAvosFVGozados As Short
        Dim llAvosFPGozados As Short
        Dim lAvosTotalFV As Short
        Dim lAvosTotalFP As Short
        Dim llFaltasFVGozados As Short
        Dim llFaltasFPGozados As Short
        Dim llFaltasTotalFVGozados As Short
        Dim llFaltasTotalFPGozados As Short

        '-----------------
        'INÍCIO DO PROGRAM
        '-----------------
        On Error GoTo Exit_PresetDeRescisao

        'VALIDAÇÃO SE EXISTE MOTIVO DE DEMISSÃO
        If Me.txCausaResc.Text = "" Then
            ' Leaves at once, before lfLoading is set, so the function returns its default 0
            ' without running the exit block.
            LaborFixa = CR77Lib.oErr.CR_Msg(166, 16, "Crítica")
            Exit Function
        End If
        '-------------------------------------------------------------------------------
        'VALIDAÇÃO SE TEM MATRICULA
        '--------------------------
        If F_REM.F_rscMatricula = 0 Then
            LaborFixa = CR77Lib.oErr.CR_Msg(247, 16, "Crítica: Colaborador")
            GoTo Exit_PresetDeRescisao
        End If

        '--------------------------------------------------------------------------------
        F_REM.F_sGetDatasPess(DT)
        ' ldInIAqs and ldFimAqs are form-level values; ldFimAqs (start plus one year) is later the
        ' base for the vested-period end date.
        ldInIAqs = DT.dtIniAqs
        ldFimAqs = VB6VariantMethods.DateAdd6("yyyy", 1, ldInIAqs)
        Me.txAdmis.Text = VB6Methods.Format6(DT.dtAdmis, "dd/mm/yyyy", 0, 0)
        Me.txIniAqs.Text = ldInIAqs

        ' A missing admission date formats to an empty string, so this also catches an absent
        ' date.
        If Me.txAdmis.Text = "" Then
            LaborFixa = CR77Lib.oErr.CR_Msg(247, 16, "Crítica: Colaborador")
            GoTo Exit_PresetDeRescisao
        End If

        If Me.txIniAqs.Text = "" Then
            LaborFixa = CR77Lib.oErr.CR_Msg(247, 16, "Crítica: Colaborador")
            GoTo Exit_PresetDeRescisao
        End If

        'VALIDAÇÃO SE TEM DATA, NÚMERO DE DIAS DO AVISO PRÉVIO ENTRE OUTROS.
        'INÍCIO
        '------

        lfLoading = True

        ' Notice checks run only when the notice box is ticked, and they derive txDtResc from the
        ' notice dates.
        If Me.chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked Then

            If Not VB6Methods.IsNumeric6(Me.txDias.Text) Or Val(Me.txDias.Text) = 0 Then
                LaborFixa = CR77Lib.oErr.CR_Msg(24, 16, "Crítica: Dias de Aviso")
                Me.txDias.SetFocus()
                GoTo Exit_PresetDeRescisao
            End If

            If Not VB6Methods.IsDate6(Me.txDtIniAvi.FormattedText) Then
                LaborFixa = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                Me.txDtIniAvi.SetFocus()
                GoTo Exit_PresetDeRescisao
            End If

            If VB6VariantMethods.DateDiff6("d", Me.txAdmis.Text, Me.txDtIniAvi.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
                LaborFixa = CR77Lib.oErr.CR_Msg(158, 16, "Crítica")
                Me.txDtIniAvi.SetFocus()
                GoTo Exit_PresetDeRescisao
            End If

            ' With indemnified notice, the termination and notice end both equal the notice start;
            ' otherwise 30 days from 01/06 gives an end and termination of 30/06.
            If Me.chkAvisoInd.Value Then
                Me.txDtResc.Text = Me.txDtIniAvi.FormattedText
                Me.txDtFimAvi.Text = Me.txDtIniAvi.FormattedText
            Else
                Me.txDtFimAvi.Text = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 1, Me.txDtIniAvi.FormattedText)
                Me.txDtResc.Text = Me.txDtFimAvi.FormattedText
            End If

        End If

        ' txDtResc must be a valid date from here on, because every later CDate on it assumes so.
        If Not VB6Methods.IsDate6(Me.txDtResc.FormattedText) Then
            LaborFixa = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            Me.txDtResc.SetFocus()
            GoTo Exit_PresetDeRescisao
        End If

        ' The stability lookup uses the notice start when there is one, otherwise the termination
        ' date.
        If VB6Methods.IsDate6(Me.txDtIniAvi.FormattedText) Then
            LaborFixa = CR77Lib.oModObj.CR_fSePessTemEstab(DT.lCodPess, Me.txDtIniAvi.FormattedText, sMotivoAfast)

        Else
            LaborFixa = CR77Lib.oModObj.CR_fSePessTemEstab(DT.lCodPess, Me.txDtResc.FormattedText, sMotivoAfast)
        End If
        ' Codes 1 to 11 only choose the label for the prompt; 11 shows the absence reason on its
        ' own.
        If LaborFixa = 1 Then
            sTipoEstab = "Dirigente Sindical"
        ElseIf LaborFixa = 2 Then
            sTipoEstab = "Integrante CIPA"
        ElseIf LaborFixa = 3 Then
            sTipoEstab = "Afastamento (" & sMotivoAfast & ")"
        ElseIf LaborFixa = 4 Then
            sTipoEstab = "Estabilidade I - Vias de Aposentadoria"
        ElseIf LaborFixa = 5 Then
            sTipoEstab = "Estabilidade II - Vias de Aposentadoria"
        ElseIf LaborFixa = 6 Then
            sTipoEstab = "Estabilidade I - Eleições Diretoria"
        ElseIf LaborFixa = 7 Then
            sTipoEstab = "Estabilidade II - Eleições Diretoria"
        ElseIf LaborFixa = 8 Then
            sTipoEstab = "Estabilidade I - Retorno Férias"
        ElseIf LaborFixa = 9 Then
            sTipoEstab = "Estabilidade II - Retorno Férias"
        ElseIf LaborFixa = 10 Then
            sTipoEstab = "Estabilidade  - Licença Casamento"
        ElseIf LaborFixa = 11 Then
            sTipoEstab = sMotivoAfast

        End If
        ' Any stability code of 1 or more needs a Yes answer to go on, -1 aborts, and 0 passes
        ' silently.
        If LaborFixa >= 1 Then
            LaborFixa = CR77Lib.oErr.CR_Msg(248, (45 + 247), "Crítica - " & sTipoEstab)
            If LaborFixa = System.Windows.Forms.DialogResult.Yes Then
                GoTo lb_continua_main
            End If
            GoTo Exit_PresetDeRescisao
        ElseIf LaborFixa = -1 Then
            GoTo Exit_PresetDeRescisao
        End If

lb_continua_main:

        ' Same date choice as the stability lookup; a return of 1 asks for confirmation, and any
        ' other value continues.
        If VB6Methods.IsDate6(Me.txDtIniAvi.FormattedText) Then
            LaborFixa = CR77Lib.oModObj.CR_fSePessTemFerias(DT.lCodPess, Me.txDtIniAvi.FormattedText)

        Else
            LaborFixa = CR77Lib.oModObj.CR_fSePessTemFerias(DT.lCodPess, Me.txDtResc.FormattedText)
        End If
        If LaborFixa = 1 Then
            Sts = "Colaborador ainda não retornou de férias! Continua?"
            If VB6Methods.MsgBox6(Sts, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") <> MsgBoxResult.Yes Then
                GoTo Exit_PresetDeRescisao
            End If
        End If

        LaborFixa = CR77Lib.oModObj.CR_fSePessDeficFisico(DT.lCodPess)
        If LaborFixa = 1 Then
            ' Only a return of 6 from the message continues; anything else aborts, as does a
            ' lookup result of -1.
            LaborFixa = CR77Lib.oErr.CR_Msg(499 + 66, (276 + 16), "Crítica")
            If LaborFixa = 6 Then
                GoTo lb_continua_1
            End If
            GoTo Exit_PresetDeRescisao
        ElseIf LaborFixa = -1 Then
            GoTo Exit_PresetDeRescisao
        End If
lb_continua_1:

        '20/05/2014 - INÍCIO
        If CR77LibLogin.ZENTATRA.CustomID = "CST0008" Then
            ' For CustomID "CST0008" a return of 1 blocks the termination outright, with no option
            ' to continue.
            LaborFixa = CR77Lib.oModObj.CR_fSePessChefe(DT.lCodPess)
            If LaborFixa = 1 Then
                Call VB6Methods.MsgBox6("Colaborador ocupa cargo de chefia!", MsgBoxStyle.Critical, "Crítica")
                GoTo Exit_PresetDeRescisao
            ElseIf LaborFixa = -1 Then
                GoTo Exit_PresetDeRescisao
            End If
        End If
        '20/05/2014 - FIM
        '-----------------


        'ESTABILIDADE ACORDADA EM CONVENÇÃO COLETIVA DE TRABALHO
        'TABELA REM_MOVTO - INÍCIO

        If Me.chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked Then
            ' With indemnified notice the check date is pushed to termination plus notice days
            ' minus one.
            If Me.chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbChecked Then
                dtComp = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 1, Me.txDtResc.FormattedText)
            Else
                dtComp = Me.txDtResc.FormattedText
            End If

            ' The return value is not read here, so the flow goes on whatever this finds.
            CR77Lib.oModObj.CR_f77SePessTemEstabilidadeCCT(DT.lCodPess, dtComp, Me.chkAvisoInd.Value)
        End If

        'ESTABILIDADE ACORDADA EM CONVENÇÃO COLETIVA DE TRABALHO
        'TABELA REM_MOVTO - FIM
        '-------------------------

        'VALIDAÇÃO DE DADOS DA ÁREA DE RECIBO
        'INÍCIO
        '------

        If CRLib80.CRBiblioteca.GetTextBoxValue(txDtPagto) <> "" Then
            If Not VB6Methods.IsDate6(Me.txDtPagto.FormattedText) Then
                LaborFixa = CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                Me.txDtPagto.SetFocus()
                GoTo Exit_PresetDeRescisao
            End If
        End If

        ' Builds the YYYYMM competence, zero-padding the month; 15/08/2023 gives "202308", shown
        ' as "2023/08".
        YY_str = CStr(Year(CDate(Me.txDtResc.FormattedText)))
        MM_str = CStr(Month(CDate(Me.txDtResc.FormattedText)))
        If VB6Methods.Len6(MM_str) = 1 Then MM_str = "0" & MM_str
        YY_str = YY_str & MM_str

        llCompetResc = YY_str
        Me.txCompetResc.Text = VB6Methods.Format6(llCompetResc, "####\/##", 0, 0)


        '-----------------------------------------------------------------------------------
        'TESTE ZENTATRA
        If CR77LibLogin.ZENTATRA.CustomID = "CST1234XYZ" Then
            ' The pushed 1 is the return marker. The block at rotina_Zentatra replaces the
            ' standard vacation-share calculation, then resumes at the 13th-salary section.
            StackPrint.Push(1)
            ' Skips the standard FV/FP calculation; after the loop, the pop of this 1 resumes at
            ' lb_retorno_zentatra.
            GoTo rotina_Zentatra
        End If
        '-----------------------------------------------------------------------------------

        sdtIniPerAqs = DT.dtIniAqs

        ' With indemnified notice the counting end date includes the projected notice days.
        If Me.chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbChecked Then
            dtComp = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 1, Me.txDtResc.FormattedText)
        Else
            dtComp = Me.txDtResc.FormattedText
        End If

        ' Moving the start forward and the end back one month makes DateDiff count only whole
        ' months; the +1 corrects for the shift.
        sdtIniPerAqs = VB6VariantMethods.DateAdd6("m", 1, sdtIniPerAqs)
        dtComp = VB6VariantMethods.DateAdd6("m", -1, dtComp)
        DiffMes = VB6VariantMethods.DateDiff6("m", sdtIniPerAqs, dtComp, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        DiffMes = DiffMes + 1

        ' Both the start and the end are reset to their real values before the leftover days are
        ' measured.
        sdtIniPerAqs = DT.dtIniAqs

        If Me.chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbChecked Then
            dtComp = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 1, Me.txDtResc.FormattedText)
        Else
            dtComp = Me.txDtResc.FormattedText
        End If

        ' Example: start 10/03/2023, end 25/08/2023 gives 4 months, then the leftover days from
        ' 10/07 to 25/08 are 47; that exceeds 30, so it becomes 5 months and 16 days, and 16 is 15
        ' or more, giving 6 avos.
        Select Case DiffMes
            ' -1 means the end falls within a month of the start, as with 10/03 to 20/03, so only
            ' the days are counted (11) and there are no whole months.
            Case Is = -1

                DiffDia = VB6VariantMethods.DateDiff6("d", sdtIniPerAqs, dtComp, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                DiffMes = 0
            Case Is >= 0
                MovAtual_K = VB6VariantMethods.DateAdd6("m", -1, dtComp)

                ' The start day is clamped to the last day of the month before the end, so a start
                ' on the 31st still makes a valid date in shorter months.
                DiffDia = CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(MovAtual_K)), Year(CDate(MovAtual_K)))

                If DateAndTime.Day(CDate(sdtIniPerAqs)) > DiffDia Then
                    sdtIniPerAqs = VB6Methods.Format6(VB6Methods.Format6(DiffDia, "0#", 0, 0) & "/" & VB6Methods.Format6(Month(CDate(MovAtual_K)), "0#", 0, 0) & "/" & Year(CDate(MovAtual_K)), "dd/mm/yyyy", 0, 0)
                Else
                    sdtIniPerAqs = VB6Methods.Format6(VB6Methods.Format6(DateAndTime.Day(CDate(sdtIniPerAqs)), "0#", 0, 0) & "/" & VB6Methods.Format6(Month(CDate(MovAtual_K)), "0#", 0, 0) & "/" & Year(CDate(MovAtual_K)), "dd/mm/yyyy", 0, 0)
                End If

                DiffDia = VB6VariantMethods.DateDiff6("d", sdtIniPerAqs, dtComp, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                '-------------------------------------
            Case Else
                DiffMes = 0
                DiffDia = 0

        End Select
        '-------------------------------------
        If DiffDia > 30 Then
            DiffMes = DiffMes + 1
            DiffDia = DiffDia - CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(sdtIniPerAqs)), Year(CDate(sdtIniPerAqs)))
        End If

        ' Half a month (15 days or more) counts as a full avo.
        If DiffDia >= 15 Then
            DiffMes = DiffMes + 1
        End If

        ' IdSuspContrato is form-level and is reused by the later checks; avos are only lost when
        ' it returns 1, otherwise MesesFVPerdidos stays 0.
        IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, DT.dtIniAqs, dtComp)

        If IdSuspContrato = 1 Then
            MesesFVPerdidos = CR77Lib.oModObj.CR_f77NroAvosPerdSuspContr(DT.lCodPess, DT.dtIniAqs, dtComp)
        End If

        DiffMes = DiffMes - MesesFVPerdidos

        '-------------------------------------

        DiffDia = Fix(DiffMes / 12)
        Me.txAvosFV.Text = CStr(DiffDia * 12)
        Me.txAvosFP.Text = DiffMes - Me.txAvosFV.Text
        'OBTER AVOS DE FÉRIAS GOZADOS ATÉ INÍCIO PERIODO AQUISITIVO ATUAL
        flg_FimPerAquisitivo = False

        '************* SQL PARA SISTEMA DE FÉRIAS ***************************
        sSQL = "SELECT * FROM HIST_FERIAS_AQS"
        ' The person code is concatenated straight into the SQL; the DESC order puts the latest
        ' acquisition period first.
        sSQL = sSQL & " WHERE hfaCodPessoa=" & DT.lCodPess
        sSQL = sSQL & " ORDER BY hfaInicPerAquisitivo DESC"

        RegTotal = CR77LibLogin.ZENTATRA.BDConexao.Execute(sSQL, , 0)
        If Not RegTotal.EOF Then
            ' Only the latest row is tested: when its end differs from start plus one year minus
            ' one day and its start is the current acquisition start, the vacation-taken history
            ' is read.
            If VB6VariantMethods.DateAdd6("d", -1, VB6VariantMethods.DateAdd6("yyyy", 1, RegTotal.Fields("hfaInicPerAquisitivo").Value)) <> RegTotal.Fields("hfaFimPerAquisitivo").Value And VB6Methods.CDate6(DT.dtIniAqs) = RegTotal.Fields("hfaInicPerAquisitivo").Value Then
                '================================================================================================================================
                '               SQL PARA SISTEMA DE FÉRIAS 
                '================================================================================================================================
                sSQL = "SELECT * FROM HIST_FERIAS_GOZO"
                sSQL = sSQL & " WHERE hfgCodPessoa=" & DT.lCodPess
                sSQL = sSQL & " ORDER BY hfgInicPerAquisitivo DESC, hfgNroPeriodoGozo DESC"

                RegAux = CR77LibLogin.ZENTATRA.BDConexao.Execute(sSQL, , 0)

                If Not RegAux.EOF Then
                    ' The flag is set only when taken-vacation rows exist; only the first (latest)
                    ' row of each recordset is used below.
                    flg_FimPerAquisitivo = True
                End If
            End If
        End If

        'OBTER AVOS DE FÉRIAS GOZADOS ENTRE INÍCIO PERIODO AQUISITIVO ATUAL E DATA DO EVENTO
        If flg_FimPerAquisitivo Then
            If RegAux.Fields("hfgAbonoPecuniario").Value = 0 Then

                ' Days are turned into avos at 2.5 days each; 15 taken plus 15 balance gives 6 + 6
                ' = 12.
                dTotal = (RegAux.Fields("hfgDiasGozados").Value / 2.5) + (CR77Lib.oLib.CR_fFormataValor(RegTotal.Fields("hfaDiasSaldo").Value) / 2.5)
            Else
                ' With a cash allowance the days taken are scaled by 3/2 before conversion; 20
                ' days gives Fix(30 / 2.5) = 12.
                dTotal = Fix((RegAux.Fields("hfgDiasGozados").Value / 2) * 3 / 2.5) + (CR77Lib.oLib.CR_fFormataValor(RegTotal.Fields("hfaDiasSaldo").Value) / 2.5)


            End If
            ' With no vested avos, FP 5 and dTotal 3.6 give FP 5 - 3 = 2; when dTotal exceeds FP,
            ' the difference is taken the other way using Fix(dTotal + 1).
            If CDbl(Me.txAvosFV.Text) = 0 Then
                If dTotal > CDbl(Me.txAvosFP.Text) Then
                    Me.txAvosFP.Text = CStr(Fix(dTotal + 1) - Fix(Me.txAvosFP.Text))
                    Me.txAvosFV.Text = 0
                Else
                    Me.txAvosFP.Text = CStr(Fix(Me.txAvosFP.Text) - Fix(dTotal))
                    Me.txAvosFV.Text = 0
                End If
            Else
                ' The total earned avos less those taken becomes FP, and FV holds the taken avos.
                Me.txAvosFP.Text = Val(Me.txAvosFV.Text) + Val(Me.txAvosFP.Text) - dTotal
                Me.txAvosFV.Text = dTotal 'para que possa perder os avos gozados do periodo aquisitivo atual
            End If
        Else
            flg_FimPerAquisitivo = False
        End If
        CR77Lib.CR_ReleaseObject(RegAux)
        CR77Lib.CR_ReleaseObject(RegTotal)


        'qdo. nao goza férias 
        If ((F_REM.F_Opcoes.DeducPAFeriasPerdido) And flg_FimPerAquisitivo = False) Then

            lFaltasAFixaFVNaoGozados = 0
            lFaltasAFixaFPNaoGozados = 0
            sAuxTmp = ""
            'QTDE AVOS AFASTAMENTO FIXO 
            If CDbl(Me.txAvosFV.Text) <> 0 Then
                'Para avos de Ferias Vencida
                MovAtual_K = DT.dtIniAqs
                ' Each full 12-avo period is checked over its own one-year window, and a result
                ' above 180 removes all 12 avos of that year.
                For nLoopIter = 1 To CDbl(Me.txAvosFV.Text) / 12
                    sdtFimPerAqs = VB6VariantMethods.DateAdd6("yyyy", 1, MovAtual_K)
                    sdtFimPerAqs = VB6VariantMethods.DateAdd6("d", -1, sdtFimPerAqs)
                    IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, MovAtual_K, sdtFimPerAqs)

                    If IdSuspContrato = 1 Then
                        ' During a suspension the window end is replaced by the end returned
                        ' through sAuxTmp, and the next window starts the day after it.
                        LaborFixa = CR77Lib.oModObj.CR_f77DeterFimPerAqs(DT.lCodPess, MovAtual_K, sdtFimPerAqs, sAuxTmp)
                        sdtFimPerAqs = sAuxTmp
                    End If

                    If CR77Lib.oModObj.CR_f760047(DT.lCodPess, MovAtual_K, sdtFimPerAqs, 1) > 180 Then
                        lFaltasAFixaFVNaoGozados = lFaltasAFixaFVNaoGozados + 12
                    End If

                    MovAtual_K = VB6VariantMethods.DateAdd6("d", 1, sdtFimPerAqs) 'pega o retorno e soma mais um dia
                Next
            End If

            If CDbl(Me.txAvosFP.Text) <> 0 Then
                'Para avos de Ferias Proporcional

                If CDbl(Me.txAvosFV.Text) <> 0 And IdSuspContrato = 1 Then

                    MovAtual_K = VB6VariantMethods.DateAdd6("d", 1, sAuxTmp)
                Else
                    MovAtual_K = VB6VariantMethods.DateAdd6("m", Convert.ToDouble(Me.txAvosFV.Text), DT.dtIniAqs)
                End If
                sdtFimPerAqs = VB6VariantMethods.DateAdd6("yyyy", 1, MovAtual_K)
                sdtFimPerAqs = VB6VariantMethods.DateAdd6("d", -1, sdtFimPerAqs)
                If CR77Lib.oModObj.CR_f760047(DT.lCodPess, MovAtual_K, sdtFimPerAqs, 1) > 180 Then
                    lFaltasAFixaFPNaoGozados = lFaltasAFixaFPNaoGozados + 1
                End If
            End If

            If lFaltasAFixaFVNaoGozados <> 0 Or lFaltasAFixaFPNaoGozados <> 0 Then
                Call VB6Methods.MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", MsgBoxStyle.Critical, "Crítica")
            End If

            Me.txAvosFV.Text = CStr(CDbl(Me.txAvosFV.Text) - lFaltasAFixaFVNaoGozados)
            If CDbl(Me.txAvosFV.Text) < 0 Then
                Me.txAvosFV.Text = 0
            End If
            ' Any loss in the proportional window zeroes all FP avos, while FV is reduced by 12
            ' for each lost year and floored at 0.
            If lFaltasAFixaFPNaoGozados <> 0 Then
                Me.txAvosFP.Text = 0
            End If
        End If 'deduzir direitos perdidos

        'Revisão de Saldos de férias
        If F_REM.F_fBuscaHistAqs(DT.lCodPess) And Not flg_FimPerAquisitivo Then
            If DT.dtIniAqs = CR77Lib.HPA.dtIniAqs Then
                ' With DirMax 30 and Saldo 15 the limit is 12 avos, so FV drops by 12 - 6 = 6,
                ' then by Antecip / 2.5.
                Limite = CR77Lib.HPA.DirMax / 2.5
                Me.txAvosFV.Text = VB6Methods.Format6(CDbl(Me.txAvosFV.Text) - (Limite - (CR77Lib.HPA.Saldo / 2.5)), "#0.0", 0, 0)
                Me.txAvosFV.Text = VB6Methods.Format6(CDbl(Me.txAvosFV.Text) - (CR77Lib.HPA.Antecip / 2.5), "#0.0", 0, 0)
                ' A negative FV is carried into FP, and FP is then floored at 0.
                If CDbl(Me.txAvosFV.Text) < 0 Then
                    Me.txAvosFP.Text = VB6Methods.Format6(CDbl(Me.txAvosFP.Text) + CDbl(Me.txAvosFV.Text), "#0.0", 0, 0)
                    Me.txAvosFV.Text = 0
                End If
                If CDbl(Me.txAvosFP.Text) < 0 Then
                    Me.txAvosFP.Text = 0
                End If
            End If
        End If


        If CDbl(Me.txAvosFV.Text) > 0 And flg_FimPerAquisitivo = False Then
            If CDbl(Me.txAvosFV.Text) > 12 Then
                ' FV 12 ends the period at ldFimAqs minus one day; FV 24 gives Fix(12 / 12) = 1
                ' extra year.
                oTotal = Fix((CDbl(Me.txAvosFV.Text) - 12) / 12)
                dtFimPerAqs = VB6VariantMethods.DateAdd6("yyyy", oTotal, ldFimAqs)
            Else
                dtFimPerAqs = ldFimAqs
            End If
            dtFimPerAqs = VB6VariantMethods.DateAdd6("d", -1, dtFimPerAqs)
            'O.B.S.: Consideramos servidores done licença sem vencimentos devem ter período de gozo inferior ao período aquisitivo CLT, Art 130, incisos.
            IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, DT.dtIniAqs, dtFimPerAqs)
            If IdSuspContrato = 1 Then
                LaborFixa = CR77Lib.oModObj.CR_f77DeterFimPerAqs(DT.lCodPess, DT.dtIniAqs, dtFimPerAqs, sAuxTmp)
                dtFimPerAqs = sAuxTmp
            End If

            ' The vested window runs from the acquisition start to the computed or
            ' suspension-adjusted end.
            Me.txFaltasFV.Text = fAvalDireito(1, CDbl(Me.txAvosFV.Text), dtFimPerAqs, DT.dtIniAqs)
        End If

        If CDbl(Me.txAvosFP.Text) > 0 Then
            ' When a vested end was set, the proportional window starts the day after it;
            ' otherwise it starts at the acquisition start.
            If dtFimPerAqs <> "" Then
                IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, VB6VariantMethods.DateAdd6("d", 1, dtFimPerAqs), dtComp)
                Me.txFaltasFP.Text = fAvalDireito(2, CDbl(Me.txAvosFP.Text), dtComp, VB6VariantMethods.DateAdd6("d", 1, dtFimPerAqs))
            Else
                IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, DT.dtIniAqs, dtComp)
                Me.txFaltasFP.Text = fAvalDireito(2, CDbl(Me.txAvosFP.Text), dtComp, DT.dtIniAqs)
            End If
        End If
        'VALIDAÇÃO DE DADOS DA ÁREA DE RECIBO
        'FIM
        '------

lb_retorno_zentatra:

        'CALCULAR DIREITO DE 13. SALÁRIO 
        '(AVOS DO PERÍODO DE JANEIRO ATÉ DATA DO RESCISÃO OU AVISO)
        '-----------------------------------------------

        'NOVO CÓDIGO PARA PESSOAS AFASTADAS COM DIREITO A 13. SALÁRIO (MODIFICADO EM 16/10/09)

        'SELECIONA PRIMEIRO MESES TRABALHADOS NO ANO DE REFERÊNCIA


        If Me.chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked Then
            ' The 13th-salary year is taken from the notice start when notice is ticked, otherwise
            ' from the termination date.
            sdtIniPerAqs = VB6Methods.Format6("01/01/" & Year(CDate(Me.txDtIniAvi.FormattedText)), "dd/mm/yyyy", 0, 0)
        Else
            sdtIniPerAqs = VB6Methods.Format6("01/01/" & Year(CDate(Me.txDtResc.FormattedText)), "dd/mm/yyyy", 0, 0)
        End If

        'FAZ VERIFICAÇÃO SE PESSOA ADMITIDA INFORMALMENTE ANTES DO ANO DE REFERÊNCIA DO RESCISÃO
        If VB6VariantMethods.DateDiff6("d", DT.dtAdmis, sdtIniPerAqs, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
            'Pessoa Admitida Informalmente
            sdtIniPerAqs = DT.dtAdmis
        End If
        '---------------------------------------------------------------------------------------

        If Me.chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbChecked Then
            ' When the termination equals the notice start, the full number of notice days is
            ' added, so 30 days from 01/06 reaches 01/07 instead of 30/06.
            If Me.txDtResc.FormattedText = Me.txDtIniAvi.FormattedText Then
                dtComp = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 0, Me.txDtResc.FormattedText)
            Else
                dtComp = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 1, Me.txDtResc.FormattedText)
            End If
        Else
            dtComp = Me.txDtResc.FormattedText
        End If

        ' Counts the months strictly between the start and end months; from 01/01 to 20/06 this
        ' counts February to May, which is 4.
        DiffMes = VB6VariantMethods.DateDiff6("m", VB6VariantMethods.DateAdd6("m", 1, sdtIniPerAqs), VB6VariantMethods.DateAdd6("m", -1, dtComp), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
        If DiffMes < 0 Then
            DiffMes = 0
        End If

        ' Within a single month only the days are counted; a 31-day month gives 31, which exceeds
        ' 30, so it becomes 1 month and 1 day.
        If Month(CDate(sdtIniPerAqs)) = Month(dtComp) And Year(CDate(sdtIniPerAqs)) = Year(dtComp) Then
            DiffDia = DateAndTime.Day(CDate(dtComp)) - DateAndTime.Day(CDate(sdtIniPerAqs)) + 1
            If DiffDia > 30 Then
                DiffMes = DiffMes + 1
                DiffDia = DiffDia - 30
            End If
            If DiffDia > 30 Then
                DiffMes = DiffMes + 1
                DiffDia = DiffDia - 30
            End If

            If DiffDia >= 15 Then
                DiffMes = DiffMes + 1
            End If
            '-------------------------------------
        Else
            ' The partial first and last months each need 15 days; from 01/01 to 20/06 January
            ' adds 31 days and June adds 20 days, so the total is 4 + 1 + 1 = 6.
            DiffDia = CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(sdtIniPerAqs)), Year(CDate(sdtIniPerAqs)))
            LoopMov = DiffDia - DateAndTime.Day(CDate(sdtIniPerAqs)) + 1
            If LoopMov >= 15 Then DiffMes = DiffMes + 1
            LoopMov = DateAndTime.Day(CDate(dtComp))
            If LoopMov > 30 Then
                DiffMes = DiffMes + 1
                LoopMov = LoopMov - 30
            End If
            If LoopMov > 30 Then
                DiffMes = DiffMes + 1
                LoopMov = LoopMov - 30
            End If

            If LoopMov >= 15 Then
                DiffMes = DiffMes + 1
            End If

        End If

        'DESCONTA AFASTAMENTOS DE MESES DO PERÍODO CONTÁVEL DE 13. SALÁRIO (NO ANO DE REFERÊNCIA EM QUESTÃO)
        StMV = 0
        ' When the call fails the 13th avos are 0; otherwise iMesesSusp is subtracted and the
        ' result is floored at 0.
        If CR77Lib.oFAD.CR_fAvosAfastamento(DT.lCodPess, sdtIniPerAqs, dtComp, iMesesSusp, StMV) Then
            DiffMes = DiffMes - iMesesSusp
            If DiffMes < 0 Then DiffMes = 0

            '-------------------------------------
            If DiffMes > 0 Then

                If Me.chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked Then
                    ' Builds YYYY01 and YYYY12 integers, so 2023 gives 202301 and 202312, as the
                    ' range for the existing-calculation lookup.
                    YY010101_Int = Year(CDate(Me.txDtIniAvi.FormattedText)) & "01"
                    YY123112_Int = Year(CDate(Me.txDtIniAvi.FormattedText)) & "12"
                    iMes = Month(CDate(Me.txDtIniAvi.FormattedText))
                Else
                    YY010101_Int = Year(CDate(Me.txDtResc.FormattedText)) & "01"
                    YY123112_Int = Year(CDate(Me.txDtResc.FormattedText)) & "12"
                    iMes = Month(CDate(Me.txDtResc.FormattedText))
                End If
                If F_Main.oREMObj.REM_fTemCalculo(CR77Lib.P_EmpTpFolha, DT.lCodPess, CInt(YY010101_Int), 4, 2, CInt(YY123112_Int)) Then



                    Sts = "Detectado pagamento de 13. Salario."

                    ' When the notice runs into a later year, the avos from 1 January of that year
                    ' to the end date are offered instead; a No answer keeps the counted value.
                    If Me.chkAvisoPrevio.Value = VBRUN.CheckBoxConstants.vbChecked And Year(CDate(dtComp)) > Year(CDate(sdtIniPerAqs)) Then
                        LaborFixa = CR77Lib.oModObj.CR_f77GetAvosEntreDatas(VB6Methods.Format6("01/01/" & Year(CDate(dtComp)), "dd/mm/yyyy", 0, 0), dtComp)
                        Sts = Sts & " Em função do aviso prévio será gerado " & LaborFixa & " avo(s) de 13. Salário! Confirma?"
                        If VB6Methods.MsgBox6(Sts, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                            DiffMes = LaborFixa
                        End If
                    Else
                        Sts = Sts & " Avos de 13. Salário serão zerados! Confirma?"
                        If VB6Methods.MsgBox6(Sts, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                            DiffMes = 0
                        End If
                    End If
                End If
            End If

            Me.txAvos13.Text = CStr(DiffMes)
        Else
            Me.txAvos13.Text = CStr(0)
        End If

        'CALCULAR DIREITO DE SALÁRIO(S) PROPORCIONAIS DO PERÍODO TRABALHADO
        '------------------------------------------------------------------
        If Me.chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbChecked Then
            ' Service time uses the projected notice end when notice is indemnified.
            dtComp = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 1, Me.txDtResc.FormattedText)
        Else
            dtComp = Me.txDtResc.FormattedText
        End If

        DiffMes = VB6VariantMethods.DateDiff6("m", DT.dtAdmis, dtComp, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
        If DiffMes < 0 Then DiffMes = 0

        'VERIFICA SE A DATA DE ADMISSÃO RESPEITA O DIA DO MÊS DO RESCISÃO
        'PARA EVITAR CONTAR UM MÊS A MAIS NO TEMPO DE SERVIÇO (EM CUMPRIMENTO DO AVISO)
        '-------------------------------------------------------------------------------

        LoopMov = DateAndTime.Day(CDate(DT.dtAdmis))
        If LoopMov > CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(Me.txDtResc.FormattedText)), Year(CDate(Me.txDtResc.FormattedText))) Then
            LoopMov = CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(Me.txDtResc.FormattedText)), Year(CDate(Me.txDtResc.FormattedText)))
        End If
        ' Admission 05/03/2020 and termination 25/08/2023 give 41 months, and 25 - 5 = 20 is 15 or
        ' more, so the result is 42.
        DiffDia = DateAndTime.Day(CDate(Me.txDtResc.FormattedText)) - LoopMov
        If DiffDia >= 15 Then DiffMes = DiffMes + 1
        '-----------------------------------------------

        Me.txTServico.Text = CStr(DiffMes)

        '-------------------------------------------------
        'VALIDAÇÃO - RECISÃO DE CONTRATO TEMPORÁRIO
        'INÍCIO
        '------

        'NÚMERO DE DIAS PERDIDOS EM FUNÇÃO DE RESCISÃO ANTES DO FIM DO PROCESSO/CONTRATO TEMPORÁRIO
        Me.txDiasFimCtr.Text = CStr(0)
        ' Days left to the contract end date, or else to the other end date in DT.dtTProCtr; a
        ' date already past leaves 0.
        If DT.dtTCtr <> "" Then
            DiffDia = VB6VariantMethods.DateDiff6("d", Me.txDtResc.FormattedText, DT.dtTCtr, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            If DiffDia >= 0 Then
                Me.txDiasFimCtr.Text = CStr(DiffDia)
            ElseIf DT.dtTProCtr <> "" Then
                DiffDia = VB6VariantMethods.DateDiff6("d", Me.txDtResc.FormattedText, DT.dtTProCtr, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                If DiffDia >= 0 Then
                    Me.txDiasFimCtr.Text = CStr(DiffDia)
                End If
            End If
        ElseIf DT.dtTProCtr <> "" Then
            DiffDia = VB6VariantMethods.DateDiff6("d", Me.txDtResc.FormattedText, DT.dtTProCtr, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            If DiffDia >= 0 Then
                Me.txDiasFimCtr.Text = CStr(DiffDia)
            End If
        End If

        'VALIDAÇÃO - RECISÃO DE CONTRATO TEMPORÁRIO
        'FIM
        '------

        lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, Me.txDtIniAvi.FormattedText, DT.lCodPess)
        lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, Me.txDtFimAvi.FormattedText, DT.lCodPess)
        lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, Me.txDtPagto.FormattedText, DT.lCodPess)
        lblDiaSemRes.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, Me.txDtResc.FormattedText, DT.lCodPess)

        '---------------------------------------------------
        'VERIFICAR SE JÁ EXISTE CÁLCULO PARA O PERIODO
        If lfModoEdicao = 2 Then
            If VB6Methods.IsDate6(Me.txDtIniAvi.FormattedText) Then
                LDTIniAvi = VB6Methods.CDate6(Me.txDtIniAvi.FormattedText)
            Else
                LDTIniAvi = ""
            End If
            If VB6Methods.IsDate6(Me.txDtFimAvi.FormattedText) Then
                LDTFimAvi = VB6Methods.CDate6(Me.txDtFimAvi.FormattedText)
            Else
                LDTFimAvi = ""
            End If


            If oSelRsc.InicAvisoPrevio <> LDTIniAvi Or oSelRsc.FimAvisoPrevio <> LDTFimAvi Or oSelRsc.NroDiasAviso <> Val(Me.txDias.Text) Or CDate(oSelRsc.DataRescisao) <> VB6Methods.CDate6(Me.txDtResc.FormattedText) Or (oSelRsc.AvisoIndenizado <> Me.chkAvisoInd.Value) Or oSelRsc.CausaRescisao <> Me.txCausaResc.Text Then
                If F_Main.oREMObj.REM_fTemCalculoRescisao(CR77Lib.P_EmpTpFolha, DT.lCodPess, 2, flg_CodFolha) Then
                    Sts = "Já existe um cálculo de rescisão, a alteração de qualquer dado da rescisão poderá estabelecer"
                    Sts = Sts & " um conflito entre programação e cálculo. O ideal é interromper a edição e cancelar o cálculo"
                    Sts = Sts & " de rescisão antes de retornar à edição desta programação. Interrompe Processo?"
                    If VB6Methods.MsgBox6(Sts, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Alteração Dados Rescisão") = MsgBoxResult.Yes Then
                        GoTo Exit_PresetDeRescisao
                    End If
                End If
            End If
        End If
        '---------------------------------------------------
        'Deixa padrão para o cálculo de rescisão (passou no teste acima)
        lfPresetDeRescisao = True
        lfLoading = False
        Exit Function

' Reached by GoTo, by On Error and by Err.Raise; the recordsets are released, tab 1 is shown, 0 is
' returned and lfLoading is cleared.
Exit_PresetDeRescisao:
        CR77Lib.CR_ReleaseObject(RegAux)
        CR77Lib.CR_ReleaseObject(RegTotal)
        SSTab1.Tab = 1
        lfPresetDeRescisao = 0
        lfLoading = False
        Exit Function

rotina_Zentatra:
        '***** parte que trata periodo aquisitivo ****
        sDtIniZentatra = DT.dtIniAqs

        If Me.chkAvisoInd.Value = VBRUN.CheckBoxConstants.vbChecked Then
            dtCompAux = VB6VariantMethods.DateAdd6("d", CDbl(Me.txDias.Text) - 1, Me.txDtResc.FormattedText)
        Else
            dtCompAux = Me.txDtResc.FormattedText
        End If

        llAvosFVGozados = 0
        llAvosFPGozados = 0
        lAvosTotalFV = 0
        lAvosTotalFP = 0
        llFaltasFVGozados = 0
        llFaltasFPGozados = 0
        llFaltasTotalFVGozados = 0
        llFaltasTotalFPGozados = 0

        ' Walks yearly acquisition windows from the acquisition start while a window starts on or
        ' before the counting end.
        InicAFixo = sDtIniZentatra
        FimAFixo = VB6VariantMethods.DateAdd6("yyyy", 1, InicAFixo)
        FimAFixo = VB6VariantMethods.DateAdd6("d", -1, FimAFixo)

        Do While VB6VariantMethods.DateDiff6("d", InicAFixo, dtCompAux, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) >= 0
            ' A window that ends by the counting end is vested (Est); otherwise it is cut at the
            ' counting end and is proportional, and the next start then passes the end, so the
            ' loop stops.
            If VB6VariantMethods.DateDiff6("d", FimAFixo, dtCompAux, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) >= 0 Then
                Est = True
            Else
                Est = False
                FimAFixo = dtCompAux
            End If

            sdtIniPerAqs = VB6VariantMethods.DateAdd6("m", 1, InicAFixo)
            dtComp = VB6VariantMethods.DateAdd6("m", -1, FimAFixo)
            ' Counts avos as in the standard path: whole months between the shifted dates, then
            ' leftover days with the 30-day and 15-day rules.
            DiffMes = VB6VariantMethods.DateDiff6("m", sdtIniPerAqs, dtComp, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            DiffMes = DiffMes + 1

            sdtIniPerAqs = InicAFixo
            dtComp = FimAFixo

            Select Case DiffMes
                Case Is = -1
                    DiffDia = VB6VariantMethods.DateDiff6("d", sdtIniPerAqs, dtComp, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                    DiffMes = 0
                Case Is >= 0
                    MovAtual_K = VB6VariantMethods.DateAdd6("m", -1, dtComp)

                    DiffDia = CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(MovAtual_K)), Year(CDate(MovAtual_K)))

                    If DateAndTime.Day(CDate(sdtIniPerAqs)) > DiffDia Then
                        sdtIniPerAqs = VB6Methods.Format6(VB6Methods.Format6(DiffDia, "0#", 0, 0) & "/" & VB6Methods.Format6(Month(CDate(MovAtual_K)), "0#", 0, 0) & "/" & Year(CDate(MovAtual_K)), "dd/mm/yyyy", 0, 0)
                    Else
                        sdtIniPerAqs = VB6Methods.Format6(VB6Methods.Format6(DateAndTime.Day(CDate(sdtIniPerAqs)), "0#", 0, 0) & "/" & VB6Methods.Format6(Month(CDate(MovAtual_K)), "0#", 0, 0) & "/" & Year(CDate(MovAtual_K)), "dd/mm/yyyy", 0, 0)
                    End If

                    DiffDia = VB6VariantMethods.DateDiff6("d", sdtIniPerAqs, dtComp, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                Case Else
                    DiffMes = 0
                    DiffDia = 0
            End Select

            If DiffDia > 30 Then
                DiffMes = DiffMes + 1
                DiffDia = DiffDia - CR77Lib.oLib.CR_fUltimoDiaMes(Month(CDate(sdtIniPerAqs)), Year(CDate(sdtIniPerAqs)))
            End If

            If DiffDia >= 15 Then
                DiffMes = DiffMes + 1
            End If

            ' Only one of the two per-window counts is non-zero, as chosen by Est.
            If Est Then
                llAvosFVGozados = DiffMes
                llAvosFPGozados = 0
            Else
                llAvosFPGozados = DiffMes
                llAvosFVGozados = 0
            End If

            If F_REM.F_Opcoes.DeducPAFeriasPerdido Then
                lFaltasAFixaFVNaoGozados = 0
                lFaltasAFixaFPNaoGozados = 0
                llFaltasFVGozados = 0
                llFaltasFPGozados = 0

                If llAvosFVGozados <> 0 Then
                    ' A result above 180 for the window loses its avos and fetches RetAFixo, so
                    ' the next window starts the day after that return.
                    If CR77Lib.oModObj.CR_f760047(DT.lCodPess, InicAFixo, FimAFixo, 1) > 180 Then
                        lFaltasAFixaFVNaoGozados = 1
                        gfRet = CR77Lib.oModObj.CR_f76GetDtRetornoAfast(DT.lCodPess, InicAFixo, FimAFixo, RetAFixo)
                    End If
                    If lFaltasAFixaFVNaoGozados <> 0 Then
                        llAvosFVGozados = 0
                        Call VB6Methods.MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", MsgBoxStyle.Critical, "Crítica")
                    ElseIf llAvosFVGozados > 0 Then
                        ' fAvalDireito is called with an empty start date for each window, and its
                        ' text is summed by Val.
                        llFaltasFVGozados = Val(fAvalDireito(1, llAvosFVGozados, FimAFixo, ""))
                    End If
                End If

                If llAvosFPGozados <> 0 Then
                    If CR77Lib.oModObj.CR_f760047(DT.lCodPess, InicAFixo, FimAFixo, 1) > 180 Then
                        lFaltasAFixaFPNaoGozados = 1
                    End If
                    If lFaltasAFixaFPNaoGozados <> 0 Then
                        llAvosFPGozados = 0
                        Call VB6Methods.MsgBox6("Colaborador com perda de férias em função de afastamentos superiores a 180 dias!", MsgBoxStyle.Critical, "Crítica")
                    ElseIf llAvosFPGozados > 0 Then
                        llFaltasFPGozados = Val(fAvalDireito(2, llAvosFPGozados, FimAFixo, ""))
                    End If
                End If
            End If

            If Est Then
                ' Two vested windows of 12 avos accumulate to an FV total of 24.
                lAvosTotalFV = lAvosTotalFV + llAvosFVGozados
                llFaltasTotalFVGozados = llFaltasTotalFVGozados + llFaltasFVGozados
            Else
                lAvosTotalFP = lAvosTotalFP + llAvosFPGozados
                llFaltasTotalFPGozados = llFaltasTotalFPGozados + llFaltasFPGozados
            End If

            ' Windows normally follow each other, starting the day after the previous end; a lost
            ' vested window with a valid return date restarts after that date.
            If lFaltasAFixaFVNaoGozados <> 0 And VB6Methods.IsDate6(RetAFixo) Then
                InicAFixo = VB6VariantMethods.DateAdd6("d", 1, RetAFixo)
                FimAFixo = VB6VariantMethods.DateAdd6("yyyy", 1, InicAFixo)
                FimAFixo = VB6VariantMethods.DateAdd6("d", -1, FimAFixo)
            Else
                InicAFixo = VB6VariantMethods.DateAdd6("d", 1, FimAFixo)
                FimAFixo = VB6VariantMethods.DateAdd6("yyyy", 1, InicAFixo)
                FimAFixo = VB6VariantMethods.DateAdd6("d", -1, FimAFixo)
            End If
        Loop

        ' The totals overwrite the FV and FP avos and faltas fields before control returns to the
        ' 13th-salary section.
        Me.txAvosFV.Text = CStr(lAvosTotalFV)
        Me.txAvosFP.Text = CStr(lAvosTotalFP)
        Me.txFaltasFV.Text = CStr(llFaltasTotalFVGozados)
        Me.txFaltasFP.Text = CStr(llFaltasTotalFPGozados)
        '***** parte que trata periodo aquisitivo **** FIM ***

        If StackPrint.Count = 0 Then
            ' Err.Raise(3) is caught by the On Error handler, so an empty stack ends in the exit
            ' block and returns 0.
            Err.Raise(3)
        End If
        ' Marker 1 resumes at lb_retorno_zentatra. Any other value falls through to Exit Function
        ' without resetting lfLoading or the tab.
        Select Case StackPrint.Pop()
            Case 1
                GoTo lb_retorno_zentatra
        End Select
        Exit Function

    End Function

End Class
