' Event handlers for the termination editing form. Picklist results fill the termination-cause
' code fields and their description labels. Each editable field's Change handler marks the record
' as edited unless a load is in progress (lfLoading nonzero) or lfModoEdicao is 1. The handlers
' cascade: writing a code into a text box fires that box's own Change handler, and changing the
' notice start date or the notice days clears the dependent dates, avos and faltas fields and
' resets lfVerif, so they have to be worked out again. For causes listed in the
' proportional-notice option, the notice start handlers set the notice days to 30 plus 3 per
' completed year of service. fAjustaEstruChefia separately rebuilds a person's chain of
' supervisors from BuscaSupervisor and saves it through oEstrChefia.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class f76SelRescisaoEditaNewDP
  Inherits VBLibrary.VB6Form

  ''' <summary>
  ''' Receives the value chosen in the shared picklist PL1, with Indice telling which field opened
  ''' it. Retorno1 becomes the code in the text box and Retorno2 the caption of the label beside it.
  ''' </summary>
  Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

    Dim TipoLegalRA As String = "", TipoLegalFG As String = "", CodGFLegal As String = ""
    Dim TipoLegal1 As String = "", TipoLegal2 As String = ""

    ' A zero Status means nothing was chosen, so only the mouse pointer is restored and no field
    ' changes.
    If Status = 0 Then
      MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
      Exit Sub
    End If

    ' Indice 1 is the main termination cause, which also fills the related legal codes. Indices 2
    ' to 8 each fill a single field.
    Select Case Indice
      Case 1
        txCausaResc.Text = CStr(PL1.Retorno1)
        Label15.Caption = CStr(PL1.Retorno2)
        ' The three ByRef outputs fill, in order, the FGTS, RAIS and CAGED cause boxes below. Each
        ' code's description is then read with CR_fGetDescrCarac under its own table key.
        Call CR77Lib.oModObj.CR_fGetCodLegalResc(txCausaResc.Text, CodGFLegal, TipoLegalFG, TipoLegalRA)

        ' This assignment fires txCausaFGTS_Change, which enables or clears the justa causa
        ' checkboxes for the new code before the remaining fields are filled.
        txCausaFGTS.Text = CodGFLegal
        Label22.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("FGCAURES", txCausaFGTS.Text)

        txCausaRAIS.Text = TipoLegalFG
        Label23.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("RACAURES", txCausaRAIS.Text)

        txCausaCAGED.Text = TipoLegalRA
        Label25.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("CAGEDRES", txCausaCAGED.Text)

        'Caso seja demissão sem justa causa, habilito marcação de aviso indenizado 
        If (txCausaResc.Text = "03") Or (txCausaResc.Text = "04") Then
          chkAvisoIndDesc.Enabled = True
        Else
          chkAvisoIndDesc.Enabled = False
        End If

        ' TipoLegal1 and TipoLegal2 are reused as output buffers. The eSocial lookup below
        ' overwrites what this Homolognet lookup returned, so each pair must be copied to its
        ' controls before the next call.
        CR77Lib.oModObj.CR_fGetCausaHomologNet(txCausaResc.Text, TipoLegal1, TipoLegal2)
        txCausaHomologNet.Text = TipoLegal1
        Label43.Caption = TipoLegal2

        Call CR77Lib.oModObj.CR_fGetCausaESocial(txCausaResc.Text, TipoLegal1, TipoLegal2)
        txESCausaESocial.Text = TipoLegal1
        lblCausaESocial.Caption = TipoLegal2

      ' The cases from here on copy the picked code and description straight into one field. Case
      ' 3 still triggers the FGTS checkbox logic through txCausaFGTS_Change.
      Case 2
        txMotSaida.Text = CStr(PL1.Retorno1)
        Label21.Caption = CStr(PL1.Retorno2)

      Case 3
        txCausaFGTS.Text = CStr(PL1.Retorno1)
        Label22.Caption = CStr(PL1.Retorno2)

      Case 4
        txCausaRAIS.Text = CStr(PL1.Retorno1)
        Label23.Caption = CStr(PL1.Retorno2)

      Case 5
        txCausaCAGED.Text = CStr(PL1.Retorno1)
        Label25.Caption = CStr(PL1.Retorno2)

      Case 6
        txCausaHomologNet.Text = CStr(PL1.Retorno1)
        Label43.Caption = CStr(PL1.Retorno2)

      Case 7
        txTipoContrTRCT.Text = CStr(PL1.Retorno1)
        lblTipoContrTRCT.Caption = CStr(PL1.Retorno2)

      Case 8
        txESCausaESocial.Text = CStr(PL1.Retorno1)
        lblCausaESocial.Caption = CStr(PL1.Retorno2)

    End Select

    ' The pointer is reset on every successful pick so it does not stay in the state set when the
    ' picklist opened.
    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
  End Sub

  ''' <summary>
  ''' Routes picklist errors to the shared error handler and restores the mouse pointer so it is not
  ''' left stuck after a failure.
  ''' </summary>
  Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

    Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
  End Sub

  ''' <summary>
  ''' Pattern shared by the plain Change handlers in this file: edits made while lfLoading is zero
  ''' switch lfModoEdicao to 2 and call CR_SetBarra. A mode of 1 is left as it is, and changes made
  ''' during a load mark nothing.
  ''' </summary>
  Private Sub txAvos13_Change() Handles txAvos13.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txAvosFP_Change() Handles txAvosFP.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txAvosFV_Change() Handles txAvosFV.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txCausaCAGED_Change() Handles txCausaCAGED.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txConsInsConsig_Change() Handles txConsInsConsig.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txConsInsConsig1_Change() Handles txConsInsConsig1.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txConsInsConsig2_Change() Handles txConsInsConsig2.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txConsInsConsig3_Change() Handles txConsInsConsig3.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txConsNrContr_Change() Handles txConsNrContr.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txConsNrContr1_Change() Handles txConsNrContr1.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txConsNrContr2_Change() Handles txConsNrContr2.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txConsNrContr3_Change() Handles txConsNrContr3.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txeESDtCancelAvisoPrevio_Change() Handles txeESDtCancelAvisoPrevio.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txeESDtFimQuarentena_Change() Handles txeESDtFimQuarentena.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txeESDtRecebAviso_Change() Handles txeESDtRecebAviso.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txeESNrInscricaoCNPJSucessao_Change() Handles txeESNrInscricaoCNPJSucessao.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txeESNrInscricaoCNPJSucessao_GotFocus() Handles txeESNrInscricaoCNPJSucessao.GotFocus

  End Sub

  Private Sub txESCausaESocial_Change() Handles txESCausaESocial.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Runs the usual edit marking, then re-evaluates the two checkboxes for each user-typed FGTS
  ''' code. During a load the checkboxes keep whatever state the loader gave them.
  ''' </summary>
  Private Sub txCausaFGTS_Change() Handles txCausaFGTS.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If

    'Se for demissão por Justa Causa (I1 a I4)
    'Habilito checks de Rec. Pessoais e/ou Reflexos de mês anterior
    'Caso seja DISSIDIO
    'Habilito check de reflexos de dissídio
    If lfLoading = 0 Then
      ' Codes are trimmed before comparing, so " I2 " matches I2. Any other value, including
      ' empty, takes the Else branch.
      If (Trim(txCausaFGTS.Text) = "I") Or (Trim(txCausaFGTS.Text) = "I1") Or (Trim(txCausaFGTS.Text) = "I2") Or (Trim(txCausaFGTS.Text) = "I3") Or (Trim(txCausaFGTS.Text) = "I4") Or (Trim(txCausaFGTS.Text) = "L") Then

        chkIdRecMesAnt.Enabled = True
        chkIdRefDissidio.Enabled = True

      Else
        ' The boxes are unchecked before being disabled so that no checked value stays hidden
        ' behind a disabled control.
        chkIdRecMesAnt.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkIdRefDissidio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked

        chkIdRecMesAnt.Enabled = False
        chkIdRefDissidio.Enabled = False
      End If
    End If

  End Sub

  Private Sub txCausaHomologNet_Change() Handles txCausaHomologNet.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txCausaRAIS_Change() Handles txCausaRAIS.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Differs from its siblings by also resetting lfVerif, since a new cause invalidates whatever
  ''' was checked before.
  ''' </summary>
  Private Sub txCausaResc_Change() Handles txCausaResc.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
        lfVerif = 0
      End If
    End If
  End Sub

  Private Sub txCodSaque_Change() Handles txCodSaque.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Marks the edit and then clears every field derived from the notice length.
  ''' </summary>
  Private Sub txDias_Change() Handles txDias.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If

    ' Runs whenever txDias is set, including by the notice calculation in the txDtIniAvi handlers,
    ' so recomputing the days always wipes the end, payment and termination dates and the avos and
    ' faltas fields. Clearing txDtFimAvi fires its own handler as well.
    If lfLoading = 0 Then
      txDtPagto.Text = ""
      txDtFimAvi.Text = ""
      txDtResc.Text = ""
      txAvosFV.Text = ""
      txFaltasFV.Text = ""
      txFaltasFP.Text = ""
      txAvosFP.Text = ""
      txAvos13.Text = ""
      txCompetResc.Text = ""
      lfVerif = 0
    End If
  End Sub

  Private Sub txDiasFimCtr_Change() Handles txDiasFimCtr.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  ''' <summary>
  ''' When the end of notice changes outside a load, the payment and termination dates are cleared
  ''' because they follow from it.
  ''' </summary>
  Private Sub txDtFimAvi_Change() Handles txDtFimAvi.Change

    If lfLoading = 0 Then
      ' With lfModoEdicao equal to 1 the whole handler ends here, so neither the clearing nor the
      ' weekday label reset below takes place.
      If lfModoEdicao = 1 Then Exit Sub
      lfModoEdicao = 2
      CRTBAR1.CR_SetBarra("00011")

      txDtPagto.Text = ""
      txDtResc.Text = ""
    End If

    ' An empty date blanks the weekday label, which would otherwise keep showing the weekday of
    ' the previous date.
    If CRLib80.CRBiblioteca.GetTextBoxValue(txDtFimAvi) = "" Then
      lblDiaSemFim.Caption = ""
    End If
  End Sub

  ''' <summary>
  ''' F2 (113) opens the calendar, and Enter (13) fills the weekday label for a valid date.
  ''' </summary>
  Private Sub txDtFimAvi_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtFimAvi.KeyDown

    '------------------------------TECLA F2 (CALENDARIO)------------------------------ 
    If keycode = 113 Then
      Dim wData As Object
      ' The calendar is seeded with the current text only when it is a valid date, otherwise with
      ' an empty value.
      If Not VB6Methods.IsDate6(txDtFimAvi.FormattedText) Then
        wData = ""
      Else
        wData = txDtFimAvi.FormattedText
      End If
      txDtFimAvi.Text = CR77Lib.oCalend.CR_GetData(wData)
    End If
    '--------------------------------------------------------------------------------- 

    If keycode = 13 Then
      ' The weekday is looked up only on Enter, not on every keystroke, using P_EmpHorar and the
      ' person code in DT.
      If VB6Methods.IsDate6(txDtFimAvi.FormattedText) Then
        lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtFimAvi.FormattedText, DT.lCodPess)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Clears the derived fields and, when notice applies, recomputes txDias. The same calculation is
  ''' repeated in txDtIniAvi_KeyDown, so any change here must be made in both places.
  ''' </summary>
  Private Sub txDtIniAvi_Change() Handles txDtIniAvi.Change

    Dim lfTmpNroAnos As Short

    Dim vDtIniContagem As Object = Nothing
    Dim vDtLimiteAviso As Object = Nothing
    Dim vDtFimAvi As Object = Nothing

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If

      ' Clears the derived fields whether or not lfModoEdicao is 1. Only the edit marking above
      ' depends on the mode.
      txDtPagto.Text = ""
      txDtResc.Text = ""
      txAvosFV.Text = ""
      txFaltasFV.Text = ""
      txFaltasFP.Text = ""
      txAvosFP.Text = ""
      txAvos13.Text = ""
      txCompetResc.Text = ""
      lfVerif = 0
    End If

    If CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi) = "" Then
      lblDiaSemIni.Caption = ""
    End If

    ' The day count is recalculated only while the notice checkbox is ticked and no load is
    ' running.
    If chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And lfLoading = 0 Then

      lfTmpNroAnos = 0

      ' Without a termination cause there is no way to tell whether the proportional rule applies,
      ' so message 166 is shown and the calculation stops.
      If txCausaResc.Text = "" Then
        Call CR77Lib.oErr.CR_Msg(166, 16, "Crítica")
        Exit Sub
      ElseIf VB.InStr(F_REM.F_Opcoes.CausasRescAvisoProporcional, txCausaResc.Text) Then

        ' A valid date alone is not enough: the raw value must have 8 characters, so a partly
        ' typed date does not trigger the recount.
        If VB6Methods.IsDate6(txDtIniAvi.FormattedText) And VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)) = 8 Then

          vDtLimiteAviso = VB6Methods.Format6("13/10/2011", "dd/mm/yyyy", 0, 0)

          ' Only notice periods starting on or after the fixed cutoff date get extra days. Earlier
          ' starts leave txDias as it is.
          If VB6VariantMethods.DateDiff6("d", vDtLimiteAviso, txDtIniAvi.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) >= 0 Then

            ' Counting starts the day before admission, so each anniversary lands on the last day
            ' of a completed year. The option below moves the start one year later, so the first
            ' year earns no extra days.
            vDtIniContagem = DT.dtAdmis
            vDtIniContagem = VB6VariantMethods.DateAdd6("d", -1, vDtIniContagem)
            If F_REM.F_Opcoes.TresDiasAvisoPrevioSegundoAno = 1 Then
              vDtIniContagem = VB6VariantMethods.DateAdd6("yyyy", 1, vDtIniContagem)
            End If

            'mudança referente a regra do aviso prévio de 3 dias para cada ano completo
            'laço que calcula o aniversário completo do colaborador
            Do
              ' Each pass adds one year and stops at the first anniversary that is not before the
              ' notice start. Example: a start 5 years and 3 months after admission counts 5
              ' anniversaries, exits on the sixth, and gives 45 days. An admission later than the
              ' start exits on the first pass with 0 years and 30 days.
              vDtIniContagem = VB6VariantMethods.DateAdd6("yyyy", 1, vDtIniContagem)
              If VB6VariantMethods.DateDiff6("d", vDtIniContagem, txDtIniAvi.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then Exit Do
              lfTmpNroAnos = lfTmpNroAnos + 1
            Loop

            ' Capped at 20 years, so the result never goes above 90 days.
            If lfTmpNroAnos > 20 Then lfTmpNroAnos = 20
            ' Setting txDias fires txDias_Change, which clears the end, payment and termination
            ' dates again because lfLoading is zero here.
            txDias.Text = 30 + (lfTmpNroAnos * 3)

            ' Tentative end of notice: start plus days minus one. For 45 days that is start plus
            ' 44.
            vDtFimAvi = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtIniAvi.FormattedText)

            ' vDtIniContagem still holds the first anniversary not before the start. If the
            ' tentative notice runs past it, one more year counts. Example: with the sixth
            ' anniversary 20 days after the start, the 45-day notice crosses it, so 6 years give
            ' 48 days.
            If VB6VariantMethods.DateDiff6("d", vDtIniContagem, vDtFimAvi, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then

              'deixei assim pra não perder o que foi produzido
              'mas se varios funcionarios em um mesmo mes ficam proporcionalzinhos 
              'ainda (que é muito comum, só ficam + pro final de ano, com exceção de qndo mudam o ultimo digito do ano

              lfTmpNroAnos = lfTmpNroAnos + 1

            End If

            ' Capped again because the bump can raise 20 to 21. The final txDias assignment clears
            ' the dependent fields once more.
            If lfTmpNroAnos > 20 Then lfTmpNroAnos = 20
            txDias.Text = 30 + (lfTmpNroAnos * 3)
          End If
        End If
      End If
    End If

  End Sub

  ''' <summary>
  ''' The same calendar and weekday handling as the other date fields, plus a rerun of the
  ''' notice-day calculation from txDtIniAvi_Change on Enter.
  ''' </summary>
  Private Sub txDtIniAvi_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtIniAvi.KeyDown

    Dim lfTmpNroAnos As Short

    Dim vDtIniContagem As Object = Nothing
    Dim vDtLimiteAviso As Object = Nothing
    Dim vDtFimAvi As Object = Nothing

    '------------------------------TECLA F2 (CALENDARIO)------------------------------ 
    If keycode = 113 Then
      Dim wData As Object
      If Not VB6Methods.IsDate6(txDtIniAvi.FormattedText) Then
        wData = ""
      Else
        wData = txDtIniAvi.FormattedText
      End If
      txDtIniAvi.Text = CR77Lib.oCalend.CR_GetData(wData)
    End If
    '--------------------------------------------------------------------------------- 

    If keycode = 13 Then

      ' This weekday lookup runs even when the notice calculation below is skipped.
      If VB6Methods.IsDate6(txDtIniAvi.FormattedText) Then _
      lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtIniAvi.FormattedText, DT.lCodPess)

      ' From here the logic matches txDtIniAvi_Change step by step, including both caps and the
      ' bump when the notice crosses an anniversary.
      If chkAvisoPrevio.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And lfLoading = 0 Then

        lfTmpNroAnos = 0

        If txCausaResc.Text = "" Then

          Call CR77Lib.oErr.CR_Msg(166, 16, "Crítica")
          Exit Sub

        ElseIf VB.InStr(F_REM.F_Opcoes.CausasRescAvisoProporcional, txCausaResc.Text) Then

          If VB6Methods.IsDate6(txDtIniAvi.FormattedText) And VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(txDtIniAvi)) = 8 Then

            vDtLimiteAviso = VB6Methods.Format6("13/10/2011", "dd/mm/yyyy", 0, 0)

            If VB6VariantMethods.DateDiff6("d", vDtLimiteAviso, txDtIniAvi.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) >= 0 Then

              vDtIniContagem = DT.dtAdmis
              vDtIniContagem = VB6VariantMethods.DateAdd6("d", -1, vDtIniContagem)
              If F_REM.F_Opcoes.TresDiasAvisoPrevioSegundoAno = 1 Then
                vDtIniContagem = VB6VariantMethods.DateAdd6("yyyy", 1, vDtIniContagem)
              End If

              'mudança referente a regra do aviso prévio de 3 dias para cada ano completo
              'laço que calcula o aniversário completo do colaborador
              Do
                vDtIniContagem = VB6VariantMethods.DateAdd6("yyyy", 1, vDtIniContagem)
                If VB6VariantMethods.DateDiff6("d", vDtIniContagem, txDtIniAvi.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then Exit Do
                lfTmpNroAnos = lfTmpNroAnos + 1
              Loop

              If lfTmpNroAnos > 20 Then lfTmpNroAnos = 20
              txDias.Text = 30 + (lfTmpNroAnos * 3)
              vDtFimAvi = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtIniAvi.FormattedText)

              If VB6VariantMethods.DateDiff6("d", vDtIniContagem, vDtFimAvi, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then

                'deixei assim pra não perder o que foi produzido
                'mas se varios funcionarios em um mesmo mes ficam proporcionalzinhos 
                'ainda (que é muito comum, só ficam + pro final de ano, com exceção de qndo mudam o ultimo digito do ano

                lfTmpNroAnos = lfTmpNroAnos + 1

              End If  ' If DateDiff6("d", vDtIniContagem, vDtFimAvi) > 0

              If lfTmpNroAnos > 20 Then lfTmpNroAnos = 20
              txDias.Text = 30 + (lfTmpNroAnos * 3)
            End If  ' If DateDiff6("d", vDtLimiteAviso, txDtIniAvi.FormattedText) >= 0
          End If  ' If IsDate6(txDtIniAvi.FormattedText) And Len6(GetTextBoxValue(txDtIniAvi)) = 8
        End If

      End If  ' If chkAvisoPrevio.Value = vbChecked
    End If ' If KeyCode = 13
  End Sub

  ''' <summary>
  ''' Marks the edit but clears no other field, since nothing in this form is derived from the
  ''' payment date.
  ''' </summary>
  Private Sub txDtPagto_Change() Handles txDtPagto.Change

    If lfLoading = 0 Then
      If lfModoEdicao = 1 Then Exit Sub
      lfModoEdicao = 2
      CRTBAR1.CR_SetBarra("00011")
    End If

    If CRLib80.CRBiblioteca.GetTextBoxValue(txDtPagto) = "" Then
      lblDiaSemPag.Caption = ""
    End If
  End Sub

  Private Sub txDtPagto_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtPagto.KeyDown

    '------------------------------TECLA F2 (CALENDARIO)------------------------------ 
    If keycode = 113 Then
      Dim wData As Object
      If Not VB6Methods.IsDate6(txDtPagto.FormattedText) Then
        wData = ""
      Else
        wData = txDtPagto.FormattedText
      End If
      txDtPagto.Text = CR77Lib.oCalend.CR_GetData(wData)
    End If
    '--------------------------------------------------------------------------------- 

    If keycode = 13 Then
      If VB6Methods.IsDate6(txDtPagto.FormattedText) Then
        lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtPagto.FormattedText, DT.lCodPess)
      End If
    End If
  End Sub

  ''' <summary>
  ''' Same rule as the payment date: a mode of 1 exits before the label reset.
  ''' </summary>
  Private Sub txDtResc_Change() Handles txDtResc.Change

    If lfLoading = 0 Then
      If lfModoEdicao = 1 Then Exit Sub
      lfModoEdicao = 2
      CRTBAR1.CR_SetBarra("00011")
    End If

    If CRLib80.CRBiblioteca.GetTextBoxValue(txDtResc) = "" Then
      lblDiaSemRes.Caption = ""
    End If
  End Sub

  Private Sub txDtResc_KeyDown(ByRef keycode As Short, ByRef Shift As Short) Handles txDtResc.KeyDown

    '------------------------------TECLA F2 (CALENDARIO)------------------------------ 
    If keycode = 113 Then
      Dim wData As Object
      If Not VB6Methods.IsDate6(txDtResc.FormattedText) Then
        wData = ""
      Else
        wData = txDtResc.FormattedText
      End If
      txDtResc.Text = CR77Lib.oCalend.CR_GetData(wData)
    End If
    '--------------------------------------------------------------------------------- 

    If keycode = 13 Then
      If VB6Methods.IsDate6(txDtResc.FormattedText) Then
        lblDiaSemRes.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtResc.FormattedText, DT.lCodPess)
      End If
    End If
  End Sub

  Private Sub txeCompetFinal_Change() Handles txeCompetFinal.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txeCompetInicial_Change() Handles txeCompetInicial.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txeDtHomologacao_Change() Handles txeDtHomologacao.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txESMotivoCancelamentoObs_Change() Handles txESMotivoCancelamentoObs.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txESNrAtestadoObito_Change() Handles txESNrAtestadoObito.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txESNrProcTrabalhista_Change() Handles txESNrProcTrabalhista.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txESTpAvisoPrevioObs_Change() Handles txESTpAvisoPrevioObs.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txMaioresMeses13_Change() Handles txMaioresMeses13.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txMaioresMesesAvPrv_Change() Handles txMaioresMesesAvPrv.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txMaioresMesesFer_Change() Handles txMaioresMesesFer.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txMotSaida_Change() Handles txMotSaida.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txQtdeMeses13_Change() Handles txQtdeMeses13.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txQtdeMesesAvPrv_Change() Handles txQtdeMesesAvPrv.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txQtdeMesesFer_Change() Handles txQtdeMesesFer.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txTipoContrTRCT_Change() Handles txTipoContrTRCT.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  Private Sub txTServico_Change() Handles txTServico.Change

    If lfLoading = 0 Then
      If lfModoEdicao <> 1 Then
        lfModoEdicao = 2
        CRTBAR1.CR_SetBarra("00011")
      End If
    End If
  End Sub

  ''' <summary>
  ''' Deletes the person's hierarchy record and writes a new one built from the supervisor chain.
  ''' Returns True on success and False after reporting an error. mNroFilial and pCodLotac are only
  ''' read.
  ''' </summary>
  Function fAjustaEstruChefia(ByVal pCodPessoa As Integer, ByRef mNroFilial As Short, ByRef pCodLotac As String) As Boolean

    Dim I, J As Short
    Dim ChefeTemp As Integer

    Dim EstrutEspecifica As String = ""
    Dim EstrutNavegacao As String = ""

    ' Any failure goes to L1, which reports the error and returns False.
    On Error GoTo L1

    'C013 - cria relacionamento de chefia temporariamente a partir da estrutura de dados
    With oEstrChefia
      ' The old record is deleted first so that Salva below writes a fresh record for this person.
      .CodPessoa = pCodPessoa
      .ExcluiPessoa()
    End With

    ChefeTemp = pCodPessoa
    J = 1

    EstrutEspecifica = VB6Methods.Format6(ChefeTemp, "000000000000", 0, 0)
    EstrutNavegacao = ""
    ' intPessoas is 1-based, and index 0 is never used. After the loop, UBound gives the number of
    ' people in the chain.
    Dim intPessoas(1) As Integer
    intPessoas(1) = ChefeTemp
    Do

      ' Walks one level up. A zero return ends the chain at the top.
      ChefeTemp = oEstrChefia.BuscaSupervisor(ChefeTemp)
      ' At most 20 people are stored. A longer or cyclic chain is cut off here with a message,
      ' which also keeps the padding counts below from going negative.
      If J = 20 AndAlso ChefeTemp <> 0 Then
        ChefeTemp = 0
        VB6Methods.MsgBox6("Níveis de hierarquia passou de 20! Revise a estrutura.", MsgBoxStyle.Critical, "Seleção")
      End If
      If ChefeTemp = 0 Then Exit Do

      EstrutEspecifica = EstrutEspecifica & VB6Methods.Format6(ChefeTemp, "000000000000", 0, 0)
      J = J + 1
      ReDim Preserve intPessoas(J)
      intPessoas(J) = ChefeTemp
    Loop

    ' EstrutEspecifica holds the person first and then each supervisor upward, 12 digits apiece,
    ' zero-filled to 20 slots (240 characters). Example: person 57 under 12 under 3 gives J equal
    ' to 3, followed by 17 zero slots.
    EstrutEspecifica = EstrutEspecifica & VB6Methods.String6((20 - J) * 12, "0")
    oEstrChefia.EstrutEspecifica = EstrutEspecifica

    ' EstrutNavegacao is the same chain reversed, with the topmost supervisor first. In the
    ' example the order is 3, 12, 57, padded the same way.
    For I = VB6ArrayMethods.UBound6(intPessoas, 1) To 1 Step -1
      EstrutNavegacao = EstrutNavegacao & VB6Methods.Format6(intPessoas(I), "000000000000", 0, 0)
    Next I

    EstrutNavegacao = EstrutNavegacao & VB6Methods.String6((20 - VB6ArrayMethods.UBound6(intPessoas, 1)) * 12, "0")
    oEstrChefia.EstrutNavegacao = EstrutNavegacao

    With oEstrChefia
      .CodPessoa = pCodPessoa
      ' The level is the number of people in the chain, including the person, so it is 3 in the
      ' example.
      .NivelChefia = VB6ArrayMethods.UBound6(intPessoas, 1)

      ' When I_AdmRecr is set, the selected company and branch are used. Otherwise the login
      ' company and the passed branch are used.
      .CodEmpresa = If(CR77Lib.I_AdmRecr, CR77Lib.I_EmprSelec, CR77LibLogin.HSIS.CodEmpresa)
      .NroFilial = If(CR77Lib.I_AdmRecr, CR77Lib.I_FilSelec, mNroFilial)

      .CodEmpLotac = CR77Lib.P_EmpLotac
      .CodLotacao = pCodLotac
      .Salva()
    End With

    fAjustaEstruChefia = True
    Exit Function

L0:
    Exit Function

' Reports the error under the AjustaEstruturaChefia label and then resumes at L0 so the function
' returns False.
L1:
    Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "AjustaEstruturaChefia")
    fAjustaEstruChefia = False
    Resume L0

  End Function

End Class
