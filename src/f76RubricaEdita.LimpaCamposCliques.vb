' Resets and reacts to the controls of a rubric edit form. sLimpaCampos returns every field of the
' main, classification and eSocial process sections to its default while lfLoading is True. The
' Click handlers test that same flag, so they call CRTBAR1.CR_SetBarra("00011") only for changes
' the user makes, not for values set by code. The type and nature combos also enable or disable
' dependent controls, and cbFilial reloads the first process slot of each charge from an
' o76Rubricas lookup. The remaining buttons either configure the PL1 picker by index or open
' related rubric forms.
Imports VBLibrary.VBRUN
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports CR77Types
Imports CR77Bool

Partial Friend Class f76RubricaEdita
    Inherits VBLibrary.VB6Form

    '-----------------------------------------------------------------------------
    Private Sub sLimpaCampos() 'F_RUB

        ' lfLoading is raised first so that Click handlers fired by the ListIndex and Value
        ' assignments below skip the toolbar call. It is lowered only at the very end of the
        ' method.
        lfLoading = True

        'Form
        'Frame1

        txCodRub.Text = ""
        txCodReg.Text = ""
        txDenom.Text = ""
        txNomeRed.Text = ""
        txOrdEmis.Text = ""
        ' Priority and, further down, the unit value are reset to 0 rather than emptied like the
        ' other text boxes.
        txPrior.Text = 0
        ' The reference and value ranges default to their widest span. For example, 999999.9999
        ' with "#,##0.0000" gives six integer digits with thousands grouping and four decimals,
        ' while the value maximum keeps two decimals.
        txRefMin.Text = Format6(0.0, "#,##0.0000")
        txRefMax.Text = Format6(999999.9999, "#,##0.0000")
        txValMin.Text = Format6(0.0, "#,##0.00")
        txValMax.Text = Format6(999999999999.99, "#,##0.00")
        ' Type and nature go back to their first list item. cbTpRub_Click and cbNatRub_Click read
        ' the first character of the chosen item into lsTpRub and lsNatRub.
        cbTpRub.ListIndex = 0
        cbNatRub.ListIndex = 0
        txTpRef.Text = "Vl"
        txVincul.Text = ""

        ' Principal - Frame 2 - Check Box 0-3, controls 0-7 (Acumuladora, ...)
        chkAss(0).Enabled = True : chkAss(0).Value = 0
        ' chkAss(0) and chkAss(1) start cleared, while chkAss(2) and chkHabil start checked.
        chkAss(1).Enabled = True : chkAss(1).Value = 0
        ' Only options 0–3 of opRateio are cleared here; chkAss_Click handles all eight when
        ' chkAss(1) changes.
        opRateio(0).Value = False
        opRateio(1).Value = False
        opRateio(2).Value = False
        opRateio(3).Value = False
        chkAss(2).Enabled = True : chkAss(2).Value = 1
        chkImprime.Enabled = True : chkImprime.Value = 0
        chkHabil.Value = 1
        txRubrBase.Text = ""
        ' opVigRFx(0) is the default, the same option that cbNatRub_Click forces for any nature
        ' other than "F".
        opVigRFx(0).Value = True

        ' - Enquadramento
        txESCodNatRub.Text = "" : lblESNatRub.Caption = ""
        txESFator.Text = ""
        ' The classification combos select their first item, while the matching Proc combos get
        ' ListIndex -1, meaning no item is selected.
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
        chkESRepDSR.Value = 0 : chkESRep13S.Value = 0
        chkESRepFerias.Value = 0 : chkESRepResc.Value = 0
        txESVlUnit.Text = 0
        chkAlimVlUnit.Value = 0 : chkAlimFator.Value = 0
        opCompEvento(0).Value = False
        opCompEvento(1).Value = False
        opCompEvento(2).Value = False

        'eSocial - Processos
        cbFilial.ListIndex = 0

        ' Process number slots come as an unsuffixed box plus numbered ones: 1 to 9 for IRRF, FGTS
        ' and ContrSind, and 1 to 15 for INSS.
        txESProcIRRF.Text = "" : txESProcIRRF.Text = ""
        txESProcIRRF1.Text = "" : txESProcIRRF2.Text = "" : txESProcIRRF3.Text = "" : txESProcIRRF4.Text = ""
        txESProcIRRF5.Text = "" : txESProcIRRF6.Text = ""
        txESProcIRRF7.Text = "" : txESProcIRRF8.Text = ""
        txESProcIRRF9.Text = ""
        txESProcINSS.Text = "" : txESProcINSS1.Text = "" : txESProcINSS2.Text = "" : txESProcINSS3.Text = ""
        txESProcINSS4.Text = "" : txESProcINSS5.Text = "" : txESProcINSS6.Text = "" : txESProcINSS7.Text = ""
        txESProcINSS8.Text = "" : txESProcINSS9.Text = "" : txESProcINSS10.Text = "" : txESProcINSS11.Text = ""
        txESProcINSS12.Text = "" : txESProcINSS13.Text = "" : txESProcINSS14.Text = "" : txESProcINSS15.Text = ""

        ' Each INSS process slot has a two-option group. Clearing both options leaves neither
        ' answer chosen, which is also how cbFilial_Click shows an INSS process of type 0.
        opESProcINSSContr(0).Value = False : opESProcINSSContr(1).Value = False
        opESProc1INSSContr(0).Value = False : opESProc1INSSContr(1).Value = False
        opESProc2INSSContr(0).Value = False : opESProc2INSSContr(1).Value = False
        opESProc3INSSContr(0).Value = False : opESProc3INSSContr(1).Value = False
        opESProc4INSSContr(0).Value = False : opESProc4INSSContr(1).Value = False
        opESProc5INSSContr(0).Value = False : opESProc5INSSContr(1).Value = False
        opESProc6INSSContr(0).Value = False : opESProc6INSSContr(1).Value = False
        opESProc7INSSContr(0).Value = False : opESProc7INSSContr(1).Value = False
        opESProc8INSSContr(0).Value = False : opESProc8INSSContr(1).Value = False
        opESProc9INSSContr(0).Value = False : opESProc9INSSContr(1).Value = False
        opESProc10INSSContr(0).Value = False : opESProc10INSSContr(1).Value = False
        opESProc11INSSContr(0).Value = False : opESProc11INSSContr(1).Value = False
        opESProc12INSSContr(0).Value = False : opESProc12INSSContr(1).Value = False
        opESProc13INSSContr(0).Value = False : opESProc13INSSContr(1).Value = False
        opESProc14INSSContr(0).Value = False : opESProc14INSSContr(1).Value = False
        opESProc15INSSContr(0).Value = False : opESProc15INSSContr(1).Value = False

        txESProcFGTS.Text = "" : txESProcFGTS1.Text = "" : txESProcFGTS2.Text = "" : txESProcFGTS3.Text = ""
        txESProcFGTS4.Text = "" : txESProcFGTS5.Text = "" : txESProcFGTS6.Text = "" : txESProcFGTS7.Text = ""
        txESProcFGTS8.Text = "" : txESProcFGTS9.Text = ""

        txESProcContrSind.Text = "" : txESProcContrSind1.Text = "" : txESProcContrSind2.Text = "" : txESProcContrSind3.Text = ""
        txESProcContrSind4.Text = "" : txESProcContrSind5.Text = "" : txESProcContrSind6.Text = "" : txESProcContrSind7.Text = ""
        txESProcContrSind8.Text = "" : txESProcContrSind9.Text = ""

        ' The informative flag starts cleared and its frame disabled; cbTpRub_Click re-enables the
        ' frame only for rubric types "A" and "B".
        opESInformativa(0).Value = False : opESInformativa(1).Value = False
        frESInformativa.Enabled = False
        txESObservacao.Text = ""

        ' RPPS slots run from the unsuffixed box to 7, each paired with its own option group.
        txESProcRPPS.Text = ""
        opESProcRPPSContr(0).Value = False : opESProcRPPSContr(1).Value = False
        txESProcRPPS1.Text = ""
        opESProc1RPPSContr(0).Value = False : opESProc1RPPSContr(1).Value = False
        txESProcRPPS2.Text = ""
        opESProc2RPPSContr(0).Value = False : opESProc2RPPSContr(1).Value = False
        txESProcRPPS3.Text = ""
        opESProc3RPPSContr(0).Value = False : opESProc3RPPSContr(1).Value = False
        txESProcRPPS4.Text = ""
        opESProc4RPPSContr(0).Value = False : opESProc4RPPSContr(1).Value = False
        txESProcRPPS5.Text = ""
        opESProc5RPPSContr(0).Value = False : opESProc5RPPSContr(1).Value = False
        txESProcRPPS6.Text = ""
        opESProc6RPPSContr(0).Value = False : opESProc6RPPSContr(1).Value = False
        txESProcRPPS7.Text = ""
        opESProc7RPPSContr(0).Value = False : opESProc7RPPSContr(1).Value = False

        lfLoading = False

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cbESContrCPRP_Click() Handles cbESContrCPRP.Click 'F_RUB

        ' Each single-purpose handler below follows this pattern: while lfLoading is True nothing
        ' happens, otherwise the toolbar is updated with the same "00011" argument.
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub cbESContrCPRPProc_Click() Handles cbESContrCPRPProc.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub
    '-----------------------------------------------------------------------------
    Private Sub cbESContrSind_Click() Handles cbESContrSind.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub cbESContrSindProc_Click() Handles cbESContrSindProc.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cbESFGTS_Click() Handles cbESFGTS.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub cbESFGTSProc_Click() Handles cbESFGTSProc.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cbESINSS_Click() Handles cbESINSS.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub cbESINSSProc_Click() Handles cbESINSSProc.Click

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cbESIRRF_Click() Handles cbESIRRF.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub
    Private Sub cbESIRRFProc_Click() Handles cbESIRRFProc.Click

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cbFilial_Click() Handles cbFilial.Click

        Dim loRub As o76Rubricas

        ' The reload runs only for a user selection. lfLoading is then raised so that the process
        ' fields and options filled below do not trigger the toolbar handlers.
        If Not lfLoading Then
            lfLoading = True

            loRub = oRub

            With loRub
                .CodEmpresa = P_EmpRubrica
                .CodigoRubrica = txCodRub.Text
                .CodEmpLocal = HSIS.CodEmpresa
                ' The branch number comes from ItemData of the selected list entry, not from its
                ' index or text.
                .NroFilLocal = cbFilial.ItemData(cbFilial.ListIndex)
                ' MontaSetTabESocial works from the company, rubric code, local company and branch
                ' set just above, and reports its outcome in Retorno.
                .MontaSetTabESocial()

                If .Retorno = Retorno.Normal Then

                    ' Only INSS carries a process type. Types 1 or 3 fill the number and pick an
                    ' option from ESExtDecProcessoINSS (1 selects option 0, any other value option
                    ' 1). Type 0 clears the slot, and other types leave the previous contents in
                    ' place.
                    If .ESTipoProcessoINSS = 0 Then
                        txESProcINSS.Text = ""
                        opESProcINSSContr(0).Value = False
                        opESProcINSSContr(1).Value = False
                    Else
                        Select Case .ESTipoProcessoINSS
                            Case 1, 3
                                txESProcINSS.Text = .ESNroProcessoINSS

                                If .ESExtDecProcessoINSS = 1 Then
                                    opESProcINSSContr(0).Value = True
                                Else
                                    opESProcINSSContr(1).Value = True
                                End If
                            Case 0
                                txESProcINSS.Text = ""
                                opESProcINSSContr(0).Value = False
                                opESProcINSSContr(1).Value = False

                        End Select
                    End If

                    ' IRRF, FGTS and ContrSind numbers are copied whatever their type. Only the
                    ' first slot of each is reloaded; the numbered slots keep what they held.
                    txESProcIRRF.Text = .ESNroProcessoIRRF
                    txESProcFGTS.Text = .ESNroProcessoFGTS
                    txESProcContrSind.Text = .ESNroProcessoSIND

                    '***** Tipo processo pode ser: JUD / ADM / SEM PROC / NULL
                Else
                    ' When the lookup does not return Normal, the same first slots are blanked so
                    ' that no values from the previously selected branch remain.
                    txESProcIRRF.Text = ""
                    txESProcINSS.Text = ""
                    opESProcINSSContr(0).Value = False
                    opESProcINSSContr(1).Value = False
                    txESProcFGTS.Text = ""
                    txESProcContrSind.Text = ""
                End If
            End With
            lfLoading = False
        End If

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cbNatRub_Click() Handles cbNatRub.Click

        ' lsNatRub is updated even during loading, so later code sees the nature just set by
        ' sLimpaCampos. The enabling rules below run only for user changes.
        lsNatRub = Microsoft.VisualBasic.Left(cbNatRub.List(cbNatRub.ListIndex), 1)

        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")

            ' Nature "G" disables cmdFolhas and locks priority at 0, "F" only locks priority at 0,
            ' and any other letter enables both. For example, an item starting with "F" leaves
            ' cmdFolhas as it was at this point.
            Select Case lsNatRub
                Case "G"   ' Grossista
                    cmdFolhas.Enabled = False
                    txPrior.Text = 0 : txPrior.Enabled = False
                Case "F"   ' formula
                    txPrior.Text = 0 : txPrior.Enabled = False
                Case Else
                    cmdFolhas.Enabled = True : txPrior.Enabled = True
            End Select

            ' This check overrides the cmdFolhas state chosen above: the button ends enabled
            ' exactly when chkHabil is checked, and lfModoEdicao = 1 then disables it in any case.
            If chkHabil.Value <> 0 Then
                cmdFolhas.Enabled = True
            Else
                cmdFolhas.Enabled = False
            End If

            If lfModoEdicao = 1 Then cmdFolhas.Enabled = False

            ' The frame ends enabled for every nature; for natures other than "F" the first
            ' validity option is also selected.
            If lsNatRub = "F" Then
                frEnqRFx.Enabled = True
            Else
                frEnqRFx.Enabled = True : opVigRFx(0).Value = True
            End If
        End If

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cbTpRub_Click() Handles cbTpRub.Click

        ' As with nature, lsTpRub tracks the first letter of the selected type even while loading.
        lsTpRub = Microsoft.VisualBasic.Left(cbTpRub.List(cbTpRub.ListIndex), 1)

        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")

            ' Type "B" locks priority at 0, resets nature to its first item, disables both the
            ' nature combo and cmdPlst(1) (the "Regras" picker), and relabels chkAss(0). If the
            ' ListIndex change raises cbNatRub_Click, its rules run at once, because lfLoading is
            ' False.
            If lsTpRub = "B" Then
                txPrior.Text = 0 : txPrior.Enabled = False
                cbNatRub.ListIndex = 0 : cbNatRub.Enabled = False
                cmdPlst(1).Enabled = False
                chkAss(0).Caption = "Base Parcial em Folha Complementar ?"
            Else
                txPrior.Enabled = True : cbNatRub.Enabled = True
                cmdPlst(1).Enabled = True
                chkAss(0).Caption = "Cálculo Complementar Automático ?"
            End If

            'eSocial - Flag Informativa
            If lsTpRub = "A" Or lsTpRub = "B" Then
                frESInformativa.Enabled = True
            Else
                opESInformativa(0).Value = False
                opESInformativa(1).Value = False
                frESInformativa.Enabled = False
            End If
        End If

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub chkAlimFator_Click() Handles chkAlimFator.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub chkAlimVlUnit_Click() Handles chkAlimVlUnit.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub chkAss_Click(ByRef Index As Short) 'F_RUB

        ' Existe um Click para Todos os CheckBox (Array)

        If Index = 1 Then
            ' Only index 1 (marked Rateavel) drives other controls; indexes 0 and 2 just reach the
            ' toolbar call below. Checking it enables all eight opRateio options and selects
            ' option 0.
            If chkAss(1).Value = 1 Then 'Rateavel
                opRateio(0).Enabled = True    ' Evento , Mensal, Ferias, 13oSal, Rescisao,
                opRateio(1).Enabled = True    '  N/Dia, N/Dia   , 1/12  ,  1/12  , 1/Dia
                opRateio(2).Enabled = True
                opRateio(3).Enabled = True
                opRateio(0).Value = True

                opRateio(4).Enabled = True    ' Evento , Mensal, Ferias, 13oSal, Rescisao,
                opRateio(5).Enabled = True    '  N/Dia  (=, N/Dia  , 1/12  ,  1/12  , 1/Dia
                opRateio(6).Enabled = True    '   Div    = N/Div)
                opRateio(7).Enabled = True
            Else
                ' Unchecking disables and clears all eight options and also empties txRubrBase.
                opRateio(0).Enabled = False
                opRateio(1).Enabled = False
                opRateio(2).Enabled = False
                opRateio(3).Enabled = False
                opRateio(4).Enabled = False
                opRateio(5).Enabled = False
                opRateio(6).Enabled = False
                opRateio(7).Enabled = False
                opRateio(0).Value = False
                opRateio(1).Value = False
                opRateio(2).Value = False
                opRateio(3).Value = False
                opRateio(4).Value = False
                opRateio(5).Value = False
                opRateio(6).Value = False
                opRateio(7).Value = False
                txRubrBase.Text = ""
            End If
        End If

        ' The rateio rules above run even during loading, but this toolbar call is still guarded
        ' by lfLoading.
        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub chkDivCHDia_Click() Handles chkDivCHDia.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub chkESRep13S_Click() Handles chkESRep13S.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub chkESRepDSR_Click() Handles chkESRepDSR.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub chkESRepFerias_Click() Handles chkESRepFerias.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    Private Sub chkESRepResc_Click() Handles chkESRepResc.Click 'F_RUB

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub chkHabil_Click() Handles chkHabil.Click 'F_RUB

        ' Changes to chkHabil reach the toolbar only when not loading and when lfModoEdicao is not
        ' 1.
        If Not lfLoading Then
            If lfModoEdicao <> 1 Then
                CRTBAR1.CR_SetBarra("00011")
            End If
        End If

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub chkImp_Click(ByRef Index As Short) 'F_RUB

        ' The mask is recomputed on every print option click, including during loading; only the
        ' toolbar call is guarded.
        liOpcImp = fGetOpcImp()

        If Not lfLoading Then CRTBAR1.CR_SetBarra("00011")

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub chkImprime_Click() Handles chkImprime.Click

        ' The print options are usable only while chkImprime is checked; unchecking it also clears
        ' all three.
        If chkImprime.Value = 1 Then
            frOpImp.Enabled = True : chkImp(0).Enabled = True : chkImp(1).Enabled = True
            chkImp(2).Enabled = True
        Else
            frOpImp.Enabled = False : chkImp(0).Enabled = False : chkImp(1).Enabled = False
            chkImp(2).Enabled = False
            chkImp(0).Value = 0 : chkImp(1).Value = 0 : chkImp(2).Value = 0
        End If

        ' liOpcImp is zeroed in both branches, so after chkImprime is rechecked the mask stays 0
        ' until chkImp_Click recomputes it.
        liOpcImp = 0

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cmdAjustePrior_Click() Handles cmdAjustePrior.Click

        ' When the save button is active, pending edits are either saved or cancelled, depending
        ' on the user's answer, before the priority adjustment form opens.
        If CRTBAR1.CR_BotaoAtivo(crBotaoSalva) Then
            If MsgBox6("Salva os dados?", vbQuestion + vbYesNo, "Aviso") = vbYes Then
                CRTBAR1.CR_ClicaBotao(crBotaoSalva)
            Else
                CRTBAR1.CR_ClicaBotao(crBotaoCancela)
            End If
        End If

        MousePointer = vbHourglass

        ' The adjustment form is modeless, so the hourglass is cleared right after the form
        ' appears rather than when it closes.
        f76RubricaAjustaPrioridade.Show(vbModeless)

        MousePointer = 0

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cmdBases_Click() Handles cmdBases.Click  'fraram

        MousePointer = vbHourglass
        ' The form is shown modally, so execution resumes here only after f76RubricaBases closes,
        ' and the hourglass lasts as long as that form stays open.
        f76RubricaBases.Show(vbModal)
        MousePointer = 0

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cmdFolhas_click() Handles cmdFolhas.Click

        MousePointer = vbHourglass

        f76RubricaVincFolha.Show(vbModal)
        ' After the modal dialog returns, pending messages are processed before the pointer is
        ' restored.
        VBLibrary.VB6Methods.DoEvents6()

        MousePointer = 0

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cmdIncidencias_Click() Handles cmdIncidencias.Click

        MousePointer = vbHourglass
        f76RubricaIncidentes.Show(vbModal)
        VBLibrary.VB6Methods.DoEvents6()
        MousePointer = 0

    End Sub

    '-----------------------------------------------------------------------------
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Dim lsPl_Sql As String = ""

        MousePointer = vbHourglass

        ' The connection and the default crTipoTab display are set for every index; the cases
        ' below override Tipo where a selection list is used.
        PL1.DBClasse = HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = crTipoTab
        PL1.Indice = Index       '

        Select Case Index

            ' Indexes 0, 2 and 3 use crTipoSel with a list name in Sql instead of a table query.
            Case 0 'rubrica eSocial
                PL1.Tipo = crTipoSel
                PL1.Titulo = "Rubrica eSocial"
                PL1.Sql = "RBSOCIAL"

            Case 1  'regra
                PL1.Titulo = "Regras"
                PL1.Campo1 = "regCodRegra" : PL1.Campo2 = "regDenominacao"
                ' Rules with regTipo 1 are excluded, but rows whose regTipo is NULL are kept
                ' explicitly, since a plain <> comparison is never true for NULL.
                PL1.Sql = "REM_REGRA WHERE regTipo is NULL or regTipo<>1"
                PL1.SqlOrdCod = "ORDER BY regCodRegra ASC"
                PL1.SqlOrdAlfa = "ORDER BY regDenominacao ASC"

            Case 2
                PL1.Tipo = crTipoSel
                PL1.Titulo = "Rubrica: vínculo"
                PL1.Sql = "VINCULO"

            Case 3
                PL1.Tipo = crTipoSel
                PL1.Titulo = "Rubrica: referência"
                PL1.Sql = "TPREFER"

            Case 4 ' Rubricas Base
                PL1.Titulo = "Rubricas Base"
                PL1.Campo1 = "rubCodigoRubrica" : PL1.Campo2 = "rubDenominacao"
                ' Single quotes in the company code are doubled before it is embedded in the SQL
                ' text; for example, A'B becomes A''B. Only rubrics with rubTipo 'B' whose
                ' rubHabilitada is 0 or NULL are listed.
                lsPl_Sql = "RUBRICA WHERE rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "' AND rubTipo='B'" &
                           " AND (rubHabilitada=0 OR rubHabilitada is null)"
                PL1.Sql = lsPl_Sql
                PL1.SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"  ' alterado , rubnomered as esta na chave (0 OU 1)
                PL1.SqlOrdAlfa = "ORDER BY rubDenominacao ASC"

            Case 5 ' Rubricas
                PL1.Tipo = crTipoTab
                PL1.Titulo = "Rubricas"
                PL1.TituloCol1 = "Código" : PL1.TituloCol2 = "Tipo" : PL1.TituloCol3 = "Denominação"
                PL1.Campo1 = "rubCodigoRubrica" : PL1.Campo2 = "rubTipo" : PL1.Campo3 = "rubDenominacao"
                ' This uses the same company and rubHabilitada filter without the type
                ' restriction, shown in three columns with the type between code and name.
                lsPl_Sql = "RUBRICA WHERE rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                lsPl_Sql = lsPl_Sql + " AND (rubHabilitada=0 or rubHabilitada is Null)"
                PL1.Sql = lsPl_Sql
                PL1.SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
                PL1.SqlOrdAlfa = "ORDER BY rubDenominacao ASC"

            ' Indexes 6 to 59 all open the same process list, so one case serves every process
            ' slot button, and PL1.Indice still records which slot was clicked.
            Case 6, 7, 8, 9, 10, 11, 12, 13, 14, 15, 16, 17, 18, 19, 20, 21,
                            22, 23, 24, 25, 26, 27, 28, 29, 30, 31, 32, 33, 34, 35, 36, 37,
                            38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53,
                            54, 55, 56, 57, 58, 59     'codNrProc

                PL1.Tipo = crTipoTab
                PL1.Titulo = "Processos"  '2850
                PL1.Campo1 = "eprTpProcesso" : PL1.Campo2 = "eprNrProcesso"
                PL1.TituloCol1 = "Tipo" : PL1.TituloCol2 = "Nro Processo"

                ' Processes are filtered by HSIS.CodEmpresa, whereas the rubric lists above use
                ' P_EmpRubrica.
                lsPl_Sql = "ESO_PROCESSO_ESOCIAL WHERE eprCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                lsPl_Sql = lsPl_Sql + "AND eprHabilitado <> 1 "
                PL1.Sql = lsPl_Sql
                ' Both orderings sort by process number, so switching the order in the picker
                ' gives the same sequence.
                PL1.SqlOrdCod = "ORDER BY eprNrProcesso ASC"
                PL1.SqlOrdAlfa = "ORDER BY eprNrProcesso ASC"

        End Select
        ' Ativa runs for every index, including any index not matched by a case.
        PL1.Ativa()

    End Sub

    '-----------------------------------------------------------------------------
    Private Function fGetOpcImp() As Short 'F_RUB

        Dim i As Short
        Dim x As Short
        Dim CodImp As Short

        ' Each checked print option adds its own bit: chkImp(0) = 1, chkImp(1) = 2, chkImp(2) = 4,
        ' so the result ranges from 0 to 7. For example, with options 0 and 2 checked the result
        ' is 1 + 4 = 5.
        If chkImp(0).Value <> 0 Then
            i = 1
        Else
            i = 0
        End If
        If chkImp(1).Value <> 0 Then
            x = 2
        Else
            x = 0
        End If
        If chkImp(2).Value <> 0 Then
            CodImp = 4
        Else
            CodImp = 0
        End If

        fGetOpcImp = i + x + CodImp

    End Function

    '-----------------------------------------------------------------------------
    Private Sub cmdGrupoRubricas_Click() Handles cmdGrupoRubricas.Click  'f76rub

        MousePointer = vbHourglass

        ' The flag is set before Show, so it is already True when f76Grupos loads. That form is
        ' modeless, so the pointer is reset as soon as it appears.
        F_OrigemCadRubricas = True

        f76Grupos.Show(vbModeless)
        VBLibrary.VB6Methods.DoEvents6()

        MousePointer = 0

    End Sub

End Class
