' Loads one person's employment-termination record into this edit form and keeps the calculation
' option buttons and their dependent fields consistent. sMostraTela either clears every control
' for a new entry (pOper 1) or fetches the record through CRMATR1 and oSelRsc, copies it field by
' field into the controls, and works out vacation absence counts with fAvalDireito. The shared
' flags lfLoading, lfModoEdicao and lfVerif tie it to the click handlers below. While lfLoading is
' True, the handlers still enable or disable controls but leave the edit mode and toolbar alone.
' Once loading ends, a click moves the form from view mode to edit mode 2.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports VBLibrary.VBRUN
Imports VB6 = VBLibrary.VB6Methods

Partial Friend Class f76SelRescisaoEditaNewDP
    Inherits VB6Form

    ''' <summary>
    ''' pOper 1 clears the form for a new record and returns at once. pOper 3 switches the toolbar
    ''' and mode and then loads. Any other value loads without touching the toolbar or lfModoEdicao
    ''' first.
    ''' </summary>
    Private Sub sMostraTela(ByRef pOper As Short) ' CH12377 - Exibir a tela com os cálculos da rescisão conforme os parâmetros

        ' Whole years to add beyond the first acquisitive year when more than 12 vested vacation
        ' avos are due.
        Dim lAvos As Double

        ' Declared as Object because it holds a date from DateAdd6 at one point and the string
        ' returned in Data_dt_aux at another. It stays unassigned when no vested avos exist.
        Dim Data_dt_Ini_Fer As Object

        ' End of the proportional vacation period: the termination date, pushed forward by the
        ' notice days when notice is indemnified.
        Dim data_dt_fim_conc_Fer As Object

        ' Output argument of CR_f77DeterFimPerAqs, which writes the adjusted end of the
        ' acquisitive period into it.
        Dim Data_dt_aux As String = ""
        Dim wRetorno As Short

        ' Every runtime error jumps to pErro, including CDbl on an empty or non-numeric avos or
        ' days text box.
        On Error GoTo pErro

        ' Each exit path below puts the cursor back to vbDefault.
        Me.MousePointer = MousePointerConstants.vbHourglass

        Select Case pOper

            Case 1
                ' This is the same toolbar state the click handlers set when a loaded record
                ' starts being edited.
                CRTBAR1.CR_SetBarra("00011")
                ' Mode 1 marks a new record. The click handlers test for <> 1, so they never
                ' downgrade it to mode 2.
                lfModoEdicao = 1
                txCausaResc.Text = ""
                txCausaFGTS.Text = ""
                txCausaRAIS.Text = ""
                txCausaCAGED.Text = ""
                txCausaHomologNet.Text = ""
                txMotSaida.Text = ""
                txAvosFV.Text = ""
                txFaltasFV.Text = ""
                txFaltasFP.Text = ""
                txAvosFP.Text = ""
                txAvos13.Text = ""
                txCompetResc.Text = ""
                txAdmis.Text = ""
                txIniAqs.Text = ""
                txTServico.Text = ""
                txDiasFimCtr.Text = ""
                Label15.Caption = ""
                Label21.Caption = ""
                Label22.Caption = ""
                Label23.Caption = ""
                Label25.Caption = ""
                Label43.Caption = ""
                ' New entries default to notice checked and previous month salary paid. All other
                ' flags start unchecked.
                chkAvisoPrevio.Value = CheckBoxConstants.vbChecked
                chkAvisoInd.Value = CheckBoxConstants.vbUnchecked
                chkAvisoIndDesc.Value = CheckBoxConstants.vbUnchecked
                txDtIniAvi.Text = ""
                txDtPagto.Text = ""
                txDtFimAvi.Text = ""
                txDtResc.Text = ""
                chkRscComplem.Value = CheckBoxConstants.vbUnchecked
                chkIdRecMesAnt.Value = CheckBoxConstants.vbUnchecked
                chkIdRefDissidio.Value = CheckBoxConstants.vbUnchecked
                chkReposVaga.Value = CheckBoxConstants.vbUnchecked
                txCodSaque.Text = ""
                txeDtHomologacao.Text = ""
                chkPartFolEsp.Value = CheckBoxConstants.vbUnchecked
                txeCompetInicial.Text = ""
                txeCompetFinal.Text = ""
                chkJorSemAfastCumpr.Value = CheckBoxConstants.vbUnchecked
                chkJorSabCumprSemAfast.Value = CheckBoxConstants.vbUnchecked
                chkComprovNovoEmpr.Value = CheckBoxConstants.vbUnchecked
                chkDispCumprAvPrevio.Value = CheckBoxConstants.vbUnchecked
                chkContrTempoParcial.Value = CheckBoxConstants.vbUnchecked
                chkTipoTrabUrbanoRural.Value = CheckBoxConstants.vbUnchecked
                chkSalMesAntPago.Value = CheckBoxConstants.vbChecked
                txESCausaESocial.Text = ""
                ' ListIndex -1 leaves these two combos with no selection, whereas the director and
                ' cancellation combos below start on their first item.
                cbESTpAvisoPrevio.ListIndex = -1
                cbESCumprParcialAvPrevio.ListIndex = -1
                txESTpAvisoPrevioObs.Text = ""
                txeESDtRecebAviso.Text = ""
                txeESDtFimQuarentena.Text = ""
                txESNrProcTrabalhista.Text = ""
                txESNrAtestadoObito.Text = ""
                cbESDiretorNaoEmpregado.ListIndex = 0
                cbESMotivoCancelamento.ListIndex = 0
                txeESDtCancelAvisoPrevio.Text = ""
                txESMotivoCancelamentoObs.Text = ""
                txeESNrInscricaoCNPJSucessao.Text = ""

                txConsInsConsig.Text = ""
                txConsNrContr.Text = ""
                txConsInsConsig1.Text = ""
                txConsNrContr1.Text = ""
                txConsInsConsig2.Text = ""
                txConsNrContr2.Text = ""
                txConsInsConsig3.Text = ""
                txConsNrContr3.Text = ""

                ' Cleared for a blank form. Only the successful end of the load path sets it to
                ' An.Sim.
                lfVerif = 0
                With CRMATR1
                    ' The selector is reset and unlocked so a person can be chosen. The load path
                    ' locks it again.
                    .CR_Reset()
                    .CR_iBloqueado = False
                End With
                Me.MousePointer = MousePointerConstants.vbDefault
                Exit Sub

            Case 3
                CRTBAR1.CR_SetBarra("00022")
                lfModoEdicao = 0
            Case Else
                ' nao faz nada
        End Select

        ' Stays True while the controls are filled, so that the option-button handlers do not
        ' treat the filling as a user edit.
        lfLoading = True

        With CRMATR1
            ' SetaNome is True only for the duration of the CR_SetPessoa call.
            SetaNome = True
            wRetorno = .CR_SetPessoa(F_REM.F_rscCodPessoa)
            SetaNome = False
            .CR_iBloqueado = True
        End With

        'Vamos ver o que tem para essa pessoa
        With oSelRsc
            ' The query is keyed by person, branch and company, with no matriculation grouping and
            ' TotalSet off.
            .CodPessoa = F_REM.F_rscCodPessoa
            .NroFilial = F_REM.F_rscNroFilial
            .CodAgrupMatric = ""
            .TotalSet = False
            .MontaSet(HSIS.CodEmpresa)
            ' When MontaSet leaves Retorno True, loading stops. On the pOper 3 path the controls
            ' keep whatever they showed before.
            If .Retorno Then
                lfLoading = False
                Me.MousePointer = MousePointerConstants.vbDefault
                Exit Sub
            End If

            ' DT carries the person, admission date and acquisitive start to the suspension checks
            ' and weekday lookups further down.
            DT.lCodPess = .CodPessoa
            txAdmis.Text = .DataAdmissao
            DT.dtAdmis = txAdmis.Text

            ' The branch found by MontaSet is written back to F_REM, replacing the one used in the
            ' query.
            F_REM.F_rscNroFilial = .NroFilial

            '21/12/2010
            If chkAvisoPrevio.Value = 0 Then
                chkAvisoPrevio.Value = 1
            Else
                chkAvisoPrevio.Value = 0
            End If

            '14/10/2019
            If .InicAvisoPrevio <> "" Then
                chkAvisoPrevio.Value = 1
                txDtIniAvi.Text = .InicAvisoPrevio
            Else
                txDtIniAvi.Text = ""
                chkAvisoPrevio.Value = 0
            End If


            '01/12/2016
            txCausaResc.Text = .CausaRescisao
            ' Each code text box is paired with a caption looked up by CR_fGetDescrCarac under its
            ' own table key, for example CAUSARES for the termination cause.
            Label15.Caption = oModObj.CR_fGetDescrCarac("CAUSARES", txCausaResc.Text)
            txCausaFGTS.Text = .CausaRscFGTS
            Label22.Caption = oModObj.CR_fGetDescrCarac("FGCAURES", txCausaFGTS.Text)
            txCausaRAIS.Text = .CausaRscRAIS
            Label23.Caption = oModObj.CR_fGetDescrCarac("RACAURES", txCausaRAIS.Text)
            txCausaCAGED.Text = .CausaRscCAGED
            Label25.Caption = oModObj.CR_fGetDescrCarac("CAGEDRES", txCausaCAGED.Text)

            'CH47888
            txCausaHomologNet.Text = .CausaRscHomologNet
            Label43.Caption = oModObj.CR_fGetDescrCarac("TPAFHNET", txCausaHomologNet.Text)

            'CH50017
            txTipoContrTRCT.Text = .TipoContrTRCT
            lblTipoContrTRCT.Caption = oModObj.CR_fGetDescrCarac("TPCTTRCT", txTipoContrTRCT.Text)

            '09/08/2017
            If .CodMotivoSaida <> "" Then
                txMotSaida.Text = .CodMotivoSaida
                Label21.Caption = oModObj.CR_fGetDescrCarac("MOTVOSAI", txMotSaida.Text)
            Else
                txMotSaida.Text = ""
            End If

            '14/10/2019
            If .FimAvisoPrevio <> "" Then
                txDtFimAvi.Text = .FimAvisoPrevio
            Else
                txDtFimAvi.Text = ""
            End If

            txDtPagto.Text = .DataPagamento
            txDtResc.Text = .DataRescisao
            txDias.Text = .NroDiasAviso
            txTServico.Text = .TempoServico

            txAvosFV.Text = CStr(.AvosFeriasVenc)
            txAvosFP.Text = CStr(.AvosFeriasProp)
            txAvos13.Text = CStr(.Avos13Salario)

            'UPGRADE_WARNING: Couldn't resolve default property of object llCompetResc. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object Format$(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            llCompetResc = .CompetRescisao
            ' The mask inserts a slash after the first four digits, so 202403 is shown as 2024/03.
            txCompetResc.Text = VB6.Format6((llCompetResc), "####\/##")

            ldInIAqs = .DtInicPerAquisitivo
            DT.dtIniAqs = ldInIAqs
            ' The acquisitive period is taken as one year: a start of 10/03/2023 gives an end of
            ' 10/03/2024.
            ldFimAqs = VB6VariantMethods.DateAdd6("yyyy", 1, ldInIAqs)
            txIniAqs.Text = ldInIAqs

            chkAvisoInd.Value = .AvisoIndenizado
            ' Only termination causes 03 and 04 allow the indemnified-notice discount flag. For
            ' other causes it is disabled and forced off.
            If (txCausaResc.Text = "03") Or (txCausaResc.Text = "04") Then
                chkAvisoIndDesc.Enabled = True
                chkAvisoIndDesc.Value = .IdRecMesAtu
            Else
                chkAvisoIndDesc.Enabled = False
                chkAvisoIndDesc.Value = 0
            End If

            txDiasFimCtr.Text = .DiasAteFimContrato

            chkRscComplem.Value = .Complementar

            chkIdRecMesAnt.Value = .IdRecMesAnt
            chkIdRefDissidio.Value = .IdRefDissidio

            ' These two flags apply only to FGTS causes I, I1 to I4 and L, compared after
            ' trimming. For any other cause they are cleared and locked.
            If (Trim(txCausaFGTS.Text) = "I") Or (Trim(txCausaFGTS.Text) = "I1") Or (Trim(txCausaFGTS.Text) = "I2") Or (Trim(txCausaFGTS.Text) = "I3") Or (Trim(txCausaFGTS.Text) = "I4") Or (Trim(txCausaFGTS.Text) = "L") Then
                chkIdRecMesAnt.Enabled = True
                chkIdRefDissidio.Enabled = True
            Else
                chkIdRecMesAnt.Value = 0
                chkIdRefDissidio.Value = 0
                chkIdRecMesAnt.Enabled = False
                chkIdRefDissidio.Enabled = False
            End If

            ' Vested vacation end date: with 30 avos, Fix((30-12)/12) = 1, so one year is added to
            ' ldFimAqs. With 12 or fewer avos, ldFimAqs is used as is. Either way, one day is then
            ' subtracted.
            If CDbl(txAvosFV.Text) > 0 Then
                If CDbl(txAvosFV.Text) > 12 Then
                    lAvos = Fix((CDbl(txAvosFV.Text) - 12) / 12)
                    Data_dt_Ini_Fer = VB6VariantMethods.DateAdd6("yyyy", lAvos, ldFimAqs)
                Else
                    Data_dt_Ini_Fer = ldFimAqs
                End If
                Data_dt_Ini_Fer = VB6VariantMethods.DateAdd6("d", -1, Data_dt_Ini_Fer) 'CH10045

                ' When the suspension check returns 1, the end date is replaced by the one
                ' CR_f77DeterFimPerAqs computes over the same interval.
                IdSuspContrato = oModObj.CR_f77VerifSuspContr((DT.lCodPess), (DT.dtIniAqs), (Data_dt_Ini_Fer))
                If IdSuspContrato = 1 Then
                    wRetorno = oModObj.CR_f77DeterFimPerAqs((DT.lCodPess), (DT.dtIniAqs), (Data_dt_Ini_Fer), Data_dt_aux) 'CH13161
                    Data_dt_Ini_Fer = Data_dt_aux
                End If

                ' Mode 1 of fAvalDireito evaluates vested vacation from the avos, the end date and
                ' the acquisitive start, and its result becomes the absence count.
                txFaltasFV.Text = fAvalDireito(1, CDbl(txAvosFV.Text), CStr(Data_dt_Ini_Fer), CStr(DT.dtIniAqs))
            End If

            ' With indemnified notice the period runs notice days minus one past the termination
            ' date: termination 01/03 with 30 days gives 30/03.
            If chkAvisoInd.Value = 1 Then
                data_dt_fim_conc_Fer = VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
            Else
                data_dt_fim_conc_Fer = txDtResc.FormattedText
            End If

            ' When vested avos were processed, the proportional period starts the day after their
            ' end date. Otherwise Data_dt_Ini_Fer was never assigned, compares equal to "", and
            ' the period starts at the acquisitive start.
            If CDbl(txAvosFP.Text) > 0 Then
                If Data_dt_Ini_Fer <> "" Then
                    ' IdSuspContrato is refreshed for the proportional interval before
                    ' fAvalDireito is called in mode 2.
                    IdSuspContrato = oModObj.CR_f77VerifSuspContr((DT.lCodPess), CStr(VB6VariantMethods.DateAdd6("d", 1, Data_dt_Ini_Fer)), CStr(data_dt_fim_conc_Fer))
                    txFaltasFP.Text = fAvalDireito(2, CDbl(txAvosFP.Text), CStr(data_dt_fim_conc_Fer), CStr(VB6VariantMethods.DateAdd6("d", 1, Data_dt_Ini_Fer)))
                Else
                    IdSuspContrato = oModObj.CR_f77VerifSuspContr((DT.lCodPess), (DT.dtIniAqs), CStr(data_dt_fim_conc_Fer))
                    txFaltasFP.Text = fAvalDireito(2, CDbl(txAvosFP.Text), CStr(data_dt_fim_conc_Fer), (DT.dtIniAqs))
                End If
            End If

            '22/06/2011
            chkReposVaga.Value = .ReposVaga
            txeDtHomologacao.Text = .DtHomologDissidio

            '28/08/2017
            txCodSaque.Text = .CodigoSaque


            '09/01/2019
            .BuscaInfFolhaResc()
            chkPartFolEsp.Value = .PartFolEsp
            txeCompetInicial.Text = .DtIniCalcDesligado
            txeCompetFinal.Text = .DtFimCalcDesligado

            '01/12/2016
            If .ForCalcMed13 = 1 Then
                opForCalcMed13(0).Value = True
            ElseIf .ForCalcMed13 = 2 Then
                opForCalcMed13(1).Value = True
            Else
                opForCalcMed13(0).Value = False
                opForCalcMed13(1).Value = False
            End If

            If .ForApurBase13 = 1 Then
                opForApurBase13(0).Value = True
                ' Month counts are filled only for base option 1. This matches
                ' opForApurBase13_Click, which enables those fields only for index 0. CInt rounds
                ' half to even.
                txQtdeMeses13.Text = CStr(CInt(.QtdeMeses13))
                txMaioresMeses13.Text = CStr(CInt(.MaioresMeses13))
            ElseIf .ForApurBase13 = 2 Then
                opForApurBase13(1).Value = True
            Else
                opForApurBase13(0).Value = False
                opForApurBase13(1).Value = False
            End If

            If .ForCalcMedFer = 1 Then
                opForCalcMedFer(0).Value = True
            ElseIf .ForCalcMedFer = 2 Then
                opForCalcMedFer(1).Value = True
            Else
                opForCalcMedFer(0).Value = False
                opForCalcMedFer(1).Value = False
            End If

            If .ForApurBaseFer = 1 Then
                opForApurBaseFer(0).Value = True
                txQtdeMesesFer.Text = CStr(CInt(.QtdeMesesFer))
                txMaioresMesesFer.Text = CStr(CInt(.MaioresMesesFer))
            ElseIf .ForApurBaseFer = 2 Then
                opForApurBaseFer(1).Value = True
            Else
                opForApurBaseFer(0).Value = False
                opForApurBaseFer(1).Value = False
            End If

            If .ForCalcMedAvPrv = 1 Then
                opForCalcMedAvPrv(0).Value = True
            ElseIf .ForCalcMedAvPrv = 2 Then
                opForCalcMedAvPrv(1).Value = True
                ' For the notice averages the month fields belong to option 2, the reverse of the
                ' 13th salary and vacation cases, as in opForCalcMedAvPrv_Click.
                txQtdeMesesAvPrv.Text = CStr(CInt(.QtdeMesesAvPrv))
                txMaioresMesesAvPrv.Text = CStr(CInt(.MaioresMesesAvPrv))
            Else
                opForCalcMedAvPrv(0).Value = False
                opForCalcMedAvPrv(1).Value = False
            End If

            '09/03/2021 - Novos campos
            chkJorSemAfastCumpr.Value = .JorSemAfastCumpr
            chkJorSabCumprSemAfast.Value = .JorSabCumprSemAfast
            chkComprovNovoEmpr.Value = .ComprovNovoEmpr
            chkDispCumprAvPrevio.Value = .DispCumprAvPrevio
            chkContrTempoParcial.Value = .ContrTempoParcial
            chkTipoTrabUrbanoRural.Value = .TipoTrabUrbanoRural
            chkSalMesAntPago.Value = .SalMesAntPago

            '16/12/2021
            txESCausaESocial.Text = .ESCausaRscESocial
            lblCausaESocial.Caption = oModObj.CR_fGetDescrCarac("TPRSESOC", txESCausaESocial.Text)

            ' Code 3 has no entry, so codes 4, 5 and 6 land on positions 3, 4 and 5. An unlisted
            ' code leaves the previous selection.
            Select Case .ESTpAvisoPrevio
                Case 0 ' nao se aplica
                    cbESTpAvisoPrevio.ListIndex = 0
                Case 1 ' Trabalhado
                    cbESTpAvisoPrevio.ListIndex = 1
                Case 2 ' nao trabalhado
                    cbESTpAvisoPrevio.ListIndex = 2
                Case 4 ' indenizado
                    cbESTpAvisoPrevio.ListIndex = 3
                Case 5 ' indeterminada
                    cbESTpAvisoPrevio.ListIndex = 4
                Case 6 ' dispensa de cumprimento
                    cbESTpAvisoPrevio.ListIndex = 5
            End Select

            ' Codes 0 to 4 map to their own position and code 9 maps to position 5.
            Select Case .ESindCumprAvPrevio
                Case 0 ' nao vai ser usado
                    cbESCumprParcialAvPrevio.ListIndex = 0
                Case 1 ' cumpriu totalmente
                    cbESCumprParcialAvPrevio.ListIndex = 1
                Case 2 ' Comum acordo
                    cbESCumprParcialAvPrevio.ListIndex = 2
                Case 3 ' indenizado
                    cbESCumprParcialAvPrevio.ListIndex = 3
                Case 4 ' parcial - sem observacao
                    cbESCumprParcialAvPrevio.ListIndex = 4
                Case 9 ' parcial - com observacao
                    cbESCumprParcialAvPrevio.ListIndex = 5
            End Select
            txESTpAvisoPrevioObs.Text = .ESTpAvisoPrevioObs

            txeESDtRecebAviso.Text = .ESDtReciboAviso
            txeESDtFimQuarentena.Text = .ESDtFimQuarentena
            txESNrProcTrabalhista.Text = .ESNrProcTrabalhista
            txESNrAtestadoObito.Text = .ESNrAtestadoObito
            ' Codes 0 to 6 map to their own position and code 99 maps to position 7.
            Select Case .ESDiretorNaoEmpregado
                Case 0
                    cbESDiretorNaoEmpregado.ListIndex = 0
                Case 1
                    cbESDiretorNaoEmpregado.ListIndex = 1
                Case 2
                    cbESDiretorNaoEmpregado.ListIndex = 2
                Case 3
                    cbESDiretorNaoEmpregado.ListIndex = 3
                Case 4
                    cbESDiretorNaoEmpregado.ListIndex = 4
                Case 5
                    cbESDiretorNaoEmpregado.ListIndex = 5
                Case 6
                    cbESDiretorNaoEmpregado.ListIndex = 6
                Case 99
                    cbESDiretorNaoEmpregado.ListIndex = 7
            End Select

            ' Codes 0 to 3 map to their own position, while code 9 selects position 9.
            Select Case .ESMotivoCancelamento
                Case 0
                    cbESMotivoCancelamento.ListIndex = 0
                Case 1
                    cbESMotivoCancelamento.ListIndex = 1
                Case 2
                    cbESMotivoCancelamento.ListIndex = 2
                Case 3
                    cbESMotivoCancelamento.ListIndex = 3
                Case 9
                    cbESMotivoCancelamento.ListIndex = 9
            End Select
            txeESDtCancelAvisoPrevio.Text = .ESDtCancelamento
            txESMotivoCancelamentoObs.Text = .ESMotivoCancelamentoObs

            txeESNrInscricaoCNPJSucessao.Text = .ESNrInscricaoSucessao

            txConsInsConsig.Text = .ConsInsConsig
            txConsNrContr.Text = .ConsNrContr
            txConsInsConsig1.Text = .ConsInsConsig1
            txConsNrContr1.Text = .ConsNrContr1
            txConsInsConsig2.Text = .ConsInsConsig2
            txConsNrContr2.Text = .ConsNrContr2
            txConsInsConsig3.Text = .ConsInsConsig3
            txConsNrContr3.Text = .ConsNrContr3

        End With

        ' Weekday captions for the four dates, resolved by CR_f76GetDiaSemana from P_EmpHorar, the
        ' date text and the person.
        lblDiaSemIni.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txDtIniAvi.Text, DT.lCodPess)
        lblDiaSemFim.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txDtFimAvi.Text, DT.lCodPess)
        lblDiaSemPag.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txDtPagto.Text, DT.lCodPess)
        lblDiaSemRes.Caption = oModObj.CR_f76GetDiaSemana(P_EmpHorar, txDtResc.Text, DT.lCodPess)


        ' This is reached only on a complete load: the record is marked verified, the toolbar
        ' returns to view state and editing is off.
        lfVerif = An.Sim
        lfLoading = False
        CRTBAR1.CR_SetBarra("00022")
        lfModoEdicao = An.Nao
        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Sub

pErro:
        ' When CR_TrataErros returns 5, Resume Next continues with the statement after the failing
        ' one, so the rest of the form still loads. Any other result abandons the load.
        wRetorno = oErr.CR_TrataErros(VB.Err.Number, VB.ErrorToString(), An.Nao, "Exibição da Tela")
        If wRetorno = 5 Then
            Resume Next
        End If

        lfLoading = False
        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Sub
        Resume

    End Sub

    ''' <summary>
    ''' Base option 0 enables the month-count fields. Option 1 empties and disables them. After
    ''' loading, a click on a record that is not new puts the form into edit mode 2 and shows the
    ''' editing toolbar.
    ''' </summary>
    Private Sub opForApurBase13_Click(ByRef Index As Short)

        '07/12/2016


        If Index = 0 Then
            txQtdeMeses13.Enabled = True
            txMaioresMeses13.Enabled = True
        Else
            txQtdeMeses13.Text = ""
            txMaioresMeses13.Text = ""
            txQtdeMeses13.Enabled = False
            txMaioresMeses13.Enabled = False
        End If

        If lfLoading = False And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as the 13th salary base handler, for the vacation month counts.
    ''' </summary>
    Private Sub opForApurBaseFer_Click(ByRef Index As Short)

        '07/12/2016


        If Index = 0 Then
            txQtdeMesesFer.Enabled = True
            txMaioresMesesFer.Enabled = True
        Else
            txQtdeMesesFer.Text = ""
            txMaioresMesesFer.Text = ""
            txQtdeMesesFer.Enabled = False
            txMaioresMesesFer.Enabled = False
        End If

        If lfLoading = False And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If

    End Sub

    ''' <summary>
    ''' Average option 0 clears and locks the whole base choice and its month fields. Option 1
    ''' re-enables only the two base options, and the month fields wait for a click on base option
    ''' 0.
    ''' </summary>
    Private Sub opForCalcMed13_Click(ByRef Index As Short)

        '07/12/2016


        If Index = 0 Then
            opForApurBase13(0).Value = False
            opForApurBase13(1).Value = False
            opForApurBase13(0).Enabled = False
            opForApurBase13(1).Enabled = False
            txQtdeMeses13.Text = ""
            txMaioresMeses13.Text = ""
            txQtdeMeses13.Enabled = False
            txMaioresMeses13.Enabled = False
        Else
            opForApurBase13(0).Enabled = True
            opForApurBase13(1).Enabled = True
        End If

        If lfLoading = False And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If

    End Sub


    ''' <summary>
    ''' The reverse of the other handlers: index 0 empties and locks the notice month fields, and
    ''' index 1 enables them.
    ''' </summary>
    Private Sub opForCalcMedAvPrv_Click(ByRef Index As Short)

        '01/12/2016


        If Index = 0 Then
            txQtdeMesesAvPrv.Text = ""
            txMaioresMesesAvPrv.Text = ""
            txQtdeMesesAvPrv.Enabled = False
            txMaioresMesesAvPrv.Enabled = False
        Else
            txQtdeMesesAvPrv.Enabled = True
            txMaioresMesesAvPrv.Enabled = True
        End If

        If lfLoading = False And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If

    End Sub

    ''' <summary>
    ''' Works like opForCalcMed13_Click, but for the vacation base options and month fields.
    ''' </summary>
    Private Sub opForCalcMedFer_Click(ByRef Index As Short)

        '07/12/2016


        If Index = 0 Then
            opForApurBaseFer(0).Value = False
            opForApurBaseFer(1).Value = False
            opForApurBaseFer(0).Enabled = False
            opForApurBaseFer(1).Enabled = False
            txQtdeMesesFer.Text = ""
            txMaioresMesesFer.Text = ""
            txQtdeMesesFer.Enabled = False
            txMaioresMesesFer.Enabled = False
        Else
            opForApurBaseFer(0).Enabled = True
            opForApurBaseFer(1).Enabled = True
        End If

        If lfLoading = False And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If

    End Sub
End Class
