' Drives an accounting report form whose print or CSV export is governed by filter tabs, a
' payroll-sheet grid and report option buttons. Form_Load builds the filter table vFiltros and has
' B_FiltrosDemIndiv fill each tab, with bLoad suppressing reloads from click handlers meanwhile.
' Tab clicks, list clicks, the group picklist and the competence field keep reloading dependent
' tabs. Grid rows count as selected only when column 3 holds picOk's picture, and
' sCarregaVetorFolha copies that state into a module-level vector. The IMPRIME button validates
' all of this, turns the options into report formulas and a selection formula, then picks the
' report file and prints or exports.
Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Partial Friend Class f77DemonstrContblIndiv
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Save-as dialog shown only in the export path of IMPRIME; its FileName becomes the export
    ''' target.
    ''' </summary>
    Private oCmDialog As New VBLibrary.VB6CommonDialog

    ''' <summary>
    ''' Replaced by a fresh instance in Form_Load before any formula is set.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    ''' <summary>
    ''' Filter table from fMontaEstruturaFiltros, walked from 1 to UBound6; each entry carries
    ''' Index, Dados (filter type), Empresa and Grupo flags.
    ''' </summary>
    Private vFiltros() As TEstruturaFiltros
    ''' <summary>
    ''' Set by sAjustaControles and not read again here.
    ''' </summary>
    Private iIdxBanco As Short

    ''' <summary>
    ''' Tab index of the sheet filter, set by sAjustaControles; values above -1 mean a sheet tab
    ''' exists, and printing only happens in that case.
    ''' </summary>
    Private iIdxFolha As Short
    Private iIdxRubri As Short
    ''' <summary>
    ''' Count of selected sheets seen on the last type 10 or 11 tab click, compared with the current
    ''' count there.
    ''' </summary>
    Private iQtdFolha As Short
    ''' <summary>
    ''' True while Form_Load fills the tabs, so ChkHabilitado_Click and lstDados_Click do not
    ''' trigger reloads during population.
    ''' </summary>
    Private bLoad As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        OptOrdem = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {OptOrdem_000, OptOrdem_001})
        optRel2 = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optRel2_000, optRel2_001})
        optRel = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optRel_001, optRel_000})
        txtCodGrupo = New VB6ControlArray(Of VB6TextBox)(New VB6TextBox() {txtCodGrupo_002, txtCodGrupo_001})
        cmdPLst = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdPLst_002, cmdPLst_001})
        lblDenominacaoGrupo = New VB6ControlArray(Of VB6Label)(New VB6Label() {lblDenominacaoGrupo_002, lblDenominacaoGrupo_001})
        optQbr = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optQbr_004, optQbr_003, optQbr_002, optQbr_001, optQbr_000})
        fraDados = New VB6ControlArray(Of VB6Frame)(New VB6Frame() {fraDados_000})
        chkHabilitado = New VB6ControlArray(Of VB6CheckBox)(New VB6CheckBox() {chkHabilitado_000})
        lblGrupo = New VB6ControlArray(Of VB6Label)(New VB6Label() {lblGrupo_001})
        lstDados = New VB6ControlArray(Of VB6CheckedListBox)(New VB6CheckedListBox() {lstDados_000})
        cmdTodDes = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdTodDes_000})
        cmdTodSel = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdTodSel_000})
        lblDados = New VB6ControlArray(Of VB6Label)(New VB6Label() {lblDados_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Ticking a tab's checkbox reloads that tab's data, except during Form_Load.
    ''' </summary>
    Private Sub ChkHabilitado_Click(ByRef Index As Short)
        If bLoad = False Then B_FiltrosDemIndiv.sCarregaDadosNovo(Me, vFiltros, Index, vFiltros(Index).Dados, iIdxFolha, bLoad)
    End Sub

    Private Sub chkRelPadr_Click() Handles chkRelPadr.Click

        ' The fourth break option, optQbr(3), is usable only while the standard report box is
        ' ticked.
        If chkRelPadr.Value = VBRUN.CheckBoxConstants.vbChecked Then
            optQbr(3).Enabled = True
        Else
            optQbr(3).Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Sets up the shared picklist PL1 and opens it; the choice returns in PL1_Change with the same
    ''' Indice, which also restores the hourglass (or PL1_TrapError does on failure).
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
        PL1.DBConexao = CR77LibLogin.HSIS.BDConexao
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crENUMTipoFixo
        PL1.Indice = Index

        Select Case Index
        Case 1
            PL1.Titulo = "Grupamento"
            PL1.Campo1 = "grpCodGrupo"
            PL1.Campo2 = "grpDenominacao"
            PL1.Sql = "GRUPO"
            PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
            PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
        Case 2

            PL1.Titulo = "Plano Contas"
            PL1.Campo1 = "tplCodPlanoContas"
            PL1.Campo2 = "tplDenominacao"
            ' The chart-of-accounts list is limited to the company's plan and to plans whose
            ' enabled flag is 0 or null.
            PL1.Sql = "TIPO_PLANO WHERE tplCodEmpresa='" & CR77Lib.P_EmpPlnContbl & "' AND (tplHabilitado = 0 OR tplHabilitado Is Null)"
            PL1.SqlOrdAlfa = "ORDER BY tplDenominacao ASC"
            PL1.SqlOrdCod = "ORDER BY tplCodPlanoContas ASC"
        End Select

        PL1.Ativa()

    End Sub

    ''' <summary>
    ''' On the sheet tab, clears the check picture in column 3 of every row with a column 0 code,
    ''' starting at row 1 so the header row is skipped, then rebuilds the sheet vector; on any other
    ''' tab it unchecks every list item.
    ''' </summary>
    Private Sub cmdTodDes_Click(ByRef Index As Short)

        Dim m As Short
        If (iIdxFolha = Index) Then
            For m = 1 To (msfFolha.Rows - 1)
                msfFolha.Row = m
                msfFolha.Col = 0
                If msfFolha.Text <> "" Then
                    msfFolha.Col = 3
                    msfFolha.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                End If
            Next
            B_FiltrosDemIndiv.sCarregaVetorFolha(Me)
        Else
            B_FiltrosDemIndiv.sMarcaDesmarcaTodos(lstDados(Index), False)
        End If

    End Sub

    ''' <summary>
    ''' Mirror of cmdTodDes_Click: puts picOk's picture in every filled row, or checks every list
    ''' item on other tabs.
    ''' </summary>
    Private Sub cmdTodSel_Click(ByRef Index As Short)

        Dim m As Short
        If (iIdxFolha = Index) Then
            For m = 1 To (msfFolha.Rows - 1)
                msfFolha.Row = m
                msfFolha.Col = 0
                If msfFolha.Text <> "" Then
                    msfFolha.Col = 3
                    msfFolha.CellPicture = picOk.Picture
                End If
            Next
            B_FiltrosDemIndiv.sCarregaVetorFolha(Me)
        Else
            B_FiltrosDemIndiv.sMarcaDesmarcaTodos(lstDados(Index), True)
        End If
    End Sub

    ''' <summary>
    ''' Toolbar handler; only SAI and IMPRIME act. IMPRIME checks, in order, plan, competence,
    ''' selected sheets and group code, and each failure shows a message and leaves through End
    ''' Select to the pointer reset.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Dim bFlag As Boolean
        ' Any runtime error, including one from the save dialog, goes to TrataErro.
        On Error GoTo TrataErro

        Dim lIdx As Short
        Dim iResp As Short
        Dim sSQL As String

        sSQL = ""

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
            Case "EXCLUI"
            Case "EDITA"
            Case "SALVA"
            Case "CANCELA"
            Case "IMPRIME"

                Call CR_s77SetRPreviewDim(Report1, Me.Caption)

                If Trim(txtCodGrupo(2).Text) = "" Then
                    VB6Methods.MsgBox6("Selecione o plano de Contas!", MsgBoxStyle.Critical, "Crítica")
                    txtCodGrupo(2).SetFocus()
                    Exit Select
                End If

                ' CR_fValidaCompetencia returns True for a bad value, so True means show the
                ' error.
                If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetencia)) Then
                    MsgBox("Competência inválida ou faltando!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso")
                    TabStrip1.SelectedItem = TabStrip1.Tabs(iIdxFolha)
                    mskCompetencia.SetFocus()
                Else
                    If B_FiltrosDemIndiv.fQtdVetorFolha() < 1 Then
                        MsgBox("Nenhuma folha selecionada!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso")
                        TabStrip1.SelectedItem = TabStrip1.Tabs(iIdxFolha)
                        Exit Select
                    Else
                        ' Val of a blank or non-numeric code is 0, so either one blocks printing
                        ' and moves to the rubric tab.
                        If Val(txtCodGrupo(1).Text) = 0 Then

                            iResp = oErr.CR_Msg(126, 16, "Crítica")
                            TabStrip1.SelectedItem = TabStrip1.Tabs(iIdxRubri)
                            txtCodGrupo(1).SetFocus()
                            Exit Select
                        End If
                        ' The company formula goes into slot 0 only when the first break option is
                        ' chosen.
                        If optQbr(0).Value Then
                            Report1.SetFormula("CodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'", 0)
                        End If
                        With oCmDialog
                            If chkExporta.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                .DialogTitle = "Salva como"
                                .InitDir = CR77LibLogin.HSIS.DiretorioTemp
                                .Filter = "(*.csv)|*.csv"
                                .FileName = "RelContabil"
                                ' With CancelError set, cancelling the dialog raises an error, so
                                ' printing stops in TrataErro instead of exporting to an empty
                                ' name.
                                .CancelError = True
                                .Action = 2 'No VB6 ActionSave
                            End If
                        End With

                        ' Each option group passes the position of its selected button as a
                        ' formula; choosing optQbr(2), for example, sends "OptQbr = 2" in slot 1.
                        For lIdx = 0 To (optQbr.Count - 1)
                            If optQbr(lIdx).Value Then
                                Call Report1.SetFormula("OptQbr = " & CStr(lIdx), 1)
                                Exit For
                            End If
                        Next lIdx

                        For lIdx = 0 To (optRel.Count - 1)
                            If optRel(lIdx).Value Then
                                Call Report1.SetFormula("OptRel = " & CStr(lIdx), 2)
                                Exit For
                            End If
                        Next lIdx

                        For lIdx = 0 To (OptOrdem.Count - 1)
                            If OptOrdem(lIdx).Value Then
                                Call Report1.SetFormula("OptOrd = " & CStr(lIdx), 3)
                                Exit For
                            End If
                        Next lIdx
                        ' The title names the analytic-by-account report only when optRel2(1) and
                        ' optQbr(4) are both selected; otherwise it is the per-employee analytic
                        ' or the synthetic title.
                        If optRel2(1).Value = False Or optQbr(4).Value = False Then
                            Call Report1.SetFormula("Titulo = 'Relatório Contabil - " & If(optRel(0).Value, "Analítico por Colaborador", "Sintético") & "'", 4)
                        Else
                            Call Report1.SetFormula("Titulo = 'Relatório Contabil - " & If(optRel(0).Value, "Analítico por Conta Contábil", " ") & "'", 4)
                        End If
                        ' Sends the checkbox value, so a ticked box gives "OptExp = 1".
                        Call Report1.SetFormula("OptExp = " & CStr(chkExporta.Value), 5)

                        sSQL = ""

                        ' The selection formula is the concatenation of each filter's fragment,
                        ' built from that filter's type.
                        For lIdx = 1 To VB6ArrayMethods.UBound6(vFiltros, 1)
                            sSQL = sSQL & B_FiltrosDemIndiv.fMontaFiltroRelatNovo(Me, vFiltros, vFiltros(lIdx).Dados, iIdxFolha)
                        Next

                        ' If no filter is of type 10, the sheet fragment is added below so the
                        ' chosen sheets always restrict the report.
                        For lIdx = 1 To VB6ArrayMethods.UBound6(vFiltros, 1)
                            If vFiltros(lIdx).Dados = 10 Then
                                bFlag = True
                                Exit For
                            End If
                        Next

                        ' Adiciona o filtro da folha
                        If (Not bFlag) And (iIdxFolha > -1) Then
                            sSQL = sSQL & B_FiltrosDemIndiv.fMontaFiltroRelatNovo(Me, vFiltros, 10, iIdxFolha)
                        End If

                        Call Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

                        Report1.SelectionFormula = sSQL

                        If chkExporta.Value = VBRUN.CheckBoxConstants.vbChecked Then
                            Report1.Destination = CRRelMgr80.crExpDestinationType.crDestinationFile
                            Report1.PrintFileName = oCmDialog.FileName
                            Report1.PrintFormatType = CRRelMgr80.crExpFormatType.crFTTextoCSV
                        End If

                        ' Without a sheet tab nothing is printed or exported, though formulas were
                        ' already set.
                        If iIdxFolha > -1 Then

                            ' Report file choice: optRel2(1) off gives rrdmct (rrdmct_CYRELIN for
                            ' CST0215 with the first optRel and no standard report); optRel2(1) on
                            ' gives rrdmcc, or rrdmcs when optQbr(4) is also chosen.
                            If Me.optRel2(1).Value = False Then
                                If CR77LibLogin.HSIS.CustomID = "CST0215" And optRel.Item(0).Value = True And Me.chkRelPadr.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                                    Report1.ReportFileName = CR_f76MontaNomeExterno("rrdmct_CYRELIN", False, 0)
                                Else
                                    Report1.ReportFileName = CR_f76MontaNomeExterno("rrdmct", False, 0)
                                End If

                            ElseIf optQbr(4).Value = False Then
                                Report1.ReportFileName = CR_f76MontaNomeExterno("rrdmcc", False, 0)
                            Else
                                Report1.ReportFileName = CR_f76MontaNomeExterno("rrdmcs", False, 0)
                            End If

                            If chkExporta.Value = VBRUN.CheckBoxConstants.vbChecked Then
                                ' Export and print each report failure through CR_ExibeErros using
                                ' the manager's own error code and message.
                                If Report1.Exporta(False) = False Then
                                    iResp = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                                End If
                            Else
                                If Report1.Action(1) = False Then
                                    iResp = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
                                End If
                            End If

                        End If

                    End If
                End If

        End Select

' Shared exit for success, validation stops and handled errors: restores the mouse pointer.
LTratErro:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        ' Error 32755 exits quietly; any other error is shown with the button key for context.
        If Err.Number = 32755 Then Resume LTratErro Else iResp = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Sub: CRTBAR1_Clicado - Botão: " & Button.Key, 0)
        ' A reply of 5 from CR_ExibeErros resumes at the statement after the failure; any other
        ' reply ends the handler.
        If iResp = 5 Then Resume Next Else Resume LTratErro

    End Sub

    ''' <summary>
    ''' Order matters: bLoad is raised before the tabs are filled, and sAjustaControles must set
    ''' iIdxFolha, iIdxBanco and iIdxRubri before the loop passes iIdxFolha to every load.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Dim i As Short

        Call setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 100
        Me.Left = 100

        CRTBAR1.CR_SetBarra("0000001")
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR_s77SetRPreviewDim(Report1, Me.Caption)

        bLoad = True
        vFiltros = B_FiltrosDemIndiv.fMontaEstruturaFiltros

        Call B_FiltrosDemIndiv.sAjustaControles(Me, vFiltros, iIdxFolha, iIdxBanco, iIdxRubri)

        ' Loads each filter by its own tab index and type; bLoad is still True here.
        For i = 1 To VB6ArrayMethods.UBound6(vFiltros, 1)
            Call B_FiltrosDemIndiv.sCarregaDadosNovo(Me, vFiltros, vFiltros(i).Index, vFiltros(i).Dados, iIdxFolha, bLoad)
        Next
        bLoad = False

        ' Shows the first filter frame on top at start.
        fraDados(1).ZOrder(0)

        ' The standard report box appears only for CST0215; other setups shift optRel2(1) 1150
        ' units right to fill the gap.
        If CR77LibLogin.HSIS.CustomID = "CST0215" Then
            ' Relatórios por Colaboerador/Cód Contábil
            Me.chkRelPadr.Visible = True

        Else
            ' Relatórios por Colaboerador/Cód Contábil
            Me.optRel2(1).Left += 1150

        End If

        ' Starts with the first report type and optRel2(1) cleared.
        Me.optRel(0).Value = True
        Me.optRel2(1).Value = False

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
    End Sub

    ''' <summary>
    ''' Only a click on a type 1 list matters: every filter marked Empresa is reloaded so dependent
    ''' tabs follow the new selection.
    ''' </summary>
    Private Sub lstDados_Click(ByRef Index As Short)

        Dim i As Short
        Dim iTipo As Short

        iTipo = vFiltros(Index).Dados

        Select Case iTipo
            Case 1
                For i = 1 To VB6ArrayMethods.UBound6(vFiltros, 1)
                    If vFiltros(i).Empresa Then
                        If Not bLoad Then Call B_FiltrosDemIndiv.sCarregaDadosNovo(Me, vFiltros, vFiltros(i).Index, vFiltros(i).Dados, iIdxFolha, False)               'carrega as folhas
                    End If
                Next
            Case Else
        End Select

    End Sub

    ''' <summary>
    ''' On the rubric tab, when its filter is group-based, an item is forced back to selected, so
    ''' the user cannot uncheck it.
    ''' </summary>
    Private Sub lstDados_ItemCheck(ByRef Index As Short, ByRef Item As Short)

        If iIdxRubri = Index And vFiltros(iIdxRubri).Grupo Then
            lstDados(iIdxRubri).Selected(Item) = True
        End If

    End Sub

    ''' <summary>
    ''' Toggles the clicked row's check picture; the Is test compares object references, so only a
    ''' picture taken from picOk counts as checked. Rows with an empty column 0 are ignored.
    ''' </summary>
    Private Sub msfFolha_Click() Handles msfFolha.Click

        With msfFolha
            .Col = 0
            If .Text <> "" Then
                .Col = 3
                If .CellPicture Is picOk.Picture Then
                    .CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                Else
                    .CellPicture = picOk.Picture
                End If
                Call B_FiltrosDemIndiv.sCarregaVetorFolha(Me)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Acts only once six characters are present: a valid competence reloads the sheet tab, an
    ''' invalid one warns and returns focus; fewer characters empty the grid.
    ''' </summary>
    Private Sub mskCompetencia_Change() Handles mskCompetencia.Change
        If VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetencia)) = 6 Then
            If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(mskCompetencia)) Then
                MsgBox("Competência inválida ou faltando!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso")
                TabStrip1.SelectedItem = TabStrip1.Tabs(iIdxFolha)
                mskCompetencia.SetFocus()
            Else
                Call B_FiltrosDemIndiv.sCarregaDadosNovo(Me, vFiltros, vFiltros(iIdxFolha).Index, vFiltros(iIdxFolha).Dados, iIdxFolha, False)
            End If
        Else
            Call CRObsoletas.CR_sLimpaGrid(msfFolha)
        End If
    End Sub

    Private Sub mskCompetencia_GotFocus() Handles mskCompetencia.GotFocus
        ' The mask is applied on focus.
        mskCompetencia.Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' Choosing optRel(1) disables and clears both optRel2 options; for CST0215 it also enables
    ''' optQbr(3) and disables and clears the standard report box, otherwise it enables that box.
    ''' </summary>
    Private Sub optRel_Click(ByRef Index As Short)

        If Me.optRel(1).Value = True Then


            If CR77LibLogin.HSIS.CustomID = "CST0215" Then
                Me.optQbr(3).Enabled = True

                ' Relatórios por Colaboerador/Cód Contábil
                Me.optRel2(0).Enabled = False
                Me.optRel2(1).Enabled = False

                Me.optRel2(0).Value = False
                Me.optRel2(1).Value = False

                ' Relatório Padrão
                Me.chkRelPadr.Enabled = False
                Me.chkRelPadr.Value = VBRUN.CheckBoxConstants.vbUnchecked
            Else

                ' Relatórios por Colaboerador/Cód Contábil
                Me.optRel2(0).Enabled = False
                Me.optRel2(1).Enabled = False

                Me.optRel2(0).Value = False
                Me.optRel2(1).Value = False

                ' Relatório Padrão
                Me.chkRelPadr.Enabled = True
            End If

        Else

            ' Choosing optRel(0) re-enables both optRel2 options and selects optRel2(0); the
            ' CST0215 path with the box unticked also re-enables the standard report box.
            If CR77LibLogin.HSIS.CustomID = "CST0215" And Me.chkRelPadr.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                ' Relatórios por Colaboerador/Cód Contábil
                Me.optRel2(0).Enabled = True
                Me.optRel2(1).Enabled = True

                Me.optRel2(0).Value = True

                ' Relatório Padrão
                Me.chkRelPadr.Enabled = True

            Else
                ' Relatórios por Colaboerador/Cód Contábil
                Me.optRel2(0).Enabled = True
                Me.optRel2(1).Enabled = True

                Me.optRel2(0).Value = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' optRel2(1) unlocks optQbr(4) (and optQbr(3) for CST0215, which also clears and locks the
    ''' standard report box).
    ''' </summary>
    Private Sub optRel2_Click(ByRef Index As Short)

        If Me.optRel2(1).Value = True Then

            If CR77LibLogin.HSIS.CustomID = "CST0215" Then
                Me.optQbr(3).Enabled = True
                Me.optQbr(4).Enabled = True

                Me.chkRelPadr.Enabled = False
                Me.chkRelPadr.Value = VBRUN.CheckBoxConstants.vbUnchecked

            Else
                Me.optQbr(4).Enabled = True
            End If

        Else

            ' Leaving optRel2(1) disables the extra breaks and selects optQbr(1), so a disabled
            ' break is not left chosen.
            If CR77LibLogin.HSIS.CustomID = "CST0215" And Me.chkRelPadr.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                Me.optQbr(3).Enabled = False
                Me.optQbr(4).Enabled = False
                Me.optQbr(1).Value = True

                Me.chkRelPadr.Enabled = True

            Else
                Me.optQbr(4).Enabled = False
                Me.optQbr(1).Value = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' A cancelled picklist (Status False) only restores the pointer.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        Dim iIdx As Short
        Dim i As Short

        If Status Then
            Select Case Indice
                Case 1
                    txtCodGrupo(Indice).Text = PL1.Retorno1
                    lblDenominacaoGrupo(Indice).Caption = PL1.Retorno2
                    lblDenominacaoGrupo(Indice).Visible = True

                    ' Finds the first type 10 filter so the sheet tab is reloaded for the new
                    ' group; if none exists iIdx stays 0.
                    For i = 1 To VB6ArrayMethods.UBound6(vFiltros, 1)
                        If vFiltros(i).Dados = 10 Then      'folha?
                            iIdx = i
                            Exit For
                        End If
                    Next

                    Call B_FiltrosDemIndiv.sCarregaDadosNovo(Me, vFiltros, iIdx, vFiltros(iIdx).Dados, iIdxFolha, bLoad)

                Case 2
                    txtCodGrupo(Indice).Text = PL1.Retorno1
                    lblDenominacaoGrupo(Indice).Caption = PL1.Retorno2
                    lblDenominacaoGrupo(Indice).Visible = True

                Case Else
            End Select
        End If

        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Reports the picklist error and restores the pointer set in cmdPLst_Click.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Tab switch handler: type 9 focuses the competence field; types 10 and 11 require a plan, and
    ''' type 11 also a group, plus at least one checked sheet before the tab is reloaded.
    ''' </summary>
    Private Sub TabStrip1_Click() Handles TabStrip1.Click
        Dim iIdxAtual As Short
        Dim bFlag As Boolean
        Dim i As Short
        Dim iCont As Short       'contador de registros marcados no grid
        Dim iIdxGrupo As Short

        iIdxAtual = 0
        ' With no tab selected, entry 0 of vFiltros is used.
        If TabStrip1.SelectedIndex >= 0 Then iIdxAtual = TabStrip1.SelectedItem.Index

        Select Case vFiltros(iIdxAtual).Dados
            Case 9
                Call mskCompetencia.SetFocus()
            Case 10, 11
                If Trim(txtCodGrupo(2).Text) = "" Then
                    VB6Methods.MsgBox6("Selecione o plano de Contas!", MsgBoxStyle.Critical, "Crítica")
                    txtCodGrupo(2).SetFocus()
                    Exit Sub
                End If
                ' Example: opening a type 11 tab with a blank group code gives Val 0, so the user
                ' is sent to the rubric tab.
                If Val(txtCodGrupo(1).Text) = 0 And vFiltros(iIdxAtual).Dados = 11 Then
                    ' iIdxAtual only holds the message reply here, since the sub exits right
                    ' after.
                    iIdxAtual = oErr.CR_Msg(126, 16, "Crítica")
                    TabStrip1.SelectedItem = TabStrip1.Tabs(iIdxRubri)
                    txtCodGrupo(1).SetFocus()
                    Exit Sub
                End If

                If iIdxFolha > -1 Then
                    ' Counts rows whose column 3 holds picOk's picture, the same test as
                    ' msfFolha_Click.
                    For i = 1 To (msfFolha.Rows - 1)
                        msfFolha.Row = i
                        msfFolha.Col = 3
                        If msfFolha.CellPicture Is picOk.Picture Then iCont = iCont + 1
                    Next

                    If iCont = 0 Then
                        MsgBox("Nenhuma folha selecionada!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Aviso")
                        TabStrip1.SelectedItem = TabStrip1.Tabs(iIdxFolha)
                        mskCompetencia.SetFocus()
                        Exit Sub
                    End If
                End If

                iIdxGrupo = B_FiltrosDemIndiv.fQtdVetorFolha()
                bFlag = vFiltros(iIdxAtual).Dados = 10 And iQtdFolha = iIdxGrupo
                ' Remembers the current selected-sheet count for the next tab click.
                iQtdFolha = iIdxGrupo

                fraDados(iIdxAtual).ZOrder(0)
                ' Lets the frame repaint before the load that follows.
                VB6Methods.DoEvents6()
                Call B_FiltrosDemIndiv.sCarregaDadosNovo(Me, vFiltros, iIdxAtual, vFiltros(iIdxAtual).Dados, iIdxFolha, bLoad)

        End Select
        ' Runs for every tab type, so frames of other types are also brought forward.
        fraDados(iIdxAtual).ZOrder(0)

    End Sub

    ''' <summary>
    ''' Group code (Index 1) edits reload the first type 10 filter on each change, even while partly
    ''' typed; plan code (Index 2) edits only clear a stale description when blanked.
    ''' </summary>
    Private Sub txtCodGrupo_Change(ByRef Index As Short)

        Dim iIdx As Short
        Dim i As Short

        Select Case Index
            Case 1          'Grupo de Rubricas
                If Trim(txtCodGrupo(Index).Text) = "" Then
                    lblDenominacaoGrupo(Index).Caption = ""
                End If

                For i = 1 To VB6ArrayMethods.UBound6(vFiltros, 1)
                    If vFiltros(i).Dados = 10 Then      'folha?
                        iIdx = i
                        Exit For
                    End If
                Next

                Call B_FiltrosDemIndiv.sCarregaDadosNovo(Me, vFiltros, iIdx, vFiltros(iIdx).Dados, iIdxFolha, bLoad)

            Case 2
                If Trim(txtCodGrupo(Index).Text) = "" Then
                    lblDenominacaoGrupo(Index).Caption = ""
                End If
        End Select

    End Sub

    Private Sub txtCodGrupo_KeyPress(ByRef Index As Short, ByRef KeyAscii As Short)

        Select Case Index
            Case 1
            Case 2
        End Select

    End Sub

End Class
