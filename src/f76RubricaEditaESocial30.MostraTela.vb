' Fills the item-editing form from one of two sources chosen by pOper: 1 resets every text box,
' checkbox, option group and combo to new-entry defaults and puts focus on the code box, and any
' other value loads the record whose code is in txCodRub. Loading makes two queries on the same
' oRub object. MontaSet supplies the main attributes and the ES-prefixed classification codes,
' which fixed Select tables turn into combo positions. MontaSetTabESocial, keyed also by the local
' company and the selected branch, then supplies the numbered process slots. Enabled states are
' set in successive passes (type, enabled flag, composition), so a later pass overrides an earlier
' one. The form-level flags lfModoEdicao and lfLoading record the screen's mode and whether a load
' is running.
Imports VB = Microsoft.VisualBasic

Imports VBLibrary
Imports VBLibrary.VB6Methods

Partial Class f76RubricaEditaESocial30
    Inherits VB6Form

    ' METODO PARA INICIALIZAÇÃO DA TELA
    Private Sub sMostraTela(ByRef pOper As Short)
        ' Any runtime error jumps to Err_Rotina. That handler reports the error and clears the
        ' loading flag and the busy cursor, so the form is not left marked as loading. Controls
        ' already filled before the error keep the values they were given, so a failed load can
        ' leave a mix of old and new data on screen.
        On Error GoTo Err_Rotina
        Dim i As Short
        Dim lLoop As Short

        ' 11 is the VB6 hourglass pointer. Every exit path sets MousePointer back to 0: the normal
        ' end, the early return when the record is not found, and the error handler.
        Me.MousePointer = 11

        Dim lMontouSet As Short = 0

        ' pOper is only compared with 1 and is never changed, even though it is passed ByRef. So
        ' 0, 2 or any other value all take the load path.
        Select Case pOper
            Case 1
                CRTBAR1.CR_SetBarra("00011")
                ' A new entry starts with the Bases, Folhas and Incidencias buttons off. The load
                ' path turns them back on according to the stored type, enabled flag and
                ' composition.
                cmdBases.Enabled = False
                cmdFolhas.Enabled = False
                cmdIncidencias.Enabled = False
                ' 1 marks the form as being in new-entry mode. Only a load that reaches the end of
                ' the Case Else branch sets it back to 0. The early return for a record that is
                ' not found leaves it as it was.
                lfModoEdicao = 1
                ' The load path replaces this caption with a different text for type "B".
                ' Resetting it here stops a new entry from keeping the type-B caption of a record
                ' shown earlier.
                chkAss.Item(0).Caption = "Cálculo Complementar Automático ?"

                ' The priority box starts at "0", the same value the load path forces for type "B"
                ' and for compositions "F" and "G".
                txCodRub.Text = "" : txCodReg.Text = "" : txDenom.Text = "" : txNomeRed.Text = "" : txOrdEmis.Text = "" : txPrior.Text = CStr(0)
                ' Default limits are 0 to 999999.9999 for the reference and 0 to 999999999999.99
                ' for the value. They use the same masks as the load path: four decimals for
                ' references, two for values.
                txRefMin.Text = Format6(0.0, "#,##0.0000")
                txRefMax.Text = Format6(999999.9999, "#,##0.0000")
                txValMin.Text = Format6(0.0, "#,##0.00")
                txValMax.Text = Format6(999999999999.99, "#,##0.00")

                ' Index 0 is the position the load path uses for stored type "P", so a new entry
                ' starts as that type.
                cbTpRub.ListIndex = 0

                ' Clearing both options and disabling the frame gives the same state the load path
                ' sets for types "P" and "D". Only "A" and "B" enable this frame.
                opESInformativa.Item(0).Value = False
                opESInformativa.Item(1).Value = False

                ' Option 0 is the choice the load path makes when ESindApurIR is 0. Every other
                ' stored value selects option 1.
                opESindApurIR.Item(0).Value = True

                frESInformativa.Enabled = False
                txESObservacao.Text = ""

                ' Index 0 corresponds to composition "C" in the load path. That path also falls
                ' back to "C" for any composition code it does not recognise.
                cbNatRub.ListIndex = 0
                ' The daily-hours divisor frame is enabled only when the reference type is "HS" in
                ' any letter case. With "Vl" the box is cleared and the frame stays disabled, as
                ' in the load path.
                txTpRef.Text = "Vl"
                chkDivCHDia.Value = System.Windows.Forms.CheckState.Unchecked
                frDivCHDia.Enabled = False
                txVincul.Text = ""
                chkAss.Item(0).Enabled = True : chkAss.Item(0).Value = System.Windows.Forms.CheckState.Unchecked
                chkAss.Item(1).Enabled = True : chkAss.Item(1).Value = System.Windows.Forms.CheckState.Unchecked
                ' All eight apportionment options are cleared and chkAss(1) is unchecked. This
                ' matches a stored ParticipaRateio of 0.
                opRateio.Item(0).Value = False : opRateio.Item(1).Value = False : opRateio.Item(2).Value = False : opRateio.Item(3).Value = False : opRateio.Item(4).Value = False : opRateio.Item(5).Value = False : opRateio.Item(6).Value = False : opRateio.Item(7).Value = False
                chkAss.Item(2).Enabled = True : chkAss.Item(2).Value = System.Windows.Forms.CheckState.Checked
                chkImprime.Enabled = True : chkImprime.Value = System.Windows.Forms.CheckState.Unchecked
                ' Checked corresponds to a stored Habilitada of 0. The load path reads the flag
                ' inverted: 0 means checked.
                chkHabil.Value = System.Windows.Forms.CheckState.Checked

                txRubrBase.Text = ""
                ' Option 0 matches a stored EnqRubFixa of 0. The load path also selects it
                ' whenever the composition is not "F".
                opVigRFx.Item(0).Value = True

                txESCodNatRub.Text = ""
                lblESNatRub.Caption = ""
                txESFator.Text = ""
                ' The five classification combos start at index 0. The load path uses that index
                ' both for stored code 0 and for any code it does not know. The matching "Proc"
                ' combos start at -1, meaning nothing selected, which is also their fallback on
                ' load.
                cbESINSS.ListIndex = 0
                cbESIRRF.ListIndex = 0
                cbESFGTS.ListIndex = 0
                cbESContrSind.ListIndex = 0
                cbESContrCPRP.ListIndex = 0
                ' A new entry has no limit option selected. The load path always selects exactly
                ' one of the three.
                opTetoLantalia.Item(0).Value = False
                opTetoLantalia.Item(1).Value = False
                opTetoLantalia.Item(2).Value = False
                cbESINSSProc.ListIndex = -1
                cbESIRRFProc.ListIndex = -1
                cbESFGTSProc.ListIndex = -1
                cbESContrSindProc.ListIndex = -1
                cbESContrCPRPProc.ListIndex = -1

                chkAlimFator.Value = System.Windows.Forms.CheckState.Unchecked
                txESVlUnit.Text = ""
                chkAlimVlUnit.Value = System.Windows.Forms.CheckState.Unchecked
                ' All three event options are cleared. The load path selects option 0 or 1 only
                ' for stored values 1 or 2 and never selects option 2.
                opCompEvento.Item(0).Value = False
                opCompEvento.Item(1).Value = False
                opCompEvento.Item(2).Value = False

                ' The first branch is selected by default. The loop below may replace it with the
                ' branch in iFilialResp and lock the combo.
                cbFilial.ListIndex = 0

                ' The process slots are cleared here: ten IRRF, sixteen INSS (each with a
                ' two-option group), ten FGTS, ten union-contribution and eight RPPS (each with a
                ' three-option group). The load path clears the same set when MontaSetTabESocial
                ' does not return 0. Adding a slot means updating all three places.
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
                opESProcINSSContr.Item(0).Value = False
                opESProcINSSContr.Item(1).Value = False
                opESProc1INSSContr.Item(0).Value = False
                opESProc1INSSContr.Item(1).Value = False
                opESProc2INSSContr.Item(0).Value = False
                opESProc2INSSContr.Item(1).Value = False
                opESProc3INSSContr.Item(0).Value = False
                opESProc3INSSContr.Item(1).Value = False
                opESProc4INSSContr.Item(0).Value = False
                opESProc4INSSContr.Item(1).Value = False
                opESProc5INSSContr.Item(0).Value = False
                opESProc5INSSContr.Item(1).Value = False
                opESProc6INSSContr.Item(0).Value = False
                opESProc6INSSContr.Item(1).Value = False
                opESProc7INSSContr.Item(0).Value = False
                opESProc7INSSContr.Item(1).Value = False
                opESProc8INSSContr.Item(0).Value = False
                opESProc8INSSContr.Item(1).Value = False
                opESProc9INSSContr.Item(0).Value = False
                opESProc9INSSContr.Item(1).Value = False
                opESProc10INSSContr.Item(0).Value = False
                opESProc10INSSContr.Item(1).Value = False
                opESProc11INSSContr.Item(0).Value = False
                opESProc11INSSContr.Item(1).Value = False
                opESProc12INSSContr.Item(0).Value = False
                opESProc12INSSContr.Item(1).Value = False
                opESProc13INSSContr.Item(0).Value = False
                opESProc13INSSContr.Item(1).Value = False
                opESProc14INSSContr.Item(0).Value = False
                opESProc14INSSContr.Item(1).Value = False
                opESProc15INSSContr.Item(0).Value = False
                opESProc15INSSContr.Item(1).Value = False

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

                txESProcRPPS.Text = ""
                opESProcRPPSContr.Item(0).Value = False
                opESProcRPPSContr.Item(1).Value = False
                opESProcRPPSContr.Item(2).Value = False
                txESProcRPPS1.Text = ""
                opESProc1RPPSContr.Item(0).Value = False
                opESProc1RPPSContr.Item(1).Value = False
                opESProc1RPPSContr.Item(2).Value = False
                txESProcRPPS2.Text = ""
                opESProc2RPPSContr.Item(0).Value = False
                opESProc2RPPSContr.Item(1).Value = False
                opESProc2RPPSContr.Item(2).Value = False
                txESProcRPPS3.Text = ""
                opESProc3RPPSContr.Item(0).Value = False
                opESProc3RPPSContr.Item(1).Value = False
                opESProc3RPPSContr.Item(2).Value = False
                txESProcRPPS4.Text = ""
                opESProc4RPPSContr.Item(0).Value = False
                opESProc4RPPSContr.Item(1).Value = False
                opESProc4RPPSContr.Item(2).Value = False
                txESProcRPPS5.Text = ""
                opESProc5RPPSContr.Item(0).Value = False
                opESProc5RPPSContr.Item(1).Value = False
                opESProc5RPPSContr.Item(2).Value = False
                txESProcRPPS6.Text = ""
                opESProc6RPPSContr.Item(0).Value = False
                opESProc6RPPSContr.Item(1).Value = False
                opESProc6RPPSContr.Item(2).Value = False
                txESProcRPPS7.Text = ""
                opESProc7RPPSContr.Item(0).Value = False
                opESProc7RPPSContr.Item(1).Value = False
                opESProc7RPPSContr.Item(2).Value = False

                ' Tab 5 stays off for a new entry. The load path enables it only when iFilialResp
                ' is greater than 0.
                SSTab1.TabEnabled(5) = False

                ' When a branch is fixed in iFilialResp, the combo entry whose ItemData equals it
                ' is selected and the combo is locked. If no entry matches, the combo stays at
                ' index 0 and remains enabled. The chosen entry later decides which branch
                ' MontaSetTabESocial queries.
                If iFilialResp > 0 Then
                    For lLoop = 0 To cbFilial.ListCount - 1
                        If cbFilial.ItemData(lLoop) = iFilialResp Then
                            cbFilial.ListIndex = lLoop
                            cbFilial.Enabled = False
                            Exit For
                        End If
                    Next lLoop
                End If

                ' The form opens on the first tab with the code box editable. cmdPlst(5) is off
                ' until a stored record has been loaded, and focus lands on the code box.
                SSTab1.Tab = 0
                txCodRub.Enabled = True
                cmdPlst.Item(5).Enabled = False

                txCodRub.SetFocus()

            Case Else
                ' lfLoading stays True for the whole load. It is set back to False on every exit:
                ' the early return, the normal end and the error handler.
                lfLoading = True

                ' The lookup key is the company in P_EmpRubrica plus the code typed in txCodRub.
                ' That code must already be in the box before this routine is called.
                With oRub
                    .CodEmpresa = P_EmpRubrica
                    .CodigoRubrica = txCodRub.Text
                    .OpcaoVisual = -1
                    .MontaSet()
                End With
                ' A non-zero Retorno means the record was not loaded. The routine leaves at once
                ' without touching any field, so the screen keeps whatever it showed before.
                If oRub.Retorno <> 0 Then
                    lfLoading = False
                    Me.MousePointer = 0
                    Exit Sub
                End If

                ' The code box is rewritten with the code held by oRub after the lookup, not with
                ' the text that was typed.
                txCodRub.Text = oRub.CodigoRubrica
                cmdPlst.Item(5).Enabled = True

                txCodReg.Text = oRub.CodigoRegra
                txDenom.Text = oRub.Denominacao
                ' The loaded name is also copied into F_REM's F_rubDenom member.
                F_REM.F_rubDenom = txDenom.Text()
                txNomeRed.Text = oRub.NomeReduzido
                txPrior.Text = CStr(oRub.Prioridade)
                txRefMin.Text = Format6(oRub.ReferMinima, "#,##0.0000")
                txRefMax.Text = Format6(oRub.ReferMaxima, "#,##0.0000")
                txValMin.Text = Format6(oRub.ValorMinimo, "#,##0.00")
                txValMax.Text = Format6(oRub.ValorMaximo, "#,##0.00")

                ' lsTpRub is kept in a form-level field because it is tested again below to choose
                ' the caption of chkAss(0).
                lsTpRub = oRub.Tipo

                ' These enables are the defaults for types P, D and A. Type "B" below turns most
                ' of them off again, and the enabled-flag and composition checks that follow can
                ' override them further.
                cbNatRub.Enabled = True
                txPrior.Enabled = True
                cmdPlst.Item(2).Enabled = True

                cmdFolhas.Enabled = True
                cmdBases.Enabled = True
                cmdIncidencias.Enabled = False

                ' Stored types map to combo positions P=0, D=1, A=2, B=3. There is no Case Else,
                ' so any other type leaves the combo and the informative options as they were
                ' before the load.
                Select Case lsTpRub
                    Case "P"
                        cbTpRub.ListIndex = 0
                        opESInformativa.Item(0).Value = False
                        opESInformativa.Item(1).Value = False
                        frESInformativa.Enabled = False
                    Case "D"
                        cbTpRub.ListIndex = 1
                        opESInformativa.Item(0).Value = False
                        opESInformativa.Item(1).Value = False
                        frESInformativa.Enabled = False
                    ' Only types "A" and "B" enable the informative frame. For either type a
                    ' stored ESInformativa of 1 selects option 0, 2 selects option 1, and any
                    ' other value leaves both options cleared.
                    Case "A"
                        cbTpRub.ListIndex = 2
                        frESInformativa.Enabled = True
                        If oRub.ESInformativa = 1 Then
                            opESInformativa.Item(0).Value = True
                        ElseIf oRub.ESInformativa = 2 Then
                            opESInformativa.Item(1).Value = True
                        Else
                            opESInformativa.Item(0).Value = False
                            opESInformativa.Item(1).Value = False
                        End If
                    ' Type "B" forces priority 0 and locks it, disables composition and
                    ' cmdPlst(2), and swaps the button set: Folhas and Incidencias are on, Bases
                    ' is off.
                    Case "B"
                        cbTpRub.ListIndex = 3
                        txPrior.Text = CStr(0)
                        txPrior.Enabled = False
                        cbNatRub.Enabled = False
                        cmdPlst.Item(2).Enabled = False
                        cmdFolhas.Enabled = True
                        cmdIncidencias.Enabled = True
                        cmdBases.Enabled = False
                        frESInformativa.Enabled = True
                        If oRub.ESInformativa = 1 Then
                            opESInformativa.Item(0).Value = True
                        ElseIf oRub.ESInformativa = 2 Then
                            opESInformativa.Item(1).Value = True
                        Else
                            opESInformativa.Item(0).Value = False
                            opESInformativa.Item(1).Value = False
                        End If
                End Select

                If oRub.ESindApurIR = 0 Then
                    opESindApurIR.Item(0).Value = True
                Else
                    opESindApurIR.Item(1).Value = True
                End If

                ' For type "B" the first chkAss box gets a different caption. Every other type
                ' gets the same caption that the new-entry path sets.
                If lsTpRub = "B" Then
                    chkAss.Item(0).Caption = "Base Parcial em Folha Complementar ?"
                Else
                    chkAss.Item(0).Caption = "Cálculo Complementar Automático ?"
                End If

                txESObservacao.Text = oRub.ESObservacao

                ' The flag is stored inverted: 0 ticks the checkbox. A disabled item also has its
                ' Folhas, Incidencias and Bases buttons turned off. This check runs after the type
                ' pass, so it overrides any buttons the type enabled.
                If oRub.Habilitada = 0 Then
                    chkHabil.Value = System.Windows.Forms.CheckState.Checked
                Else
                    chkHabil.Value = System.Windows.Forms.CheckState.Unchecked
                    cmdFolhas.Enabled = False
                    cmdIncidencias.Enabled = False
                    cmdBases.Enabled = False
                End If
                ' The comparison uses UCase, so "hs", "Hs" and "HS" all enable the frame. The
                ' stored ESRefDivCHDia is then assigned straight to the checkbox value.
                txTpRef.Text = oRub.TipoReferencia
                If VB.UCase(txTpRef.Text) = "HS" Then
                    frDivCHDia.Enabled = True
                    chkDivCHDia.Value = oRub.ESRefDivCHDia
                Else
                    chkDivCHDia.Value = System.Windows.Forms.CheckState.Unchecked
                    frDivCHDia.Enabled = False
                End If
                txVincul.Text = oRub.Vinculacao

                ' Compositions C, I, F, G map to positions 0 to 3. "F" and "G" force priority 0
                ' and lock it, and "G" also disables Folhas. This pass runs after the enabled-flag
                ' check, so it can disable Folhas on an enabled item too.
                lsNatRub = oRub.Composicao
                Select Case lsNatRub
                    Case "C"
                        cbNatRub.ListIndex = 0
                    Case "I"
                        cbNatRub.ListIndex = 1
                    Case "F"
                        cbNatRub.ListIndex = 2
                        txPrior.Text = CStr(0)
                        txPrior.Enabled = False
                    Case "G"
                        cbNatRub.ListIndex = 3
                        cmdFolhas.Enabled = False
                        txPrior.Text = CStr(0)
                        txPrior.Enabled = False
                    ' An unknown or empty composition is shown as "C", and lsNatRub itself is
                    ' rewritten to "C". The test for "F" further down therefore sees the
                    ' normalised value.
                    Case Else
                        cbNatRub.ListIndex = 0
                        lsNatRub = "C"
                End Select

                ' ParticipaRateio 0 unchecks chkAss(1) and clears all eight options and the base
                ' code. Any non-zero value checks chkAss(1). Values 1 to 3 select option 0, 1 or
                ' 2. Only value 2 fills txRubrBase, from RateioRubrBase.
                If oRub.ParticipaRateio = 0 Then
                    chkAss.Item(1).Value = System.Windows.Forms.CheckState.Unchecked
                    opRateio.Item(0).Value = False : opRateio.Item(1).Value = False : opRateio.Item(2).Value = False : opRateio.Item(3).Value = False : opRateio.Item(4).Value = False : opRateio.Item(5).Value = False : opRateio.Item(6).Value = False : opRateio.Item(7).Value = False
                    txRubrBase.Text = ""
                Else
                    chkAss.Item(1).Value = System.Windows.Forms.CheckState.Checked
                    If oRub.ParticipaRateio = 1 Then
                        opRateio.Item(0).Value = True : opRateio.Item(1).Value = False : opRateio.Item(2).Value = False : opRateio.Item(3).Value = False : opRateio.Item(4).Value = False : opRateio.Item(5).Value = False : opRateio.Item(6).Value = False : opRateio.Item(7).Value = False
                        txRubrBase.Text = ""
                    ElseIf oRub.ParticipaRateio = 2 Then
                        opRateio.Item(0).Value = False : opRateio.Item(1).Value = True : opRateio.Item(2).Value = False : opRateio.Item(3).Value = False : opRateio.Item(4).Value = False : opRateio.Item(5).Value = False : opRateio.Item(6).Value = False : opRateio.Item(7).Value = False
                        txRubrBase.Text = CStr(oRub.RateioRubrBase)
                    ElseIf oRub.ParticipaRateio = 3 Then
                        opRateio.Item(0).Value = False : opRateio.Item(1).Value = False : opRateio.Item(2).Value = True
                        opRateio.Item(3).Value = False
                        txRubrBase.Text = ""
                        opRateio.Item(4).Value = False : opRateio.Item(5).Value = False : opRateio.Item(6).Value = False : opRateio.Item(7).Value = False
                    ElseIf oRub.ParticipaRateio = 4 Then
                        opRateio.Item(0).Value = False : opRateio.Item(1).Value = False : opRateio.Item(2).Value = False
                        opRateio.Item(3).Value = True
                        txRubrBase.Text = ""
                        opRateio.Item(4).Value = False : opRateio.Item(5).Value = False : opRateio.Item(6).Value = False : opRateio.Item(7).Value = False
                    ElseIf oRub.ParticipaRateio = 5 Then
                        opRateio.Item(0).Value = False : opRateio.Item(1).Value = False : opRateio.Item(2).Value = False
                        opRateio.Item(3).Value = True
                        txRubrBase.Text = ""
                        opRateio.Item(4).Value = True : opRateio.Item(5).Value = False : opRateio.Item(6).Value = False : opRateio.Item(7).Value = False
                    ElseIf oRub.ParticipaRateio = 6 Then
                        opRateio.Item(0).Value = False : opRateio.Item(1).Value = False : opRateio.Item(2).Value = False
                        opRateio.Item(3).Value = True
                        txRubrBase.Text = ""
                        opRateio.Item(4).Value = False : opRateio.Item(5).Value = True : opRateio.Item(6).Value = False : opRateio.Item(7).Value = False
                    ElseIf oRub.ParticipaRateio = 7 Then
                        opRateio.Item(0).Value = False : opRateio.Item(1).Value = False : opRateio.Item(2).Value = False
                        opRateio.Item(3).Value = True
                        txRubrBase.Text = ""
                        opRateio.Item(4).Value = False : opRateio.Item(5).Value = False : opRateio.Item(6).Value = True : opRateio.Item(7).Value = False
                    ElseIf oRub.ParticipaRateio = 8 Then
                        opRateio.Item(0).Value = False : opRateio.Item(1).Value = False : opRateio.Item(2).Value = False
                        opRateio.Item(3).Value = True
                        txRubrBase.Text = ""
                        opRateio.Item(4).Value = False : opRateio.Item(5).Value = False : opRateio.Item(6).Value = False : opRateio.Item(7).Value = True
                    End If
                End If
                ' GravaFicha is assigned straight to the checkbox value, so the stored number is
                ' used as the CheckState.
                chkAss.Item(2).Value = oRub.GravaFicha

                ' The fixed-item frame is enabled only for composition "F". There EnqRubFixa 0
                ' selects option 0, 1 selects option 1, and any other value selects option 2.
                ' Every other composition disables the frame and shows option 0.
                If lsNatRub = "F" Then
                    frEnqRFx.Enabled = True
                    Select Case oRub.EnqRubFixa
                        Case 0
                            opVigRFx.Item(0).Value = True
                        Case 1
                            opVigRFx.Item(1).Value = True
                        Case Else
                            opVigRFx.Item(2).Value = True
                    End Select
                Else
                    frEnqRFx.Enabled = False
                    opVigRFx.Item(0).Value = True
                End If

                ' IndImpressao is read as a bit set: 1 ticks chkImp(0), 2 ticks chkImp(1) and 4
                ' ticks chkImp(2). For example, 5 = 1 + 4 ticks boxes 0 and 2 and unticks box 1.
                i = oRub.IndImpressao

                ' Zero means the item is not printed. The checkbox is unticked, its click handler
                ' is run directly and the print order is cleared.
                If i = 0 Then
                    chkImprime.Value = System.Windows.Forms.CheckState.Unchecked
                    chkImprime_Click()
                    txOrdEmis.Text = ""
                Else
                    ' A value outside 1 to 7 still ticks chkImprime and shows the order, but no
                    ' case matches, so the three chkImp boxes keep their previous states.
                    chkImprime.Value = System.Windows.Forms.CheckState.Checked
                    txOrdEmis.Text = CStr(oRub.OrdemEmissao)
                    Select Case i
                        Case 7
                            chkImp.Item(0).Value = System.Windows.Forms.CheckState.Checked
                            chkImp.Item(1).Value = System.Windows.Forms.CheckState.Checked
                            chkImp.Item(2).Value = System.Windows.Forms.CheckState.Checked
                        Case 6
                            chkImp.Item(0).Value = System.Windows.Forms.CheckState.Unchecked
                            chkImp.Item(1).Value = System.Windows.Forms.CheckState.Checked
                            chkImp.Item(2).Value = System.Windows.Forms.CheckState.Checked
                        Case 5
                            chkImp.Item(0).Value = System.Windows.Forms.CheckState.Checked
                            chkImp.Item(1).Value = System.Windows.Forms.CheckState.Unchecked
                            chkImp.Item(2).Value = System.Windows.Forms.CheckState.Checked
                        Case 4
                            chkImp.Item(0).Value = System.Windows.Forms.CheckState.Unchecked
                            chkImp.Item(1).Value = System.Windows.Forms.CheckState.Unchecked
                            chkImp.Item(2).Value = System.Windows.Forms.CheckState.Checked
                        Case 3
                            chkImp.Item(0).Value = System.Windows.Forms.CheckState.Checked
                            chkImp.Item(1).Value = System.Windows.Forms.CheckState.Checked
                            chkImp.Item(2).Value = System.Windows.Forms.CheckState.Unchecked
                        Case 2
                            chkImp.Item(0).Value = System.Windows.Forms.CheckState.Unchecked
                            chkImp.Item(1).Value = System.Windows.Forms.CheckState.Checked
                            chkImp.Item(2).Value = System.Windows.Forms.CheckState.Unchecked
                        Case 1
                            chkImp.Item(0).Value = System.Windows.Forms.CheckState.Checked
                            chkImp.Item(1).Value = System.Windows.Forms.CheckState.Unchecked
                            chkImp.Item(2).Value = System.Windows.Forms.CheckState.Unchecked
                    End Select
                End If

                ' Only 1 ticks the automatic-complement box. Every other value leaves it unticked.
                If oRub.AutoComplem = 1 Then
                    chkAss.Item(0).Value = System.Windows.Forms.CheckState.Checked
                Else
                    chkAss.Item(0).Value = System.Windows.Forms.CheckState.Unchecked
                End If

                ' A stored 0 is shown as an empty box rather than "0". The label is then looked up
                ' with the "RBSOCIAL" key and that box's text, so for 0 the lookup is made with an
                ' empty code.
                txESCodNatRub.Text = CStr(If(oRub.ESNatRub = 0, "", oRub.ESNatRub))
                lblESNatRub.Caption = oModObj.CR_fGetDescrCarac("RBSOCIAL", txESCodNatRub.Text)

                ' Factor and unit value use the "##0.00" mask, which has no thousands separator,
                ' unlike the limit fields above.
                txESFator.Text = Format6(oRub.ESFator, "##0.00")
                chkAlimFator.Value = oRub.ESAlimFator
                txESVlUnit.Text = Format6(oRub.ESVlUnit, "##0.00")
                chkAlimVlUnit.Value = oRub.ESAlimVlUnit

                ' 1 selects option 0 and 2 selects option 1. Any other value clears all three
                ' options, so option 2 is never selected by a load.
                If oRub.ESCompEvento = 1 Then
                    opCompEvento.Item(0).Value = True
                ElseIf oRub.ESCompEvento = 2 Then
                    opCompEvento.Item(1).Value = True
                Else
                    opCompEvento.Item(0).Value = False
                    opCompEvento.Item(1).Value = False
                    opCompEvento.Item(2).Value = False
                End If


                ' Each stored INSS code maps to a fixed combo position. For example, 21 gives 8
                ' and 98 gives 24. Unlisted codes fall back to position 0, the same as code 0. The
                ' positions depend on the order in which cbESINSS was filled, so inserting an item
                ' there shifts every later case.
                Select Case oRub.ESINSS
                    Case 0
                        cbESINSS.ListIndex = 0
                    Case 1
                        cbESINSS.ListIndex = 1
                    Case 11
                        cbESINSS.ListIndex = 2
                    Case 12
                        cbESINSS.ListIndex = 3
                    Case 13
                        cbESINSS.ListIndex = 4
                    Case 14
                        cbESINSS.ListIndex = 5
                    Case 15
                        cbESINSS.ListIndex = 6
                    Case 16
                        cbESINSS.ListIndex = 7
                    Case 21
                        cbESINSS.ListIndex = 8
                    Case 22
                        cbESINSS.ListIndex = 9
                    Case 25
                        cbESINSS.ListIndex = 10
                    Case 26
                        cbESINSS.ListIndex = 11
                    Case 31
                        cbESINSS.ListIndex = 12
                    Case 32
                        cbESINSS.ListIndex = 13
                    Case 34
                        cbESINSS.ListIndex = 14
                    Case 35
                        cbESINSS.ListIndex = 15
                    Case 51
                        cbESINSS.ListIndex = 16
                    Case 91
                        cbESINSS.ListIndex = 17
                    Case 92
                        cbESINSS.ListIndex = 18
                    Case 93
                        cbESINSS.ListIndex = 19
                    Case 94
                        cbESINSS.ListIndex = 20
                    Case 95
                        cbESINSS.ListIndex = 21
                    Case 96
                        cbESINSS.ListIndex = 22
                    Case 97
                        cbESINSS.ListIndex = 23
                    Case 98
                        cbESINSS.ListIndex = 24
                    Case Else
                        cbESINSS.ListIndex = 0
                End Select

                ' ESRepDSR drives cbESINSSProc: codes 91 to 97 give positions 0 to 6, and any
                ' other value leaves the combo with no selection (-1).
                Select Case oRub.ESRepDSR
                    Case 91
                        cbESINSSProc.ListIndex = 0
                    Case 92
                        cbESINSSProc.ListIndex = 1
                    Case 93
                        cbESINSSProc.ListIndex = 2
                    Case 94
                        cbESINSSProc.ListIndex = 3
                    Case 95
                        cbESINSSProc.ListIndex = 4
                    Case 96
                        cbESINSSProc.ListIndex = 5
                    Case 97
                        cbESINSSProc.ListIndex = 6
                    Case Else
                        cbESINSSProc.ListIndex = -1
                End Select

                ' Positions follow the combo's item order, not numeric order. For example, 78
                ' gives 40, 700 gives 41, 701 gives 42 and 79 gives 43. Unlisted codes, like 0,
                ' show position 0.
                Select Case oRub.ESIRRF
                    Case 0
                        cbESIRRF.ListIndex = 0
                    Case 1
                        cbESIRRF.ListIndex = 1
                    Case 9
                        cbESIRRF.ListIndex = 2
                    Case 11
                        cbESIRRF.ListIndex = 3
                    Case 12
                        cbESIRRF.ListIndex = 4
                    Case 13
                        cbESIRRF.ListIndex = 5
                    Case 14
                        cbESIRRF.ListIndex = 6
                    Case 15
                        cbESIRRF.ListIndex = 7
                    Case 31
                        cbESIRRF.ListIndex = 8
                    Case 32
                        cbESIRRF.ListIndex = 9
                    Case 33
                        cbESIRRF.ListIndex = 10
                    Case 34
                        cbESIRRF.ListIndex = 11
                    Case 35
                        cbESIRRF.ListIndex = 12
                    Case 41
                        cbESIRRF.ListIndex = 13
                    Case 42
                        cbESIRRF.ListIndex = 14
                    Case 43
                        cbESIRRF.ListIndex = 15
                    Case 44
                        cbESIRRF.ListIndex = 16
                    Case 46
                        cbESIRRF.ListIndex = 17
                    Case 47
                        cbESIRRF.ListIndex = 18
                    Case 48
                        cbESIRRF.ListIndex = 19
                    Case 51
                        cbESIRRF.ListIndex = 20
                    Case 52
                        cbESIRRF.ListIndex = 21
                    Case 53
                        cbESIRRF.ListIndex = 22
                    Case 54
                        cbESIRRF.ListIndex = 23
                    Case 55
                        cbESIRRF.ListIndex = 24
                    Case 61
                        cbESIRRF.ListIndex = 25
                    Case 62
                        cbESIRRF.ListIndex = 26
                    Case 63
                        cbESIRRF.ListIndex = 27
                    Case 64
                        cbESIRRF.ListIndex = 28
                    Case 65
                        cbESIRRF.ListIndex = 29
                    Case 66
                        cbESIRRF.ListIndex = 30
                    Case 67
                        cbESIRRF.ListIndex = 31
                    Case 70
                        cbESIRRF.ListIndex = 32
                    Case 71
                        cbESIRRF.ListIndex = 33
                    Case 72
                        cbESIRRF.ListIndex = 34
                    Case 73
                        cbESIRRF.ListIndex = 35
                    Case 74
                        cbESIRRF.ListIndex = 36
                    Case 75
                        cbESIRRF.ListIndex = 37
                    Case 76
                        cbESIRRF.ListIndex = 38
                    Case 77
                        cbESIRRF.ListIndex = 39
                    Case 78
                        cbESIRRF.ListIndex = 40
                    Case 700
                        cbESIRRF.ListIndex = 41
                    Case 701
                        cbESIRRF.ListIndex = 42
                    Case 79
                        cbESIRRF.ListIndex = 43
                    Case 81
                        cbESIRRF.ListIndex = 44
                    Case 82
                        cbESIRRF.ListIndex = 45
                    Case 83
                        cbESIRRF.ListIndex = 46
                    Case 91
                        cbESIRRF.ListIndex = 47
                    Case 92
                        cbESIRRF.ListIndex = 48
                    Case 93
                        cbESIRRF.ListIndex = 49
                    Case 94
                        cbESIRRF.ListIndex = 50
                    Case 95
                        cbESIRRF.ListIndex = 51
                    ' The four-digit codes occupy positions 52 to 82. The 983x group (positions 60
                    ' to 63) comes between 9034 and 9041, so positions cannot be computed from the
                    ' code and every case must be kept in step with the list.
                    Case 9011
                        cbESIRRF.ListIndex = 52
                    Case 9012
                        cbESIRRF.ListIndex = 53
                    Case 9013
                        cbESIRRF.ListIndex = 54
                    Case 9014
                        cbESIRRF.ListIndex = 55
                    Case 9031
                        cbESIRRF.ListIndex = 56
                    Case 9032
                        cbESIRRF.ListIndex = 57
                    Case 9033
                        cbESIRRF.ListIndex = 58
                    Case 9034
                        cbESIRRF.ListIndex = 59
                    Case 9831
                        cbESIRRF.ListIndex = 60
                    Case 9832
                        cbESIRRF.ListIndex = 61
                    Case 9833
                        cbESIRRF.ListIndex = 62
                    Case 9834
                        cbESIRRF.ListIndex = 63
                    Case 9041
                        cbESIRRF.ListIndex = 64
                    Case 9042
                        cbESIRRF.ListIndex = 65
                    Case 9043
                        cbESIRRF.ListIndex = 66
                    Case 9046
                        cbESIRRF.ListIndex = 67
                    Case 9047
                        cbESIRRF.ListIndex = 68
                    Case 9048
                        cbESIRRF.ListIndex = 69
                    Case 9051
                        cbESIRRF.ListIndex = 70
                    Case 9052
                        cbESIRRF.ListIndex = 71
                    Case 9053
                        cbESIRRF.ListIndex = 72
                    Case 9054
                        cbESIRRF.ListIndex = 73
                    Case 9061
                        cbESIRRF.ListIndex = 74
                    Case 9062
                        cbESIRRF.ListIndex = 75
                    Case 9063
                        cbESIRRF.ListIndex = 76
                    Case 9064
                        cbESIRRF.ListIndex = 77
                    Case 9065
                        cbESIRRF.ListIndex = 78
                    Case 9066
                        cbESIRRF.ListIndex = 79
                    Case 9067
                        cbESIRRF.ListIndex = 80
                    Case 9082
                        cbESIRRF.ListIndex = 81
                    Case 9083
                        cbESIRRF.ListIndex = 82
                    Case Else
                        cbESIRRF.ListIndex = 0
                End Select

                ' ESRep13S drives cbESIRRFProc: 91 to 95 give positions 0 to 4, and any other
                ' value leaves no selection.
                Select Case oRub.ESRep13S
                    Case 91
                        cbESIRRFProc.ListIndex = 0
                    Case 92
                        cbESIRRFProc.ListIndex = 1
                    Case 93
                        cbESIRRFProc.ListIndex = 2
                    Case 94
                        cbESIRRFProc.ListIndex = 3
                    Case 95
                        cbESIRRFProc.ListIndex = 4
                    Case Else
                        cbESIRRFProc.ListIndex = -1
                End Select

                ' FGTS codes 0, 11, 12, 21, 91, 92 and 93 take positions 0 to 6 in that order.
                ' Unknown codes show position 0.
                Select Case oRub.ESFGTS
                    Case 0
                        cbESFGTS.ListIndex = 0
                    Case 11
                        cbESFGTS.ListIndex = 1
                    Case 12
                        cbESFGTS.ListIndex = 2
                    Case 21
                        cbESFGTS.ListIndex = 3
                    Case 91
                        cbESFGTS.ListIndex = 4
                    Case 92
                        cbESFGTS.ListIndex = 5
                    Case 93
                        cbESFGTS.ListIndex = 6
                    Case Else
                        cbESFGTS.ListIndex = 0
                End Select

                ' ESRepFerias drives cbESFGTSProc: 91 to 93 give positions 0 to 2, and any other
                ' value leaves no selection.
                Select Case oRub.ESRepFerias
                    Case 91
                        cbESFGTSProc.ListIndex = 0
                    Case 92
                        cbESFGTSProc.ListIndex = 1
                    Case 93
                        cbESFGTSProc.ListIndex = 2
                    Case Else
                        cbESFGTSProc.ListIndex = -1
                End Select

                ' Codes 0, 11, 31 and 91 take positions 0 to 3. Unknown codes show position 0.
                Select Case oRub.ESContrSind
                    Case 0
                        cbESContrSind.ListIndex = 0
                    Case 11
                        cbESContrSind.ListIndex = 1
                    Case 31
                        cbESContrSind.ListIndex = 2
                    Case 91
                        cbESContrSind.ListIndex = 3
                    Case Else
                        cbESContrSind.ListIndex = 0
                End Select

                ' ESRepResc drives cbESContrSindProc, and only code 91 selects anything (position
                ' 0).
                Select Case oRub.ESRepResc
                    Case 91
                        cbESContrSindProc.ListIndex = 0
                    Case Else
                        cbESContrSindProc.ListIndex = -1
                End Select

                ' Codes 0, 11, 12, 31, 32 and 91 take positions 0 to 5. Unknown codes show
                ' position 0.
                Select Case oRub.ESCPRP
                    Case 0
                        cbESContrCPRP.ListIndex = 0
                    Case 11
                        cbESContrCPRP.ListIndex = 1
                    Case 12
                        cbESContrCPRP.ListIndex = 2
                    Case 31
                        cbESContrCPRP.ListIndex = 3
                    Case 32
                        cbESContrCPRP.ListIndex = 4
                    Case 91
                        cbESContrCPRP.ListIndex = 5
                    Case Else
                        cbESContrCPRP.ListIndex = 0
                End Select

                ' Only 91 selects position 0. Any other value leaves no selection.
                Select Case oRub.ESCPRPProc
                    Case 91
                        cbESContrCPRPProc.ListIndex = 0
                    Case Else
                        cbESContrCPRPProc.ListIndex = -1
                End Select

                ' EStetoLantalia 0 and 1 select options 0 and 1. Any other value selects option 2.
                If oRub.EStetoLantalia = 0 Then
                    opTetoLantalia.Item(0).Value = True
                ElseIf oRub.EStetoLantalia = 1 Then
                    opTetoLantalia.Item(1).Value = True
                Else
                    opTetoLantalia.Item(2).Value = True
                End If

                ' The second query reuses oRub. All values from the first query have already been
                ' copied to the screen, so overwriting oRub's state here loses nothing. The branch
                ' sent is the ItemData of the cbFilial entry selected at this moment, so the
                ' process data depends on that selection.
                With oRub
                    .CodEmpresa = P_EmpRubrica
                    .CodigoRubrica = txCodRub.Text
                    .CodEmpLocal = HSIS.CodEmpresa
                    .NroFilLocal = CShort(cbFilial.ItemData(cbFilial.ListIndex))
                    .MontaSetTabESocial()
                End With
                ' If the second query does not return 0, the else branch clears every process
                ' slot, just as a new entry does, so no process data from a previously shown
                ' record remains.
                If oRub.Retorno = 0 Then
                    ' Each INSS slot follows the same pattern. An empty process number clears both
                    ' options. Otherwise ESExtDecProcessoINSS 1 selects option 0 and any other
                    ' value selects option 1, so a filled slot always has one option selected.
                    If oRub.ESNroProcessoINSS = "" Then
                        txESProcINSS.Text = ""
                        opESProcINSSContr.Item(0).Value = False
                        opESProcINSSContr.Item(1).Value = False
                    Else
                        txESProcINSS.Text = oRub.ESNroProcessoINSS
                        If oRub.ESExtDecProcessoINSS = 1 Then
                            opESProcINSSContr.Item(0).Value = True
                        Else
                            opESProcINSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso1INSS = "" Then
                        txESProcINSS1.Text = ""
                        opESProc1INSSContr.Item(0).Value = False
                        opESProc1INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS1.Text = oRub.ESNroProcesso1INSS
                        If oRub.ESExtDecProcesso1INSS = 1 Then
                            opESProc1INSSContr.Item(0).Value = True
                        Else
                            opESProc1INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso2INSS = "" Then
                        txESProcINSS2.Text = ""
                        opESProc2INSSContr.Item(0).Value = False
                        opESProc2INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS2.Text = oRub.ESNroProcesso2INSS
                        If oRub.ESExtDecProcesso2INSS = 1 Then
                            opESProc2INSSContr.Item(0).Value = True
                        Else
                            opESProc2INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso3INSS = "" Then
                        txESProcINSS3.Text = ""
                        opESProc3INSSContr.Item(0).Value = False
                        opESProc3INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS3.Text = oRub.ESNroProcesso3INSS
                        If oRub.ESExtDecProcesso3INSS = 1 Then
                            opESProc3INSSContr.Item(0).Value = True
                        Else
                            opESProc3INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso4INSS = "" Then
                        txESProcINSS4.Text = ""
                        opESProc4INSSContr.Item(0).Value = False
                        opESProc4INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS4.Text = oRub.ESNroProcesso4INSS
                        If oRub.ESExtDecProcesso4INSS = 1 Then
                            opESProc4INSSContr.Item(0).Value = True
                        Else
                            opESProc4INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso5INSS = "" Then
                        txESProcINSS5.Text = ""
                        opESProc5INSSContr.Item(0).Value = False
                        opESProc5INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS5.Text = oRub.ESNroProcesso5INSS
                        If oRub.ESExtDecProcesso5INSS = 1 Then
                            opESProc5INSSContr.Item(0).Value = True
                        Else
                            opESProc5INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso6INSS = "" Then
                        txESProcINSS6.Text = ""
                        opESProc6INSSContr.Item(0).Value = False
                        opESProc6INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS6.Text = oRub.ESNroProcesso6INSS
                        If oRub.ESExtDecProcesso6INSS = 1 Then
                            opESProc6INSSContr.Item(0).Value = True
                        Else
                            opESProc6INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso7INSS = "" Then
                        txESProcINSS7.Text = ""
                        opESProc7INSSContr.Item(0).Value = False
                        opESProc7INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS7.Text = oRub.ESNroProcesso7INSS
                        If oRub.ESExtDecProcesso7INSS = 1 Then
                            opESProc7INSSContr.Item(0).Value = True
                        Else
                            opESProc7INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso8INSS = "" Then
                        txESProcINSS8.Text = ""
                        opESProc8INSSContr.Item(0).Value = False
                        opESProc8INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS8.Text = oRub.ESNroProcesso8INSS
                        If oRub.ESExtDecProcesso8INSS = 1 Then
                            opESProc8INSSContr.Item(0).Value = True
                        Else
                            opESProc8INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso9INSS = "" Then
                        txESProcINSS9.Text = ""
                        opESProc9INSSContr.Item(0).Value = False
                        opESProc9INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS9.Text = oRub.ESNroProcesso9INSS
                        If oRub.ESExtDecProcesso9INSS = 1 Then
                            opESProc9INSSContr.Item(0).Value = True
                        Else
                            opESProc9INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso10INSS = "" Then
                        txESProcINSS10.Text = ""
                        opESProc10INSSContr.Item(0).Value = False
                        opESProc10INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS10.Text = oRub.ESNroProcesso10INSS
                        If oRub.ESExtDecProcesso10INSS = 1 Then
                            opESProc10INSSContr.Item(0).Value = True
                        Else
                            opESProc10INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso11INSS = "" Then
                        txESProcINSS11.Text = ""
                        opESProc11INSSContr.Item(0).Value = False
                        opESProc11INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS11.Text = oRub.ESNroProcesso11INSS
                        If oRub.ESExtDecProcesso11INSS = 1 Then
                            opESProc11INSSContr.Item(0).Value = True
                        Else
                            opESProc11INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso12INSS = "" Then
                        txESProcINSS12.Text = ""
                        opESProc12INSSContr.Item(0).Value = False
                        opESProc12INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS12.Text = oRub.ESNroProcesso12INSS
                        If oRub.ESExtDecProcesso12INSS = 1 Then
                            opESProc12INSSContr.Item(0).Value = True
                        Else
                            opESProc12INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso13INSS = "" Then
                        txESProcINSS13.Text = ""
                        opESProc13INSSContr.Item(0).Value = False
                        opESProc13INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS13.Text = oRub.ESNroProcesso13INSS
                        If oRub.ESExtDecProcesso13INSS = 1 Then
                            opESProc13INSSContr.Item(0).Value = True
                        Else
                            opESProc13INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso14INSS = "" Then
                        txESProcINSS14.Text = ""
                        opESProc14INSSContr.Item(0).Value = False
                        opESProc14INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS14.Text = oRub.ESNroProcesso14INSS
                        If oRub.ESExtDecProcesso14INSS = 1 Then
                            opESProc14INSSContr.Item(0).Value = True
                        Else
                            opESProc14INSSContr.Item(1).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso15INSS = "" Then
                        txESProcINSS15.Text = ""
                        opESProc15INSSContr.Item(0).Value = False
                        opESProc15INSSContr.Item(1).Value = False
                    Else
                        txESProcINSS15.Text = oRub.ESNroProcesso15INSS
                        If oRub.ESExtDecProcesso15INSS = 1 Then
                            opESProc15INSSContr.Item(0).Value = True
                        Else
                            opESProc15INSSContr.Item(1).Value = True
                        End If
                    End If

                    ' The IRRF, FGTS and union-contribution slots have no option group, so their
                    ' numbers are copied as they are, empty or not.
                    txESProcIRRF.Text = oRub.ESNroProcessoIRRF
                    txESProcIRRF1.Text = oRub.ESNroProcesso1IRRF
                    txESProcIRRF2.Text = oRub.ESNroProcesso2IRRF
                    txESProcIRRF3.Text = oRub.ESNroProcesso3IRRF
                    txESProcIRRF4.Text = oRub.ESNroProcesso4IRRF
                    txESProcIRRF5.Text = oRub.ESNroProcesso5IRRF
                    txESProcIRRF6.Text = oRub.ESNroProcesso6IRRF
                    txESProcIRRF7.Text = oRub.ESNroProcesso7IRRF
                    txESProcIRRF8.Text = oRub.ESNroProcesso8IRRF
                    txESProcIRRF9.Text = oRub.ESNroProcesso9IRRF

                    txESProcFGTS.Text = oRub.ESNroProcessoFGTS
                    txESProcFGTS1.Text = oRub.ESNroProcesso1FGTS
                    txESProcFGTS2.Text = oRub.ESNroProcesso2FGTS
                    txESProcFGTS3.Text = oRub.ESNroProcesso3FGTS
                    txESProcFGTS4.Text = oRub.ESNroProcesso4FGTS
                    txESProcFGTS5.Text = oRub.ESNroProcesso5FGTS
                    txESProcFGTS6.Text = oRub.ESNroProcesso6FGTS
                    txESProcFGTS7.Text = oRub.ESNroProcesso7FGTS
                    txESProcFGTS8.Text = oRub.ESNroProcesso8FGTS
                    txESProcFGTS9.Text = oRub.ESNroProcesso9FGTS

                    txESProcContrSind.Text = oRub.ESNroProcessoSIND
                    txESProcContrSind1.Text = oRub.ESNroProcesso1SIND
                    txESProcContrSind2.Text = oRub.ESNroProcesso2SIND
                    txESProcContrSind3.Text = oRub.ESNroProcesso3SIND
                    txESProcContrSind4.Text = oRub.ESNroProcesso4SIND
                    txESProcContrSind5.Text = oRub.ESNroProcesso5SIND
                    txESProcContrSind6.Text = oRub.ESNroProcesso6SIND
                    txESProcContrSind7.Text = oRub.ESNroProcesso7SIND
                    txESProcContrSind8.Text = oRub.ESNroProcesso8SIND
                    txESProcContrSind9.Text = oRub.ESNroProcesso9SIND

                    ' Each RPPS slot uses three options. For a filled number, 1 selects option 0,
                    ' 2 selects option 1, and any other value, including 0, selects option 2. An
                    ' empty number clears all three.
                    If oRub.ESNroProcessoRPPS = "" Then
                        txESProcRPPS.Text = ""
                        opESProcRPPSContr.Item(0).Value = False
                        opESProcRPPSContr.Item(1).Value = False
                        opESProcRPPSContr.Item(2).Value = False
                    Else
                        txESProcRPPS.Text = oRub.ESNroProcessoRPPS
                        If oRub.ESExtDecProcessoRPPS = 1 Then
                            opESProcRPPSContr.Item(0).Value = True
                        ElseIf oRub.ESExtDecProcessoRPPS = 2 Then
                            opESProcRPPSContr.Item(1).Value = True
                        Else
                            opESProcRPPSContr.Item(2).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso1RPPS = "" Then
                        txESProcRPPS1.Text = ""
                        opESProc1RPPSContr.Item(0).Value = False
                        opESProc1RPPSContr.Item(1).Value = False
                        opESProc1RPPSContr.Item(2).Value = False
                    Else
                        txESProcRPPS1.Text = oRub.ESNroProcesso1RPPS
                        If oRub.ESExtDecProcesso1RPPS = 1 Then
                            opESProc1RPPSContr.Item(0).Value = True
                        ElseIf oRub.ESExtDecProcesso1RPPS = 2 Then
                            opESProc1RPPSContr.Item(1).Value = True
                        Else
                            opESProc1RPPSContr.Item(2).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso2RPPS = "" Then
                        txESProcRPPS2.Text = ""
                        opESProc2RPPSContr.Item(0).Value = False
                        opESProc2RPPSContr.Item(1).Value = False
                        opESProc2RPPSContr.Item(2).Value = False
                    Else
                        txESProcRPPS2.Text = oRub.ESNroProcesso2RPPS
                        If oRub.ESExtDecProcesso2RPPS = 1 Then
                            opESProc2RPPSContr.Item(0).Value = True
                        ElseIf oRub.ESExtDecProcesso2RPPS = 2 Then
                            opESProc2RPPSContr.Item(1).Value = True
                        Else
                            opESProc2RPPSContr.Item(2).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso3RPPS = "" Then
                        txESProcRPPS3.Text = ""
                        opESProc3RPPSContr.Item(0).Value = False
                        opESProc3RPPSContr.Item(1).Value = False
                        opESProc3RPPSContr.Item(2).Value = False
                    Else
                        txESProcRPPS3.Text = oRub.ESNroProcesso3RPPS
                        If oRub.ESExtDecProcesso3RPPS = 1 Then
                            opESProc3RPPSContr.Item(0).Value = True
                        ElseIf oRub.ESExtDecProcesso3RPPS = 2 Then
                            opESProc3RPPSContr.Item(1).Value = True
                        Else
                            opESProc3RPPSContr.Item(2).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso4RPPS = "" Then
                        txESProcRPPS4.Text = ""
                        opESProc4RPPSContr.Item(0).Value = False
                        opESProc4RPPSContr.Item(1).Value = False
                        opESProc4RPPSContr.Item(2).Value = False
                    Else
                        txESProcRPPS4.Text = oRub.ESNroProcesso4RPPS
                        If oRub.ESExtDecProcesso4RPPS = 1 Then
                            opESProc4RPPSContr.Item(0).Value = True
                        ElseIf oRub.ESExtDecProcesso4RPPS = 2 Then
                            opESProc4RPPSContr.Item(1).Value = True
                        Else
                            opESProc4RPPSContr.Item(2).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso5RPPS = "" Then
                        txESProcRPPS5.Text = ""
                        opESProc5RPPSContr.Item(0).Value = False
                        opESProc5RPPSContr.Item(1).Value = False
                        opESProc5RPPSContr.Item(2).Value = False
                    Else
                        txESProcRPPS5.Text = oRub.ESNroProcesso5RPPS
                        If oRub.ESExtDecProcesso5RPPS = 1 Then
                            opESProc5RPPSContr.Item(0).Value = True
                        ElseIf oRub.ESExtDecProcesso5RPPS = 2 Then
                            opESProc5RPPSContr.Item(1).Value = True
                        Else
                            opESProc5RPPSContr.Item(2).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso6RPPS = "" Then
                        txESProcRPPS6.Text = ""
                        opESProc6RPPSContr.Item(0).Value = False
                        opESProc6RPPSContr.Item(1).Value = False
                        opESProc6RPPSContr.Item(2).Value = False
                    Else
                        txESProcRPPS6.Text = oRub.ESNroProcesso6RPPS
                        If oRub.ESExtDecProcesso6RPPS = 1 Then
                            opESProc6RPPSContr.Item(0).Value = True
                        ElseIf oRub.ESExtDecProcesso6RPPS = 2 Then
                            opESProc6RPPSContr.Item(1).Value = True
                        Else
                            opESProc6RPPSContr.Item(2).Value = True
                        End If
                    End If

                    If oRub.ESNroProcesso7RPPS = "" Then
                        txESProcRPPS7.Text = ""
                        opESProc7RPPSContr.Item(0).Value = False
                        opESProc7RPPSContr.Item(1).Value = False
                        opESProc7RPPSContr.Item(2).Value = False
                    Else
                        txESProcRPPS7.Text = oRub.ESNroProcesso7RPPS
                        If oRub.ESExtDecProcesso7RPPS = 1 Then
                            opESProc7RPPSContr.Item(0).Value = True
                        ElseIf oRub.ESExtDecProcesso7RPPS = 2 Then
                            opESProc7RPPSContr.Item(1).Value = True
                        Else
                            opESProc7RPPSContr.Item(2).Value = True
                        End If
                    End If
                Else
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
                    opESProcINSSContr.Item(0).Value = False
                    opESProcINSSContr.Item(1).Value = False
                    opESProc1INSSContr.Item(0).Value = False
                    opESProc1INSSContr.Item(1).Value = False
                    opESProc2INSSContr.Item(0).Value = False
                    opESProc2INSSContr.Item(1).Value = False
                    opESProc3INSSContr.Item(0).Value = False
                    opESProc3INSSContr.Item(1).Value = False
                    opESProc4INSSContr.Item(0).Value = False
                    opESProc4INSSContr.Item(1).Value = False
                    opESProc5INSSContr.Item(0).Value = False
                    opESProc5INSSContr.Item(1).Value = False
                    opESProc6INSSContr.Item(0).Value = False
                    opESProc6INSSContr.Item(1).Value = False
                    opESProc7INSSContr.Item(0).Value = False
                    opESProc7INSSContr.Item(1).Value = False
                    opESProc8INSSContr.Item(0).Value = False
                    opESProc8INSSContr.Item(1).Value = False
                    opESProc9INSSContr.Item(0).Value = False
                    opESProc9INSSContr.Item(1).Value = False
                    opESProc10INSSContr.Item(0).Value = False
                    opESProc10INSSContr.Item(1).Value = False
                    opESProc11INSSContr.Item(0).Value = False
                    opESProc11INSSContr.Item(1).Value = False
                    opESProc12INSSContr.Item(0).Value = False
                    opESProc12INSSContr.Item(1).Value = False
                    opESProc13INSSContr.Item(0).Value = False
                    opESProc13INSSContr.Item(1).Value = False
                    opESProc14INSSContr.Item(0).Value = False
                    opESProc14INSSContr.Item(1).Value = False
                    opESProc15INSSContr.Item(0).Value = False
                    opESProc15INSSContr.Item(1).Value = False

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

                    txESProcRPPS.Text = ""
                    opESProcRPPSContr.Item(0).Value = False
                    opESProcRPPSContr.Item(1).Value = False
                    opESProcRPPSContr.Item(2).Value = False
                    txESProcRPPS1.Text = ""
                    opESProc1RPPSContr.Item(0).Value = False
                    opESProc1RPPSContr.Item(1).Value = False
                    opESProc1RPPSContr.Item(2).Value = False
                    txESProcRPPS2.Text = ""
                    opESProc2RPPSContr.Item(0).Value = False
                    opESProc2RPPSContr.Item(1).Value = False
                    opESProc2RPPSContr.Item(2).Value = False
                    txESProcRPPS3.Text = ""
                    opESProc3RPPSContr.Item(0).Value = False
                    opESProc3RPPSContr.Item(1).Value = False
                    opESProc3RPPSContr.Item(2).Value = False
                    txESProcRPPS4.Text = ""
                    opESProc4RPPSContr.Item(0).Value = False
                    opESProc4RPPSContr.Item(1).Value = False
                    opESProc4RPPSContr.Item(2).Value = False
                    txESProcRPPS5.Text = ""
                    opESProc5RPPSContr.Item(0).Value = False
                    opESProc5RPPSContr.Item(1).Value = False
                    opESProc5RPPSContr.Item(2).Value = False
                    txESProcRPPS6.Text = ""
                    opESProc6RPPSContr.Item(0).Value = False
                    opESProc6RPPSContr.Item(1).Value = False
                    opESProc6RPPSContr.Item(2).Value = False
                    txESProcRPPS7.Text = ""
                    opESProc7RPPSContr.Item(0).Value = False
                    opESProc7RPPSContr.Item(1).Value = False
                    opESProc7RPPSContr.Item(2).Value = False
                End If

                ' Tab 5 is available only when iFilialResp is greater than 0, whether or not the
                ' second query succeeded.
                If iFilialResp > 0 Then
                    SSTab1.TabEnabled(5) = True
                Else
                    SSTab1.TabEnabled(5) = False
                End If

                ' Loading ends here, before the focus changes below, so any handlers those focus
                ' moves trigger run with lfLoading already False.
                lfLoading = False

                If lMontouSet And cmdFolhas.Enabled Then
                    cmdFolhas_click()
                End If

                ' Focus passes through the name box and ends on the code box.
                txDenom.SetFocus()
                txCodRub.SetFocus()
                ' Reaching this point marks the screen as showing a stored record. This is the
                ' only place the flag is set back to 0.
                lfModoEdicao = 0

        End Select

        ' Shared exit for both branches. The cursor is set back to the default before returning.
        Me.MousePointer = 0

        Exit Sub

Err_Rotina:
        ' The error is handed to oErr with the number, the message and a fixed title. The value of
        ' Erl() is appended so the report shows where in this routine the failure happened. Then
        ' the loading flag and cursor are reset before leaving.
        oErr.CR_TrataErros(Microsoft.VisualBasic.Err.Number, ErrorToString(), 0, "Cadastro de Rubricas Linha: " & Erl())
        lfLoading = False
        Me.MousePointer = 0
        Exit Sub
        Resume
    End Sub
End Class
