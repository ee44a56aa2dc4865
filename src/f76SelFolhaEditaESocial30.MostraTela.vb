' Sets up and shows the folha selector screen. Form_Load connects the data objects, fills the
' three eSocial agreement-type combos, reads a days parameter and loads the user's companies. It
' then calls sMostraTela in one of two modes, chosen by SF.Edita. In insert mode sMostraTela
' clears the fields. Otherwise it reads the stored folha through oSelFol.MontaSet, copies its
' values and three parallel eSocial blocks into the controls, and calls sSetaBotoes to pick the
' frames and buttons for the folha type and mode. The lfLoading flag is raised while code fills
' controls, so optFerias_Click does not reset the toolbar; sMostraTela clears it both at its end
' and in its error handler.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Lantalia.P_Constantes
Imports VBLibrary.VB6Methods

Partial Friend Class f76SelFolhaEditaESocial30
    Inherits VBLibrary.VB6Form

    ' OBJETIVO
    '   Carregar o seletor de folha com os dados do usu rio
    Private Sub Form_Load() Handles MyBase.Load
        ' This runs before On Error is set, so a failure here is not caught by Deu_Erro.
        CR77Lib.setaHelpContextID(Me)
        On Error GoTo Deu_Erro

        CR_s76CenterForm(Me)

        Call CRTBAR1.CR_SetBarra("00022")
        ' Each data object gets the shared connection and database class from HSIS here, before
        ' any MontaSet call. sMostraTela relies on oSelFol being wired this way.
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        SetaConexao(oEmlCtrAvs.BDConexao)
        oEmlCtrAvs.BDClasse = HSIS.BDClasse
        SetaConexao(oSelFol.BD)
        oSelFol.TipoBanco = HSIS.BDClasse
        ' Marks the combo filling below as programmatic, so handlers that check lfLoading skip
        ' toolbar updates.
        lfLoading = True

        'ESSOCIAL
        SSTab2.TabVisible(2) = False
        ' Hides the tab at index 2 on these three tab controls when the form opens.
        SSTab5.TabVisible(2) = False
        SSTab8.TabVisible(2) = False

        ' The consolidated-folha and union name labels start empty; sMostraTela fills them only in
        ' view/edit mode.
        lblFolConsolidFolCompl.Caption = ""
        lblFolConsolidFolCompl1.Caption = ""
        lblFolConsolidFolCompl2.Caption = ""
        lblNomeSind.Caption = ""
        lblNomeSind1.Caption = ""
        lblNomeSind2.Caption = ""

        'ESocial
        cbTpAcordoConv.Clear()
        ' ItemData matches each entry's position (0 to 8). sMostraTela relies on this to map
        ' ESTpAcordo straight to ListIndex; for example, a stored 3 selects the "C - Convenção
        ' Coletiva" entry.
        cbTpAcordoConv.AddItem("0-Não se aplica")
        cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 0
        cbTpAcordoConv.AddItem("A - Acordo Coletivo de Trabalho (RGPS)")
        cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 1
        cbTpAcordoConv.AddItem("B - Legislação federal, estadual, municipal ou distrital")
        cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 2
        cbTpAcordoConv.AddItem("C - Convenção Coletiva de Trabalho (RGPS)")
        cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 3
        cbTpAcordoConv.AddItem("D - Sentença Normativa - Dissídio (RGPS)")
        cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 4
        cbTpAcordoConv.AddItem("E - Conversão de Licença Saúde em Acidente de Trabalho (RGPS)")
        cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 5
        cbTpAcordoConv.AddItem("F - Verbas de natureza salarial ou não salarial devidas após o desligamento")
        cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 6
        cbTpAcordoConv.AddItem("G - Antecipação de Diferenças de Acordo, Convenção ou Dissídio Coletivo")
        cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 7
        cbTpAcordoConv.AddItem("H - Recolhimento mensal de FGTS anterior ao início de obrigatoriedade dos eventos periódicos")
        cbTpAcordoConv.ItemData(cbTpAcordoConv.NewIndex) = 8
        cbTpAcordoConv.ListIndex = 0

        ' Same list as cbTpAcordoConv, for the second eSocial block. The three lists must keep the
        ' same order, or the index mapping in sMostraTela breaks.
        cbTpAcordoConv1.Clear()
        cbTpAcordoConv1.AddItem("0-Não se aplica")
        cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 0
        cbTpAcordoConv1.AddItem("A - Acordo Coletivo de Trabalho (RGPS)")
        cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 1
        cbTpAcordoConv1.AddItem("B - Legislação federal, estadual, municipal ou distrital")
        cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 2
        cbTpAcordoConv1.AddItem("C - Convenção Coletiva de Trabalho (RGPS)")
        cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 3
        cbTpAcordoConv1.AddItem("D - Sentença Normativa - Dissídio (RGPS)")
        cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 4
        cbTpAcordoConv1.AddItem("E - Conversão de Licença Saúde em Acidente de Trabalho (RGPS)")
        cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 5
        cbTpAcordoConv1.AddItem("F - Verbas de natureza salarial ou não salarial devidas após o desligamento")
        cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 6
        cbTpAcordoConv1.AddItem("G - Antecipação de Diferenças de Acordo, Convenção ou Dissídio Coletivo")
        cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 7
        cbTpAcordoConv1.AddItem("H - Recolhimento mensal de FGTS anterior ao início de obrigatoriedade dos eventos periódicos")
        cbTpAcordoConv1.ItemData(cbTpAcordoConv1.NewIndex) = 8
        cbTpAcordoConv1.ListIndex = 0

        ' Same list again, for the third eSocial block.
        cbTpAcordoConv2.Clear()
        cbTpAcordoConv2.AddItem("0-Não se aplica")
        cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 0
        cbTpAcordoConv2.AddItem("A - Acordo Coletivo de Trabalho (RGPS)")
        cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 1
        cbTpAcordoConv2.AddItem("B - Legislação federal, estadual, municipal ou distrital")
        cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 2
        cbTpAcordoConv2.AddItem("C - Convenção Coletiva de Trabalho (RGPS)")
        cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 3
        cbTpAcordoConv2.AddItem("D - Sentença Normativa - Dissídio (RGPS)")
        cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 4
        cbTpAcordoConv2.AddItem("E - Conversão de Licença Saúde em Acidente de Trabalho (RGPS)")
        cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 5
        cbTpAcordoConv2.AddItem("F - Verbas de natureza salarial ou não salarial devidas após o desligamento")
        cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 6
        cbTpAcordoConv2.AddItem("G - Antecipação de Diferenças de Acordo, Convenção ou Dissídio Coletivo")
        cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 7
        cbTpAcordoConv2.AddItem("H - Recolhimento mensal de FGTS anterior ao início de obrigatoriedade dos eventos periódicos")
        cbTpAcordoConv2.ItemData(cbTpAcordoConv2.NewIndex) = 8
        cbTpAcordoConv2.ListIndex = 0
        'ESSOCIAL FIM

        lfLoading = False

        ' Reads occurrence 1 of parameter 9. Retorno 0 means it was found, and its Valor becomes
        ' liDiasAntes. Any other Retorno falls back to 2 days.
        With oParFer
            SetaConexao(.BD)
            .NroParametro = 9
            .NroOcorPar = 1
            .TotalSet = False
            .MontaSet()
            If .Retorno = 0 Then
                liDiasAntes = .Valor
            Else
                liDiasAntes = 2
            End If
        End With

        Call oFAD.CR_fGetOpcaoModulo(9, 18, sCodUsrCtrAvs)

        ' Default status text; sMostraTela overwrites it with ABERTA or ENCERRADA when it loads a
        ' stored folha.
        lblStatus.Caption = "Aberta"

        ' Carrega as empresas do usu rio em uma lista
        Call sCarregaEmpresas()

        'Seleciona o modo de 'Editar'
        lfModoEdicao = 0
        ' Labels por Rubrica
        Me.Label3.Visible = False
        ' When SF.Edita is True the stored folha is loaded (operation 0). Otherwise the screen is
        ' cleared for insertion (operation 1), which also changes lfModoEdicao from 0 to 1.
        If SF.Edita Then
            Call sMostraTela(0)
        Else
            Call sMostraTela(1)
        End If
        Exit Sub

' Any error during loading shows a message and then unloads the form.
Deu_Erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Seleção de Folhas", 0)
        Call Unload6(Me)

    End Sub

    ' OBJETIVO
    '   Verificar se algu m deseja sair de programa
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
        ' Only asks when toolbar button 6 is enabled. On Yes it clicks that button and cancels the
        ' close, so the form stays open after saving. On No the unload goes ahead.
        If CRTBAR1.CR_BotaoAtivo(CType(6, CRToolBar80.crEnumTBBotoes)) Then
            If MsgBox6("Salva os dados?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Aviso") = vbYes Then
                CRTBAR1.CR_ClicaBotao(CType(6, CRToolBar80.crEnumTBBotoes))
                Cancel = True
            End If
        End If
    End Sub


    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        Me.MousePointer = vbHourglass
        On Error Resume Next

        Me.MousePointer = vbDefault
    End Sub


    ' OBJETIVO
    '   Mostrar a tela conforme o tipo de folha escolhido
    Private Sub optFerias_Click(ByRef Index As Short)


        ' Every change of the option resets liApropriada to -1.
        liApropriada = -1
        ' The clicked button's state decides the result. Option 0 checked gives lfCaracFl 3 and
        ' shows frVigFer. Option 1 checked gives lfCaracFl 4 and shows frVig. If the clicked
        ' button is unchecked, the opposite applies.
        If Index = 0 Then
            If optFerias(0).Value Then
                lfCaracFl = 3
                Me.frVig.Visible = False
                Me.frVigFer.Visible = True
            Else
                lfCaracFl = 4
                Me.frVig.Visible = True
                Me.frVigFer.Visible = False
            End If
        Else
            If optFerias(1).Value Then
                lfCaracFl = 4
                Me.frVig.Visible = True
                Me.frVigFer.Visible = False
            Else
                lfCaracFl = 3
                Me.frVig.Visible = False
                Me.frVigFer.Visible = True
            End If
        End If
        ' Only changes made by the user update the toolbar; changes made while lfLoading is set
        ' leave it alone.
        If Not lfLoading Then
            Call CRTBAR1.CR_SetBarra("00011")
        End If

    End Sub


    ' OBJETIVO
    '   Exibir a tela
    'PARÂMETROS
    '   1 - pOper - código da operação
    Private Sub sMostraTela(ByRef pOper As Short)

        On Error GoTo Deu_Erro

        Me.MousePointer = vbHourglass

        ' pOper 1 prepares a blank screen for a new folha. Any other value loads the folha
        ' identified by SF.
        Select Case pOper
            Case 1 'seta tela para inserir
                Me.CRTBAR1.CR_SetBarra("00011")
                ' The parameter button and the closing frame stay disabled until a stored folha is
                ' shown.
                Me.cmdSetaParam.Enabled = False
                Me.frEncerramento.Enabled = False
                lfModoEdicao = 1
                ' Labels por Rubrica
                Me.Label3.Visible = False

                Me.txeCompet.Enabled = True
                Me.txeDtIniVig.Enabled = True
                Me.cmdPlist(0).Enabled = True
                Me.frNormal.Visible = True
                Me.frFerias.Visible = False
                Me.txeDtFimVig.Enabled = True
                Me.txeDtPag.Enabled = True

                Me.txeCompet.Text = ""
                Me.txeTpFolha.Text = ""
                Me.txNomeFol.Text = ""
                Me.txeDtIniVig.Text = ""
                Me.txeDtFimVig.Text = ""
                Me.txeDtPag.Text = ""
                ' The value ends unchecked. Passing through checked forces a value change even
                ' when the box was already unchecked.
                Me.chkComplem.Value = vbUnchecked
                Me.chkComplem.Value = vbChecked
                Me.chkComplem.Value = vbUnchecked
                Me.txeDtIniVigOrig.Text = ""

                ' SetFocus needs an enabled control, which is why txeCompet is enabled above.
                Me.txeCompet.SetFocus()
            Case Else 'seta tela para visualização e/ou edição
                'Seleciona e monta o set de tela
                lfLoading = True
                ' The key comes from HSIS and SF. ValidFolha 0 and TotalSet False are set before
                ' MontaSet reads the record.
                With oSelFol
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodFolha = SF.CodFolha
                    .DataCompetencia = SF.Compet
                    .DtInicVigencia = SF.DtVigencia
                    .CaracFolha = SF.Carac
                    .ValidFolha = 0
                    .TotalSet = False
                    Call .MontaSet(P_EmpTpFolha)
                    'Verifica se o monta set ocorreu bem. Se estiver ok, monta tela
                    If .Retorno = 1 Then
                        Call oErr.CR_Msg(45, 16, "Exibição da Tela")
                    ElseIf .Retorno <= 1 Then

                        ' The fields that identify the folha are locked once it is loaded.
                        Me.txeCompet.Enabled = False    'agora as teclas apenas na inserção de folhas
                        Me.txeDtIniVig.Enabled = False
                        Me.txeDtFimVig.Enabled = False
                        Me.txeDtPag.Enabled = False
                        Me.cmdPlist(0).Enabled = False

                        'preencher os valores das variáveis publicas
                        llCompetencia = .DataCompetencia
                        Me.txeCompet.Text = llCompetencia
                        'Preenchendo com o código da folha
                        Me.txeTpFolha.Text = .CodFolha
                        ' Converts the folha code in txeTpFolha to an internal type number. The
                        ' number is kept in liTpIntFl and also in F_pclTipoFolha.
                        liTpIntFl = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, CType(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeTpFolha), String))
                        F_pclTipoFolha = liTpIntFl

                        lfCaracFl = .CaracFolha
                        F_pclCaracFolha = lfCaracFl

                        ' Gives PC_dDtIniVig a fixed date when it does not hold one, so CDate6 in
                        ' the comparison below does not fail.
                        If Not IsDate6(PC_dDtIniVig) Then
                            PC_dDtIniVig = "01/01/1901"
                        End If

                        ' Label3 shows only when all five key fields of the loaded folha equal the
                        ' PC_ values.
                        If .CodFolha = PC_sTpFolha And _
                                .DataCompetencia = PC_lCompetencia And _
                                .DtInicVigencia = CDate6(PC_dDtIniVig) And _
                                .CaracFolha = PC_iFolhaComplem And _
                                .ValidFolha = PC_iValidade Then
                            ' Labels por Rubrica
                            Me.Label3.Visible = True
                        Else
                            Me.Label3.Visible = False
                        End If

                        ' pOper 0 leaves the normal and vacation frames disabled. Note that
                        ' liApropriada, set inside sSetaBotoes, is replaced just below.
                        Call sSetaBotoes(liTpIntFl, lfCaracFl, 0)
                        PC_sTpFolApr = .CodFolhaAprop
                        FF_sTpFolApr = PC_sTpFolApr

                        ' liApropriada becomes True (-1) when CodFolhaAprop is filled, and False
                        ' (0) when it is empty.
                        If PC_sTpFolApr <> "" Then
                            liApropriada = True
                        Else
                            liApropriada = False
                        End If

                        ' A closed folha shows ENCERRADA with only option 1 enabled and selected;
                        ' an open folha shows the reverse.
                        PC_fFolhaFechada = .FolhaFechada
                        If PC_fFolhaFechada = True Then
                            Me.lblStatus.Caption = "ENCERRADA"
                            Me.optEncerra(0).Enabled = False
                            Me.optEncerra(1).Enabled = True
                            Me.optEncerra(1).Value = True
                        Else
                            Me.lblStatus.Caption = "ABERTA"
                            Me.optEncerra(0).Enabled = True
                            Me.optEncerra(1).Enabled = False
                            Me.optEncerra(0).Value = True
                        End If

                        ' Concatenating with "" turns each value into text, and a Nothing value
                        ' into an empty string.
                        Me.txeDtIniVig.Text = "" & .DtInicVigencia
                        Me.txeDtFimVig.Text = "" & .DtFimVigencia
                        Me.txeDtPag.Text = "" & .DataPagto

                        ' Decides which dates can be edited. Types 3 and 4 lock both dates. Type 2
                        ' with lfCaracFl 4 allows editing both. For example, type 2 with lfCaracFl
                        ' 3 falls to the Else branch and locks both, unless the CustomID and
                        ' user-level test re-enables the payment date.
                        If liTpIntFl = 3 Then
                            Me.txeDtFimVig.Enabled = False
                            Me.txeDtPag.Enabled = False
                        ElseIf liTpIntFl = 4 Then
                            Me.txeDtFimVig.Enabled = False
                            Me.txeDtPag.Enabled = False
                        ElseIf liTpIntFl = 2 And lfCaracFl = 4 Then
                            Me.txeDtFimVig.Enabled = True
                            Me.txeDtPag.Enabled = True
                        Else
                            Me.txeDtFimVig.Enabled = False
                            Me.txeDtPag.Enabled = False
                            If HSIS.CustomID = "CST0043" And HSIS.UsrNivel = 0 Then
                                Me.txeDtPag.Enabled = True
                            End If
                        End If

                        ' txeDtIniVigOrig is disabled when the complement box is unchecked, or
                        ' when it is checked and the type is neither 1 nor 3. Nothing in this
                        ' method re-enables it, so in other cases it keeps its previous state.
                        If Me.chkComplem.Value = vbUnchecked Or (Me.chkComplem.Value = vbChecked And (liTpIntFl <> 3 And liTpIntFl <> 1)) Then
                            Me.txeDtIniVigOrig.Enabled = False
                        End If

                        Me.txeDtIniVigOrig.Text = "" & .DataCompetComplem
                        '********************************
                        'ESOCIAL
                        '********************************
                        Me.txFolConsolidFolCompl.Text = .ESCodFolhaCons
                        ' The consolidated folha's name and start date (dd/mm/yyyy) are shown only
                        ' when a code is stored.
                        If .ESCodFolhaCons <> "" Then
                            Me.lblFolConsolidFolCompl.Caption = oREMObj.REM_fGetNomeTpFolha(txFolConsolidFolCompl.Text) & "  " & Format6(.ESInicVigenciaCons, "dd/mm/yyyy")
                        Else
                            Me.lblFolConsolidFolCompl.Caption = ""
                        End If

                        Me.txeDtAcordo.Text = .ESDtAcordo
                        Me.txeESDtEfAcConv.Text = .ESDtEfAcConv
                        Me.chkESremunSuc.Value = .ESremunSuc

                        Me.txeEScompAcConv.Text = .EScompAcConv
                        Me.txDescrSitGeradora.Text = .ESDscAcConv
                        ' Values 0 to 8 pick the matching combo entry. Any other value leaves the
                        ' previous selection, which is entry 0 right after Form_Load.
                        Select Case .ESTpAcordo
                            Case 0 : cbTpAcordoConv.ListIndex = 0
                            Case 1 : cbTpAcordoConv.ListIndex = 1
                            Case 2 : cbTpAcordoConv.ListIndex = 2
                            Case 3 : cbTpAcordoConv.ListIndex = 3
                            Case 4 : cbTpAcordoConv.ListIndex = 4
                            Case 5 : cbTpAcordoConv.ListIndex = 5
                            Case 6 : cbTpAcordoConv.ListIndex = 6
                            Case 7 : cbTpAcordoConv.ListIndex = 7
                            Case 8 : cbTpAcordoConv.ListIndex = 8
                        End Select
                        Me.txeESDtLei.Text = .ESDtLei
                        Me.txESNrLei.Text = .ESNrLei
                        Me.txeESDtEfLei.Text = .ESDtEfLei
                        Me.txCodSind.Text = .ESSindAcordo
                        ' The union name is looked up even when the code is empty.
                        Me.lblNomeSind.Caption = CR77Lib.oModObj.CR_fGetNomeSindicato(txCodSind.Text)

                        ' Second eSocial block. It mirrors the first, using fields with suffix 1.
                        Me.txFolConsolidFolCompl1.Text = .ESCodFolhaCons1
                        If .ESCodFolhaCons1 <> "" Then
                            Me.lblFolConsolidFolCompl1.Caption = oREMObj.REM_fGetNomeTpFolha(txFolConsolidFolCompl1.Text) & "  " & Format6(.ESInicVigenciaCons1, "dd/mm/yyyy")
                        Else
                            Me.lblFolConsolidFolCompl1.Caption = ""
                        End If

                        Me.txeDtAcordo1.Text = .ESDtAcordo1
                        Me.txeESDtEfAcConv1.Text = .ESDtEfAcConv1
                        Me.chkESremunSuc1.Value = .ESremunSuc1

                        Me.txeEScompAcConv1.Text = .EScompAcConv1
                        Me.txDescrSitGeradora1.Text = .ESDscAcConv1
                        Select Case .ESTpAcordo1
                            Case 0 : cbTpAcordoConv1.ListIndex = 0
                            Case 1 : cbTpAcordoConv1.ListIndex = 1
                            Case 2 : cbTpAcordoConv1.ListIndex = 2
                            Case 3 : cbTpAcordoConv1.ListIndex = 3
                            Case 4 : cbTpAcordoConv1.ListIndex = 4
                            Case 5 : cbTpAcordoConv1.ListIndex = 5
                            Case 6 : cbTpAcordoConv1.ListIndex = 6
                            Case 7 : cbTpAcordoConv1.ListIndex = 7
                            Case 8 : cbTpAcordoConv1.ListIndex = 8
                        End Select
                        Me.txeESDtLei1.Text = .ESDtLei1
                        Me.txESNrLei1.Text = .ESNrLei1
                        Me.txeESDtEfLei1.Text = .ESDtEfLei1
                        Me.txCodSind1.Text = .ESSindAcordo1
                        Me.lblNomeSind1.Caption = CR77Lib.oModObj.CR_fGetNomeSindicato(txCodSind1.Text)

                        ' Third eSocial block, using fields with suffix 2. Keep all three blocks
                        ' in step when changing one.
                        Me.txFolConsolidFolCompl2.Text = .ESCodFolhaCons2
                        If .ESCodFolhaCons2 <> "" Then
                            Me.lblFolConsolidFolCompl2.Caption = oREMObj.REM_fGetNomeTpFolha(txFolConsolidFolCompl2.Text) & "  " & Format6(.ESInicVigenciaCons2, "dd/mm/yyyy")
                        Else
                            Me.lblFolConsolidFolCompl2.Caption = ""
                        End If

                        Me.txeDtAcordo2.Text = .ESDtAcordo2
                        Me.txeESDtEfAcConv2.Text = .ESDtEfAcConv2
                        Me.chkESremunSuc2.Value = .ESremunSuc2

                        Me.txeEScompAcConv2.Text = .EScompAcConv2
                        Me.txDescrSitGeradora2.Text = .ESDscAcConv2
                        Select Case .ESTpAcordo2
                            Case 0 : cbTpAcordoConv2.ListIndex = 0
                            Case 1 : cbTpAcordoConv2.ListIndex = 1
                            Case 2 : cbTpAcordoConv2.ListIndex = 2
                            Case 3 : cbTpAcordoConv2.ListIndex = 3
                            Case 4 : cbTpAcordoConv2.ListIndex = 4
                            Case 5 : cbTpAcordoConv2.ListIndex = 5
                            Case 6 : cbTpAcordoConv2.ListIndex = 6
                            Case 7 : cbTpAcordoConv2.ListIndex = 7
                            Case 8 : cbTpAcordoConv2.ListIndex = 8
                        End Select
                        Me.txeESDtLei2.Text = .ESDtLei2
                        Me.txESNrLei2.Text = .ESNrLei2
                        Me.txeESDtEfLei2.Text = .ESDtEfLei2
                        Me.txCodSind2.Text = .ESSindAcordo2
                        Me.lblNomeSind2.Caption = CR77Lib.oModObj.CR_fGetNomeSindicato(txCodSind2.Text)
                        '********************************

                        oREMObj.REM_CodEmpTabela = P_EmpRubrica
                        ' The folha name lookup runs after REM_CodEmpTabela is set to
                        ' P_EmpRubrica. The consolidated-name lookups above ran with whatever
                        ' table was set before.
                        Me.txNomeFol.Text = oREMObj.REM_fGetNomeTpFolha(CType(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeTpFolha), String))

                        ' The parameter button is enabled only after a folha loads successfully.
                        Me.cmdSetaParam.Enabled = True
                    End If
                End With

                'Atribui valor False p/ lfLoading
                lfLoading = False
        End Select

        ' lfLoading is cleared above whatever MontaSet returned.
        Me.MousePointer = vbDefault

        Exit Sub

' Clears lfLoading and restores the pointer, so an error does not leave the form in loading state.
Deu_Erro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        lfLoading = False
        Me.MousePointer = vbDefault

    End Sub

    ' OBJETIVO
    '   Habilitar os botões vigentes para a conjunt o tipo/modo
    'PARÂMETROS
    '   1 - pFolha - tipo de folha
    '   2 - pModo - modo da folha (complementar, estorno, etc)
    '   3 - pOper - tipo de operação (inserir, apropriar)
    Private Sub sSetaBotoes(ByVal pFolha As Short, ByVal pModo As Short, ByVal pOper As Short)

        ' Only the view path in sMostraTela calls this method, always with pOper 0.
        Me.MousePointer = vbHourglass

        ' Type 2 uses the vacation layout. It remembers the code in lsTpFolApr, disables Aprop and
        ' SSTab4, and shows frFerias instead of frNormal.
        If pFolha = 2 Then
            lsTpFolApr = CType(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeTpFolha), String)
            Me.cmdAprop.Enabled = False
            Me.frNormal.Visible = False
            Me.frFerias.Visible = True
            SSTab4.Enabled = False

            ' pOper 1 unlocks the frame and preselects option 0. Any other operation leaves the
            ' frame locked.
            If pOper = 1 Then
                Me.optFerias(0).Value = True
                Me.frFerias.Enabled = True
            Else
                Me.frFerias.Enabled = False
            End If

            ' pModo 3 or 4 selects the matching option and date frame. Other modes leave the
            ' frames as they were.
            If pModo = 3 Then
                Me.optFerias(0).Value = True
                Me.frVig.Visible = False
                Me.frVigFer.Visible = True
            ElseIf pModo = 4 Then
                Me.optFerias(1).Value = True
                Me.frVig.Visible = True
                Me.frVigFer.Visible = False
            End If
        Else
            ' Every type other than 2 uses the normal layout with the frVig date frame.
            Me.frVig.Visible = True
            Me.frVigFer.Visible = False

            ' Only types 3 and 4 allow appropriation. They set liApropriada to 0; all other types
            ' set it to -1.
            If pFolha > 2 And pFolha < 5 Then
                Me.cmdAprop.Enabled = True
                liApropriada = 0
            Else
                Me.cmdAprop.Enabled = False
                liApropriada = -1
            End If

            Me.frNormal.Visible = True
            Me.frFerias.Visible = False

            ' pOper 1 starts with the complement box unchecked and the frame editable.
            If pOper = 1 Then
                Me.chkComplem.Value = vbUnchecked
                Me.frNormal.Enabled = True
            Else
                Me.frNormal.Enabled = False
            End If

            If pModo Then
                Me.chkComplem.Value = vbChecked
            Else
                Me.chkComplem.Value = vbUnchecked
            End If
            ' SSTab4 is usable only while the complement box is checked.
            If Me.chkComplem.Value = vbChecked Then
                SSTab4.Enabled = True
            Else
                SSTab4.Enabled = False
            End If
        End If

        Me.MousePointer = vbDefault

    End Sub

End Class
