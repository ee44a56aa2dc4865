' Fills the rubrica editing form in one of two modes chosen by pOper: blank defaults for a new
' entry, or the stored values of the code typed in txCodRub. The new-entry path resets every
' control, locks the branch combo to the user's branch when iFilialResp matches one, sets
' lfModoEdicao to 1 and returns early. The load path calls oRub.MontaSet, turns each stored code
' into checkbox states, option selections and combo positions, then calls oRub.MontaSetTabESocial
' for the per-branch process numbers, and ends with lfModoEdicao 0. lfLoading is True while the
' load path fills controls and is cleared on each way out. Both paths show the hourglass and
' restore the default cursor, including in the error handler.
Imports VB = Microsoft.VisualBasic
Imports VBRUN = VBLibrary.VBRUN


Partial Friend Class f76RubricaEdita
	Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' pOper picks the mode. 1 clears the form for a new rubrica. Any other value, including 0 or a
    ''' negative number, loads the rubrica whose code is already in txCodRub, so the caller must put
    ''' a code there first. It is passed ByRef but is never assigned here, so the caller's variable
    ''' does not change.
    ''' </summary>
    Private Sub sMostraTela(ByRef pOper As Short)

        ' Any runtime error jumps to TrataErro, which reports it and resets lfLoading and the
        ' cursor. Examples are a CShort that fails or a ListIndex beyond a combo's item count.
        ' Controls filled before the error keep their new values, so the form can be left partly
        ' filled.
        On Error GoTo TrataErro

        ' liLoop walks the cbFilial positions in new mode while searching for the user's branch.
        Dim liLoop As Short
        Dim liNumOcor As Short
        ' liTmp holds the stored print indicator while it is decoded into the three chkImp boxes.
        Dim liTmp As Short

        ' The hourglass stays until one of the exits. Every exit puts vbDefault back: the new-mode
        ' return, the failed-MontaSet return, the normal end and the error handler.
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Select Case pOper

            ' New mode. Every control is set to a known default so that nothing from a rubrica
            ' shown earlier carries over into the new one.
            Case 1

                '----- Indicacao de nova rubrica -----

                CRTBAR1.CR_SetBarra("00011")

                ' Bases, Folhas and Incidencias stay off in new mode. The load path turns them
                ' back on according to the rubrica's type, its enabled flag and its composition.
                cmdBases.Enabled = False
                cmdFolhas.Enabled = False
                cmdIncidencias.Enabled = False

                ' lfModoEdicao is 1 while the form holds a new, unsaved rubrica. The load path
                ' sets it back to 0 as its last step.
                lfModoEdicao = 1

                'Checkbox Automático nas rubricas calculadas

                chkAss(0).Caption = "Cálculo Complementar Automático ?"

                '---- valores iniciais para os campos da rubrica ----

                txCodRub.Text = ""
                ' The code box was emptied just above. The rule, denomination, short name and
                ' emission-order boxes are emptied too, so the user starts from blank text.
                txCodReg.Text = ""
                txDenom.Text = ""
                txNomeRed.Text = ""
                txOrdEmis.Text = ""
                ' The integer 0 is turned into the text "0" when assigned to Text. This matches
                ' the value the load path forces for fixed, global and base rubricas.
                txPrior.Text = 0
                ' Reference limits default to the widest range, 0 to 999999.9999. They use the
                ' same four-decimal "#,##0.0000" mask as the load path, so new and loaded values
                ' look alike.
                txRefMin.Text = VBLibrary.VB6Methods.Format6(0.0, "#,##0.0000", 0, 0)
                txRefMax.Text = VBLibrary.VB6Methods.Format6(999999.9999, "#,##0.0000", 0, 0)
                ' Value limits default to 0 to 999999999999.99 with two decimals and group
                ' separators. This is the same "#,##0.00" mask the load path applies to
                ' ValorMinimo and ValorMaximo.
                txValMin.Text = VBLibrary.VB6Methods.Format6(0.0, "#,##0.00", 0, 0)
                txValMax.Text = VBLibrary.VB6Methods.Format6(999999999999.99, "#,##0.00", 0, 0)

                ' Position 0 of cbTpRub is what the load path chooses for type "P", and position 0
                ' of cbNatRub is what it chooses for composition "C". A new rubrica therefore
                ' starts as that pair.
                cbTpRub.ListIndex = 0
                ' Both informative options are cleared and their frame is disabled, so no choice
                ' can be made yet. The load path enables this frame only for types "A" and "B".
                opESInformativa(0).Value = False
                opESInformativa(1).Value = False
                frESInformativa.Enabled = False
                txESObservacao.Text = ""
                cbNatRub.ListIndex = 0
                ' The reference type starts as "Vl". The load path opens the per-day division
                ' frame only for "HS" in any letter case, so the frame is disabled and its box
                ' unchecked to match.
                txTpRef.Text = "Vl"
                chkDivCHDia.Value = 0
                frDivCHDia.Enabled = False
                txVincul.Text = ""
                ' The three chkAss boxes are all enabled. Box 0 and box 1 start unchecked, and box
                ' 1 unchecked matches the eight cleared apportionment options below. Box 2 starts
                ' checked.
                chkAss(0).Enabled = True
                chkAss(0).Value = 0
                chkAss(1).Enabled = True
                chkAss(1).Value = 0
                ' All eight apportionment options are cleared. This is the same state the load
                ' path produces for ParticipaRateio 0.
                opRateio(0).Value = False
                opRateio(1).Value = False
                opRateio(2).Value = False
                opRateio(3).Value = False
                opRateio(4).Value = False
                opRateio(5).Value = False
                opRateio(6).Value = False
                opRateio(7).Value = False
                chkAss(2).Enabled = True
                chkAss(2).Value = 1
                ' Printing starts enabled but unchecked. chkHabil starts checked, which is the
                ' state the load path gives a rubrica whose Habilitada is 0.
                chkImprime.Enabled = True
                chkImprime.Value = 0
                chkHabil.Value = 1

                txRubrBase.Text = ""

                'Opcao padrão de enquadramento rubrica fixa na vigencia atual

                opVigRFx(0).Value = True

                ' The e-Social nature code and its description label start empty. On load the
                ' label is filled by a lookup keyed on the code text.
                txESCodNatRub.Text = ""
                lblESNatRub.Caption = ""

                txESFator.Text = ""
                ' The five main e-Social combos start at position 0. Their load mappings also use
                ' position 0 for code 0 and for any code they do not list, so these lists must not
                ' be empty.
                cbESINSS.ListIndex = 0
                cbESIRRF.ListIndex = 0
                cbESFGTS.ListIndex = 0
                cbESContrSind.ListIndex = 0
                cbESContrCPRP.ListIndex = 0

                ' All three ceiling options are cleared here; the load path always selects one
                ' of the three.
                opTetoLantalia(0).Value = False
                opTetoLantalia(1).Value = False
                opTetoLantalia(2).Value = False

                ' The five process combos use -1, meaning no item is selected. The load path gives
                ' them the same -1 for any code outside their mapped values.
                cbESINSSProc.ListIndex = -1
                cbESIRRFProc.ListIndex = -1
                cbESFGTSProc.ListIndex = -1
                cbESContrSindProc.ListIndex = -1
                cbESContrCPRPProc.ListIndex = -1

                ' The factor and unit-value boxes start empty, and both of their feed checkboxes
                ' start unchecked.
                chkAlimFator.Value = 0
                txESVlUnit.Text = ""
                chkAlimVlUnit.Value = 0

                ' All three event options are cleared. On load only options 0 and 1 can be
                ' selected; option 2 is only ever cleared.
                opCompEvento(0).Value = False
                opCompEvento(1).Value = False
                opCompEvento(2).Value = False

                'Tabela e-Social Processos
                cbFilial.ListIndex = 0

                ' The ten IRRF process boxes are emptied: the base box plus boxes 1 to 9. The load
                ' path fills the same ten from ESNroProcessoIRRF through ESNroProcesso9IRRF.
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

                ' INSS has sixteen process slots, the base slot plus 1 to 15. Each slot is a
                ' number box paired with a two-option group, and the groups are cleared below.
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

                ' Clearing both options of each INSS pair leaves no decision chosen. On load a
                ' pair gets a selection only when its process number is non-empty.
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

                ' FGTS has ten process boxes, the base box plus 1 to 9, with no option groups. The
                ' load path copies them straight from the ESNroProcesso...FGTS properties.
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

                ' The union contribution process boxes follow the same ten-slot, text-only layout
                ' as FGTS and IRRF.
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

                ' RPPS has eight slots, the base slot plus 1 to 7. Each slot has a three-option
                ' group instead of the two options used by INSS, and every group is cleared here.
                txESProcRPPS.Text = ""
                opESProcRPPSContr(0).Value = False
                opESProcRPPSContr(1).Value = False
                opESProcRPPSContr(2).Value = False
                txESProcRPPS1.Text = ""
                opESProc1RPPSContr(0).Value = False
                opESProc1RPPSContr(1).Value = False
                opESProc1RPPSContr(2).Value = False
                txESProcRPPS2.Text = ""
                opESProc2RPPSContr(0).Value = False
                opESProc2RPPSContr(1).Value = False
                opESProc2RPPSContr(2).Value = False
                txESProcRPPS3.Text = ""
                opESProc3RPPSContr(0).Value = False
                opESProc3RPPSContr(1).Value = False
                opESProc3RPPSContr(2).Value = False
                txESProcRPPS4.Text = ""
                opESProc4RPPSContr(0).Value = False
                opESProc4RPPSContr(1).Value = False
                opESProc4RPPSContr(2).Value = False
                txESProcRPPS5.Text = ""
                opESProc5RPPSContr(0).Value = False
                opESProc5RPPSContr(1).Value = False
                opESProc5RPPSContr(2).Value = False
                txESProcRPPS6.Text = ""
                opESProc6RPPSContr(0).Value = False
                opESProc6RPPSContr(1).Value = False
                opESProc6RPPSContr(2).Value = False
                txESProcRPPS7.Text = ""
                opESProc7RPPSContr(0).Value = False
                opESProc7RPPSContr(1).Value = False
                opESProc7RPPSContr(2).Value = False

                ' Tab 5 is disabled for a new rubrica whatever the user's branch is. The load path
                ' enables it only when iFilialResp is positive.
                SSTab1.TabEnabled(5) = False

                'Filial do Usuário Responsável
                If iFilialResp > 0 Then
                    ' Searches cbFilial for the item whose ItemData equals iFilialResp. On a match
                    ' it selects that item, disables the combo so the user cannot pick another
                    ' branch, and stops searching. With no match the combo keeps the position 0
                    ' set above, and its enabled state is not touched by this method.
                    For liLoop = 0 To cbFilial.ListCount - 1
                        If cbFilial.ItemData(liLoop) = iFilialResp Then
                            cbFilial.ListIndex = liLoop
                            cbFilial.Enabled = False
                            Exit For
                        End If
                    Next
                End If

                ' The first tab is shown and the code box enabled before it receives focus,
                ' because focus can only move to an enabled control.
                SSTab1.Tab = 0
                txCodRub.Enabled = True
                ' cmdPlst(5) is off while the rubrica is new. The load path enables it once
                ' MontaSet succeeds.
                cmdPlst(5).Enabled = False
                txCodRub.SetFocus()
                Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                ' New mode returns here, so nothing after the Select runs for it, including the
                ' lfModoEdicao reset at the end of the load path.
                Exit Sub

            ' Load mode. It reads the rubrica whose code is in txCodRub through oRub and copies
            ' each stored value onto the form.
            Case Else


                '----- Rubrica escolhida na consulta -----

                lfLoading = True

                ' lfLoading was set just above and stays True until the end of this path. The
                ' early return, the normal end and the error handler all set it back to False.
                With oRub

                    .CodEmpresa = P_EmpRubrica
                    ' CShort raises an error for text that is empty, not numeric, or outside
                    ' -32768 to 32767, for example "40000". That error sends control to TrataErro
                    ' before anything is read.
                    .CodigoRubrica = CShort(txCodRub.Text)
                    .OpcaoVisual = -1
                    ' MontaSet fills the oRub properties that the rest of this path reads. A
                    ' non-zero Retorno means it failed. In that case nothing on the form has been
                    ' changed yet, and only lfLoading and the cursor are reset.
                    .MontaSet()

                    'trata erros
                    If .Retorno Then
                        lfLoading = False
                        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
                        Exit Sub
                    End If

                End With

                ' The code box is rewritten from the loaded value, which normalises what the user
                ' typed. For example "007" becomes 7 through CShort and is shown again as "7".
                txCodRub.Text = CStr(oRub.CodigoRubrica)

                ' cmdPlst(5) is enabled only once a rubrica has loaded. New mode disables it.
                cmdPlst(5).Enabled = True

                txCodReg.Text = oRub.CodigoRegra
                txDenom.Text = oRub.Denominacao
                ' The loaded denomination is also placed in F_REM.F_rubDenom, so code reading that
                ' member sees the rubrica now on screen.
                F_REM.F_rubDenom = txDenom.Text
                txNomeRed.Text = oRub.NomeReduzido
                txPrior.Text = CStr(oRub.Prioridade)
                txRefMin.Text = VBLibrary.VB6Methods.Format6(oRub.ReferMinima, "#,##0.0000", 0, 0)
                txRefMax.Text = VBLibrary.VB6Methods.Format6(oRub.ReferMaxima, "#,##0.0000", 0, 0)
                txValMin.Text = VBLibrary.VB6Methods.Format6(oRub.ValorMinimo, "#,##0.00", 0, 0)
                txValMax.Text = VBLibrary.VB6Methods.Format6(oRub.ValorMaximo, "#,##0.00", 0, 0)
                ' lsTpRub keeps the stored type code. The caption choice further down reads it, so
                ' it must be set before that step.
                lsTpRub = oRub.Tipo

                ' These are the default enablings for a loaded rubrica. The type, enabled-flag and
                ' composition steps below may switch some of them off, in that order, so a later
                ' step can override an earlier one.
                cbNatRub.Enabled = True
                txPrior.Enabled = True
                cmdPlst(2).Enabled = True
                cmdFolhas.Enabled = True
                cmdBases.Enabled = True
                cmdIncidencias.Enabled = False

                ' Maps the stored type to cbTpRub positions: "P" to 0, "D" to 1, "A" to 2 and "B"
                ' to 3. There is no Case Else, so any other code leaves cbTpRub and the
                ' informative options as they were before this load.
                Select Case lsTpRub

                    Case "P"
                        cbTpRub.ListIndex = 0
                        opESInformativa(0).Value = False
                        opESInformativa(1).Value = False
                        Me.frESInformativa.Enabled = False

                    Case "D"
                        cbTpRub.ListIndex = 1
                        opESInformativa(0).Value = False
                        opESInformativa(1).Value = False
                        Me.frESInformativa.Enabled = False

                    ' Types "A" and "B" enable the informative frame. ESInformativa 1 selects
                    ' option 0 and 2 selects option 1. Any other value clears both, so a loaded
                    ' item can show no informative choice.
                    Case "A" 'Redesign e-Social S.1000 - tipo rubrica A (informativa)
                        cbTpRub.ListIndex = 2
                        frESInformativa.Enabled = True
                        If oRub.ESInformativa = 1 Then
                            opESInformativa(0).Value = True
                        ElseIf oRub.ESInformativa = 2 Then
                            opESInformativa(1).Value = True
                        Else
                            opESInformativa(0).Value = False
                            opESInformativa(1).Value = False
                        End If


                    ' Type "B" forces priority 0 and locks it. It also disables composition,
                    ' cmdPlst(2) and Bases, and enables Folhas and Incidencias. Of the four types,
                    ' only "B" turns Incidencias on.
                    Case "B"
                        cbTpRub.ListIndex = 3
                        txPrior.Text = 0
                        txPrior.Enabled = False
                        cbNatRub.Enabled = False
                        cmdPlst(2).Enabled = False
                        cmdFolhas.Enabled = True
                        cmdIncidencias.Enabled = True
                        cmdBases.Enabled = False
                        'Verifica se estamos cadastrando uma base de incidencia
                        ' para o e-social
                        frESInformativa.Enabled = True
                        If oRub.ESInformativa = 1 Then
                            opESInformativa(0).Value = True
                        ElseIf oRub.ESInformativa = 2 Then
                            opESInformativa(1).Value = True
                        Else
                            opESInformativa(0).Value = False
                            opESInformativa(1).Value = False
                        End If

                End Select

                ' chkAss(0) has two captions for one checkbox: type "B" gets the base-parcial
                ' wording and every other type gets the automatic-complement wording. Its value is
                ' loaded later from AutoComplem in both cases.
                If lsTpRub = "B" Then
                    chkAss(0).Caption = "Base Parcial em Folha Complementar ?"

                Else
                    chkAss(0).Caption = "Cálculo Complementar Automático ?"
                End If

                ' The e-Social observation text is copied as stored, whatever the type.
                txESObservacao.Text = oRub.ESObservacao

                ' Habilitação 'S' ou 'N'

                If oRub.Habilitada = 0 Then

                    ' Habilitada is read inversely. A value of 0 checks chkHabil. Any non-zero
                    ' value unchecks it and disables Folhas, Incidencias and Bases, overriding the
                    ' type step. For example, type "B" with Habilitada 1 ends with Incidencias
                    ' disabled.
                    chkHabil.Value = 1
                Else

                    chkHabil.Value = 0
                    cmdFolhas.Enabled = False
                    cmdIncidencias.Enabled = False
                    cmdBases.Enabled = False
                End If

                ' TipoReferencia is copied first, and the check below reads it back from the box.
                txTpRef.Text = oRub.TipoReferencia

                ' UCase makes the comparison ignore letter case, so "hs", "Hs" and "HS" all open
                ' the per-day division frame.
                If UCase(txTpRef.Text) = "HS" Then

                    'SET-307:
                    'reexibindo opção de incidencia por dia

                    frDivCHDia.Enabled = True
                    ' The checkbox takes ESRefDivCHDia directly, so the stored value must be a
                    ' valid checkbox state. Any other reference type unchecks and disables the
                    ' frame.
                    chkDivCHDia.Value = oRub.ESRefDivCHDia

                Else
                    chkDivCHDia.Value = 0
                    frDivCHDia.Enabled = False
                End If

                ' The linkage text is copied as stored. Nothing in this method checks it.
                txVincul.Text = oRub.Vinculacao

                ' lsNatRub keeps the composition code. The fixed-rubrica check further down reads
                ' it, so an unknown code is rewritten to "C" here.
                lsNatRub = oRub.Composicao
                'Conforme a natureza da rubrica
                Select Case lsNatRub

                    ' "C" and "I" only pick their list positions, 0 and 1. They leave priority and
                    ' the buttons as the earlier steps set them.
                    Case "C"
                        'Para todas rubricas
                        cbNatRub.ListIndex = 0
                    Case "I"
                        'Para todas rubricas
                        cbNatRub.ListIndex = 1
                    ' Fixed composition "F" selects position 2 and forces priority 0, locked.
                    ' Later the same code enables the fixed-framing frame.
                    Case "F"
                        'Para rubricas fixas
                        cbNatRub.ListIndex = 2
                        txPrior.Text = 0
                        txPrior.Enabled = False
                    ' Global composition "G" selects position 3, forces priority 0, locked, and
                    ' also disables Folhas, even if the type step had enabled it.
                    Case "G"
                        'Para rubricas Globais
                        cbNatRub.ListIndex = 3
                        cmdFolhas.Enabled = False
                        txPrior.Text = 0
                        txPrior.Enabled = False

                    ' An unknown composition is shown as position 0, and lsNatRub becomes "C". As
                    ' a result the fixed-framing step below treats it exactly like a "C" rubrica.
                    Case Else

                        cbNatRub.ListIndex = 0
                        lsNatRub = "C"

                End Select

                'Rateio
                If oRub.ParticipaRateio = 0 Then

                    ' ParticipaRateio 0 unchecks participation, clears all eight options and
                    ' empties the base rubrica box, the same as new mode.
                    chkAss(1).Value = 0
                    opRateio(0).Value = False 'CRSEG
                    opRateio(1).Value = False 'PER
                    opRateio(2).Value = False 'PERM
                    opRateio(3).Value = False 'BASE
                    opRateio(4).Value = False 'SOMA
                    opRateio(5).Value = False 'SUBTR
                    opRateio(6).Value = False 'MULT
                    opRateio(7).Value = False 'DIV
                    txRubrBase.Text = ""

                Else
                    ' Any non-zero value checks participation. Values 1 to 8 select options as
                    ' traced below. Any other value, for example 9 or -1, leaves the eight options
                    ' and txRubrBase as they were before this load.
                    chkAss(1).Value = 1
                    ' ---> Definicao do tipo de rateio

                    If oRub.ParticipaRateio = 1 Then
                        'PERCENTUAL FIXO
                        opRateio(0).Value = True 'CRSEG
                        opRateio(1).Value = False 'PER
                        opRateio(2).Value = False 'PERM
                        opRateio(3).Value = False 'BASE
                        opRateio(4).Value = False 'SOMA
                        opRateio(5).Value = False 'SUBTR
                        opRateio(6).Value = False 'MULT
                        opRateio(7).Value = False 'DIV
                        txRubrBase.Text = ""

                    ElseIf oRub.ParticipaRateio = 2 Then
                        'PERCENTUAL MUTÁVEL
                        opRateio(0).Value = False 'CRSEG
                        opRateio(1).Value = True  'PER
                        opRateio(2).Value = False 'PERM
                        opRateio(3).Value = False 'BASE
                        opRateio(4).Value = False 'SOMA
                        opRateio(5).Value = False 'SUBTR
                        opRateio(6).Value = False 'MULT
                        opRateio(7).Value = False 'DIV
                        ' Only value 2 shows RateioRubrBase in the base box. Every other value in
                        ' 1 to 8 empties it.
                        txRubrBase.Text = CStr(oRub.RateioRubrBase)

                    ElseIf oRub.ParticipaRateio = 3 Then

                        'Para aplicacao de base de incidencia
                        opRateio(0).Value = False 'CRSEG
                        opRateio(1).Value = False 'PER
                        opRateio(2).Value = True  'PERM
                        opRateio(3).Value = False 'BASE
                        txRubrBase.Text = ""
                        opRateio(4).Value = False 'SOMA
                        opRateio(5).Value = False 'SUBTR
                        opRateio(6).Value = False 'MULT
                        opRateio(7).Value = False 'DIV

                    ElseIf oRub.ParticipaRateio = 4 Then
                        'BASE
                        opRateio(0).Value = False 'CRSEG
                        opRateio(1).Value = False 'PER
                        opRateio(2).Value = False 'PERM
                        opRateio(3).Value = True  'BASE
                        txRubrBase.Text = ""
                        opRateio(4).Value = False 'SOMA
                        opRateio(5).Value = False 'SUBTR
                        opRateio(6).Value = False 'MULT
                        opRateio(7).Value = False 'DIV
                    ElseIf oRub.ParticipaRateio = 5 Then
                        ' base + rubrica fixa
                        opRateio(0).Value = False 'CRSEG
                        opRateio(1).Value = False 'PER
                        opRateio(2).Value = False 'PERM
                        ' Values 5 to 8 set option 3 together with one of options 4 to 7: 5 sets
                        ' option 4, 6 sets option 5, 7 sets option 6 and 8 sets option 7. For
                        ' example, 6 sets options 3 and 5 and clears the rest.
                        opRateio(3).Value = True
                        txRubrBase.Text = ""
                        opRateio(4).Value = True ' SOMA
                        opRateio(5).Value = False 'SUBTR
                        opRateio(6).Value = False 'MULT
                        opRateio(7).Value = False 'DIV
                    ElseIf oRub.ParticipaRateio = 6 Then
                        ' base - rubrica fixa
                        opRateio(0).Value = False 'CRSEG
                        opRateio(1).Value = False 'PER
                        opRateio(2).Value = False 'PERM
                        opRateio(3).Value = True
                        txRubrBase.Text = ""
                        opRateio(4).Value = False 'SOMA
                        opRateio(5).Value = True ' SUBTR
                        opRateio(6).Value = False 'MULT
                        opRateio(7).Value = False 'DIV
                    ElseIf oRub.ParticipaRateio = 7 Then
                        ' base * rubrica fixa
                        opRateio(0).Value = False 'CRSEG
                        opRateio(1).Value = False 'PER
                        opRateio(2).Value = False 'PERM
                        opRateio(3).Value = True
                        txRubrBase.Text = ""
                        opRateio(4).Value = False 'SOMA
                        opRateio(5).Value = False 'SUBTR
                        opRateio(6).Value = True ' MULT
                        opRateio(7).Value = False 'DIV
                    ElseIf oRub.ParticipaRateio = 8 Then
                        ' base / rubrica fixa
                        opRateio(0).Value = False 'CRSEG
                        opRateio(1).Value = False 'PER
                        opRateio(2).Value = False 'PERM
                        opRateio(3).Value = True
                        txRubrBase.Text = ""
                        opRateio(4).Value = False 'SOMA
                        opRateio(5).Value = False 'SUBTR
                        opRateio(6).Value = False 'MULT
                        opRateio(7).Value = True ' DIV
                    End If

                End If

                'Grava FIcha
                chkAss(2).Value = oRub.GravaFicha

                ' The framing options are read only for fixed composition "F". EnqRubFixa 0
                ' selects option 0, 1 selects option 1, and any other value selects option 2, so
                ' one option is always chosen.
                If lsNatRub = "F" Then
                    'rubrica fixa
                    frEnqRFx.Enabled = True
                    If oRub.EnqRubFixa = 0 Then
                        opVigRFx(0).Value = True
                    ElseIf oRub.EnqRubFixa = 1 Then
                        opVigRFx(1).Value = True
                    Else
                        opVigRFx(2).Value = True
                    End If
                Else
                    frEnqRFx.Enabled = False
                    ' Any composition other than "F" disables the framing frame and selects option
                    ' 0. This matches the new-mode default, so the option never stays empty.
                    opVigRFx(0).Value = True

                End If

                ' Impressao
                liTmp = oRub.IndImpressao
                ' A print indicator of 0 means no printing. The checkbox is cleared and the
                ' emission order emptied.
                If liTmp = 0 Then
                    chkImprime.Value = 0
                    ' The click handler is called directly after unchecking, so it runs during
                    ' this load while lfLoading is still True.
                    Call chkImprime_Click()
                    txOrdEmis.Text = ""
                Else
                    ' A non-zero indicator checks printing, loads OrdemEmissao, and is read as
                    ' three bits: 1 sets chkImp(0), 2 sets chkImp(1) and 4 sets chkImp(2). For
                    ' example, 6 = 2 + 4 checks boxes 1 and 2 and clears box 0. Values outside 1
                    ' to 7, for example 8, leave all three boxes unchanged.
                    chkImprime.Value = 1
                    txOrdEmis.Text = CStr(oRub.OrdemEmissao)
                    Select Case liTmp
                        Case 7
                            chkImp(0).Value = 1
                            chkImp(1).Value = 1
                            chkImp(2).Value = 1
                        Case 6
                            chkImp(0).Value = 0
                            chkImp(1).Value = 1
                            chkImp(2).Value = 1
                        Case 5
                            chkImp(0).Value = 1
                            chkImp(1).Value = 0
                            chkImp(2).Value = 1
                        Case 4
                            chkImp(0).Value = 0
                            chkImp(1).Value = 0
                            chkImp(2).Value = 1
                        Case 3
                            chkImp(0).Value = 1
                            chkImp(1).Value = 1
                            chkImp(2).Value = 0
                        Case 2
                            chkImp(0).Value = 0
                            chkImp(1).Value = 1
                            chkImp(2).Value = 0
                        Case 1
                            chkImp(0).Value = 1
                            chkImp(1).Value = 0
                            chkImp(2).Value = 0
                    End Select
                End If

                ' ---> Autocomplement
                ' Auto Complemento
                If oRub.AutoComplem = 1 Then
                    ' Only AutoComplem 1 checks the box. Every other value, including negatives,
                    ' unchecks it.
                    chkAss(0).Value = 1
                Else
                    chkAss(0).Value = 0
                End If

                ' A zero ESNatRub shows an empty box, and any other value shows its number as
                ' text. Zero and "not set" therefore look the same.
                txESCodNatRub.Text = If(oRub.ESNatRub = 0, "", oRub.ESNatRub)
                ' The description is looked up with the key "RBSOCIAL" and the box text. When the
                ' code is 0, the lookup receives empty text.
                lblESNatRub.Caption = oModObj.CR_fGetDescrCarac("RBSOCIAL", txESCodNatRub.Text)

                ' The mask "##0.00" gives two decimals, at least one integer digit and no group
                ' separator. For example 1234.5 becomes 1234.50 and 0.5 becomes 0.50.
                txESFator.Text = VBLibrary.VB6Methods.Format6(oRub.ESFator, "##0.00", 0, 0)
                ' The two feed checkboxes take ESAlimFator and ESAlimVlUnit directly, so stored
                ' values must be valid checkbox states.
                chkAlimFator.Value = oRub.ESAlimFator
                txESVlUnit.Text = VBLibrary.VB6Methods.Format6(oRub.ESVlUnit, "##0.00", 0, 0)
                chkAlimVlUnit.Value = oRub.ESAlimVlUnit

                ' ESCompEvento 1 selects option 0 and 2 selects option 1. Any other value clears
                ' all three options, so option 2 is never selected on load.
                If oRub.ESCompEvento = 1 Then
                    opCompEvento(0).Value = True 'Retro 
                ElseIf oRub.ESCompEvento = 2 Then
                    opCompEvento(1).Value = True 'Afast
                Else
                    opCompEvento(0).Value = False
                    opCompEvento(1).Value = False
                    opCompEvento(2).Value = False
                End If

                ' Each accepted ESINSS code goes to the next list position in ascending code
                ' order, so cbESINSS needs these 25 items in this order. For example 21 goes to 8
                ' and 98 goes to 24. Unlisted codes such as 2 fall back to position 0, like code
                ' 0. Adding or removing a combo item means shifting every index that follows it.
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

                ' ESRepDSR selects the cbESINSSProc position, which is its code minus 91 for codes
                ' 91 to 97. For example 94 goes to 3. Any other code, including 0, clears the
                ' selection with -1.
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

                ' ESIRRF codes map in ascending order onto cbESIRRF positions 0 to 47, so the list
                ' must hold 48 items in this order. For example 9 goes to 2, 70 to 30 and 95 to
                ' 47. Unlisted codes such as 10 or 45 show position 0, the same as code 0.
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
                    Case 51
                        cbESIRRF.ListIndex = 19
                    Case 52
                        cbESIRRF.ListIndex = 20
                    Case 53
                        cbESIRRF.ListIndex = 21
                    Case 54
                        cbESIRRF.ListIndex = 22
                    Case 55
                        cbESIRRF.ListIndex = 23
                    Case 61
                        cbESIRRF.ListIndex = 24
                    Case 62
                        cbESIRRF.ListIndex = 25
                    Case 63
                        cbESIRRF.ListIndex = 26
                    Case 64
                        cbESIRRF.ListIndex = 27
                    Case 65
                        cbESIRRF.ListIndex = 28
                    Case 66
                        cbESIRRF.ListIndex = 29
                    Case 70
                        cbESIRRF.ListIndex = 30
                    Case 71
                        cbESIRRF.ListIndex = 31
                    Case 72
                        cbESIRRF.ListIndex = 32
                    Case 73
                        cbESIRRF.ListIndex = 33
                    Case 74
                        cbESIRRF.ListIndex = 34
                    Case 75
                        cbESIRRF.ListIndex = 35
                    Case 76
                        cbESIRRF.ListIndex = 36
                    Case 77
                        cbESIRRF.ListIndex = 37
                    Case 78
                        cbESIRRF.ListIndex = 38
                    Case 79
                        cbESIRRF.ListIndex = 39
                    Case 81
                        cbESIRRF.ListIndex = 40
                    Case 82
                        cbESIRRF.ListIndex = 41
                    Case 83
                        cbESIRRF.ListIndex = 42
                    Case 91
                        cbESIRRF.ListIndex = 43
                    Case 92
                        cbESIRRF.ListIndex = 44
                    Case 93
                        cbESIRRF.ListIndex = 45
                    Case 94
                        cbESIRRF.ListIndex = 46
                    Case 95
                        cbESIRRF.ListIndex = 47
                    Case Else
                        cbESIRRF.ListIndex = 0
                End Select

                ' ESRep13S drives cbESIRRFProc: codes 91 to 95 go to their code minus 91, and
                ' every other code gives -1. Unlike the INSS process mapping, 96 and 97 are not
                ' accepted here.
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

                ' ESFGTS maps 0, 11, 12, 21 and 91 onto positions 0 to 4. An unlisted code such as
                ' 31 shows position 0.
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
                    Case Else
                        cbESFGTS.ListIndex = 0
                End Select

                ' ESRepFerias selects item 0 of cbESFGTSProc only for code 91. Every other value
                ' leaves the combo with no selection.
                Select Case oRub.ESRepFerias

                    Case 91
                        cbESFGTSProc.ListIndex = 0
                    Case Else
                        cbESFGTSProc.ListIndex = -1
                End Select

                ' ESContrSind maps 0, 11, 31 and 91 onto positions 0 to 3. Unlisted codes fall
                ' back to position 0.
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

                ' ESRepResc selects item 0 of cbESContrSindProc only for code 91. Anything else
                ' gives -1.
                Select Case oRub.ESRepResc

                    Case 91
                        cbESContrSindProc.ListIndex = 0
                    Case Else
                        cbESContrSindProc.ListIndex = -1
                End Select

                ' ESCPRP codes map in ascending order onto cbESContrCPRP positions 0 to 36, so the
                ' list needs 37 items in this order. For example 10 goes to 2, 28 to 20 and 96 to
                ' 36. Unlisted codes such as 29 or 40 show position 0.
                Select Case oRub.ESCPRP

                    Case 0
                        cbESContrCPRP.ListIndex = 0
                    Case 1
                        cbESContrCPRP.ListIndex = 1
                    Case 10
                        cbESContrCPRP.ListIndex = 2
                    Case 11
                        cbESContrCPRP.ListIndex = 3
                    Case 12
                        cbESContrCPRP.ListIndex = 4
                    Case 13
                        cbESContrCPRP.ListIndex = 5
                    Case 14
                        cbESContrCPRP.ListIndex = 6
                    Case 15
                        cbESContrCPRP.ListIndex = 7
                    Case 16
                        cbESContrCPRP.ListIndex = 8
                    Case 17
                        cbESContrCPRP.ListIndex = 9
                    Case 18
                        cbESContrCPRP.ListIndex = 10
                    Case 19
                        cbESContrCPRP.ListIndex = 11
                    Case 20
                        cbESContrCPRP.ListIndex = 12
                    Case 21
                        cbESContrCPRP.ListIndex = 13
                    Case 22
                        cbESContrCPRP.ListIndex = 14
                    Case 23
                        cbESContrCPRP.ListIndex = 15
                    Case 24
                        cbESContrCPRP.ListIndex = 16
                    Case 25
                        cbESContrCPRP.ListIndex = 17
                    Case 26
                        cbESContrCPRP.ListIndex = 18
                    Case 27
                        cbESContrCPRP.ListIndex = 19
                    Case 28
                        cbESContrCPRP.ListIndex = 20
                    Case 31
                        cbESContrCPRP.ListIndex = 21
                    Case 32
                        cbESContrCPRP.ListIndex = 22
                    Case 33
                        cbESContrCPRP.ListIndex = 23
                    Case 34
                        cbESContrCPRP.ListIndex = 24
                    Case 35
                        cbESContrCPRP.ListIndex = 25
                    Case 36
                        cbESContrCPRP.ListIndex = 26
                    Case 41
                        cbESContrCPRP.ListIndex = 27
                    Case 42
                        cbESContrCPRP.ListIndex = 28
                    Case 51
                        cbESContrCPRP.ListIndex = 29
                    Case 52
                        cbESContrCPRP.ListIndex = 30
                    Case 91
                        cbESContrCPRP.ListIndex = 31
                    Case 92
                        cbESContrCPRP.ListIndex = 32
                    Case 93
                        cbESContrCPRP.ListIndex = 33
                    Case 94
                        cbESContrCPRP.ListIndex = 34
                    Case 95
                        cbESContrCPRP.ListIndex = 35
                    Case 96
                        cbESContrCPRP.ListIndex = 36
                    Case Else
                        cbESContrCPRP.ListIndex = 0
                End Select

                ' ESCPRPProc codes 91 to 96 go to their code minus 91, for example 96 goes to 5.
                ' Every other code clears the selection.
                Select Case oRub.ESCPRPProc

                    Case 91
                        cbESContrCPRPProc.ListIndex = 0
                    Case 92
                        cbESContrCPRPProc.ListIndex = 1
                    Case 93
                        cbESContrCPRPProc.ListIndex = 2
                    Case 94
                        cbESContrCPRPProc.ListIndex = 3
                    Case 95
                        cbESContrCPRPProc.ListIndex = 4
                    Case 96
                        cbESContrCPRPProc.ListIndex = 5
                    Case Else
                        cbESContrCPRPProc.ListIndex = -1
                End Select

                ' EStetoLantalia 0 selects option 0 and 1 selects option 1. Any other value selects
                ' option 2, so a loaded item always has one ceiling option chosen.
                If oRub.EStetoLantalia = 0 Then
                    opTetoLantalia(0).Value = True
                ElseIf oRub.EStetoLantalia = 1 Then
                    opTetoLantalia(1).Value = True
                Else
                    opTetoLantalia(2).Value = True
                End If

                ' This second read pulls the per-branch process table. It is keyed by the rubrica,
                ' the local company and the branch currently selected in cbFilial.
                With oRub

                    .CodEmpresa = P_EmpRubrica
                    ' The code comes again from txCodRub, which by now holds the normalised number
                    ' written back after MontaSet.
                    .CodigoRubrica = CShort(txCodRub.Text)
                    .CodEmpLocal = HSIS.CodEmpresa
                    ' ItemData needs a selected branch. This path does not set cbFilial, so a
                    ' ListIndex of -1 here raises an error that goes to TrataErro with the main
                    ' fields already filled.
                    .NroFilLocal = cbFilial.ItemData(cbFilial.ListIndex)
                    ' A Retorno of 0 means the process table was read. Any other value takes the
                    ' Else branch below and clears every process box and option.
                    .MontaSetTabESocial()

                    'trata erros
                    If .Retorno = 0 Then
                        'Tabela de processos da Parte de Cima
                        If .ESNroProcessoINSS = "" Then
                            ' All sixteen INSS slots follow one rule. An empty number clears the
                            ' box and both options. A non-empty number is shown, and its ESExtDec
                            ' value selects option 0 when it is 1 and option 1 for anything else,
                            ' so a slot with a number always has a choice. A Nothing string
                            ' compares equal to "" in VB and also takes the empty branch.
                            txESProcINSS.Text = ""
                            opESProcINSSContr(0).Value = False
                            opESProcINSSContr(1).Value = False
                        Else
                            txESProcINSS.Text = .ESNroProcessoINSS
                            If .ESExtDecProcessoINSS = 1 Then
                                opESProcINSSContr(0).Value = True
                            Else
                                opESProcINSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso1INSS = "" Then
                            txESProcINSS1.Text = ""
                            opESProc1INSSContr(0).Value = False
                            opESProc1INSSContr(1).Value = False
                        Else
                            txESProcINSS1.Text = .ESNroProcesso1INSS
                            If .ESExtDecProcesso1INSS = 1 Then
                                opESProc1INSSContr(0).Value = True
                            Else
                                opESProc1INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso2INSS = "" Then
                            txESProcINSS2.Text = ""
                            opESProc2INSSContr(0).Value = False
                            opESProc2INSSContr(1).Value = False
                        Else
                            txESProcINSS2.Text = .ESNroProcesso2INSS
                            If .ESExtDecProcesso2INSS = 1 Then
                                opESProc2INSSContr(0).Value = True
                            Else
                                opESProc2INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso3INSS = "" Then
                            txESProcINSS3.Text = ""
                            opESProc3INSSContr(0).Value = False
                            opESProc3INSSContr(1).Value = False
                        Else
                            txESProcINSS3.Text = .ESNroProcesso3INSS
                            If .ESExtDecProcesso3INSS = 1 Then
                                opESProc3INSSContr(0).Value = True
                            Else
                                opESProc3INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso4INSS = "" Then
                            txESProcINSS4.Text = ""
                            opESProc4INSSContr(0).Value = False
                            opESProc4INSSContr(1).Value = False
                        Else
                            txESProcINSS4.Text = .ESNroProcesso4INSS
                            If .ESExtDecProcesso4INSS = 1 Then
                                opESProc4INSSContr(0).Value = True
                            Else
                                opESProc4INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso5INSS = "" Then
                            txESProcINSS5.Text = ""
                            opESProc5INSSContr(0).Value = False
                            opESProc5INSSContr(1).Value = False
                        Else
                            txESProcINSS5.Text = .ESNroProcesso5INSS
                            If .ESExtDecProcesso5INSS = 1 Then
                                opESProc5INSSContr(0).Value = True
                            Else
                                opESProc5INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso6INSS = "" Then
                            txESProcINSS6.Text = ""
                            opESProc6INSSContr(0).Value = False
                            opESProc6INSSContr(1).Value = False
                        Else
                            txESProcINSS6.Text = .ESNroProcesso6INSS
                            If .ESExtDecProcesso6INSS = 1 Then
                                opESProc6INSSContr(0).Value = True
                            Else
                                opESProc6INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso7INSS = "" Then
                            txESProcINSS7.Text = ""
                            opESProc7INSSContr(0).Value = False
                            opESProc7INSSContr(1).Value = False
                        Else
                            txESProcINSS7.Text = .ESNroProcesso7INSS
                            If .ESExtDecProcesso7INSS = 1 Then
                                opESProc7INSSContr(0).Value = True
                            Else
                                opESProc7INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso8INSS = "" Then
                            txESProcINSS8.Text = ""
                            opESProc8INSSContr(0).Value = False
                            opESProc8INSSContr(1).Value = False
                        Else
                            txESProcINSS8.Text = .ESNroProcesso8INSS
                            If .ESExtDecProcesso8INSS = 1 Then
                                opESProc8INSSContr(0).Value = True
                            Else
                                opESProc8INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso9INSS = "" Then
                            txESProcINSS9.Text = ""
                            opESProc9INSSContr(0).Value = False
                            opESProc9INSSContr(1).Value = False
                        Else
                            txESProcINSS9.Text = .ESNroProcesso9INSS
                            If .ESExtDecProcesso9INSS = 1 Then
                                opESProc9INSSContr(0).Value = True
                            Else
                                opESProc9INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso10INSS = "" Then
                            txESProcINSS10.Text = ""
                            opESProc10INSSContr(0).Value = False
                            opESProc10INSSContr(1).Value = False
                        Else
                            txESProcINSS10.Text = .ESNroProcesso10INSS
                            If .ESExtDecProcesso10INSS = 1 Then
                                opESProc10INSSContr(0).Value = True
                            Else
                                opESProc10INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso11INSS = "" Then
                            txESProcINSS11.Text = ""
                            opESProc11INSSContr(0).Value = False
                            opESProc11INSSContr(1).Value = False
                        Else
                            txESProcINSS11.Text = .ESNroProcesso11INSS
                            If .ESExtDecProcesso11INSS = 1 Then
                                opESProc11INSSContr(0).Value = True
                            Else
                                opESProc11INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso12INSS = "" Then
                            txESProcINSS12.Text = ""
                            opESProc12INSSContr(0).Value = False
                            opESProc12INSSContr(1).Value = False
                        Else
                            txESProcINSS12.Text = .ESNroProcesso12INSS
                            If .ESExtDecProcesso12INSS = 1 Then
                                opESProc12INSSContr(0).Value = True
                            Else
                                opESProc12INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso13INSS = "" Then
                            txESProcINSS13.Text = ""
                            opESProc13INSSContr(0).Value = False
                            opESProc13INSSContr(1).Value = False
                        Else
                            txESProcINSS13.Text = .ESNroProcesso13INSS
                            If .ESExtDecProcesso13INSS = 1 Then
                                opESProc13INSSContr(0).Value = True
                            Else
                                opESProc13INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso14INSS = "" Then
                            txESProcINSS14.Text = ""
                            opESProc14INSSContr(0).Value = False
                            opESProc14INSSContr(1).Value = False
                        Else
                            txESProcINSS14.Text = .ESNroProcesso14INSS
                            If .ESExtDecProcesso14INSS = 1 Then
                                opESProc14INSSContr(0).Value = True
                            Else
                                opESProc14INSSContr(1).Value = True
                            End If
                        End If

                        If .ESNroProcesso15INSS = "" Then
                            txESProcINSS15.Text = ""
                            opESProc15INSSContr(0).Value = False
                            opESProc15INSSContr(1).Value = False
                        Else
                            txESProcINSS15.Text = .ESNroProcesso15INSS
                            If .ESExtDecProcesso15INSS = 1 Then
                                opESProc15INSSContr(0).Value = True
                            Else
                                opESProc15INSSContr(1).Value = True
                            End If
                        End If

                        ' IRRF process numbers have no options and are copied as stored, so an
                        ' empty property simply leaves its box empty.
                        txESProcIRRF.Text = .ESNroProcessoIRRF
                        txESProcIRRF1.Text = .ESNroProcesso1IRRF
                        txESProcIRRF2.Text = .ESNroProcesso2IRRF
                        txESProcIRRF3.Text = .ESNroProcesso3IRRF
                        txESProcIRRF4.Text = .ESNroProcesso4IRRF
                        txESProcIRRF5.Text = .ESNroProcesso5IRRF
                        txESProcIRRF6.Text = .ESNroProcesso6IRRF
                        txESProcIRRF7.Text = .ESNroProcesso7IRRF
                        txESProcIRRF8.Text = .ESNroProcesso8IRRF
                        txESProcIRRF9.Text = .ESNroProcesso9IRRF

                        ' The ten FGTS numbers are copied straight across in the same way as IRRF.
                        txESProcFGTS.Text = .ESNroProcessoFGTS
                        txESProcFGTS1.Text = .ESNroProcesso1FGTS
                        txESProcFGTS2.Text = .ESNroProcesso2FGTS
                        txESProcFGTS3.Text = .ESNroProcesso3FGTS
                        txESProcFGTS4.Text = .ESNroProcesso4FGTS
                        txESProcFGTS5.Text = .ESNroProcesso5FGTS
                        txESProcFGTS6.Text = .ESNroProcesso6FGTS
                        txESProcFGTS7.Text = .ESNroProcesso7FGTS
                        txESProcFGTS8.Text = .ESNroProcesso8FGTS
                        txESProcFGTS9.Text = .ESNroProcesso9FGTS

                        ' The ten union contribution numbers, read from the ...SIND properties,
                        ' are copied without options, like FGTS and IRRF.
                        txESProcContrSind.Text = .ESNroProcessoSIND
                        txESProcContrSind1.Text = .ESNroProcesso1SIND
                        txESProcContrSind2.Text = .ESNroProcesso2SIND
                        txESProcContrSind3.Text = .ESNroProcesso3SIND
                        txESProcContrSind4.Text = .ESNroProcesso4SIND
                        txESProcContrSind5.Text = .ESNroProcesso5SIND
                        txESProcContrSind6.Text = .ESNroProcesso6SIND
                        txESProcContrSind7.Text = .ESNroProcesso7SIND
                        txESProcContrSind8.Text = .ESNroProcesso8SIND
                        txESProcContrSind9.Text = .ESNroProcesso9SIND

                        ' The eight RPPS slots use the same empty-number test as INSS but with
                        ' three options. ESExtDec 1 selects option 0, 2 selects option 1, and any
                        ' other value selects option 2.
                        If .ESNroProcessoRPPS = "" Then
                            txESProcRPPS.Text = ""
                            opESProcRPPSContr(0).Value = False
                            opESProcRPPSContr(1).Value = False
                            opESProcRPPSContr(2).Value = False
                        Else
                            txESProcRPPS.Text = .ESNroProcessoRPPS
                            If .ESExtDecProcessoRPPS = 1 Then
                                opESProcRPPSContr(0).Value = True
                            ElseIf .ESExtDecProcessoRPPS = 2 Then
                                opESProcRPPSContr(1).Value = True
                            Else
                                opESProcRPPSContr(2).Value = True
                            End If
                        End If

                        If .ESNroProcesso1RPPS = "" Then
                            txESProcRPPS1.Text = ""
                            opESProc1RPPSContr(0).Value = False
                            opESProc1RPPSContr(1).Value = False
                            opESProc1RPPSContr(2).Value = False
                        Else
                            txESProcRPPS1.Text = .ESNroProcesso1RPPS
                            If .ESExtDecProcesso1RPPS = 1 Then
                                opESProc1RPPSContr(0).Value = True
                            ElseIf .ESExtDecProcesso1RPPS = 2 Then
                                opESProc1RPPSContr(1).Value = True
                            Else
                                opESProc1RPPSContr(2).Value = True
                            End If
                        End If

                        If .ESNroProcesso2RPPS = "" Then
                            txESProcRPPS2.Text = ""
                            opESProc2RPPSContr(0).Value = False
                            opESProc2RPPSContr(1).Value = False
                            opESProc2RPPSContr(2).Value = False
                        Else
                            txESProcRPPS2.Text = .ESNroProcesso2RPPS
                            If .ESExtDecProcesso2RPPS = 1 Then
                                opESProc2RPPSContr(0).Value = True
                            ElseIf .ESExtDecProcesso2RPPS = 2 Then
                                opESProc2RPPSContr(1).Value = True
                            Else
                                opESProc2RPPSContr(2).Value = True
                            End If
                        End If

                        If .ESNroProcesso3RPPS = "" Then
                            txESProcRPPS3.Text = ""
                            opESProc3RPPSContr(0).Value = False
                            opESProc3RPPSContr(1).Value = False
                            opESProc3RPPSContr(2).Value = False
                        Else
                            txESProcRPPS3.Text = .ESNroProcesso3RPPS
                            If .ESExtDecProcesso3RPPS = 1 Then
                                opESProc3RPPSContr(0).Value = True
                            ElseIf .ESExtDecProcesso3RPPS = 2 Then
                                opESProc3RPPSContr(1).Value = True
                            Else
                                opESProc3RPPSContr(2).Value = True
                            End If
                        End If

                        If .ESNroProcesso4RPPS = "" Then
                            txESProcRPPS4.Text = ""
                            opESProc4RPPSContr(0).Value = False
                            opESProc4RPPSContr(1).Value = False
                            opESProc4RPPSContr(2).Value = False
                        Else
                            txESProcRPPS4.Text = .ESNroProcesso4RPPS
                            If .ESExtDecProcesso4RPPS = 1 Then
                                opESProc4RPPSContr(0).Value = True
                            ElseIf .ESExtDecProcesso4RPPS = 2 Then
                                opESProc4RPPSContr(1).Value = True
                            Else
                                opESProc4RPPSContr(2).Value = True
                            End If
                        End If

                        If .ESNroProcesso5RPPS = "" Then
                            txESProcRPPS5.Text = ""
                            opESProc5RPPSContr(0).Value = False
                            opESProc5RPPSContr(1).Value = False
                            opESProc5RPPSContr(2).Value = False
                        Else
                            txESProcRPPS5.Text = .ESNroProcesso5RPPS
                            If .ESExtDecProcesso5RPPS = 1 Then
                                opESProc5RPPSContr(0).Value = True
                            ElseIf .ESExtDecProcesso5RPPS = 2 Then
                                opESProc5RPPSContr(1).Value = True
                            Else
                                opESProc5RPPSContr(2).Value = True
                            End If
                        End If

                        If .ESNroProcesso6RPPS = "" Then
                            txESProcRPPS6.Text = ""
                            opESProc6RPPSContr(0).Value = False
                            opESProc6RPPSContr(1).Value = False
                            opESProc6RPPSContr(2).Value = False
                        Else
                            txESProcRPPS6.Text = .ESNroProcesso6RPPS
                            If .ESExtDecProcesso6RPPS = 1 Then
                                opESProc6RPPSContr(0).Value = True
                            ElseIf .ESExtDecProcesso6RPPS = 2 Then
                                opESProc6RPPSContr(1).Value = True
                            Else
                                opESProc6RPPSContr(2).Value = True
                            End If
                        End If

                        If .ESNroProcesso7RPPS = "" Then
                            txESProcRPPS7.Text = ""
                            opESProc7RPPSContr(0).Value = False
                            opESProc7RPPSContr(1).Value = False
                            opESProc7RPPSContr(2).Value = False
                        Else
                            txESProcRPPS7.Text = .ESNroProcesso7RPPS
                            If .ESExtDecProcesso7RPPS = 1 Then
                                opESProc7RPPSContr(0).Value = True
                            ElseIf .ESExtDecProcesso7RPPS = 2 Then
                                opESProc7RPPSContr(1).Value = True
                            Else
                                opESProc7RPPSContr(2).Value = True
                            End If
                        End If

                    Else
                        ' When the process table read fails, every process box and option is
                        ' cleared exactly as in new mode. This stops numbers from a rubrica shown
                        ' earlier from remaining on screen.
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
                        opESProcRPPSContr(0).Value = False
                        opESProcRPPSContr(1).Value = False
                        opESProcRPPSContr(2).Value = False
                        txESProcRPPS1.Text = ""
                        opESProc1RPPSContr(0).Value = False
                        opESProc1RPPSContr(1).Value = False
                        opESProc1RPPSContr(2).Value = False
                        txESProcRPPS2.Text = ""
                        opESProc2RPPSContr(0).Value = False
                        opESProc2RPPSContr(1).Value = False
                        opESProc2RPPSContr(2).Value = False
                        txESProcRPPS3.Text = ""
                        opESProc3RPPSContr(0).Value = False
                        opESProc3RPPSContr(1).Value = False
                        opESProc3RPPSContr(2).Value = False
                        txESProcRPPS4.Text = ""
                        opESProc4RPPSContr(0).Value = False
                        opESProc4RPPSContr(1).Value = False
                        opESProc4RPPSContr(2).Value = False
                        txESProcRPPS5.Text = ""
                        opESProc5RPPSContr(0).Value = False
                        opESProc5RPPSContr(1).Value = False
                        opESProc5RPPSContr(2).Value = False
                        txESProcRPPS6.Text = ""
                        opESProc6RPPSContr(0).Value = False
                        opESProc6RPPSContr(1).Value = False
                        opESProc6RPPSContr(2).Value = False
                        txESProcRPPS7.Text = ""
                        opESProc7RPPSContr(0).Value = False
                        opESProc7RPPSContr(1).Value = False
                        opESProc7RPPSContr(2).Value = False
                    End If
                End With

                'Filial do Usuário Responsável
                If iFilialResp > 0 Then
                    ' Tab 5 is usable only when the user has a responsible branch, that is when
                    ' iFilialResp is positive. Otherwise it stays disabled, as in new mode.
                    SSTab1.TabEnabled(5) = True

                Else
                    SSTab1.TabEnabled(5) = False
                End If

                ' The loading flag is cleared once every control has its loaded value and before
                ' focus moves.
                lfLoading = False

                If liNumOcor And cmdFolhas.Enabled = True Then
                    cmdFolhas_click()
                End If
                ' Focus passes through txDenom and ends on txCodRub, so the loaded form leaves the
                ' cursor in the code box.
                txDenom.SetFocus()
                txCodRub.SetFocus()
                ' lfModoEdicao 0 marks the form as showing an existing rubrica. Reaching here
                ' means both reads ran, even if the process table read failed.
                lfModoEdicao = 0

        End Select

        ' This is the normal end of the load path. New mode has already returned with its own
        ' cursor reset.
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        ' The handler reports the error number and message through oErr.CR_TrataErros, with a
        ' context text that names the form and appends the Erl value.
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Cadastro de Rubricas Linha: " & CStr(Erl))
        ' Clearing lfLoading here means a load that fails part way does not leave the flag set for
        ' later code.
        lfLoading = False
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
        Resume

    End Sub
End Class
