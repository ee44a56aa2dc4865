' Loads a termination record for one person into the edit form, or clears the form for a new
' entry, and keeps the toolbar and edit mode in step with what the user does. sMostraTela reads
' the record through oSelRsc, fills the controls, derives the absence counts for vested and
' proportional vacation, and maps stored codes onto combo positions. The option-group Click
' handlers enable or clear their dependent quantity fields. When lfLoading is False they also mark
' the form as changed. The form-level fields lfModoEdicao and lfLoading are shared: 1 means a new
' entry, 0 means a loaded record and 2 means an edited one.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.VBRUN
Imports VBMM = VBLibrary.modMETHODS
Imports VBF = VBLibrary.FucoesVB

Partial Friend Class f76SelRescisaoEditaNew
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' pOper 1 blanks every field and returns in new-entry mode without touching the database.
    ''' pOper 3 switches to view mode and then loads. Any other value skips both setups and goes
    ''' straight to the load with lfModoEdicao unchanged.
    ''' </summary>
    Private Sub sMostraTela(ByRef pOper As Short)

        Dim lsDataX As String = ""
        Dim ldDifData As Double
        ' Holds the computed end date of the vested acquisition period. It stays empty when there
        ' are no vested vacation avos, and the proportional calculation below tests for that.
        Dim ldDataFimPerAqs As String = ""
        Dim ldDataSuspContr As String = ""

        On Error GoTo Trata_Erro

        MousePointer = vbHourglass

        Select Case pOper
            Case 1
                CRTBAR1.CR_SetBarra("00011")

                ' Mode 1 keeps the option Click handlers from switching the form to mode 2 while a
                ' new entry is being typed.
                lfModoEdicao = 1

                txCausaResc.Text = "" : txCausaFGTS.Text = "" : txCausaRAIS.Text = "" : txCausaCAGED.Text = "" : txCausaHomologNet.Text = ""
                txMotSaida.Text = "" : txAvosFV.Text = "" : txFaltasFV.Text = "" : txFaltasFP.Text = "" : txAvosFP.Text = "" : txAvos13.Text = ""
                txCompetResc.Text = "" : txAdmis.Text = "" : txIniAqs.Text = "" : txTServico.Text = "" : txDiasFimCtr.Text = ""

                Label15.Caption = "" : Label21.Caption = "" : Label22.Caption = "" : Label23.Caption = "" : Label25.Caption = "" : Label43.Caption = ""

                chkAvisoPrevio.Value = vbChecked
                chkAvisoInd.Value = vbUnchecked
                chkAvisoIndDesc.Value = vbUnchecked

                txDtIniAvi.Text = "" : txDtPagto.Text = "" : txDtFimAvi.Text = "" : txDtResc.Text = ""

                chkRscComplem.Value = vbUnchecked
                chkIdRecMesAnt.Value = vbUnchecked
                chkIdRefDissidio.Value = vbUnchecked
                chkReposVaga.Value = vbUnchecked
                txCodSaque.Text = ""
                txeDtHomologacao.Text = ""
                chkPartFolEsp.Value = vbUnchecked
                txeCompetInicial.Text = ""
                txeCompetFinal.Text = ""

                chkJorSemAfastCumpr.Value = vbUnchecked : chkJorSabCumprSemAfast.Value = vbUnchecked : chkComprovNovoEmpr.Value = vbUnchecked : chkDispCumprAvPrevio.Value = vbUnchecked : chkContrTempoParcial.Value = vbUnchecked : chkTipoTrabUrbanoRural.Value = vbUnchecked
                chkSalMesAntPago.Value = vbChecked
                txESCausaESocial.Text = ""

                ' ListIndex -1 leaves these combos with no selection, while the two combos below
                ' default to their first entry.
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
                lfVerif = cFalse
                With CRMATR1
                    ' Resets the person selector and unlocks it so a person can be chosen, unlike
                    ' the load path, which locks it after setting the person.
                    .CR_Reset()
                    .CR_iBloqueado = cFalse
                End With
                MousePointer = vbDefault
                Exit Sub
            Case 3
                CRTBAR1.CR_SetBarra("00022")

                lfModoEdicao = 0
        End Select

        ' Stays True until the whole record is on screen. This keeps the option Click handlers
        ' from treating the values set here as user edits. It is cleared on every exit once the
        ' load ends.
        lfLoading = True

        Dim liRet As Int16

        With CRMATR1
            ' SetaNome is True only for the duration of CR_SetPessoa. Anything that checks it can
            ' therefore tell this programmatic selection apart from one made by the user.
            SetaNome = True
            liRet = .CR_SetPessoa(F_REM.F_rscCodPessoa)
            SetaNome = False
            .CR_iBloqueado = True
        End With

        With oSelRsc
            .CodPessoa = F_REM.F_rscCodPessoa
            .NroFilial = F_REM.F_rscNroFilial
            .CodAgrupMatric = ""
            .TotalSet = False
            ' Reads the record for the person and branch set just above, scoped to the logged-in
            ' company. A nonzero Retorno abandons the load with the fields left as they were.
            .MontaSet(CR77LibLogin.HSIS.CodEmpresa)

            If .Retorno <> 0 Then
                lfLoading = cFalse
                MousePointer = vbDefault
                Exit Sub
            End If

            DT.lCodPess = .CodPessoa

            txAdmis.Text = .DataAdmissao
            DT.dtAdmis = txAdmis.Text
            ' The branch number is written back from the record so later screens use the record's
            ' value.
            F_REM.F_rscNroFilial = .NroFilial

            ' This flip is always overridden by the branch below, so the final checkbox state
            ' depends only on whether InicAvisoPrevio is empty.
            chkAvisoPrevio.Value = If(chkAvisoPrevio.Value = vbUnchecked, vbChecked, vbUnchecked)

            If .InicAvisoPrevio <> "" Then
                chkAvisoPrevio.Value = vbChecked
                txDtIniAvi.Text = .InicAvisoPrevio
            Else
                txDtIniAvi.Text = ""
                chkAvisoPrevio.Value = vbUnchecked
            End If

            txCausaResc.Text = .CausaRescisao
            ' Each cause code is shown with its description, which is looked up in the
            ' characteristic table named by the first argument.
            Label15.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("CAUSARES", txCausaResc.Text)
            txCausaFGTS.Text = .CausaRscFGTS
            Label22.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("FGCAURES", txCausaFGTS.Text)
            txCausaRAIS.Text = .CausaRscRAIS
            Label23.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("RACAURES", txCausaRAIS.Text)
            txCausaCAGED.Text = .CausaRscCAGED
            Label25.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("CAGEDRES", txCausaCAGED.Text)
            txCausaHomologNet.Text = .CausaRscHomologNet
            Label43.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("TPAFHNET", txCausaHomologNet.Text)
            txTipoContrTRCT.Text = .TipoContrTRCT
            lblTipoContrTRCT.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("TPCTTRCT", txTipoContrTRCT.Text)

            ' When the exit reason is empty, only the text is cleared, and Label21 keeps whatever
            ' caption it already had.
            If .CodMotivoSaida <> "" Then
                txMotSaida.Text = .CodMotivoSaida
                Label21.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("MOTVOSAI", txMotSaida.Text)
            Else
                txMotSaida.Text = ""
            End If

            If .FimAvisoPrevio <> "" Then
                txDtFimAvi.Text = .FimAvisoPrevio
            Else
                txDtFimAvi.Text = ""
            End If

            txDtPagto.Text = .DataPagamento
            txDtResc.Text = .DataRescisao
            txDias.Text = CStr(.NroDiasAviso)
            txTServico.Text = CStr(.TempoServico)
            txAvosFV.Text = CStr(.AvosFeriasVenc)
            txAvosFP.Text = CStr(.AvosFeriasProp)
            txAvos13.Text = CStr(.Avos13Salario)

            llCompetResc = .CompetRescisao
            ' Competence is stored as a number such as 202403, and the mask shows it as 2024/03.
            txCompetResc.Text = VBLibrary.VB6Methods.Format6(llCompetResc, "####\/##", 0, 0)

            ldInIAqs = .DtInicPerAquisitivo
            DT.dtIniAqs = ldInIAqs
            ' The acquisition period is taken as one year from its start, for example 01/03/2020
            ' to 01/03/2021. The vested-vacation end date is derived from this value.
            ldFimAqs = VBLibrary.VB6VariantMethods.DateAdd6("yyyy", 1, ldInIAqs)
            txIniAqs.Text = ldInIAqs
            chkAvisoInd.Value = CInt(.AvisoIndenizado)

            ' Only cause codes 03 and 04 allow the discounted-notice option. For other causes it
            ' is forced off and locked, so a stale stored value is not shown.
            If txCausaResc.Text = "03" Or txCausaResc.Text = "04" Then
                chkAvisoIndDesc.Enabled = True
                chkAvisoIndDesc.Value = CInt(.IdRecMesAtu)
            Else
                chkAvisoIndDesc.Enabled = False
                chkAvisoIndDesc.Value = vbUnchecked
            End If

            txDiasFimCtr.Text = .DiasAteFimContrato

            chkRscComplem.Value = CInt(.Complementar)
            chkIdRecMesAnt.Value = CInt(.IdRecMesAnt)
            chkIdRefDissidio.Value = CInt(.IdRefDissidio)

            ' The two checkboxes are editable only for FGTS causes I, I1 to I4 and L, with spaces
            ' trimmed. Any other cause clears and locks them.
            If VB.Trim(txCausaFGTS.Text) = "I" Or VB.Trim(txCausaFGTS.Text) = "I1" Or VB.Trim(txCausaFGTS.Text) = "I2" Or VB.Trim(txCausaFGTS.Text) = "I3" Or VB.Trim(txCausaFGTS.Text) = "I4" Or VB.Trim(txCausaFGTS.Text) = "L" Then
                chkIdRecMesAnt.Enabled = True
                chkIdRefDissidio.Enabled = True
            Else
                chkIdRecMesAnt.Value = vbUnchecked
                chkIdRefDissidio.Value = vbUnchecked
                chkIdRecMesAnt.Enabled = False
                chkIdRefDissidio.Enabled = False
            End If

            ' CDbl on these texts is safe on the normal path because they were just filled with
            ' CStr of numeric properties. Any conversion error still goes to Trata_Erro.
            If CDbl(txAvosFV.Text) > 0 Then

                ' Avos beyond 12 move the period end forward by whole years. For example, 30 avos
                ' gives Fix(18 / 12) = 1, so the end is ldFimAqs plus 1 year. Twelve or fewer avos
                ' use ldFimAqs directly.
                If CDbl(txAvosFV.Text) > 12 Then
                    ldDifData = VB.Fix((CDbl(txAvosFV.Text) - 12) / 12)
                    lsDataX = VBLibrary.VB6VariantMethods.DateAdd6("yyyy", ldDifData, ldFimAqs)
                Else
                    lsDataX = ldFimAqs
                End If

                ' One day is subtracted so the period ends on the day before the anniversary, for
                ' example 01/03/2021 becomes 28/02/2021.
                ldDataFimPerAqs = VBLibrary.VB6VariantMethods.DateAdd6("d", -1, lsDataX)

                IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, DT.dtIniAqs, ldDataFimPerAqs)

                ' If a contract suspension falls inside the period, CR_f77DeterFimPerAqs returns a
                ' shifted end date through ldDataSuspContr, and that date replaces the computed
                ' one.
                If IdSuspContrato = 1 Then
                    liRet = CR77Lib.oModObj.CR_f77DeterFimPerAqs(DT.lCodPess, DT.dtIniAqs, ldDataFimPerAqs, ldDataSuspContr)
                    ldDataFimPerAqs = ldDataSuspContr
                End If

                ' Type 1 evaluates vested vacation. The resulting absence count is shown in
                ' txFaltasFV.
                txFaltasFV.Text = fAvalDireito(1, CDbl(txAvosFV.Text), ldDataFimPerAqs, DT.dtIniAqs)
            End If

            ' With indemnified notice, the proportional period runs through the notice days. For
            ' example, termination on 10/05 with 30 days gives 10/05 plus 29 days, which is 08/06.
            ' Without it, the period ends on the termination date.
            If chkAvisoInd.Value = vbChecked Then
                lsDataX = VBLibrary.VB6VariantMethods.DateAdd6("d", CDbl(txDias.Text) - 1, txDtResc.FormattedText)
            Else
                lsDataX = txDtResc.FormattedText
            End If

            If CDbl(txAvosFP.Text) > 0 Then
                ' Proportional vacation starts the day after the vested period ends. When no
                ' vested period was computed, it starts at the acquisition start instead. The
                ' suspension check result is kept in the IdSuspContrato field.
                If ldDataFimPerAqs <> "" Then
                    IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, CStr(VBLibrary.VB6VariantMethods.DateAdd6("d", 1, ldDataFimPerAqs)), lsDataX)
                    txFaltasFP.Text = fAvalDireito(2, CDbl(txAvosFP.Text), lsDataX, CStr(VBLibrary.VB6VariantMethods.DateAdd6("d", 1, ldDataFimPerAqs)))
                Else
                    IdSuspContrato = CR77Lib.oModObj.CR_f77VerifSuspContr(DT.lCodPess, DT.dtIniAqs, lsDataX)
                    txFaltasFP.Text = fAvalDireito(2, CDbl(txAvosFP.Text), lsDataX, DT.dtIniAqs)
                End If
            End If

            chkReposVaga.Value = CInt(.ReposVaga)
            txeDtHomologacao.Text = .DtHomologDissidio
            txCodSaque.Text = .CodigoSaque

            ' Must run before the reads below, because PartFolEsp, the calculation dates and all
            ' the average-calculation settings are read after this call.
            .BuscaInfFolhaResc()

            chkPartFolEsp.Value = CInt(.PartFolEsp)
            txeCompetInicial.Text = .DtIniCalcDesligado
            txeCompetFinal.Text = .DtFimCalcDesligado

            ' A stored 1 selects option 0 and a stored 2 selects option 1. Any other value leaves
            ' both options cleared. Setting an option fires its Click handler, which lfLoading
            ' keeps from marking the record as edited.
            If .ForCalcMed13 = 1 Then
                opForCalcMed13(0).Value = True
            ElseIf .ForCalcMed13 = 2 Then
                opForCalcMed13(1).Value = True
            Else
                opForCalcMed13(0).Value = False
                opForCalcMed13(1).Value = False
            End If

            ' This must come after the 13th-salary calculation option, because clicking
            ' opForCalcMed13(0) clears and disables these options and quantities. The quantities
            ' are filled only after option 0's Click has enabled their boxes.
            If .ForApurBase13 = 1 Then
                opForApurBase13(0).Value = True
                txQtdeMeses13.Text = CInt(.QtdeMeses13)
                txMaioresMeses13.Text = CInt(.MaioresMeses13)
            ElseIf .ForApurBase13 = 2 Then
                opForApurBase13(1).Value = True
            Else
                opForApurBase13(0).Value = False
                opForApurBase13(1).Value = False
            End If

            ' Same ordering rule as for the 13th salary: the vacation calculation option is set
            ' before its base options and quantities.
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
                txQtdeMesesFer.Text = CInt(.QtdeMesesFer)
                txMaioresMesesFer.Text = CInt(.MaioresMesesFer)
            ElseIf .ForApurBaseFer = 2 Then
                opForApurBaseFer(1).Value = True
            Else
                opForApurBaseFer(0).Value = False
                opForApurBaseFer(1).Value = False
            End If

            ' Unlike the other groups, the notice quantities belong to option 1, because that
            ' option's Click handler is the one that enables them.
            If .ForCalcMedAvPrv = 1 Then
                opForCalcMedAvPrv(0).Value = True
            ElseIf .ForCalcMedAvPrv = 2 Then
                opForCalcMedAvPrv(1).Value = True
                txQtdeMesesAvPrv.Text = CInt(.QtdeMesesAvPrv)
                txMaioresMesesAvPrv.Text = CInt(.MaioresMesesAvPrv)
            Else
                opForCalcMedAvPrv(0).Value = False
                opForCalcMedAvPrv(1).Value = False
            End If

            chkJorSemAfastCumpr.Value = CInt(.JorSemAfastCumpr)
            chkJorSabCumprSemAfast.Value = CInt(.JorSabCumprSemAfast)
            chkComprovNovoEmpr.Value = CInt(.ComprovNovoEmpr)
            chkDispCumprAvPrevio.Value = CInt(.DispCumprAvPrevio)
            chkContrTempoParcial.Value = CInt(.ContrTempoParcial)
            chkTipoTrabUrbanoRural.Value = CInt(.TipoTrabUrbanoRural)
            chkSalMesAntPago.Value = CInt(.SalMesAntPago)
            txESCausaESocial.Text = .ESCausaRscESocial
            lblCausaESocial.Caption = CR77Lib.oModObj.CR_fGetDescrCarac("TPRSESOC", txESCausaESocial.Text)

            ' Stored codes 0, 1, 2, 4, 5 and 6 map to list positions 0 to 5, and code 3 has no
            ' entry. An unmatched code leaves the previous selection in place.
            Select Case .ESTpAvisoPrevio
                Case 0
                    cbESTpAvisoPrevio.ListIndex = 0
                Case 1
                    cbESTpAvisoPrevio.ListIndex = 1
                Case 2
                    cbESTpAvisoPrevio.ListIndex = 2
                Case 4
                    cbESTpAvisoPrevio.ListIndex = 3
                Case 5
                    cbESTpAvisoPrevio.ListIndex = 4
                Case 6
                    cbESTpAvisoPrevio.ListIndex = 5
            End Select

            ' Codes 0 to 4 map to the same positions and code 9 maps to position 5. Any other code
            ' leaves the selection unchanged.
            Select Case .ESindCumprAvPrevio
                Case 0
                    cbESCumprParcialAvPrevio.ListIndex = 0
                Case 1
                    cbESCumprParcialAvPrevio.ListIndex = 1
                Case 2
                    cbESCumprParcialAvPrevio.ListIndex = 2
                Case 3
                    cbESCumprParcialAvPrevio.ListIndex = 3
                Case 4
                    cbESCumprParcialAvPrevio.ListIndex = 4
                Case 9
                    cbESCumprParcialAvPrevio.ListIndex = 5
            End Select

            txESTpAvisoPrevioObs.Text = .ESTpAvisoPrevioObs
            txeESDtRecebAviso.Text = .ESDtReciboAviso
            txeESDtFimQuarentena.Text = .ESDtFimQuarentena
            txESNrProcTrabalhista.Text = .ESNrProcTrabalhista
            txESNrAtestadoObito.Text = .ESNrAtestadoObito

            ' Codes 0 to 6 map to the same positions and code 99 maps to position 7.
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

            ' Codes 0 to 3 map to the same positions and code 9 maps to position 9.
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

        ' Weekday labels for the four dates are resolved against the employer schedule P_EmpHorar
        ' and the person's code.
        lblDiaSemIni.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtIniAvi.Text, DT.lCodPess)
        lblDiaSemFim.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtFimAvi.Text, DT.lCodPess)
        lblDiaSemPag.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtPagto.Text, DT.lCodPess)
        lblDiaSemRes.Caption = CR77Lib.oModObj.CR_f76GetDiaSemana(CR77Lib.P_EmpHorar, txDtResc.Text, DT.lCodPess)

        ' The record is marked as loaded, and Click handlers may now flag user edits.
        lfVerif = cTrue
        lfLoading = cFalse

        ' After a successful load the form always ends in view mode, whatever pOper was.
        CRTBAR1.CR_SetBarra("00022")

        lfModoEdicao = 0

        MousePointer = vbDefault
        Exit Sub

Trata_Erro:
        ' A return of 5 from CR_TrataErros resumes at the statement after the failing one, so the
        ' load continues with lfLoading still True. Any other return ends the load and restores
        ' the cursor and the flag.
        liRet = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Exibição da Tela")
        If liRet = 5 Then
            Resume Next
        End If

        lfLoading = cFalse
        MousePointer = vbDefault
        Exit Sub

        Resume
    End Sub

    ''' <summary>
    ''' Option 0 enables the 13th-salary month quantities, while option 1 clears and locks them.
    ''' </summary>
    Private Sub opForApurBase13_Click(ByRef Index As Short)

        If Index = 0 Then
            txQtdeMeses13.Enabled = True
            txMaioresMeses13.Enabled = True
        Else
            txQtdeMeses13.Text = ""
            txMaioresMeses13.Text = ""
            txQtdeMeses13.Enabled = False
            txMaioresMeses13.Enabled = False
        End If

        ' Outside a load and outside new-entry mode, any click moves the form to edit mode 2 and
        ' switches the toolbar to the same layout used for new entries.
        If Not lfLoading And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' Same rule for vacation: option 0 enables the month quantities, and option 1 clears and locks
    ''' them.
    ''' </summary>
    Private Sub opForApurBaseFer_Click(ByRef Index As Short)

        If Index = 0 Then
            txQtdeMesesFer.Enabled = True
            txMaioresMesesFer.Enabled = True
        Else
            txQtdeMesesFer.Text = ""
            txMaioresMesesFer.Text = ""
            txQtdeMesesFer.Enabled = False
            txMaioresMesesFer.Enabled = False
        End If

        If Not lfLoading And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If

    End Sub

    ''' <summary>
    ''' Option 0 resets the whole base group, clearing and disabling both base options and their
    ''' quantities. Option 1 only re-enables the base options, and the quantity boxes stay locked
    ''' until a base option is clicked.
    ''' </summary>
    Private Sub opForCalcMed13_Click(ByRef Index As Short)

        If Index = 0 Then
            opForApurBase13(0).Value = cFalse
            opForApurBase13(1).Value = cFalse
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

        If Not lfLoading And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' This group is the reverse of the base groups: option 1 enables the notice quantities, and
    ''' option 0 clears and locks them.
    ''' </summary>
    Private Sub opForCalcMedAvPrv_Click(ByRef Index As Short)

        If Index = 0 Then
            txQtdeMesesAvPrv.Text = ""
            txMaioresMesesAvPrv.Text = ""
            txQtdeMesesAvPrv.Enabled = False
            txMaioresMesesAvPrv.Enabled = False
        Else
            txQtdeMesesAvPrv.Enabled = True
            txMaioresMesesAvPrv.Enabled = True
        End If

        If Not lfLoading And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' Mirrors opForCalcMed13 for vacation: option 0 resets and locks the vacation base options and
    ''' quantities, and option 1 re-enables only the options.
    ''' </summary>
    Private Sub opForCalcMedFer_Click(ByRef Index As Short)

        If Index = 0 Then
            opForApurBaseFer(0).Value = cFalse
            opForApurBaseFer(1).Value = cFalse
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

        If Not lfLoading And lfModoEdicao <> 1 Then
            lfModoEdicao = 2
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

End Class
