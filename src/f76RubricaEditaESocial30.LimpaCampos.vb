' Declares one part of a form's controls and resets the form's fields and options to their
' defaults for a blank record. It also handles Click on several eSocial combo boxes. The reset
' routine and the Click handlers share the lfLoading flag. sLimpaCampos sets the flag before its
' first assignment and clears it after its last. While it is True, each handler returns without
' touching the CRTBAR1 button bar, so only a user's own change to a combo reaches CR_SetBarra.
Partial Class f76RubricaEditaESocial30
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' The WithEvents declarations let Handles clauses bind to these controls, as the Click
    ''' handlers below do for cbESContrCPRPProc, cbESContrSindProc and cbESFGTSProc.
    ''' </summary>
    Public WithEvents cmdPlst_059 As VBLibrary.VB6CommandButton
    Public WithEvents txESProcRPPS6 As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_058 As VBLibrary.VB6CommandButton
    Public WithEvents txESProcRPPS5 As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_057 As VBLibrary.VB6CommandButton
    Public WithEvents txESProcRPPS4 As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_056 As VBLibrary.VB6CommandButton
    Public WithEvents txESProcRPPS3 As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_055 As VBLibrary.VB6CommandButton
    Public WithEvents txESProcRPPS2 As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_054 As VBLibrary.VB6CommandButton
    Public WithEvents txESProcRPPS1 As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_053 As VBLibrary.VB6CommandButton
    Public WithEvents txESProcRPPS As VBLibrary.VB6TextBox
    Public WithEvents Frame29 As VBLibrary.VB6Frame
    Public WithEvents cmdPlst_052 As VBLibrary.VB6CommandButton
    Public WithEvents Label29_023 As VBLibrary.VB6Label
    Public WithEvents Label29_022 As VBLibrary.VB6Label
    Public WithEvents Label29_021 As VBLibrary.VB6Label
    Public WithEvents Label29_020 As VBLibrary.VB6Label
    Public WithEvents Label29_019 As VBLibrary.VB6Label
    Public WithEvents Label29_018 As VBLibrary.VB6Label
    Public WithEvents Label29_017 As VBLibrary.VB6Label
    Public WithEvents Label29_016 As VBLibrary.VB6Label
    Public WithEvents SSTab2_TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents Frame18 As VBLibrary.VB6Frame
    Public WithEvents cbESContrSindProc As VBLibrary.VB6ComboBox
    Public WithEvents cbESFGTSProc As VBLibrary.VB6ComboBox
    Public WithEvents cbESIRRFProc As VBLibrary.VB6ComboBox
    Public WithEvents cbESINSSProc As VBLibrary.VB6ComboBox
    Public WithEvents cbESContrCPRPProc As VBLibrary.VB6ComboBox
    Public WithEvents Label66 As VBLibrary.VB6Label
    Public WithEvents Label67 As VBLibrary.VB6Label
    Public WithEvents Label68 As VBLibrary.VB6Label
    Public WithEvents Label69 As VBLibrary.VB6Label
    Public WithEvents Label70 As VBLibrary.VB6Label
    Public WithEvents Label79 As VBLibrary.VB6Label
    Public WithEvents cmdVerObs As VBLibrary.VB6CommandButton

    'Limpa campos
    Private Sub sLimpaCampos()

        ' Raising the flag first makes the combo handlers below skip CR_SetBarra for any Click
        ' raised by the ListIndex assignments that follow. Otherwise a reset would update the
        ' button bar as if the user had edited the record.
        lfLoading = True

        'Aba 1
        txCodRub.Text = ""
        txCodReg.Text = ""
        txDenom.Text = ""
        txNomeRed.Text = ""
        txOrdEmis.Text = ""
        txPrior.Text = CStr(0)
        ' The reference limits default to the widest range, 0 to 999999.9999. Both are formatted
        ' with four decimals and thousands grouping, so 0 shows as 0.0000.
        txRefMin.Text = VBLibrary.VB6Methods.Format6(0.0#, "#,##0.0000", 0, 0)
        txRefMax.Text = VBLibrary.VB6Methods.Format6(999999.9999, "#,##0.0000", 0, 0)
        txValMin.Text = VBLibrary.VB6Methods.Format6(0.0#, "#,##0.00", 0, 0)
        ' The value maximum allows twelve integer digits and two decimals. With the "#,##0.00"
        ' mask it shows as 999,999,999,999.99, using the formatter's group and decimal symbols.
        txValMax.Text = VBLibrary.VB6Methods.Format6(999999999999.99, "#,##0.00", 0, 0)
        ' ListIndex 0 selects the first entry of each combo. The *Proc combos further down use -1
        ' and so start with nothing selected.
        cbTpRub.ListIndex = 0
        cbNatRub.ListIndex = 0
        txTpRef.Text = "Vl"
        txVincul.Text = ""
        ' Enabled is restored along with Value, so a check box disabled earlier is usable again
        ' after a reset.
        chkAss(0).Enabled = True
        chkAss(0).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkAss(1).Enabled = True
        chkAss(1).Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        ' Clearing all four rateio options leaves none chosen. By contrast, opVigRFx(0) below is
        ' forced True and always gives the vigência group a selection.
        opRateio(0).Value = False
        opRateio(1).Value = False
        opRateio(2).Value = False
        opRateio(3).Value = False
        chkAss(2).Enabled = True
        ' Unlike chkAss(0) and chkAss(1), chkAss(2) defaults to checked.
        chkAss(2).Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
        chkImprime.Enabled = True
        chkImprime.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkHabil.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked 'Campo "Habil"
        txRubrBase.Text = ""
        opVigRFx(0).Value = True

        'Aba 2
        txESCodNatRub.Text = ""
        lblESNatRub.Caption = ""
        txESFator.Text = ""
        ' The five incidence combos start on their first item, while the matching *Proc combos
        ' below get ListIndex -1.
        cbESINSS.ListIndex = 0
        cbESIRRF.ListIndex = 0
        cbESFGTS.ListIndex = 0
        cbESContrSind.ListIndex = 0
        cbESContrCPRP.ListIndex = 0
        cbESINSSProc.ListIndex = -1
        cbESIRRFProc.ListIndex = -1
        cbESFGTSProc.ListIndex = -1
        cbESContrSindProc.ListIndex = -1
        cbESContrCPRPProc.ListIndex = -1
        chkESRepDSR.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkESRep13S.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkESRepFerias.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkESRepResc.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        txESVlUnit.Text = CStr(0)
        chkAlimVlUnit.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        chkAlimFator.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        ' With all three options False, no compEvento choice is made until the user picks one.
        opCompEvento(0).Value = False
        opCompEvento(1).Value = False
        opCompEvento(2).Value = False
        cbFilial.ListIndex = 0

        'eSocial
        txESProcIRRF.Text = ""
        txESProcIRRF.Text = ""
        txESProcIRRF1.Text = ""
        txESProcIRRF2.Text = ""
        txESProcIRRF3.Text = ""
        txESProcIRRF4.Text = ""
        txESProcIRRF5.Text = ""
        txESProcIRRF6.Text = ""
        txESProcIRRF7.Text = ""
        txESProcIRRF8.Text = ""
        txESProcIRRF9.Text = ""

        ' The INSS process group has sixteen text boxes: the unsuffixed one and 1 to 15. Each has
        ' a two-option opESProc*INSSContr pair, cleared in the block below.
        txESProcINSS.Text = ""
        txESProcINSS1.Text = ""
        txESProcINSS2.Text = ""
        txESProcINSS3.Text = ""
        txESProcINSS4.Text = ""
        txESProcINSS5.Text = ""
        txESProcINSS6.Text = ""
        txESProcINSS7.Text = ""
        txESProcINSS8.Text = ""
        txESProcINSS9.Text = ""
        txESProcINSS10.Text = ""
        txESProcINSS11.Text = ""
        txESProcINSS12.Text = ""
        txESProcINSS13.Text = ""
        txESProcINSS14.Text = ""
        txESProcINSS15.Text = ""

        ' Setting both options of every pair to False leaves each INSS process without a chosen
        ' contribution option.
        opESProcINSSContr(0).Value = False
        opESProcINSSContr(1).Value = False
        opESProc1INSSContr(0).Value = False
        opESProc1INSSContr(1).Value = False
        opESProc2INSSContr(0).Value = False
        opESProc2INSSContr(1).Value = False
        opESProc3INSSContr(0).Value = False
        opESProc3INSSContr(1).Value = False
        opESProc4INSSContr(0).Value = False
        opESProc4INSSContr(1).Value = False
        opESProc5INSSContr(0).Value = False
        opESProc5INSSContr(1).Value = False
        opESProc6INSSContr(0).Value = False
        opESProc6INSSContr(1).Value = False
        opESProc7INSSContr(0).Value = False
        opESProc7INSSContr(1).Value = False
        opESProc8INSSContr(0).Value = False
        opESProc8INSSContr(1).Value = False
        opESProc9INSSContr(0).Value = False
        opESProc9INSSContr(1).Value = False
        opESProc10INSSContr(0).Value = False
        opESProc10INSSContr(1).Value = False
        opESProc11INSSContr(0).Value = False
        opESProc11INSSContr(1).Value = False
        opESProc12INSSContr(0).Value = False
        opESProc12INSSContr(1).Value = False
        opESProc13INSSContr(0).Value = False
        opESProc13INSSContr(1).Value = False
        opESProc14INSSContr(0).Value = False
        opESProc14INSSContr(1).Value = False
        opESProc15INSSContr(0).Value = False
        opESProc15INSSContr(1).Value = False

        ' The FGTS and union-contribution groups each clear ten text boxes: the unsuffixed one and
        ' 1 to 9.
        txESProcFGTS.Text = ""
        txESProcFGTS1.Text = ""
        txESProcFGTS2.Text = ""
        txESProcFGTS3.Text = ""
        txESProcFGTS4.Text = ""
        txESProcFGTS5.Text = ""
        txESProcFGTS6.Text = ""
        txESProcFGTS7.Text = ""
        txESProcFGTS8.Text = ""
        txESProcFGTS9.Text = ""

        txESProcContrSind.Text = ""
        txESProcContrSind1.Text = ""
        txESProcContrSind2.Text = ""
        txESProcContrSind3.Text = ""
        txESProcContrSind4.Text = ""
        txESProcContrSind5.Text = ""
        txESProcContrSind6.Text = ""
        txESProcContrSind7.Text = ""
        txESProcContrSind8.Text = ""
        txESProcContrSind9.Text = ""

        ' Both informativa options are cleared and their frame is disabled, so the user cannot
        ' pick one until other code re-enables frESInformativa. opESindApurIR(0) is set True as
        ' the default.
        opESInformativa(0).Value = False
        opESInformativa(1).Value = False
        opESindApurIR(0).Value = True
        frESInformativa.Enabled = False

        txESObservacao.Text = ""

        ' The RPPS group has eight text boxes: the unsuffixed one and 1 to 7. Each is reset
        ' together with its own two-option pair.
        txESProcRPPS.Text = ""
        opESProcRPPSContr(0).Value = False
        opESProcRPPSContr(1).Value = False
        txESProcRPPS1.Text = ""
        opESProc1RPPSContr(0).Value = False
        opESProc1RPPSContr(1).Value = False
        txESProcRPPS2.Text = ""
        opESProc2RPPSContr(0).Value = False
        opESProc2RPPSContr(1).Value = False
        txESProcRPPS3.Text = ""
        opESProc3RPPSContr(0).Value = False
        opESProc3RPPSContr(1).Value = False
        txESProcRPPS4.Text = ""
        opESProc4RPPSContr(0).Value = False
        opESProc4RPPSContr(1).Value = False
        txESProcRPPS5.Text = ""
        opESProc5RPPSContr(0).Value = False
        opESProc5RPPSContr(1).Value = False
        txESProcRPPS6.Text = ""
        opESProc6RPPSContr(0).Value = False
        opESProc6RPPSContr(1).Value = False
        txESProcRPPS7.Text = ""
        opESProc7RPPSContr(0).Value = False
        opESProc7RPPSContr(1).Value = False

        ' This is the only place the flag drops back to False. If an assignment above threw,
        ' lfLoading would stay True and the Click handlers would keep ignoring the user's changes.
        lfLoading = False

    End Sub

    ''' <summary>
    ''' The CPRP incidence combo passes the same "00011" argument as every handler here, and only
    ''' when the change is not part of a reset.
    ''' </summary>
    Private Sub cbESContrCPRP_Click() Handles cbESContrCPRP.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' The CPRP procedure combo is set to -1 during sLimpaCampos. The flag check keeps that
    ''' assignment from reaching the button bar.
    ''' </summary>
    Private Sub cbESContrCPRPProc_Click() Handles cbESContrCPRPProc.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011") 'Configura barra de botões
        End If
    End Sub

    ''' <summary>
    ''' Union-contribution incidence combo, with the same flag check as the CPRP handlers above.
    ''' </summary>
    Private Sub cbESContrSind_Click() Handles cbESContrSind.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011") 'Configura barra de botões
        End If
    End Sub

    ''' <summary>
    ''' The union procedure combo behaves like its CPRP counterpart. Any Click raised by its -1
    ''' reset is ignored.
    ''' </summary>
    Private Sub cbESContrSindProc_Click() Handles cbESContrSindProc.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011") 'Configura barra de botões
        End If
    End Sub

    ''' <summary>
    ''' FGTS incidence combo: a user selection calls CR_SetBarra("00011"). The default ListIndex of
    ''' 0 set during a reset does not.
    ''' </summary>
    Private Sub cbESFGTS_Click() Handles cbESFGTS.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011") 'Configura barra de botões
        End If
    End Sub

    ''' <summary>
    ''' FGTS procedure combo, guarded by lfLoading like the others.
    ''' </summary>
    Private Sub cbESFGTSProc_Click() Handles cbESFGTSProc.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011") 'Configura barra de botões
        End If
    End Sub

    ''' <summary>
    ''' INSS incidence combo, the last handler in this part. It follows the same pattern: no bar
    ''' change while sLimpaCampos is running.
    ''' </summary>
    Private Sub cbESINSS_Click() Handles cbESINSS.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011") 'Configura barra de botões
        End If
    End Sub

End Class
