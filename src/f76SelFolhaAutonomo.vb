''' <summary>
''' Lets the user pick a payroll sheet type from a combo box, lists that type's occurrences for a
''' competence in a tree, and copies the clicked occurrence into SF for the other payroll screens.
''' cbFolhas_Click checks a calculation flag and then calls sMostraFolhas, which reads rows through
''' oSelFol with MontaSet and LeProximo and adds each one as a child of a single root node.
''' TWFolhas_NodeClick parses a node's text back into SF by fixed character positions, so the text
''' layout built in sMostraFolhas and that parsing must change together. Form_Load disables several
''' main-window menu items and a toolbar button, and records in the iHblFl fields which ones were
''' enabled so that Form_Unload re-enables only those. The toolbar handler routes include, edit,
''' delete and cancel; delete goes through sExcluiFolha, which checks for dependent records before
''' calling Exclui and reloading the tree.
''' </summary>
Friend Class f76SelFolhaAutonomo

    ''' <summary>
    ''' Query object used both for listing occurrences and for deleting one, so sExcluiFolha sets
    ''' every key property before calling Exclui.
    ''' </summary>
    Private oSelFol As New oSelecFolhas

    ''' <summary>
    ''' Privilege indicator loaded in Form_Load and passed to the privilege checks for include and
    ''' delete.
    ''' </summary>
    Private lsUsrPrivInd As String = ""

    ''' <summary>
    ''' Index of the tree node treated as current, set after each load and on each node click.
    ''' </summary>
    Private liNoAtual As Short
    ''' <summary>
    ''' Index of the node matching the globally selected sheet, or -1 when no row matched during the
    ''' last load.
    ''' </summary>
    Private liNoFolSelec As Short

    ''' <summary>
    ''' Filled by cbFolhas_Click from the combo text: the code is the trimmed text before the first
    ''' hyphen and the description is everything after it. For example, "01 - Mensal" gives "01" and
    ''' " Mensal", with the leading space kept.
    ''' </summary>
    Private lsCodFolha As String = ""
    Private lsDenom As String = ""
    ''' <summary>
    ''' Each iHblFl flag is 1 when its menu item or button was enabled at load and this form
    ''' disabled it, and 0 otherwise.
    ''' </summary>
    Private iHblFlNr As Short
    Private iHblFlFr As Short
    Private iHblFlRs As Short
    Private iHblFlGr As Short
    Private iFsCrg As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        ObjectIsInitializing = True
        InitializeComponent()
        ObjectIsInitializing = False
    End Sub

    Private Sub sMostraFolhas()

        ' Any runtime error jumps to the handler, which reports it and still reaches SaiRotina to
        ' restore the pointer.
        On Error GoTo ErrorHandler
        Dim j As Short
        Dim sChave As String = ""
        Dim sChaveMae As String = ""
        Dim sTexto As String = ""

        Dim bHaFolha As Boolean
        Dim aNodeAtivo As VBLibrary.VB6Node

        ' An empty competence stops the load before the tree is cleared, so the previous listing
        ' stays visible.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetAtual) = "" Then
            Call CR77Lib.oErr.CR_Msg(130, 16, "Carga das Folhas")
            txeCompetAtual.SetFocus()
            Exit Sub
        End If

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        bHaFolha = False
        With TWFolhas
            .Nodes.Clear()

            'setamos o estilo da TreeView
            .Style = VBLibrary.MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
            .LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual

            .ImageList = MDILantalia.ImageList1
            .Indentation = 2

            .Refresh()
        End With

        ' Lets the cleared tree repaint before the rows are read.
        VBLibrary.VB6Methods.DoEvents6()
        sChaveMae = "Root"
        aNodeAtivo = TWFolhas.Nodes.Add(Nothing, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwNext, "Root", VBLibrary.VB6Methods.Format6(lsCodFolha, "0#\.0#", 0, 0) & " - " & lsDenom, 0, 0)
        aNodeAtivo.Image = 22
        aNodeAtivo.Expanded = True

        ' Reset to -1 so a match left over from an earlier load is not reused.
        liNoFolSelec = -1
        j = 1

        With oSelFol
            .CodEmpresa = HSIS.CodEmpresa
            .CodFolha = lsCodFolha
            .DataCompetencia = CInt(CRLib80.CRBiblioteca.GetTextBoxValue(txeCompetAtual))
            .ValidFolha = 0
            ' Unchecked requests a partial set (SetParcial 1); checked lists all occurrences.
            If chkTodasOcorrFut.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked Then
                .SetParcial = 1
            Else
                .SetParcial = 0
            End If
            .MontaSet(CR77Lib.P_EmpTpFolha)
            ' MontaSet opens the set and LeProximo advances it; a Retorno other than 0 ends the
            ' loop, including when the set is empty.
            Do While .Retorno = 0
                sChaveMae = "Root"
                ' j makes each key unique, because the same sheet code repeats on every row. For
                ' example, the third row of code "01" gets key "CMP013".
                sChave = "CMP" & .CodFolha & (j)
                ' Layout that TWFolhas_NodeClick relies on: a competence of 202403 becomes
                ' "2024/03" (characters 1-7), then " - ", the start date at 11-20, " - ", the end
                ' date at 24-33, " - ", and the characteristic literal from 37, assuming dates
                ' render as 10-character dd/mm/yyyy.
                sTexto = VBLibrary.VB6Methods.Format6(.DataCompetencia, "####\/0#", 0, 0) & " - " & .DtInicVigencia
                sTexto &= " - " & .DtFimVigencia
                sTexto = sTexto & " - " & CR77Lib.CR_fCaracFolhaLit(.CaracFolha, .TipoFolha + 1)

                aNodeAtivo = TWFolhas.Nodes.Add(sChaveMae, VBLibrary.MSComctlLib.TreeRelationshipConstants.tvwChild, sChave, sTexto, 0, 0)

                ' Images are set only when a sheet is globally selected. Image 17 marks the node
                ' whose code, competence, start date, characteristic and validity all equal the
                ' PC_ values; otherwise 18 marks a closed sheet and 16 an open one.
                If F_REM.F_fFolhaSelec Then
                    If (.CodFolha = CR77Lib.PC_sTpFolha) And (.DataCompetencia = CR77Lib.PC_lCompetencia) And (VBLibrary.VB6Methods.Format6(.DtInicVigencia, "dd/mm/yyyy", 0, 0) = VBLibrary.VB6Methods.Format6(CR77Lib.PC_dDtIniVig, "dd/mm/yyyy", 0, 0)) And (.CaracFolha = CR77Lib.PC_iFolhaComplem) And (.ValidFolha = CR77Lib.PC_iValidade) Then
                        liNoFolSelec = aNodeAtivo.Index
                        aNodeAtivo.Image = 17
                    Else
                        If .FolhaFechada Then
                            aNodeAtivo.Image = 18
                        Else
                            aNodeAtivo.Image = 16
                        End If
                    End If
                End If
                ' The payment date is kept on the node's Tag.
                aNodeAtivo.Tag = (.DataPagto)
                .LeProximo()
                j = j + 1
                bHaFolha = True
                VBLibrary.VB6Methods.DoEvents6()
            Loop
        End With

        If bHaFolha Then
            If liNoFolSelec <> -1 Then
                liNoAtual = liNoFolSelec
            Else
                ' With no match, aNodeAtivo is the last child added, so its first sibling is the
                ' first occurrence under the root.
                liNoAtual = aNodeAtivo.FirstSibling.Index
            End If

            TWFolhas.SelectedItem = TWFolhas.Nodes.Item(liNoAtual)
            TWFolhas.SetFocus()

            aNodeAtivo = TWFolhas.Nodes.Item(liNoAtual)
            ' Calling the click handler directly fills SF for the chosen node even though the user
            ' has not clicked.
            TWFolhas_NodeClick(aNodeAtivo)
        End If

SaiRotina:
        ' Reached on both the normal path and the error path, so the status message is cleared and
        ' the pointer restored either way.
        Call CR77Lib.CR_sExibeMsg(1, "")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ErrorHandler:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Carga das Folhas", 0)
        Resume SaiRotina
    End Sub
    Private Sub cbFolhas_Click() Handles cbFolhas.Click
        If (cbFolhas.ListCount > 0) Then
            Dim i As Short
            i = InStr(cbFolhas.Text, "-")
            lsCodFolha = Trim(Strings.Left(cbFolhas.Text, i - 1))
            lsDenom = Mid(cbFolhas.Text, i + 1)

            ' Sheet type 2 checks calculation flag 1, type 3 checks flag 2, and any other type
            ' checks flag 0. When the flag is false, message 471 is shown and the tree is left
            ' empty instead of being reloaded.
            Select Case CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, lsCodFolha)
                Case 2
                    If Not F_REM.F_FlagDlgCalc(1) Then
                        i = CR77Lib.oErr.CR_Msg(471, 16, "Seleção")
                        TWFolhas.Nodes.Clear()
                        Exit Sub
                    End If
                Case 3
                    If Not F_REM.F_FlagDlgCalc(2) Then
                        i = CR77Lib.oErr.CR_Msg(471, 16, "Seleção")
                        TWFolhas.Nodes.Clear()
                        Exit Sub
                    End If
                Case Else
                    If Not F_REM.F_FlagDlgCalc(0) Then
                        i = CR77Lib.oErr.CR_Msg(471, 16, "Seleção")
                        TWFolhas.Nodes.Clear()
                        Exit Sub
                    End If
            End Select
            sMostraFolhas()
        End If

    End Sub
    Private Sub sExcluiFolha()

        On Error GoTo ErrorHandler
        Dim sSQL As String = ""

        ' Without the delete privilege the routine returns before changing the mouse pointer.
        If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.privExclusao, 0) Then
            Exit Sub
        End If

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        sSQL = "SELECT fihTipoFolha FROM FICHAFINANC_HEADER"
        ' Single quotes are doubled in text values, and dates are formatted for the database class
        ' from HSIS.BDClasse.
        sSQL = sSQL & " WHERE fihCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        sSQL = sSQL & " AND fihDataCompet=" & CStr(SF.Compet)
        sSQL = sSQL & " AND fihTipoFolhaSecund='" & Replace(SF.CodFolha, "'", "''") & "'"
        sSQL = sSQL & " AND fihCaracFolha=" & SF.Carac
        sSQL = sSQL & " AND fihDtInicVigencia >=" & CR77Lib.oLib.CR_FormatData(SF.DtVigencia, HSIS.BDClasse)
        ' For sheet type 2 the end date is not used to narrow the financial-record check.
        If SF.Tipo <> 2 Then
            sSQL = sSQL & " AND fihDtFimVigencia <=" & CR77Lib.oLib.CR_FormatData(SF.DtFimVig, HSIS.BDClasse)
        End If
        ' Deletion continues only when CR_fNaoPodeExcluir returns 0 for the matching financial
        ' headers.
        If CR77Lib.oModObj.CR_fNaoPodeExcluir(sSQL, "Ficha Financeira") = 0 Then
            sSQL = "SELECT movCodPessoa FROM MOVIMENTO"
            sSQL = sSQL & " WHERE movDataCompetencia=" & CStr(SF.Compet)
            sSQL = sSQL & " AND movTipoFolhaSecund='" & Replace(SF.CodFolha, "'", "''") & "'"
            sSQL = sSQL & " AND movCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            sSQL = sSQL & " AND movDtInicVigencial >=" & CR77Lib.oLib.CR_FormatData(SF.DtVigencia, HSIS.BDClasse)
            sSQL = sSQL & " AND movDtFimVigencia <=" & CR77Lib.oLib.CR_FormatData(SF.DtFimVig, HSIS.BDClasse)

            ' When movements exist, the user must confirm a second warning that they will be
            ' removed; No is the default button.
            If CR77Lib.oModObj.CR_fExisteConteudo(sSQL, "Movimento") Then
                If VBLibrary.VB6Methods.MsgBox6("Há movimento lançado para esta folha. Se você continuar o movimento para esta folha será removido! Continua?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Exclusão") <> MsgBoxResult.Yes Then
                    MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                    Exit Sub
                End If
            End If

            If VBLibrary.VB6Methods.MsgBox6("Tem certeza?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Exclusão") = MsgBoxResult.Yes Then
                With oSelFol
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodFolha = SF.CodFolha
                    .DataCompetencia = SF.Compet
                    .DtInicVigencia = SF.DtVigencia
                    .DtFimVigencia = SF.DtFimVig
                    .CaracFolha = SF.Carac
                    .ValidFolha = SF.Valid
                    .Exclui()
                    ' The audit entry and the reload happen only when Exclui reports Retorno 0.
                    If .Retorno = 0 Then
                        Call CR77Lib.oAudit.CR_Registra("Exclusão de folha Emp/Folha/Compet/Vigência/Carac: " & HSIS.CodEmpresa & "/" & SF.CodFolha & "/" & SF.Compet & "/" & SF.DtVigencia & "/" & SF.Carac)
                        Call sMostraFolhas()
                    End If
                End With
            End If
        End If

SaiRotina:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ErrorHandler:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exclusão", 0)
        Resume SaiRotina

    End Sub
    Private Sub chkTodasOcorrFut_Click() Handles chkTodasOcorrFut.Click
        If iFsCrg = False Then
            Call sMostraFolhas()
        End If
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado

        On Error GoTo ErrorHandler


        Select Case Button.Key
            Case Is = "SAI"
                Call VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case Is = "INCLUI"
                If Not CR77Lib.CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.privInclusao, 0) Then
                    Exit Sub
                End If
                ' Include opens the edit form modally in non-edit mode, then reloads the tree so a
                ' new occurrence appears.
                F_REM.SF.Edita = False
                Call f76SelFolhaEditaESocial30.Show(1, Nothing)
                VBLibrary.VB6Methods.DoEvents6()
                sMostraFolhas()
            Case Is = "EDITA"
                ' Edit opens the same modal form in edit mode, then presses the escape button and
                ' clears the direct-selection flag without reloading.
                F_REM.SF.Edita = True
                Call f76SelFolhaEditaESocial30.Show(1, Nothing)
                VBLibrary.VB6Methods.DoEvents6()
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBESC)
                F_REM.F_SelecaoDireta = False
            Case Is = "EXCLUI"
                sExcluiFolha()
            Case Is = "CANCELA"
                ' Cancel resets the toolbar state and rebuilds the tree from the current inputs.
                CRTBAR1.CR_SetBarra("000")
                sMostraFolhas()
        End Select

SaiRotina:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ErrorHandler:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume SaiRotina

    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
        Top = 45
        Left = 45
        lsUsrPrivInd = F_REM.F_Priv.SelFolhas
        Call CRTBAR1.CR_SetBarra("000")
        ' Same pattern for each control: if it is enabled, remember that with 1 and disable it
        ' while this form is open.
        If CType(MDILantalia.mnuPagOpcFol(0), ToolStripMenuItem).Enabled = False Then
            iHblFlNr = 0
        Else
            iHblFlNr = 1
            CType(MDILantalia.mnuPagOpcFol(0), ToolStripMenuItem).Enabled = False
        End If
        If CType(MDILantalia.mnuPagOpcFer(4), ToolStripMenuItem).Enabled = False Then
            iHblFlFr = 0
        Else
            iHblFlFr = 1
            CType(MDILantalia.mnuPagOpcFer(4), ToolStripMenuItem).Enabled = False
        End If
        If CType(MDILantalia.mnuPagOpcRes(2), ToolStripMenuItem).Enabled = False Then
            iHblFlRs = 0
        Else
            iHblFlRs = 1
            CType(MDILantalia.mnuPagOpcRes(2), ToolStripMenuItem).Enabled = False
        End If
        If MDILantalia.Toolbar.Buttons.Item(15).Enabled = False Then
            iHblFlGr = 0
        Else
            iHblFlGr = 1
            MDILantalia.Toolbar.Buttons.Item(15).Enabled = False
        End If
        F_REM.F_fSelFolhaAberta = True
        ' The connection and database class must be set on oSelFol before CarregaFolhas2 fills the
        ' combo.
        Call CR77LibLogin.SetaConexao(oSelFol.BD)
        oSelFol.TipoBanco = HSIS.BDClasse
        ' Builds a yyyymm default from Today's text. For example, "15/03/2024" gives "2024" & "03"
        ' = "202403" when Today renders as dd/mm/yyyy.
        txeCompetAtual.Text = Strings.Right(Today, 4) & Mid(Today, 4, 2)
        Me.Show(0, Nothing)
        Call oSelFol.CarregaFolhas2(CR77Lib.P_EmpTpFolha, cbFolhas)

        Dim i As Short

        ' When sheets are tied to user profiles, entries failing the profile check are removed.
        If (F_REM.F_Opcoes.VincEspFolhaUsr = True) Then
            For i = 0 To cbFolhas.ListCount - 1
                If cbFolhas.List(i) <> "" Then
                    If Not (CR77Lib.oModObj.CR_f76VerifPerfilFolha(Trim(Strings.Left(cbFolhas.List(i), InStr(cbFolhas.List(i), "-") - 1)))) Then
                        cbFolhas.RemoveItem(i)
                        ' Setting i to -1 makes Next restart the scan at 0 after a removal,
                        ' because the list indices have shifted.
                        i = -1
                    End If
                End If
            Next i
        End If

        If cbFolhas.ListCount > 0 Then
            For i = 0 To cbFolhas.ListCount - 1
                ' Selects the entry whose code equals PC_sTpFolha; if the last entry is reached
                ' without a match, the first entry is selected.
                If (Trim(Strings.Left(cbFolhas.List(i), InStr(cbFolhas.List(i), "-") - 1)) = CR77Lib.PC_sTpFolha) Then
                    cbFolhas.ListIndex = i
                    Exit For
                Else
                    If (i = cbFolhas.ListCount - 1) Then
                        cbFolhas.ListIndex = 0
                    End If
                End If
            Next i
        End If
        VBLibrary.VB6Methods.DoEvents6()
    End Sub
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        ' UnloadMode 1 is the VB unload-from-code mode; any other close resets SF.Compet to 0.
        If UnloadMode <> 1 Then SF.Compet = 0
    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        F_REM.F_fSelFolhaAberta = False
        ' Re-enables only the items this form disabled, so items that were already disabled stay
        ' disabled.
        If iHblFlNr = 1 Then
            CType(MDILantalia.mnuPagOpcFol(0), ToolStripMenuItem).Enabled = True
        End If
        If iHblFlFr = 1 Then
            CType(MDILantalia.mnuPagOpcFer(4), ToolStripMenuItem).Enabled = True
        End If
        If iHblFlRs = 1 Then
            CType(MDILantalia.mnuPagOpcRes(2), ToolStripMenuItem).Enabled = True
        End If
        If iHblFlGr = 1 Then
            MDILantalia.Toolbar.Buttons.Item(15).Enabled = True
        End If
        ' Clears the default instance so the next use builds a new form.
        My.Forms.f76SelFolhaAutonomo = Nothing
    End Sub
    Private Sub TWFolhas_DblClick() Handles TWFolhas.DblClick
        ' Marks a direct selection and then presses the view button.
        F_REM.F_SelecaoDireta = True
        Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBVIS)
    End Sub
    Private Sub TWFolhas_NodeClick(ByVal Node As VBLibrary.VB6Node) Handles TWFolhas.NodeClick
        On Error Resume Next
        Dim sAux As String = ""

        ' The root node is only the sheet heading, so clicking it presses the escape button
        ' instead of filling SF.
        If Node.Parent Is Nothing Then
            Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.CRTBESC)
        Else
            SF.CodFolha = lsCodFolha
            ' Reverses the text layout from sMostraFolhas. For example, "2024/03" gives "2024" &
            ' "03" = 202403.
            SF.Compet = CInt(Strings.Left(Node.Text, 4) & Mid(Node.Text, 6, 2))
            SF.DtVigencia = Mid(Node.Text, 11, 10)
            SF.DtFimVig = Mid(Node.Text, 24, 10)
            SF.Tipo = CR77Lib.oModObj.CR_fGetTipoFolha(CR77Lib.P_EmpTpFolha, Trim(SF.CodFolha))
            sAux = Mid(Node.Text, 37, 6)
            ' The numeric characteristic is derived from the six-character literal together with
            ' the sheet type.
            SF.Carac = CR77Lib.CR_fCaracFolhaNum(sAux, SF.Tipo)
            SF.Valid = 0
            liNoAtual = Node.Index
            Call CRTBAR1.CR_SetBarra("000")
        End If
    End Sub
    Private Sub txeCompetAtual_KeyPress(ByRef KeyAscii As Short) Handles txeCompetAtual.KeyPress
        If KeyAscii = 13 Then
            ' Enter with a competence that fails validation is swallowed with two beeps; a valid
            ' competence reloads the tree.
            If (CR77Lib.oLib.CR_fValidaCompetencia(txeCompetAtual.FormattedText) <> 0) Then
                KeyAscii = 0
                Beep()
                Beep()
            Else
                Call sMostraFolhas()
            End If
        End If
    End Sub
End Class
