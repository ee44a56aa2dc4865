' Event handlers for a form that programs vacations in bulk for the employees selected in List1.
' Form_Load reads vacation parameters through oParFer into form fields such as liDiasAntes and
' liLegisCalc. cmdPrograma_Click reads those fields while it checks the typed days and dates
' across the tabs. It then opens a log file and, for each selected list entry, calls fBuscaDados,
' lfPresetDeFerias and SalvaProgr. Form_Load and Form_Unload raise and lower the shared counter
' CR77Lib.I_ProcGeracaoAtivo as a pair.
Imports VBLibrary

Partial Class f76FeriasProgMassa
  Inherits VBLibrary.VB6Form

  ''' <summary>
  ''' Checks run in tab order: start date and legislation cutoff, then day counts, then dates, then
  ''' the selection. Each failing check exits before the log file is opened. Warnings that ask
  ''' Yes/No exit only when the user declines to go on.
  ''' </summary>
  Private Sub cmdPrograma_Click() Handles cmdPrograma.Click

    Dim liArqAux As Short
    Dim lMatric As Stack(Of Integer) = New Stack(Of Integer)
    Dim sArqMsg As String = ""
    Dim lIndex As Integer
    Dim sListItem As String = ""
    Dim liPosAtual As Short
    Dim liPosEncontrada As Short
    Dim liNroProcItemList As Integer
    Dim lnInc As Single
    Dim lnContProc As Integer
    Dim vlDataParamFerias1 As Object


    ' Any runtime error goes to VBTrataErro, which reports it and resumes at Certo, so the
    ' progress reset, file close and summary still run.
    On Error GoTo VBTrataErro

    SSTab1.Tab = 1

    If Not VB6Methods.IsDate6(txeDtIniUsu.FormattedText) Then
      Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica: Início de Usufruição")
      txeDtIniUsu.SetFocus()
      Exit Sub
    End If

    ' liLegisCalc comes from parameter 18. When it is zero, a start date on or after the fixed
    ' cutoff is flagged; otherwise a start date before the cutoff is flagged. Answering No
    ' continues and writes an audit entry instead.
    If liLegisCalc = 0 Then
      vlDataParamFerias1 = VB6Methods.CDate6(VB6Methods.Format6("11/11/2017", "dd/mm/yyyy", 0, 0))
      If VB6VariantMethods.DateDiff6("d", txeDtIniUsu.FormattedText, vlDataParamFerias1, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then                       'Verifica Legistação aplicada ao Cálculo
        If VB6Methods.MsgBox6("A data de início das férias está incompatível com a legislação em vigor." & _
            " Verifique nos Parâmetros de Férias a legislação em vigor ou altere a data de início!" & _
            "  Encerra Rotina?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Crítica") = MsgBoxResult.Yes Then
          Exit Sub
        End If
        Call CR77Lib.oAudit.CR_Registra("Início das férias incompatível com a legislação definidao em Parâmetros de Férias/Matr.: " & F_REM.F_prfMatricula)
      End If
    Else
      vlDataParamFerias1 = VB6Methods.CDate6(VB6Methods.Format6("11/11/2017", "dd/mm/yyyy", 0, 0))
      If VB6VariantMethods.DateDiff6("d", txeDtIniUsu.FormattedText, vlDataParamFerias1, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > 0 Then                        'Verifica Legistação aplicada ao Cálculo
        If VB6Methods.MsgBox6("A data de início das férias está incompatível com a legislação em vigor." & _
            " Verifique nos Parâmetros de Férias a legislação em vigor ou altere a data de início!" & _
            " Encerra Rotina?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Crítica") = MsgBoxResult.Yes Then
          Exit Sub
        End If
        Call CR77Lib.oAudit.CR_Registra("Início das férias incompatível com a legislação definida em Parâmetros de Férias/Matr.: " & F_REM.F_prfMatricula)
      End If
    End If

    ' Val returns 0 for both "0" and non-numeric text, so either case is rejected here.
    If Not VB6Methods.IsNumeric6(txDiasTotal.Text) Or Val(txDiasTotal.Text) = 0 Then
      Call CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
      txDiasTotal.SetFocus()
      Exit Sub
    End If

    If Not VB6Methods.IsNumeric6(txDias.Text) Or Val(txDias.Text) = 0 Then
      Call CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
      txDias.SetFocus()
      Exit Sub
    End If


    ' A checked allowance with a blank or zero value is not fatal. The allowance defaults to a
    ' third of the total and the days become the remainder, e.g. total 30 gives allowance 10.00
    ' and days 20.00.
    If chkAbono.Value = VBRUN.CheckBoxConstants.vbChecked Then
      If Not VB6Methods.IsNumeric6(txDiasAbono.Text) Or Val(txDiasAbono.Text) = 0 Then
        Call CR77Lib.oErr.CR_Msg(235, 64, "Abono Pecuniário")
        txDiasAbono.Text = VB6Methods.Format6((txDiasTotal.Text / 3), "#0.00", 0, 0)
        txDias.Text = VB6Methods.Format6(txDiasTotal.Text - txDiasAbono.Text, "#0.00", 0, 0)
      End If
    Else
      txDiasAbono.Text = 0
    End If


    If CSng(txDias.Text) + CSng(txDiasAbono.Text) = 0 Or Trim(txDiasTotal.Text) = "0" Then
      VB6Methods.MsgBox6("As informações de Dias de Férias estão incorretas!", MsgBoxStyle.Critical, "Crítica")
      Me.SSTab1.Tab = 1
      Exit Sub
    End If

    ' Days plus allowance must equal the total exactly, e.g. 20 + 10 = 30 passes while 20 + 9
    ' raises message 237.
    If CDbl(txDias.Text) + CDbl(txDiasAbono.Text) <> CDbl(txDiasTotal.Text) Then
      Call CR77Lib.oErr.CR_Msg(237, 64, "Crítica")
      Me.SSTab1.Tab = 1
      Exit Sub
    End If

    Me.SSTab1.Tab = 2

    If Not VB6Methods.IsDate6(txeDtIniUsu.FormattedText) Then
      Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
      txeDtIniUsu.SetFocus()
      Exit Sub
    End If


    If Not VB6Methods.IsDate6(txeDtFimUsu.FormattedText) Then
      Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
      txeDtFimUsu.SetFocus()
      Exit Sub
    End If

    ' The end date counts inclusively, so a start on day 1 and an end on day 20 give 19 + 1 = 20.
    ' The result is compared with txDias only, not with the total.
    If VB6VariantMethods.DateDiff6("d", txeDtIniUsu.FormattedText, txeDtFimUsu.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1 <> Val(txDias.Text) Then
      VB6Methods.MsgBox6("As datas de início e fim de férias estão incompatíveis com os dias informados!", MsgBoxStyle.Critical, "Crítica")
      txeDtFimUsu.SetFocus()
      Exit Sub
    End If

    If Not VB6Methods.IsDate6(txeDtPagto.FormattedText) Then
      Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
      txeDtPagto.SetFocus()
      Exit Sub
    End If


    If Not VB6Methods.IsDate6(txeDtRet.FormattedText) Then
      Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
      txeDtRet.SetFocus()
      Exit Sub
    End If

    ' A difference of zero or less means payment falls on or after the start. A difference above
    ' liDiasAntes means payment is earlier than allowed, e.g. with liDiasAntes 2 a payment 5 days
    ' before the start gives 5 > 2 and asks for confirmation.
    If VB6VariantMethods.DateDiff6("d", txeDtPagto.FormattedText, txeDtIniUsu.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <= 0 Then
      If VB6Methods.MsgBox6("A data de pagamento das férias não é anterior ao início das férias! Você confirma?", MsgBoxStyle.Question + vbYesNo, "Aviso") <> vbYes Then
        Exit Sub
      End If
    ElseIf VB6VariantMethods.DateDiff6("d", txeDtPagto.FormattedText, txeDtIniUsu.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) > liDiasAntes Then
      If VB6Methods.MsgBox6("Verifique a data de pagamento das férias! Você confirma?", MsgBoxStyle.Question + vbYesNo, "Aviso") <> vbYes Then
        Exit Sub
      End If
    End If

    ' The return date is expected to be the day after the end date; any other gap needs
    ' confirmation.
    If VB6VariantMethods.DateDiff6("d", txeDtFimUsu.FormattedText, txeDtRet.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) <> 1 Then
      If VB6Methods.MsgBox6("Confirma a data de Retorno?", MsgBoxStyle.Question + vbYesNo, "Alerta") <> vbYes Then
        Exit Sub
      End If
    End If

    Me.SSTab1.Tab = 3

    If Me.txIdProc.Text = "" Then
      Call CR77Lib.oErr.CR_Msg(24, 16, "Crítica")
      Me.txIdProc.SetFocus()
      Exit Sub
    End If

    With Me.List1
      If .ListCount = 0 Then
        VB6Methods.MsgBox6("Nenhum Colaborador foi selecionado!", MsgBoxStyle.Critical, "Crítica")
        Exit Sub
      End If
      ' The step is based on every list entry, because lnContProc advances for selected and
      ' unselected entries alike, so progress ends at 100, e.g. 4 entries step by 25.
      lnInc = 100 / .ListCount
      lnContProc = 0
      Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
    End With

    ' ArqMsg is set to -1 first so that, if FreeFile6 fails, the cleanup at Certo sees -1 and
    ' skips closing.
    Me.ArqMsg = -1
    Me.ArqMsg = VB6FileMethods.FreeFile6(0)

    ' The log path is the temp directory plus "PRF", the station number padded to five digits and
    ' ".LOG", e.g. station 12 gives PRF00012.LOG. Output mode overwrites any earlier log.
    sArqMsg = CR77LibLogin.HSIS.DiretorioTemp & "PRF" & VB6Methods.Format6(CR77LibLogin.HSIS.NroEstacao, "0000#", 0, 0) & ".LOG"

    VB6FileMethods.FileOpen6(ArqMsg, sArqMsg, OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

    VB6FileMethods.FilePrintLine6(ArqMsg, "Ocorrencias Programação de Férias em Massa")
    VB6FileMethods.FilePrintLine6(ArqMsg, "*--------------------------------------------")

    ' If FlagErro is True after the loop, the summary form is shown modally with F_iTipoResumo set
    ' to 3.
    FlagErro = False

    Call CR77LibView.CR_fSetProgresso("Programação de Férias em Massa...", 2, "Inicializando...", "", 0)

    liNroProcItemList = 0
    ' Snapshot of the typed values, restored after every list entry so each employee starts from
    ' the same input.
    GrtxDias = txDias.Text
    GrtxDiasTotal = txDiasTotal.Text
    GrtxDiasAbono = txDiasAbono.Text
    GrtxeDtFimUsu = txeDtFimUsu.FormattedText
    GrtxeDtPagto = txeDtPagto.FormattedText
    GrtxeDtRet = txeDtRet.FormattedText

    With Me.List1
      For lIndex = 1 To .ListCount
        If .Selected(lIndex - 1) Then
          liNroProcItemList = liNroProcItemList + 1
          sListItem = .List(lIndex - 1)
          ' Entries are read as "number - name - ...": the number is the text before the first
          ' hyphen and the name sits between the first and second hyphens. For example "123 - JOAO
          ' - X" gives 123 and "JOAO". An entry without a hyphen makes Left get a negative length,
          ' which raises an error and ends the loop through VBTrataErro.
          liPosAtual = InStr(sListItem, "-")
          lNroMatric = Val(Trim(Strings.Left(sListItem, liPosAtual - 1)))
          liPosEncontrada = InStr(liPosAtual + 1, sListItem, "-")
          sNomeColab = Trim(Mid(sListItem, liPosAtual + 1, liPosEncontrada - 1 - (liPosAtual + 1)))
          F_REM.F_prfCodPessoa = .ItemData(lIndex - 1)
          ' The programming is saved only when fBuscaDados returns False and lfPresetDeFerias
          ' returns True.
          If fBuscaDados(lNroMatric) = False Then
            If lfPresetDeFerias() = True Then
              Call SalvaProgr()
            End If
          End If
        End If
        txDias.Text = GrtxDias
        txDiasTotal.Text = GrtxDiasTotal
        txDiasAbono.Text = GrtxDiasAbono
        ' The end date is restored before the payment and return dates because txeDtFimUsu_Change
        ' clears both. The weekday labels are recomputed from the restored values.
        txeDtFimUsu.Text = GrtxeDtFimUsu
        lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtFimUsu.FormattedText, CR77Lib.PP.lCodPess)

        txeDtPagto.Text = GrtxeDtPagto
        lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtPagto.FormattedText, CR77Lib.PP.lCodPess)

        txeDtRet.Text = GrtxeDtRet
        lblDiaSemRet.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txeDtRet.FormattedText, CR77Lib.PP.lCodPess)

        lnContProc = lnContProc + 1
        Call CR77LibView.CR_fSetProgresso("Programação de Férias em Massa...", 1, "Processando...", "", lnContProc * lnInc)
      Next 'lIndex
    End With

    ' The list had entries but none was selected, so nothing was processed.
    If liNroProcItemList = 0 Then
      VB6Methods.MsgBox6("Nenhum Colaborador foi selecionado!", MsgBoxStyle.Critical, "Crítica")
    End If

' Reached both after a normal finish and, through Resume, after an error.
Certo:

    CR77Lib.CR_sResetProgresso()

    VB6FileMethods.FileClose6(liArqAux)
    ' The log is closed only when a file number was actually obtained.
    If Me.ArqMsg <> -1 Then VB6FileMethods.FileClose6(Me.ArqMsg)


    If FlagErro Then
      F_REM.F_iTipoResumo = 3
      f76Resumo.Show(1, Nothing)
    End If

    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    Exit Sub
VBTrataErro:
    CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Executa Seleção Coletiva")
    Resume Certo


  End Sub

  ''' <summary>
  ''' Marks every entry as selected, so cmdPrograma processes all of them.
  ''' </summary>
  Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
    Dim nIndex As Short

    With Me.List1
      For nIndex = 0 To .ListCount - 1
        .Selected(nIndex) = True 'Seleciona os itens
      Next nIndex
    End With

  End Sub

  ''' <summary>
  ''' Only the "SAI" key is handled; it unloads the form. Errors are shown through CR_ExibeErros.
  ''' </summary>
  Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
    On Error GoTo VBTrata_Err
    Select Case Button.Key
      Case "SAI"
        VB6Methods.Unload6(Me)
    End Select

    Exit Sub
VBTrata_Err:
    Dim i As Short
    i = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
  End Sub
  ''' <summary>
  ''' setaHelpContextID runs before On Error is set, so an error there is not caught by this
  ''' handler. The increment of I_ProcGeracaoAtivo is matched by the decrement in Form_Unload.
  ''' </summary>
  Private Sub Form_Load() Handles MyBase.Load
    Call CR77Lib.setaHelpContextID(Me)
    On Error GoTo VBTrata_Err

    CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo + 1

    Call CR77LibView.CR_s76CenterForm(Me)
    Me.CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
    Me.CRTBAR1.CR_SetBarra("0000000")
    'Instancia variáveis e objetos
    Me.oQH = New o76CargaHoraria
    ' oProgFer, oParFer and oMte each get the login connection before any parameter or data
    ' access.
    With oProgFer
      Call CR77LibLogin.SetaConexao(.BD)
      .TipoBanco = CR77LibLogin.HSIS.BDClasse
    End With
    With Me.oParFer
      Call CR77LibLogin.SetaConexao(.BD)
    End With
    With Me.oMte
      Call CR77LibLogin.SetaConexao(.BD)
    End With

    'Limpa Labels
    lblDiaSemIni.Caption = ""
    lblDiaSemFim.Caption = ""
    lblDiaSemPag.Caption = ""
    lblDiaSemRet.Caption = ""
    lblArea.Caption = ""

    'Inicia valores das Option Buttons
    Me.optPer(0).Value = True
    Me.optPAQIncompleto(0).Value = True

    'Carrega Seleções
    Call CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)
    Call CR77Lib.oModObj.CR_sCarregaTpPess(cbTpPes, 4)
    ' Both condition combos get the same six comparison options, with the first one preselected.
    Me.cbCond.AddItem("Igual a", -1)
    Me.cbCond.AddItem("Maior que", -1)
    Me.cbCond.AddItem("Menor que", -1)
    Me.cbCond.AddItem("Maior ou igual a", -1)
    Me.cbCond.AddItem("Menor ou igual a", -1)
    Me.cbCond.AddItem("Diferente de", -1)
    Me.cbCond.ListIndex = 0
    Me.cbCondPA.AddItem("Igual a", -1)
    Me.cbCondPA.AddItem("Maior que", -1)
    Me.cbCondPA.AddItem("Menor que", -1)
    Me.cbCondPA.AddItem("Maior ou igual a", -1)
    Me.cbCondPA.AddItem("Menor ou igual a", -1)
    Me.cbCondPA.AddItem("Diferente de", -1)
    Me.cbCondPA.ListIndex = 0

    ' Each parameter is read by setting NroParametro and NroOcorPar, resetting TotalSet and
    ' calling MontaSet; the value comes from Valor. A True Retorno aborts through Erro for
    ' parameters 3, 5 and 4, while the others fall back to defaults.
    With Me.oParFer
      .NroParametro = 3
      .NroOcorPar = 1
      .TotalSet = False
      Call .MontaSet()
      If .Retorno Then
        Call CR77Lib.oErr.CR_Msg(154, 16, "Crítica")
        GoTo Erro
      Else
        Me.DireitoPadrao = .Valor
        Me.lblDirPadrao.Caption = "Padrão: " & CStr(Me.DireitoPadrao)
      End If

      ' liDiasAntes is the payment lead checked in cmdPrograma and defaults to 2.
      .NroParametro = 9
      .NroOcorPar = 1
      .TotalSet = False
      Call .MontaSet()
      If .Retorno Then
        Me.liDiasAntes = 2
      Else
        Me.liDiasAntes = .Valor
      End If

      .NroParametro = 5 'Abona Falta
      .NroOcorPar = 1
      .TotalSet = False
      Call .MontaSet()
      If .Retorno Then
        Call CR77Lib.oErr.CR_Msg(154, 16, "Crítica")
        GoTo Erro
      Else
        ' A zero for parameter 5 turns off fault deduction and zeroes both rubrics. Otherwise
        ' rubric 4 is required, rubric 13 and setting 8 are optional, and the fault rubric must
        ' resolve to a non-empty definition.
        If .Valor = 0 Then
          Me.DeduzFaltas = False
          Me.RubFalta = 0
          Me.RubDedFalta = 0
        Else
          Me.DeduzFaltas = True
          .NroParametro = 4
          .NroOcorPar = 1
          .TotalSet = False
          Call .MontaSet()
          If .Retorno Then
            GoTo Erro
          Else
            Me.RubFalta = .Valor
          End If
          .NroParametro = 13
          .NroOcorPar = 1
          .TotalSet = False
          Call .MontaSet()
          If .Retorno Then
            Me.RubDedFalta = 0
          Else
            Me.RubDedFalta = .Valor
          End If
          If CR77Lib.oFAD.CR_fGetFolhaRubDef(Me.RubFalta, "", CR77Lib.I_sArgRet) Then
            If CR77Lib.I_sArgRet = "" Then
              Call CR77Lib.oErr.CR_Msg(164, 16, "Faltas: rubrica " & Me.RubFalta)
              GoTo Erro
            End If
          End If
          .NroParametro = 8
          .NroOcorPar = 1
          Call .MontaSet()
          If .Retorno Then
            Me.UsaDiaFalta = 0
          Else
            Me.UsaDiaFalta = .Valor
          End If
        End If
      End If
      .NroParametro = 11
      .NroOcorPar = 1
      .TotalSet = False
      Call .MontaSet()
      If .Retorno Then
        Me.liJRLimFaltas = 7
      Else
        Me.liJRLimFaltas = .Valor
      End If

      .NroParametro = 12
      .NroOcorPar = 1
      .TotalSet = False
      Call .MontaSet()
      If .Retorno Then
        ' Values above 1 are taken as a percentage and zero means no reduction, e.g. 50 becomes
        ' 0.5 and 0 becomes 1. The default is 0.5.
        Me.lnJRPercRed = 0.5
      Else
        Me.lnJRPercRed = CSng(.Valor)
        If Me.lnJRPercRed > 1 Then Me.lnJRPercRed /= 100
        If Me.lnJRPercRed = 0 Then Me.lnJRPercRed = 1
      End If

      ' Parametro Antigo e que provoca confusão nos usuários, uma vez cada cálculo tem sua legislação
      .NroParametro = 18
      .NroOcorPar = 1
      .TotalSet = False
      Call .MontaSet()
      If .Retorno Then
        Me.liLegisCalc = 0
      Else
        Me.liLegisCalc = .Valor
      End If

      ' With liLegisCalc zero the third period option is hidden, and optPer_Click then looks only
      ' at the first two options.
      If Me.liLegisCalc = 0 Then
        optPer(2).Visible = False
      End If

    End With
    Exit Sub

VBTrata_Err:
    Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Seleção Coletiva")
' Reached after a required parameter fails or after an error. Both commands are disabled, so no
' selection or programming runs with incomplete parameters.
Erro:
    Me.cmdExecSelec.Enabled = False
    Me.cmdPrograma.Enabled = False
    Exit Sub
  End Sub

  ''' <summary>
  ''' Errors are ignored so that the counter decrement always takes place.
  ''' </summary>
  Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload

    On Error Resume Next


    Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault


    CR77Lib.I_ProcGeracaoAtivo = CR77Lib.I_ProcGeracaoAtivo - 1

    Exit Sub
  End Sub

  ''' <summary>
  ''' liOptTratamPAQ becomes 0 or 1 for the first or second option; any other state gives 2.
  ''' </summary>
  Private Sub optPAQIncompleto_Click(ByRef Index As Short)
    'Armazena/controla o Índice - Tratam. Per Aquisitivo Incompleto
    With Me.optPAQIncompleto

      If .Item(0).Value Then
        liOptTratamPAQ = 0
      ElseIf .Item(1).Value Then
        liOptTratamPAQ = 1
      Else
        liOptTratamPAQ = 2
      End If

    End With

  End Sub

  ''' <summary>
  ''' liNroPer is the 1-based position of the checked option: 1 to 2 when liLegisCalc is zero,
  ''' otherwise 1 to 3. With nothing checked it keeps its previous value. The result is copied to
  ''' F_REM.F_prfNroPeriodo.
  ''' </summary>
  Private Sub optPer_Click(ByRef Index As Short)

    'Armazena/controla o Índice
    On Error Resume Next
    With Me.optPer
      Dim i As Short
      If Me.liLegisCalc = 0 Then
        For i = 0 To 1
          If .Item(i).Value Then
            Me.liNroPer = i + 1
          End If
        Next i
      Else
        For i = 0 To 2
          If .Item(i).Value Then
            Me.liNroPer = i + 1
          End If
        Next i
      End If
    End With
    F_REM.F_prfNroPeriodo = Me.liNroPer

  End Sub

  ''' <summary>
  ''' Cases 6 to 10 behave the same for either Status. Only case 11 differs: a False Status clears
  ''' the area text and label, while a True one fills them from Retorno1 and Retorno2.
  ''' </summary>
  Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

    If Status = False Then
      Select Case Indice
        Case 6
          Me.txTpContr.Text = Me.PL1.Retorno1
        Case 7 'Lotação Inicial
          Me.txLotacI.Text = Me.PL1.Retorno1
        Case 8 'Lotação Final
          Me.txLotacF.Text = Me.PL1.Retorno1
        Case 9 'Cargo Inicial
          Me.txCargoI.Text = Me.PL1.Retorno1
        Case 10 'Cargo Final
          Me.txCargoF.Text = Me.PL1.Retorno1
        Case 11
          Me.txArea.Text = ""
          Me.lblArea.Caption = ""
      End Select
    Else
      Select Case Indice
        Case 6
          Me.txTpContr.Text = Me.PL1.Retorno1
        Case 7 'Lotação Inicial
          Me.txLotacI.Text = Me.PL1.Retorno1
        Case 8 'Lotação Final
          Me.txLotacF.Text = Me.PL1.Retorno1
        Case 9 'Cargo Inicial
          Me.txCargoI.Text = Me.PL1.Retorno1
        Case 10 'Cargo Final
          Me.txCargoF.Text = Me.PL1.Retorno1
        Case 11
          Me.txArea.Text = Me.PL1.Retorno1
          Me.lblArea.Caption = Me.PL1.Retorno2
      End Select
    End If

    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    Exit Sub
  End Sub

  ''' <summary>
  ''' Resets the pointer, which was set to hourglass before the picklist opened.
  ''' </summary>
  Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
    Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
    Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    Exit Sub
  End Sub
  ''' <summary>
  ''' A new end date invalidates the payment and return dates, so both are cleared. The weekday
  ''' label is cleared only when the end date is emptied.
  ''' </summary>
  Private Sub txeDtFimUsu_Change() Handles txeDtFimUsu.Change


    Me.txeDtPagto.Text = ""
    Me.txeDtRet.Text = ""

    If Me.txeDtFimUsu.Text = "" Then
      Me.lblDiaSemFim.Caption = ""
    End If

    Exit Sub
  End Sub
End Class
