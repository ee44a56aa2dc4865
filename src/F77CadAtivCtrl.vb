''' <summary>
''' Lists activity records in a grid, shows the chosen record in edit fields, and switches the
''' toolbar state as the user selects or edits. Exibe builds the grid header and calls
''' sCarregaGrade, which loads every record through oCadAtividade and writes one row per record. A
''' row click sets iCodigo and calls sCarregaObjeto, which reloads that single record into the
''' controls; in selection mode the click raises Selecao and unloads the form instead. While code
''' fills controls, fLoading is true, so the change and click handlers leave the toolbar alone.
''' Form_Load gives oCadAtividade its database class and connection, so every load depends on it
''' having run.
''' </summary>
Friend Class F77CadAtivCtrl

    ''' <summary>
    ''' Created again in Form_Load, where it also gets the preview title for this register.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Loader for activity records: Carrega with "0" fills the whole collection for the grid, and
    ''' Carrega with a code fills the collection read by sCarregaObjeto.
    ''' </summary>
    Private oCadAtividade As New o77CadAtiv
    ''' <summary>
    ''' Shared between two roles: the For Each variable in sCarregaGrade and the current record set
    ''' by sCarregaObjeto. After a grid load it holds the last record iterated until a row is
    ''' loaded, and it is what Selecao passes out.
    ''' </summary>
    Private oAtividade As New o77Atividade
    Private oAudit As New CRAudit80.CRTrilhaAuditoria
    ''' <summary>
    ''' Filled in Form_Load from the privilege setting for activity control.
    ''' </summary>
    Private sUsrPrivInd As String = ""
    ''' <summary>
    ''' True while code writes to the controls, so their Change and Click handlers exit without
    ''' marking the record as edited.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' When true, the grid shows only records whose PesHabilitado is 0.
    ''' </summary>
    Public Ativo As Boolean
    '<VB> Variável usada para indicar se é inclusão
    Private fInclusao As Boolean
    ''' <summary>
    ''' One-shot flag copied from ModoSelecao in Exibe and cleared after the first grid load that
    ''' yields rows, so only that load preselects iCodigo.
    ''' </summary>
    Private fModoExibe As Boolean
    '<VB> Variaveis locais para armazenar os valores das propriedades
    Private lCodPessoa As Integer
    Private mNumero As String = ""
    Private sTipoPessoa As String = ""
    Private iNroPrepond As Short
    Private iTotAdv As Short
    Private scodAtividade As String = ""
    ''' <summary>
    ''' Code of the current activity, set by Exibe or from the grid's first column; -1 after a click
    ''' on a blank row.
    ''' </summary>
    Private iCodigo As Short
    Private fModoSelecao As Boolean

    ''' <summary>
    ''' Raised by grGrid_Click in selection mode with the record just loaded, immediately before the
    ''' form unloads.
    ''' </summary>
    Public Event Selecao(ByVal oAtividade As o77Atividade)

    Public WriteOnly Property NumeroAtividade() As String
        Set(ByVal Value As String)
            mNumero = Value
        End Set
    End Property
    ''' <summary>
    ''' Passes the flag straight to the toolbar's title display.
    ''' </summary>
    Public Sub MostraTituloTBar(ByVal Mostra As Boolean)
        CRTBAR1.CR_MostraTitulo(Mostra)
    End Sub

    ''' <summary>
    ''' The seven-character strings given to CR_SetBarra set the toolbar state; this form uses
    ''' "1222200" with no record chosen, "2112100" with a record selected and "2221100" after an
    ''' edit. ModoSelecao feeds both fModoSelecao and fModoExibe, and pCodigo is the code to
    ''' preselect.
    ''' </summary>
    Public Sub Exibe(ByVal ModoSelecao As Boolean, ByVal pCodigo As Short)
        CRTBAR1.CR_PermiteSelecao = ModoSelecao
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Dim sBarra As String = "1222200"
        CRTBAR1.CR_SetBarra(sBarra)

        fModoSelecao = ModoSelecao
        fModoExibe = ModoSelecao
        iCodigo = pCodigo

        ' Column 0 holds the code that the click handlers read back with CShort. Column 5 has zero
        ' width and an empty header and is not filled in sCarregaGrade.
        With grGrid
            .Cols = 6
            .Row = 0
            .Col = 0
            .ColWidth(0) = 1200
            .ColAlignment(0) = 5
            .Text = "Cod Atividade"
            .Col = 1
            .ColWidth(1) = 3400
            .ColAlignment(1) = 5
            .Text = "Denominação"
            .Col = 2
            .ColWidth(2) = 3000
            .ColAlignment(2) = 5
            .Text = "Atividade Mitadex"
            .Col = 3
            .ColWidth(3) = 1200
            .ColAlignment(3) = 5
            .Text = "Habilitado"
            .Col = 4
            .ColWidth(4) = 1200
            .ColAlignment(4) = 5
            .Text = "Dia Previsto"
            .Col = 5
            .ColWidth(5) = 0
            .Text = ""
        End With
        ' The grid is filled before Show, so the form appears already loaded.
        sCarregaGrade()

        Me.Show(0, Nothing)

    End Sub

    Private Sub cbCodAtivMitadex_Click() Handles cbCodAtivMitadex.Click
        If fLoading Then Exit Sub
        Dim sBarra As String = "2221100"
        CRTBAR1.CR_SetBarra(sBarra)
    End Sub

    Private Sub ChkPesHabilitado_Click() Handles ChkPesHabilitado.Click
        If fLoading Then Exit Sub
        Dim sBarra As String = "2221100"
        CRTBAR1.CR_SetBarra(sBarra)
    End Sub

    ''' <summary>
    ''' Loads the record for iCodigo into the edit fields, taking the first item of the collection
    ''' that Carrega returns. Any error jumps to L1 and resumes at L0, so fLoading and the cursor
    ''' are always restored, though fields set before the error keep their new values.
    ''' </summary>
    Private Sub sCarregaObjeto()
        On Error GoTo L1
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True
        With oCadAtividade
            .Carrega(CStr(iCodigo))
            If .Atividade IsNot Nothing Then

                ' Index 1 is the collection's first item.
                oAtividade = oCadAtividade(1)

                With oAtividade
                    TxCodAtividade.Text = .CodAtividade
                    TxDiaPrevistoAtiv.Text = CStr(.DiaPrevistoAtiv)
                    TxDenAtividade.Text = .DenAtividade
                    ' The ListIndex values follow the order of the AddItem calls in Form_Load, so
                    ' both lists must change together. A code with no item here, such as 2 or 3,
                    ' clears the combo selection.
                    Select Case .CodAtivMitadex
                        Case CStr(1)
                            cbCodAtivMitadex.ListIndex = 0
                        Case CStr(4)
                            cbCodAtivMitadex.ListIndex = 1
                        Case CStr(5)
                            cbCodAtivMitadex.ListIndex = 2
                        Case CStr(6)
                            cbCodAtivMitadex.ListIndex = 3
                        Case CStr(7)
                            cbCodAtivMitadex.ListIndex = 4
                        Case CStr(8)
                            cbCodAtivMitadex.ListIndex = 5
                        Case CStr(9)
                            cbCodAtivMitadex.ListIndex = 6
                        Case CStr(10)
                            cbCodAtivMitadex.ListIndex = 7
                        Case CStr(99)
                            cbCodAtivMitadex.ListIndex = 8
                        Case Else
                            cbCodAtivMitadex.ListIndex = -1
                    End Select

                    ' Any nonzero PesHabilitado checks the box.
                    If .PesHabilitado Then
                        ChkPesHabilitado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked
                    Else
                        ChkPesHabilitado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
                    End If

                End With
            End If
        End With
L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Resume L0
    End Sub

    ''' <summary>
    ''' Rebuilds the grid rows from a full load. Error handling matches sCarregaObjeto: L1 resumes
    ''' at L0 so fLoading and the cursor are reset.
    ''' </summary>
    Private Sub sCarregaGrade()
        On Error GoTo L1
        Dim i As Short
        Dim iRow As Short

        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        With grGrid
            .Cols = 6
            ' Dropping to one row removes all previous data rows and keeps only the header.
            .Rows = 1

            ' Pre-sizes the grid to fill its visible height, for example a height of 2300 gives 10
            ' rows; the extra rows stay blank, which is why the click handlers check for empty
            ' text.
            .Rows = CInt(.Height / 230)
        End With

        ' Counts data rows only, since row 0 is the header.
        iRow = 0

        With oCadAtividade

            'ele pediu que os códigos não fossem ordenados.
            .Carrega(CStr(0))
            ' Each pass assigns the form field oAtividade, not a local.
            For Each oAtividade In .Atividade
                If Ativo Then
                    If oAtividade.PesHabilitado = 0 Then
                        iRow = iRow + 1
                        With grGrid
                            ' Grows the grid one row at a time once the pre-sized rows run out:
                            ' with Rows = 10 and iRow = 10, 9 < 10 so Rows becomes 11.
                            If .Rows - 1 < iRow Then .Rows = iRow + 1
                            .Row = iRow
                            .Col = 0
                            .CellAlignment = 5
                            .Text = oAtividade.CodAtividade
                            ' Remembers which grid row holds iCodigo for the selection after the
                            ' loop. CDbl compares numerically, so a code "07" matches 7; with no
                            ' match i stays 0, the header row.
                            If CDbl(iCodigo) = CDbl(oAtividade.CodAtividade) Then
                                i = iRow
                            End If
                            .Col = 1
                            .CellAlignment = 2
                            .Text = oAtividade.DenAtividade
                            .Col = 2
                            .CellAlignment = 2
                            ' Codes with no matching Case leave the cell unchanged.
                            Select Case oAtividade.CodAtivMitadex
                                Case "1"
                                    .Text = "1 - Movimento Folha"
                                Case "2"
                                    .Text = "2 - Calc. Férias"
                                Case "3"
                                    .Text = "3 - Calc. Recisão"
                                Case "4"
                                    .Text = "4 - Folha"
                                Case "5"
                                    .Text = "5 - GPS"
                                Case "6"
                                    .Text = "6 - DARF"
                                Case "7"
                                    .Text = "7 - SEFIP"
                                Case "8"
                                    .Text = "8 - CAGED"
                                Case "9"
                                    .Text = "9 - GRRF"
                                Case "10"
                                    .Text = "10 - Contabilização"
                                Case "99"
                                    .Text = "99 - Outros"
                            End Select
                            .Col = 3
                            .CellAlignment = 5
                            ' Only records with PesHabilitado = 0 reach this branch, so the cell
                            ' always reads "Sim" here.
                            If oAtividade.PesHabilitado = 0 Then
                                .Text = "Sim"
                            End If
                            .Col = 4
                            .CellAlignment = 5
                            .Text = CStr(oAtividade.DiaPrevistoAtiv)
                        End With
                        ' Lets pending window events run between rows during a long load; fLoading
                        ' stays true meanwhile, so change handlers fired now do nothing.
                        VBLibrary.VB6Methods.DoEvents6()
                    End If
                Else
                    iRow = iRow + 1

                    With grGrid
                        If .Rows - 1 < iRow Then .Rows = iRow + 1
                        .Row = iRow
                        .Col = 0
                        .CellAlignment = 5
                        .Text = oAtividade.CodAtividade
                        If CDbl(iCodigo) = CDbl(oAtividade.CodAtividade) Then
                            i = iRow
                        End If
                        .Col = 1
                        .CellAlignment = 2
                        .Text = oAtividade.DenAtividade
                        .Col = 2
                        .CellAlignment = 2
                        Select Case oAtividade.CodAtivMitadex
                            Case "1"
                                .Text = "1 - Movimento Folha"
                            Case "2"
                                .Text = "2 - Calc. Férias"
                            Case "3"
                                .Text = "3 - Calc. Recisão"
                            Case "4"
                                .Text = "4 - Folha"
                            Case "5"
                                .Text = "5 - GPS"
                            Case "6"
                                .Text = "6 - DARF"
                            Case "7"
                                .Text = "7 - SEFIP"
                            Case "8"
                                .Text = "8 - CAGED"
                            Case "9"
                                .Text = "9 - GRRF"
                            Case "10"
                                .Text = "10 - Contabilização"
                            Case "99"
                                .Text = "99 - Outros"
                        End Select

                        .Col = 3
                        .CellAlignment = 5
                        ' Only the value 1 shows "Não"; every other value shows "Sim".
                        If oAtividade.PesHabilitado = 1 Then
                            .Text = "Não"
                        Else
                            .Text = "Sim"
                        End If
                        .Col = 4
                        .CellAlignment = 5
                        .Text = CStr(oAtividade.DiaPrevistoAtiv)
                    End With
                    VBLibrary.VB6Methods.DoEvents6()
                End If
            Next
        End With

        ' Preselection runs only when Exibe asked for it with a positive code and at least one row
        ' was loaded. It loads the record, highlights its whole row (row 0 if the code was not
        ' found) and presses the toolbar's consult-OK button.
        If iRow > 0 Then
            If fModoExibe And iCodigo > 0 Then
                sCarregaObjeto()
                grGrid.Row = i
                grGrid.Col = 0
                grGrid.ColSel = grGrid.Cols - 1
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBConsOK)
            End If
            ' If no rows were loaded, fModoExibe stays set, so a later load that finds rows can
            ' still preselect.
            fModoExibe = False
        End If
L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Resume L0
        Resume
    End Sub

    ''' <summary>
    ''' Empties the edit controls with fLoading set, so clearing them does not switch the toolbar to
    ''' its edited state.
    ''' </summary>
    Private Sub sLimpaTela()
        On Error GoTo L1
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        fLoading = True

        TxCodAtividade.Text = ""
        TxDiaPrevistoAtiv.Text = ""
        TxDenAtividade.Text = ""
        ChkPesHabilitado.Value = VBLibrary.VBRUN.CheckBoxConstants.vbUnchecked
        cbCodAtivMitadex.ListIndex = -1

L0:
        fLoading = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        Resume L0
    End Sub

    ''' <summary>
    ''' Connects the picklist PL1 and the loader oCadAtividade to the same database class, then sets
    ''' the initial toolbar and fills the activity-type combo.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, "Cadastro de Atividades")

        Me.Left = 100
        Me.Top = 100

        sUsrPrivInd = F_REM.F_Priv.ControleAtividades

        With PL1
            .DBClasse = HSIS.BDClasse
            SetaConexao(.DBConexao)
        End With

        With oCadAtividade
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        Dim sBarra As String = "1222200"
        CRTBAR1.CR_SetBarra(sBarra)

        ' Each item's ItemData holds its numeric code, so the code can be read from the selection
        ' without parsing the text; codes 2 and 3 have no item here.
        cbCodAtivMitadex.Clear()
        cbCodAtivMitadex.AddItem("1 - Movimento Folha")
        cbCodAtivMitadex.ItemData(cbCodAtivMitadex.NewIndex) = 1
        cbCodAtivMitadex.AddItem("4 - Calc. Folha")
        cbCodAtivMitadex.ItemData(cbCodAtivMitadex.NewIndex) = 4
        cbCodAtivMitadex.AddItem("5 - GPS")
        cbCodAtivMitadex.ItemData(cbCodAtivMitadex.NewIndex) = 5
        cbCodAtivMitadex.AddItem("6 - DARF")
        cbCodAtivMitadex.ItemData(cbCodAtivMitadex.NewIndex) = 6
        cbCodAtivMitadex.AddItem("7 - SEFIP")
        cbCodAtivMitadex.ItemData(cbCodAtivMitadex.NewIndex) = 7
        cbCodAtivMitadex.AddItem("8 - CAGED")
        cbCodAtivMitadex.ItemData(cbCodAtivMitadex.NewIndex) = 8
        cbCodAtivMitadex.AddItem("9 - GRRF")
        cbCodAtivMitadex.ItemData(cbCodAtivMitadex.NewIndex) = 9
        cbCodAtivMitadex.AddItem("10 - Contabilização")
        cbCodAtivMitadex.ItemData(cbCodAtivMitadex.NewIndex) = 10
        cbCodAtivMitadex.AddItem("99 - Outros")
        cbCodAtivMitadex.ItemData(cbCodAtivMitadex.NewIndex) = 99

        ' No type is preselected until a record is loaded.
        cbCodAtivMitadex.ListIndex = -1

    End Sub

    ''' <summary>
    ''' On Error Resume Next lets the form close even if releasing the objects raises an error.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        oCadAtividade = Nothing
        oAtividade = Nothing
    End Sub

    ''' <summary>
    ''' Reads the code from column 0 of the clicked row; a blank filler row resets iCodigo to -1 and
    ''' the toolbar. In selection mode the record is passed out and the form unloads, and Exit Sub
    ''' skips further grid access after the unload.
    ''' </summary>
    Private Sub grGrid_Click() Handles grGrid.Click
        With grGrid
            .Col = 0
            .Row = .RowSel
            If .Text = "" Then
                iCodigo = -1
                Dim sBarra As String = "1222200"
                CRTBAR1.CR_SetBarra(sBarra)
            Else
                iCodigo = CShort(.Text)
                TxCodAtividade.Text = CStr(iCodigo)
                sCarregaObjeto()
                If fModoSelecao Then
                    RaiseEvent Selecao(oAtividade)
                    VBLibrary.VB6Methods.Unload6(Me)
                    Exit Sub
                Else
                    Dim sBarra As String = "2112100"
                    CRTBAR1.CR_SetBarra(sBarra)
                    ' Extends the selection across every column so the whole row is highlighted.
                    .Col = 0
                    .ColSel = .Cols - 1
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads column 0 of the current Row without consulting RowSel, relying on Row already pointing
    ''' at the clicked row. It then presses consult-OK on the toolbar rather than loading the record
    ''' itself.
    ''' </summary>
    Private Sub grGrid_DblClick() Handles grGrid.DblClick
        With grGrid
            .Col = 0
            If .Text = "" Then
                iCodigo = -1
                Dim sBarra As String = "1222200"
                CRTBAR1.CR_SetBarra(sBarra)
            Else
                iCodigo = CShort(.Text)
                TxCodAtividade.Text = CStr(iCodigo)
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crTBConsOK)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    ''' <summary>
    ''' Forwards picklist errors to the shared error handler with code 16 and source "Picklist",
    ''' then restores the cursor, since the error may interrupt a load that set the hourglass.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Follows the same rule as the other change handlers but has no Handles clause.
    ''' </summary>
    Private Sub txcodAtivMitadex_Change()
        If fLoading Then Exit Sub
        Dim sBarra As String = "2221100"
        CRTBAR1.CR_SetBarra(sBarra)
    End Sub

    ''' <summary>
    ''' A user edit, made when fLoading is false, switches the toolbar to its edited state; the next
    ''' two handlers apply the same rule to their fields.
    ''' </summary>
    Private Sub TxCodAtividade_Change() Handles TxCodAtividade.Change
        If fLoading Then Exit Sub
        Dim sBarra As String = "2221100"
        CRTBAR1.CR_SetBarra(sBarra)
    End Sub

    Private Sub TxDiaPrevistoAtiv_Change() Handles TxDiaPrevistoAtiv.Change
        If fLoading Then Exit Sub
        Dim sBarra As String = "2221100"
        CRTBAR1.CR_SetBarra(sBarra)
    End Sub

    Private Sub TxDenAtividade_Change() Handles TxDenAtividade.Change
        If fLoading Then Exit Sub
        Dim sBarra As String = "2221100"
        CRTBAR1.CR_SetBarra(sBarra)
    End Sub
End Class
