' Event handlers for a form that edits a payroll item code and its eSocial settings: option
' buttons, a picklist control PL1 and many text boxes. Almost every handler calls
' CRTBAR1.CR_SetBarra("00011") only while lfLoading is False, so values written during a load do
' not touch the toolbar but user edits do. PL1_Change routes each picklist index to the field it
' fills (Status True) or clears (Status False). Entering a code in txCodRub validates it and
' checks it exists before sMostraTela(0) shows the record, the same call a picklist pick of index
' 5 makes. Numeric boxes turn a typed '.' into ',' and reformat their text with Format6 when left.
#Region "Imports"

Imports CR77Utils
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports VBLibrary

#End Region

Partial Class f76RubricaEditaESocial30
    Inherits VB6Form

#Region "Opções"
    ''' <summary>
    ''' The Index argument is ignored, so every button in the array behaves the same; the lfLoading
    ''' guard keeps options set during a load from reaching the toolbar.
    ''' </summary>
    Private Sub opESInformativa_Click(ByRef Index As Short)
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
    End Sub
    Private Sub opTetoLantalia_Click(ByRef Index As Short)
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
    End Sub
    Private Sub opVigRFx_Click(ByRef Index As Short)
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
    End Sub

    ''' <summary>
    ''' Follows the same guarded pattern as the three option handlers above, for one more option
    ''' array.
    ''' </summary>
    Private Sub opESindApurIR_Click(ByRef index As Short)
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")
    End Sub
#End Region

#Region "PLs"

    ''' <summary>
    ''' Indice picks the target field and Status picks the action: False empties the field, True
    ''' copies the picklist's return values into it. The indices are not grouped in runs; each
    ''' family starts with one low number and continues in a separate higher range. An Indice
    ''' matched by no Case changes no field and only resets the cursor. Example: Indice 12 with
    ''' Status True writes PL1.Retorno2 into txESProcIRRF3.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Not Status Then
            Select Case Indice
                ' Both the code box and its description label are emptied, so no stale description
                ' stays beside a blank code.
                Case 0 'Esocial Natureza da Rubrica V.4.02
                    txESCodNatRub.Text = ""
                    Me.lblESNatRub.Caption = ""
                Case 1 'Regime de Previdência
                    txCodReg.Text = ""
                Case 2 'Vinculo
                    txVincul.Text = ""
                Case 3 'Tipo de Referencia (Pessoal/Sindicato)
                    txTpRef.Text = ""
                Case 4 'Rubrica Base (Ident de + de um evento)
                    txRubrBase.Text = ""
                ' Clearing the item code itself runs sLimpaCampos instead of emptying one box, so
                ' the whole screen is reset.
                Case 5 'Rubrica
                    sLimpaCampos()

                ' IRRF process boxes: index 6 maps to txESProcIRRF, then 10 through 18 map to
                ' txESProcIRRF1 through txESProcIRRF9 (10 to 1, 18 to 9).
                Case 6
                    txESProcIRRF.Text = ""

                Case 10
                    txESProcIRRF1.Text = ""

                Case 11
                    txESProcIRRF2.Text = ""

                Case 12
                    txESProcIRRF3.Text = ""

                Case 13
                    txESProcIRRF4.Text = ""

                Case 14
                    txESProcIRRF5.Text = ""

                Case 15
                    txESProcIRRF6.Text = ""

                Case 16
                    txESProcIRRF7.Text = ""

                Case 17
                    txESProcIRRF8.Text = ""

                Case 18
                    txESProcIRRF9.Text = ""

                ' INSS process boxes use index 7 and then 37 through 51 for txESProcINSS1 through
                ' txESProcINSS15. Clearing also unsets both buttons of the matching
                ' opESProcNINSSContr array, so an emptied process keeps no contribution choice.
                Case 7
                    txESProcINSS.Text = ""
                    opESProcINSSContr(0).Value = False
                    opESProcINSSContr(1).Value = False

                Case 37
                    txESProcINSS1.Text = ""
                    opESProc1INSSContr(0).Value = False
                    opESProc1INSSContr(1).Value = False

                Case 38
                    txESProcINSS2.Text = ""
                    opESProc2INSSContr(0).Value = False
                    opESProc2INSSContr(1).Value = False

                Case 39
                    txESProcINSS3.Text = ""
                    opESProc3INSSContr(0).Value = False
                    opESProc3INSSContr(1).Value = False

                Case 40
                    txESProcINSS4.Text = ""
                    opESProc4INSSContr(0).Value = False
                    opESProc4INSSContr(1).Value = False

                Case 41
                    txESProcINSS5.Text = ""
                    opESProc5INSSContr(0).Value = False
                    opESProc5INSSContr(1).Value = False

                Case 42
                    txESProcINSS6.Text = ""
                    opESProc6INSSContr(0).Value = False
                    opESProc6INSSContr(1).Value = False

                Case 43
                    txESProcINSS7.Text = ""
                    opESProc7INSSContr(0).Value = False
                    opESProc7INSSContr(1).Value = False

                Case 44
                    txESProcINSS8.Text = ""
                    opESProc8INSSContr(0).Value = False
                    opESProc8INSSContr(1).Value = False

                Case 45
                    txESProcINSS9.Text = ""
                    opESProc9INSSContr(0).Value = False
                    opESProc9INSSContr(1).Value = False

                Case 46
                    txESProcINSS10.Text = ""
                    opESProc10INSSContr(0).Value = False
                    opESProc10INSSContr(1).Value = False

                Case 47
                    txESProcINSS11.Text = ""
                    opESProc11INSSContr(0).Value = False
                    opESProc11INSSContr(1).Value = False

                Case 48
                    txESProcINSS12.Text = ""
                    opESProc12INSSContr(0).Value = False
                    opESProc12INSSContr(1).Value = False

                Case 49
                    txESProcINSS13.Text = ""
                    opESProc13INSSContr(0).Value = False
                    opESProc13INSSContr(1).Value = False

                Case 50
                    txESProcINSS14.Text = ""
                    opESProc14INSSContr(0).Value = False
                    opESProc14INSSContr(1).Value = False

                Case 51
                    txESProcINSS15.Text = ""
                    opESProc15INSSContr(0).Value = False
                    opESProc15INSSContr(1).Value = False

                ' FGTS process boxes: index 8, then 19 through 27 for txESProcFGTS1 through
                ' txESProcFGTS9 (19 to 1, 27 to 9).
                Case 8
                    txESProcFGTS.Text = ""

                Case 19
                    txESProcFGTS1.Text = ""

                Case 20
                    txESProcFGTS2.Text = ""

                Case 21
                    txESProcFGTS3.Text = ""

                Case 22
                    txESProcFGTS4.Text = ""

                Case 23
                    txESProcFGTS5.Text = ""

                Case 24
                    txESProcFGTS6.Text = ""

                Case 25
                    txESProcFGTS7.Text = ""

                Case 26
                    txESProcFGTS8.Text = ""

                Case 27
                    txESProcFGTS9.Text = ""

                ' Union contribution process boxes: index 9, then 28 through 36 for
                ' txESProcContrSind1 through txESProcContrSind9.
                Case 9
                    txESProcContrSind.Text = ""

                Case 28
                    txESProcContrSind1.Text = ""

                Case 29
                    txESProcContrSind2.Text = ""

                Case 30
                    txESProcContrSind3.Text = ""

                Case 31
                    txESProcContrSind4.Text = ""

                Case 32
                    txESProcContrSind5.Text = ""

                Case 33
                    txESProcContrSind6.Text = ""

                Case 34
                    txESProcContrSind7.Text = ""

                Case 35
                    txESProcContrSind8.Text = ""

                Case 36
                    txESProcContrSind9.Text = ""

                ' RPPS process boxes run 52 through 59 with no separate low index. Each clears
                ' three option buttons (0 to 2), where the INSS groups clear two.
                Case 52
                    txESProcRPPS.Text = ""
                    opESProcRPPSContr(0).Value = False
                    opESProcRPPSContr(1).Value = False
                    opESProcRPPSContr(2).Value = False

                Case 53
                    txESProcRPPS1.Text = ""
                    opESProc1RPPSContr(0).Value = False
                    opESProc1RPPSContr(1).Value = False
                    opESProc1RPPSContr(2).Value = False

                Case 54
                    txESProcRPPS2.Text = ""
                    opESProc2RPPSContr(0).Value = False
                    opESProc2RPPSContr(1).Value = False
                    opESProc2RPPSContr(2).Value = False

                Case 55
                    txESProcRPPS3.Text = ""
                    opESProc3RPPSContr(0).Value = False
                    opESProc3RPPSContr(1).Value = False
                    opESProc3RPPSContr(2).Value = False

                Case 56
                    txESProcRPPS4.Text = ""
                    opESProc4RPPSContr(0).Value = False
                    opESProc4RPPSContr(1).Value = False
                    opESProc4RPPSContr(2).Value = False

                Case 57
                    txESProcRPPS5.Text = ""
                    opESProc5RPPSContr(0).Value = False
                    opESProc5RPPSContr(1).Value = False
                    opESProc5RPPSContr(2).Value = False

                Case 58
                    txESProcRPPS6.Text = ""
                    opESProc6RPPSContr(0).Value = False
                    opESProc6RPPSContr(1).Value = False
                    opESProc6RPPSContr(2).Value = False

                Case 59
                    txESProcRPPS7.Text = ""
                    opESProc7RPPSContr(0).Value = False
                    opESProc7RPPSContr(1).Value = False
                    opESProc7RPPSContr(2).Value = False

            End Select
        Else
            ' Fill branch. Code fields take Retorno1, while every process-number field takes
            ' Retorno2.
            Select Case Indice
                Case 0
                    ' The label is written after the text box. Assigning txESCodNatRub.Text can
                    ' run txESCodNatRub_Change, which blanks lblESNatRub when not loading, so the
                    ' reverse order would lose the description.
                    txESCodNatRub.Text = PL1.Retorno1 'Natureza da Rubrica
                    Me.lblESNatRub.Caption = PL1.Retorno2
                Case 1 'Regime de Previdência
                    txCodReg.Text = PL1.Retorno1
                Case 2 'Vinculo
                    txVincul.Text = PL1.Retorno1
                Case 3
                    txTpRef.Text = PL1.Retorno1 'Tipo de Referencia (Pessoal/Sindicato)
                Case 4 'Rubrica Base (Ident de + de um evento)
                    txRubrBase.Text = PL1.Retorno1
                ' The code comes from the picklist, so the existence check done on Enter in
                ' txCodRub_KeyPress is skipped and the record is shown directly with
                ' sMostraTela(0).
                Case 5
                    txCodRub.Text = PL1.Retorno1
                    txDenom.Text = PL1.Retorno2
                    sMostraTela(0)

                ' Process fields receive Retorno2, not Retorno1 as the code fields above do.
                Case 6
                    txESProcIRRF.Text = PL1.Retorno2

                Case 10
                    txESProcIRRF1.Text = PL1.Retorno2

                Case 11
                    txESProcIRRF2.Text = PL1.Retorno2

                Case 12
                    txESProcIRRF3.Text = PL1.Retorno2

                Case 13
                    txESProcIRRF4.Text = PL1.Retorno2

                Case 14
                    txESProcIRRF5.Text = PL1.Retorno2

                Case 15
                    txESProcIRRF6.Text = PL1.Retorno2

                Case 16
                    txESProcIRRF7.Text = PL1.Retorno2

                Case 17
                    txESProcIRRF8.Text = PL1.Retorno2

                Case 18
                    txESProcIRRF9.Text = PL1.Retorno2

                ' Only the text is filled here; the INSS contribution options keep their current
                ' state and are reset only on the clear branch.
                Case 7
                    txESProcINSS.Text = PL1.Retorno2

                Case 37
                    txESProcINSS1.Text = PL1.Retorno2

                Case 38
                    txESProcINSS2.Text = PL1.Retorno2

                Case 39
                    txESProcINSS3.Text = PL1.Retorno2

                Case 40
                    txESProcINSS4.Text = PL1.Retorno2

                Case 41
                    txESProcINSS5.Text = PL1.Retorno2

                Case 42
                    txESProcINSS6.Text = PL1.Retorno2

                Case 43
                    txESProcINSS7.Text = PL1.Retorno2

                Case 44
                    txESProcINSS8.Text = PL1.Retorno2

                Case 45
                    txESProcINSS9.Text = PL1.Retorno2

                Case 46
                    txESProcINSS10.Text = PL1.Retorno2

                Case 47
                    txESProcINSS11.Text = PL1.Retorno2

                Case 48
                    txESProcINSS12.Text = PL1.Retorno2

                Case 49
                    txESProcINSS13.Text = PL1.Retorno2

                Case 50
                    txESProcINSS14.Text = PL1.Retorno2

                Case 51
                    txESProcINSS15.Text = PL1.Retorno2

                Case 8
                    txESProcFGTS.Text = PL1.Retorno2

                Case 19
                    txESProcFGTS1.Text = PL1.Retorno2

                Case 20
                    txESProcFGTS2.Text = PL1.Retorno2

                Case 21
                    txESProcFGTS3.Text = PL1.Retorno2

                Case 22
                    txESProcFGTS4.Text = PL1.Retorno2

                Case 23
                    txESProcFGTS5.Text = PL1.Retorno2

                Case 24
                    txESProcFGTS6.Text = PL1.Retorno2

                Case 25
                    txESProcFGTS7.Text = PL1.Retorno2

                Case 26
                    txESProcFGTS8.Text = PL1.Retorno2

                Case 27
                    txESProcFGTS9.Text = PL1.Retorno2

                Case 9
                    txESProcContrSind.Text = PL1.Retorno2

                Case 28
                    txESProcContrSind1.Text = PL1.Retorno2

                Case 29
                    txESProcContrSind2.Text = PL1.Retorno2

                Case 30
                    txESProcContrSind3.Text = PL1.Retorno2

                Case 31
                    txESProcContrSind4.Text = PL1.Retorno2

                Case 32
                    txESProcContrSind5.Text = PL1.Retorno2

                Case 33
                    txESProcContrSind6.Text = PL1.Retorno2

                Case 34
                    txESProcContrSind7.Text = PL1.Retorno2

                Case 35
                    txESProcContrSind8.Text = PL1.Retorno2

                Case 36
                    txESProcContrSind9.Text = PL1.Retorno2

                ' RPPS fill covers the same eight indices as the clear branch. The option buttons
                ' are left unchanged.
                Case 52
                    txESProcRPPS.Text = PL1.Retorno2

                Case 53
                    txESProcRPPS1.Text = PL1.Retorno2

                Case 54
                    txESProcRPPS2.Text = PL1.Retorno2

                Case 55
                    txESProcRPPS3.Text = PL1.Retorno2

                Case 56
                    txESProcRPPS4.Text = PL1.Retorno2

                Case 57
                    txESProcRPPS5.Text = PL1.Retorno2

                Case 58
                    txESProcRPPS6.Text = PL1.Retorno2

                Case 59
                    txESProcRPPS7.Text = PL1.Retorno2

            End Select

        End If
        ' Runs after both branches, so the cursor returns to default even for an Indice that
        ' matched no Case.
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
    ''' <summary>
    ''' Picklist errors go to CR_TrataErros with the error code, its description and the title
    ''' "Picklist"; Tipo and OndeOcorreu are not used. The cursor is restored here too, because no
    ''' Change event follows a failed pick.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
#End Region

#Region "TXs"
    ''' <summary>
    ''' Besides flagging the toolbar, this sets F_REM.F_rubAltNome, as txDenom_Change does; most
    ''' other boxes only flag the toolbar.
    ''' </summary>
    Private Sub txCodReg_Change() Handles txCodReg.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
            F_REM.F_rubAltNome = True
        End If
    End Sub

    ''' <summary>
    ''' The whole text is selected on entry, so typing replaces the current code instead of adding
    ''' to it.
    ''' </summary>
    Private Sub txCodRub_GotFocus() Handles txCodRub.GotFocus
        With txCodRub
            .SelStart = 0
            .SelLength = VB6Methods.Len6(.Text)
        End With
    End Sub
    ''' <summary>
    ''' Acts only on Enter (13). On Error Resume Next keeps a failing existence lookup from aborting
    ''' the handler, and Err.Number is read afterwards to tell the cases apart. Examples: "abc"
    ''' gives message 170; "0" or "5001" also give 170; an existing "120" shows its record through
    ''' sMostraTela(0).
    ''' </summary>
    Private Sub txCodRub_KeyPress(ByRef KeyAscii As Short) Handles txCodRub.KeyPress
        On Error Resume Next
        If KeyAscii = 13 Then
            ' Non-numeric text and out-of-range values share message 170. Both clear the screen
            ' and put focus back on the code.
            If Not IsNumeric(txCodRub.Text) Then
                CR77Lib.oErr.CR_Msg(170, 16, "Crítica")
                sLimpaCampos()
                txCodRub.SetFocus()
            ElseIf Val(txCodRub.Text) < 1 Or Val(txCodRub.Text) > 5000 Then
                CR77Lib.oErr.CR_Msg(170, 16, "Crítica")
                sLimpaCampos()
                txCodRub.SetFocus()
            Else
                ' Looks up the typed text for the company held in CR77Lib.P_EmpRubrica. When it is
                ' not found the screen is cleared, but focus is not moved back as in the checks
                ' above.
                If Not CR77Lib.oModObj.CR_fExisteRubrica(CR77Lib.P_EmpRubrica, txCodRub.Text) Then
                    ' Err.Number of 0 means the lookup ran and found nothing (message 93). Any
                    ' other value means the lookup itself failed, and that error is reported with
                    ' its own number and description.
                    If Err.Number = 0 Then
                        CR77Lib.oErr.CR_Msg(93, 16, "Crítica")
                        sLimpaCampos()
                    Else
                        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 16, "Crítica")
                    End If
                Else
                    sMostraTela(0)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Changing the name also sets F_REM.F_rubAltNome, so later code can tell the name was edited.
    ''' </summary>
    Private Sub txDenom_Change() Handles txDenom.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
            F_REM.F_rubAltNome = True
        End If
    End Sub

    ''' <summary>
    ''' Editing the eSocial code drops the description shown for the old one. It reappears only when
    ''' Enter looks it up again or the picklist fills it.
    ''' </summary>
    Private Sub txESCodNatRub_Change() Handles txESCodNatRub.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
            lblESNatRub.Caption = ""
        End If
    End Sub
    ''' <summary>
    ''' On Enter the typed code is looked up in the "RBSOCIAL" table. An empty result counts as not
    ''' found, and the user is warned and kept in the box; the typed code is not cleared.
    ''' </summary>
    Private Sub txESCodNatRub_KeyPress(ByRef KeyAscii As Short) Handles txESCodNatRub.KeyPress
        Dim lRet As String = ""
        If KeyAscii = 13 Then
            lRet = CR77Lib.oModObj.CR_fGetDescrCarac("RBSOCIAL", txESCodNatRub.Text)
            If lRet = "" Then
                VB6Methods.MsgBox6("Rubrica inexistente na tabela de rubricas do eSocial!", vbCritical, "Crítica")
                txESCodNatRub.SetFocus()
            Else
                lblESNatRub.Caption = lRet
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any edit of the factor marks the record as changed through the toolbar.
    ''' </summary>
    Private Sub txESFator_Change() Handles txESFator.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' A typed '.' (46) is turned into ',' (44) before it reaches the box. On Enter, text that is
    ''' not numeric becomes 0, and the value is then formatted with two decimals, so "x" becomes 0
    ''' shown with two decimal places.
    ''' </summary>
    Private Sub txESFator_KeyPress(ByRef KeyAscii As Short) Handles txESFator.KeyPress
        If KeyAscii = 46 Then KeyAscii = 44
        If KeyAscii = 13 Then
            If Not VB6Methods.IsNumeric6(txESFator.Text) Then
                txESFator.Text = 0
            End If
            txESFator.Text = VB6Methods.Format6(txESFator.Text, "##0.00", 0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Formatting again on exit makes the field show the same pattern whether the user leaves by
    ''' Enter or by moving focus.
    ''' </summary>
    Private Sub txESFator_LostFocus() Handles txESFator.LostFocus
        txESFator.Text = VB6Methods.Format6(txESFator.Text, "##0.00", 0, 0)
    End Sub
    ''' <summary>
    ''' The observation text is free text and is not validated; edits only flag the toolbar.
    ''' </summary>
    Private Sub txESObservacao_Change() Handles txESObservacao.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' Process-number boxes only flag the toolbar. The picklist also writes into them, so a pick
    ''' made while not loading flags the toolbar as a typed edit does.
    ''' </summary>
    Private Sub txESProcContrSind_Change() Handles txESProcContrSind.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcContrSind1_Change() Handles txESProcContrSind1.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcContrSind2_Change() Handles txESProcContrSind2.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcContrSind3_Change() Handles txESProcContrSind3.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcContrSind4_Change() Handles txESProcContrSind4.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcContrSind5_Change() Handles txESProcContrSind5.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcContrSind6_Change() Handles txESProcContrSind6.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcContrSind7_Change() Handles txESProcContrSind7.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcContrSind8_Change() Handles txESProcContrSind8.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub


    Private Sub txESProcContrSind9_Change() Handles txESProcContrSind9.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' FGTS process boxes, the base one and 1 through 9, follow the same guarded toolbar pattern.
    ''' </summary>
    Private Sub txESProcFGTS_Change() Handles txESProcFGTS.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcFGTS1_Change() Handles txESProcFGTS1.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcFGTS2_Change() Handles txESProcFGTS2.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcFGTS3_Change() Handles txESProcFGTS3.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcFGTS4_Change() Handles txESProcFGTS4.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcFGTS5_Change() Handles txESProcFGTS5.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcFGTS6_Change() Handles txESProcFGTS6.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcFGTS7_Change() Handles txESProcFGTS7.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcFGTS8_Change() Handles txESProcFGTS8.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcFGTS9_Change() Handles txESProcFGTS9.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' INSS process boxes, the base one and 1 through 15, share this handler body. The contribution
    ''' options are not touched by text edits.
    ''' </summary>
    Private Sub txESProcINSS_Change() Handles txESProcINSS.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS1_Change() Handles txESProcINSS1.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS10_Change() Handles txESProcINSS10.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS11_Change() Handles txESProcINSS11.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS12_Change() Handles txESProcINSS12.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS13_Change() Handles txESProcINSS13.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS14_Change() Handles txESProcINSS14.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS15_Change() Handles txESProcINSS15.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS2_Change() Handles txESProcINSS2.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS3_Change() Handles txESProcINSS3.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS4_Change() Handles txESProcINSS4.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS5_Change() Handles txESProcINSS5.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS6_Change() Handles txESProcINSS6.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS7_Change() Handles txESProcINSS7.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS8_Change() Handles txESProcINSS8.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcINSS9_Change() Handles txESProcINSS9.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' IRRF process boxes, the base one and 1 through 9, only flag the toolbar when edited.
    ''' </summary>
    Private Sub txESProcIRRF_Change() Handles txESProcIRRF.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcIRRF1_Change() Handles txESProcIRRF1.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcIRRF2_Change() Handles txESProcIRRF2.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcIRRF3_Change() Handles txESProcIRRF3.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcIRRF4_Change() Handles txESProcIRRF4.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcIRRF5_Change() Handles txESProcIRRF5.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcIRRF6_Change() Handles txESProcIRRF6.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcIRRF7_Change() Handles txESProcIRRF7.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcIRRF8_Change() Handles txESProcIRRF8.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcIRRF9_Change() Handles txESProcIRRF9.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' RPPS process boxes, the base one and 1 through 7, follow the same pattern as the other
    ''' process groups.
    ''' </summary>
    Private Sub txESProcRPPS_Change() Handles txESProcRPPS.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcRPPS1_Change() Handles txESProcRPPS1.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcRPPS2_Change() Handles txESProcRPPS2.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcRPPS3_Change() Handles txESProcRPPS3.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcRPPS4_Change() Handles txESProcRPPS4.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcRPPS5_Change() Handles txESProcRPPS5.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcRPPS6_Change() Handles txESProcRPPS6.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub txESProcRPPS7_Change() Handles txESProcRPPS7.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' Unit value edits flag the toolbar; formatting is left to the KeyPress and LostFocus handlers
    ''' below.
    ''' </summary>
    Private Sub txESVlUnit_Change() Handles txESVlUnit.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    ''' <summary>
    ''' Same rule as txESFator: '.' becomes ',', and on Enter non-numeric text becomes 0 before
    ''' being formatted with two decimals.
    ''' </summary>
    Private Sub txESVlUnit_KeyPress(ByRef KeyAscii As Short) Handles txESVlUnit.KeyPress
        If KeyAscii = 46 Then KeyAscii = 44
        If KeyAscii = 13 Then
            If Not VB6Methods.IsNumeric6(txESVlUnit.Text) Then
                txESVlUnit.Text = 0
            End If
            txESVlUnit.Text = VB6Methods.Format6(txESVlUnit.Text, "##0.00", 0, 0)
        End If
    End Sub
    ''' <summary>
    ''' Reformats on exit so the value keeps the two-decimal pattern even when Enter was never
    ''' pressed.
    ''' </summary>
    Private Sub txESVlUnit_LostFocus() Handles txESVlUnit.LostFocus
        txESVlUnit.Text = VB6Methods.Format6(txESVlUnit.Text, "##0.00", 0, 0)
    End Sub
    ''' <summary>
    ''' The short name has no extra checks; editing it only flags the toolbar.
    ''' </summary>
    Private Sub txNomeRed_Change() Handles txNomeRed.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    ''' <summary>
    ''' Editing the print order only flags the toolbar; the value is not checked here.
    ''' </summary>
    Private Sub txOrdEmis_Change() Handles txOrdEmis.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' Priority edits only flag the toolbar.
    ''' </summary>
    Private Sub txPrior_Change() Handles txPrior.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' Edits flag the toolbar; length and format are set by the focus handlers.
    ''' </summary>
    Private Sub txRefMax_Change() Handles txRefMax.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
    ''' <summary>
    ''' Focus raises the length limit from 12 to 15, so full precision can be typed; LostFocus sets
    ''' it back to 12.
    ''' </summary>
    Private Sub txRefMax_GotFocus() Handles txRefMax.GotFocus
        txRefMax.MaxLength = 15 ' abre precisão para o campo à direita
    End Sub
    ''' <summary>
    ''' '.' becomes ','. Enter is discarded by setting the ByRef KeyAscii to 0, so unlike the other
    ''' numeric boxes nothing happens on Enter and formatting waits for LostFocus.
    ''' </summary>
    Private Sub txRefMax_KeyPress(ByRef KeyAscii As Short) Handles txRefMax.KeyPress
        If KeyAscii = 46 Then KeyAscii = 44
        If KeyAscii = 13 Then
            KeyAscii = 0
        End If
    End Sub
    ''' <summary>
    ''' On exit the limit returns to 12 and the value is shown with thousands grouping and four
    ''' decimals (pattern "#,##0.0000").
    ''' </summary>
    Private Sub txRefMax_LostFocus() Handles txRefMax.LostFocus
        txRefMax.MaxLength = 12 ' fecha precisão do campo na sua exibição compacta
        txRefMax.Text = VB6Methods.Format6(txRefMax.Text, "#,##0.0000", 0, 0)
    End Sub
    ''' <summary>
    ''' The minimum reference value only flags the toolbar when edited while not loading.
    ''' </summary>
    Private Sub txRefMin_Change() Handles txRefMin.Change
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub
#End Region ' Text's

End Class
