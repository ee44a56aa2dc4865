' Reacts to clicks on the eSocial rubric edit form's combos, check boxes, option arrays and
' buttons. Most handlers call CRTBAR1.CR_SetBarra("00011") only when lfLoading is False, so values
' set by code while loading do not change the toolbar state. cbFilial_Click sets lfLoading itself,
' then refills the eSocial process fields from oRub for the chosen branch. The type and nature
' combos store their first letter in lsTpRub and lsNatRub and lock or unlock the dependent
' controls. The buttons open other forms, and cmdPLst_Click prepares the picklist PL1 for the
' button index before activating it.
Imports VBLibrary
Imports VBLibrary.VBRUN

Partial Friend Class f76RubricaEditaESocial30
    Inherits VBLibrary.VB6Form

#Region " ===== VB6 Declarations ===== "
#End Region

#Region "===== Variáveis Privadas ====="
#End Region

    ''' <summary>
    ''' Same guard as the other simple handlers: the toolbar update happens only outside loading.
    ''' </summary>
    Private Sub cbESINSSProc_Click() Handles cbESINSSProc.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub cbESIRRF_Click() Handles cbESIRRF.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub cbESIRRFProc_Click() Handles cbESIRRFProc.Click
        If Not lfLoading Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub cbFilial_Click() Handles cbFilial.Click
        If Not lfLoading Then
            ' Raising lfLoading here keeps the text and option changes below from running other
            ' handlers' toolbar update; it is lowered again at the end of this block.
            lfLoading = True
            With oRub
                .CodEmpresa = P_EmpRubrica
                .CodigoRubrica = txCodRub.Text
                .CodEmpLocal = HSIS.CodEmpresa
                ' The branch number comes from the ItemData of the selected list entry, not from
                ' its visible text.
                .NroFilLocal = cbFilial.ItemData(cbFilial.ListIndex)
                .MontaSetTabESocial()
                ' Retorno 0 takes the filled branch; any other value clears every process field
                ' and both INSS options.
                If .Retorno = 0 Then
                    ' A process type of 0 means no INSS process, so the number is emptied and
                    ' neither option is left selected.
                    If .ESTipoProcessoINSS = 0 Then
                        Me.txESProcINSS.Text = ""
                        Me.opESProcINSSContr(0).Value = False
                        Me.opESProcINSSContr(1).Value = False
                    Else
                        Me.txESProcINSS.Text = .ESNroProcessoINSS()
                        ' A value of 1 selects option 0; any other value selects option 1.
                        If .ESExtDecProcessoINSS() = 1 Then
                            Me.opESProcINSSContr(0).Value = True
                        Else
                            Me.opESProcINSSContr(1).Value = True
                        End If
                    End If
                    Me.txESProcIRRF.Text = .ESNroProcessoIRRF
                    Me.txESProcFGTS.Text = .ESNroProcessoFGTS
                    Me.txESProcContrSind.Text = .ESNroProcessoSIND
                Else ' Retorno = CR_Failure
                    Me.txESProcIRRF.Text = ""
                    Me.txESProcINSS.Text = ""
                    Me.opESProcINSSContr(0).Value = False
                    Me.opESProcINSSContr(1).Value = False
                    Me.txESProcFGTS.Text = ""
                    Me.txESProcContrSind.Text = ""
                End If
            End With
            lfLoading = False
        End If
    End Sub

    Private Sub cbNatRub_Click() Handles cbNatRub.Click
        ' This is stored even while loading, so lsNatRub always matches the selection; an item
        ' whose text starts with "G" gives "G".
        lsNatRub = Strings.Left(cbNatRub.List(cbNatRub.ListIndex), 1)
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
            ' Nature "G" disables cmdFolhas and fixes priority at 0; "F" only fixes priority; any
            ' other nature unlocks both.
            If lsNatRub = "G" Then
                cmdFolhas.Enabled = False
                txPrior.Text = 0
                txPrior.Enabled = False
            ElseIf lsNatRub = "F" Then
                txPrior.Text = 0
                txPrior.Enabled = False
            Else
                cmdFolhas.Enabled = True
                txPrior.Enabled = True
            End If
            ' This overrides the cmdFolhas state set above. With the next check, cmdFolhas ends
            ' enabled only when chkHabil is 1 and lfModoEdicao is not 1, whatever the nature.
            If chkHabil.Value = 1 Then
                cmdFolhas.Enabled = True
            Else
                cmdFolhas.Enabled = False
            End If
            If lfModoEdicao = 1 Then
                cmdFolhas.Enabled = False
            End If
            ' Both branches enable frEnqRFx; only a nature other than "F" also forces opVigRFx(0)
            ' on.
            If lsNatRub = "F" Then
                frEnqRFx.Enabled = True
            Else
                frEnqRFx.Enabled = True
                opVigRFx(0).Value = True

            End If
        End If
    End Sub

    Private Sub cbTpRub_Click() Handles cbTpRub.Click
        ' Like lsNatRub, lsTpRub is updated even during loading and holds only the first character
        ' of the item.
        lsTpRub = Strings.Left(cbTpRub.List(cbTpRub.ListIndex), 1)
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
            ' Type "B" fixes priority at 0, forces and locks the nature on the first entry,
            ' disables cmdPlst(1) and relabels chkAss(0).
            If lsTpRub = "B" Then
                txPrior.Text = 0
                txPrior.Enabled = False
                cbNatRub.ListIndex = 0
                cbNatRub.Enabled = False
                cmdPlst(1).Enabled = False
                chkAss(0).Caption = "Base Parcial em Folha Complementar ?"
            Else
                txPrior.Enabled = True
                cbNatRub.Enabled = True
                cmdPlst(1).Enabled = True
                chkAss(0).Caption = "Cálculo Complementar Automático ?"
            End If
            ' Only types "A" and "B" may use the informative frame; other types have both options
            ' cleared before the frame is disabled.
            If lsTpRub = "A" Or lsTpRub = "B" Then
                Me.frESInformativa.Enabled = True
            Else
                opESInformativa(0).Value = False
                opESInformativa(1).Value = False
                Me.frESInformativa.Enabled = False
            End If
        End If
    End Sub

    Private Sub chkAlimFator_Click() Handles chkAlimFator.Click
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkAlimVlUnit_Click() Handles chkAlimVlUnit.Click
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    ''' <summary>
    ''' Only Index 1 drives the opRateio group. Checking it enables all eight options and selects
    ''' option 0. Unchecking disables and clears all eight and empties txRubrBase. The toolbar
    ''' update below applies to every index.
    ''' </summary>
    Private Sub chkAss_Click(ByRef Index As Short)
        If Index = 1 Then
            If chkAss(1).Value = 1 Then
                Me.opRateio(0).Enabled = True
                Me.opRateio(1).Enabled = True
                Me.opRateio(2).Enabled = True
                Me.opRateio(3).Enabled = True
                Me.opRateio(0).Value = True
                Me.opRateio(4).Enabled = True
                Me.opRateio(5).Enabled = True
                Me.opRateio(6).Enabled = True
                Me.opRateio(7).Enabled = True
            Else
                Me.opRateio(0).Enabled = False
                Me.opRateio(1).Enabled = False
                Me.opRateio(2).Enabled = False
                Me.opRateio(3).Enabled = False
                Me.opRateio(4).Enabled = False
                Me.opRateio(5).Enabled = False
                Me.opRateio(6).Enabled = False
                Me.opRateio(7).Enabled = False
                Me.opRateio(0).Value = False
                Me.opRateio(1).Value = False
                Me.opRateio(2).Value = False
                Me.opRateio(3).Value = False
                Me.opRateio(4).Value = False
                Me.opRateio(5).Value = False
                Me.opRateio(6).Value = False
                Me.opRateio(7).Value = False
                Me.txRubrBase.Text = ""
            End If
        End If
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkDivCHDia_Click() Handles chkDivCHDia.Click
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkESRep13S_Click() Handles chkESRep13S.Click
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkESRepDSR_Click() Handles chkESRepDSR.Click
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkESRepFerias_Click() Handles chkESRepFerias.Click
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkESRepResc_Click() Handles chkESRepResc.Click
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkHabil_Click() Handles chkHabil.Click
        ' Besides loading, edit mode 1 also suppresses the toolbar update for this box.
        If lfLoading = False AndAlso lfModoEdicao <> 1 Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub

    Private Sub chkImp_Click(ByRef Index As Short)

        ' liOpcImp is recomputed from all three boxes on every click, even during loading.
        liOpcImp = fGetOpcImp() 'Guarda a opcao de impressao 
        If lfLoading = False Then
            CRTBAR1.CR_SetBarra("00011")
        End If
    End Sub


    ''' <summary>
    ''' Unlike most handlers here, this one ignores lfLoading and does not touch the toolbar.
    ''' </summary>
    Private Sub chkImprime_Click() Handles chkImprime.Click
        If chkImprime.Value = 1 Then
            Me.frOpImp.Enabled = True
            chkImp(0).Enabled = True
            chkImp(1).Enabled = True
            chkImp(2).Enabled = True
        Else
            Me.frOpImp.Enabled = False
            chkImp(0).Enabled = False
            chkImp(1).Enabled = False
            chkImp(2).Enabled = False
            Me.chkImp(0).Value = 0
            Me.chkImp(1).Value = 0
            Me.chkImp(2).Value = 0
        End If
        ' Reset in both branches, so after checking chkImprime liOpcImp stays 0 until a chkImp
        ' click recomputes it.
        liOpcImp = 0
    End Sub

    Private Sub cmdAjustePrior_Click() Handles cmdAjustePrior.Click
        ' Pending edits are settled first: Yes clicks save, No clicks undo, so the priority form
        ' never opens over unsaved changes.
        If CRTBAR1.CR_BotaoAtivo(CRToolBar80.crEnumTBBotoes.crBOTSALVAR) = True Then
            If VB6Methods.MsgBox6("Salva os dados?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBOTSALVAR)
            Else
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crBOTDESFAZER)
            End If
        End If

        Me.MousePointer = MousePointerConstants.vbHourglass

        ' Opened modeless, so the pointer goes back to default at once.
        f76RubricaAjustaPrioridade.Show(0, Nothing)

        Me.MousePointer = MousePointerConstants.vbDefault
    End Sub

    Private Sub cmdBases_Click() Handles cmdBases.Click
        Me.MousePointer = MousePointerConstants.vbHourglass

        ' Opened modal, so the hourglass stays until f76RubricaBases is closed.
        f76RubricaBases.Show(1, Nothing)

        Me.MousePointer = MousePointerConstants.vbDefault
    End Sub

    Private Sub cmdFolhas_click() Handles cmdFolhas.Click
        Me.MousePointer = MousePointerConstants.vbHourglass

        f76RubricaVincFolha.Show(1, Nothing)
        ' Pending window messages are processed after the modal form closes and before the pointer
        ' is restored.
        Call VB6Methods.DoEvents6()

        Me.MousePointer = MousePointerConstants.vbDefault

    End Sub

    Private Sub cmdIncidencias_Click() Handles cmdIncidencias.Click
        Me.MousePointer = MousePointerConstants.vbHourglass

        f76RubricaIncidentes.Show(1, Nothing)
        Call VB6Methods.DoEvents6()

        Me.MousePointer = MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Index selects the picklist configuration. Tipo defaults to crPLData and Indice keeps Index
    ''' so the caller can tell which button asked. An Index outside 0 to 59 activates PL1 with only
    ''' these base settings.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim SQL As String = ""

        Me.MousePointer = MousePointerConstants.vbHourglass

        With PL1
            .DBClasse = HSIS.BDClasse
            Call SetaConexao(.DBConexao)
            .Tipo = CRPLst80.crEnumTipoPickList.crPLData
            .Indice = Index

            Select Case Index
                Case 0 'Rubrica eSocial
                    ' Cases 0, 2 and 3 switch to crPLSql and pass a keyword in Sql instead of a
                    ' table and filter.
                    .Tipo = CRPLst80.crEnumTipoPickList.crPLSql
                    .Titulo = "Rubrica eSocial"
                    .Sql = "RBSOCIAL"

                Case 1 'Regras
                    .Titulo = "Regras"
                    .Campo1 = "regCodRegra"
                    .Campo2 = "regDenominacao"
                    .Sql = "REM_REGRA WHERE regTipo is NULL or regTipo<>1"
                    .SqlOrdCod = "ORDER BY regCodRegra ASC"
                    .SqlOrdAlfa = "ORDER BY regDenominacao ASC"

                Case 2 'Vínculo
                    .Tipo = CRPLst80.crEnumTipoPickList.crPLSql
                    .Titulo = "Rubrica: vínculo"
                    .Sql = "VINCULO"
                Case 3 'Tp de Referências
                    .Tipo = CRPLst80.crEnumTipoPickList.crPLSql
                    .Titulo = "Rubrica: referência"
                    .Sql = "TPREFER"

                Case 4 'Rubricas Base
                    .Titulo = "Rubricas Base"
                    .Campo1 = "rubCodigoRubrica"
                    .Campo2 = "rubDenominacao"
                    ' Single quotes in P_EmpRubrica are doubled before being placed in the
                    ' literal, so "A'B" becomes "A''B". Only base rubrics ("B") with rubHabilitada
                    ' 0 or null are listed.
                    SQL = "RUBRICA WHERE rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "' AND rubTipo='B' AND (rubHabilitada=0 OR rubHabilitada is null)"
                    .Sql = SQL
                    .SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
                    .SqlOrdAlfa = "ORDER BY rubDenominacao ASC"

                Case 5 'Rubricas 
                    .Tipo = CRPLst80.crEnumTipoPickList.crPLData
                    .Titulo = "Rubricas"
                    .TituloCol1 = "Código"
                    .TituloCol2 = "Tipo"
                    .TituloCol3 = "Denominação"
                    .Campo1 = "rubCodigoRubrica"
                    .Campo2 = "rubTipo"
                    .Campo3 = "rubDenominacao"
                    ' Lists every rubric type of the company, with rubTipo as a second column,
                    ' subject to the same rubHabilitada filter.
                    SQL = "RUBRICA WHERE rubCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                    SQL = SQL & " AND (rubHabilitada=0 or rubHabilitada is Null)"
                    .Sql = SQL
                    .SqlOrdCod = "ORDER BY rubCodigoRubrica ASC"
                    .SqlOrdAlfa = "ORDER BY rubDenominacao ASC"

                ' Every index from 6 to 59 gets the same process list; Indice alone tells the
                ' buttons apart.
                Case 6 To 59 'processos
                    .Tipo = CRPLst80.crEnumTipoPickList.crPLData
                    .Titulo = "Processos"
                    .Campo1 = "eprTpProcesso"
                    .Campo2 = "eprNrProcesso"
                    .TituloCol1 = "Tipo"
                    .TituloCol2 = "Nro Processo"
                    ' The process list is filtered by HSIS.CodEmpresa, the local company, while
                    ' the rubric lists use P_EmpRubrica.
                    SQL = "ESO_PROCESSO_ESOCIAL WHERE eprCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
                    SQL = SQL & "AND eprHabilitado <> 1 "
                    .Sql = SQL
                    .SqlOrdCod = "ORDER BY eprNrProcesso ASC"
                    ' Both sort choices order by process number, so the alphabetical sort gives
                    ' the same order as the code sort.
                    .SqlOrdAlfa = "ORDER BY eprNrProcesso ASC"
            End Select

            .Ativa()

        End With
    End Sub


    ''' <summary>
    ''' Each box adds its own bit: box 0 adds 1, box 1 adds 2 and box 2 adds 4. With boxes 0 and 2
    ''' checked the result is 1 + 0 + 4 = 5, and any box combination gives a distinct total from 0
    ''' to 7.
    ''' </summary>
    Private Function fGetOpcImp() As Short
        'Descricao:.. Devolve a soma das Opcoes de impressao selecionadas 
        Dim Imp1 As Short
        Dim Imp2 As Short
        Dim Imp3 As Short
        Dim Imp As Short
        Dim TotalImp As Short
        '****************** Guarda as opcoes de impressao *****************
        If chkImp(0).Value Then Imp1 = 1 Else Imp1 = 0
        ' Any nonzero Value counts as checked here.
        If chkImp(1).Value Then Imp2 = &H2 Else Imp2 = 0
        If chkImp(2).Value Then Imp3 = &H4 Else Imp3 = 0
        Imp = Imp1 + Imp2
        TotalImp = Imp + Imp3
        fGetOpcImp = TotalImp

    End Function

    Private Sub cmdGrupoRubricas_Click() Handles cmdGrupoRubricas.Click
        Me.MousePointer = MousePointerConstants.vbHourglass
        'Para não apresentar o cadastro de usuário 
        F_REM.F_OrigemCadRubricas = True
        ' f76Grupos opens modeless, so the pointer is restored right after it appears.
        f76Grupos.Show(0, Nothing)

        Call VB6Methods.DoEvents6()

        Me.MousePointer = MousePointerConstants.vbDefault

    End Sub
End Class
