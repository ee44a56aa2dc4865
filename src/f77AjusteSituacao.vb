' Maintains a person's history of situation periods and their last situation. Choosing a
' registration in CRMATR1 fires CRMATR1_Resposta, which stores the person, branch and grouping
' keys and fills grCot through smostragrid. Toolbar clicks in CRTBAR1_Clicado then include, edit,
' delete or save one period through oSitPes, and CANCELA resets the screen. The picklist PL1 fills
' the situation code, and cmdAltSit writes the last situation separately. The lfLoading flag is
' shared by every filling routine so that text changes made by code do not act like user edits.
Option Strict Off
Option Explicit On

Friend Class f77AjusteSituacao
    Inherits VBLibrary.VB6Form

    Dim oMatExt As New oMatrExterna
    ''' <summary>
    ''' Shared by the grid listing, the single-record lookup, the saving and deleting steps, and the
    ''' last-situation update; each caller sets CodPessoa before calling, because the object keeps
    ''' values from the previous call.
    ''' </summary>
    Dim oSitPes As New o77SituacaoPessoa

    ''' <summary>
    ''' While True, the Change handlers do nothing, so text that code fills in does not switch the
    ''' toolbar to editing or enable cmdAltSit.
    ''' </summary>
    Dim lfLoading As Boolean
    ''' <summary>
    ''' Set to 1 by INCLUI and 0 by EDITA, then passed unchanged to oSitPes.Salva when saving.
    ''' </summary>
    Dim liModoEdicao As Short

    Dim lsCodAgrupMatr As String = ""

    Dim liPesFisCadastro As Short
    ''' <summary>
    ''' Set to -1 when the registration selection fails.
    ''' </summary>
    Dim llCodPessoa As Integer
    Dim liNroFilial As Short

    Dim lsUsrPrivInd As String = ""

    ''' <summary>
    ''' Index 0 fills txCodSit for the period being edited; index 1 fills txUltSituacao for the last
    ''' situation. PL1_Change branches on the same index.
    ''' </summary>
    Public cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Private Sub cmdAltSit_Click() Handles cmdAltSit.Click
        On Error GoTo L1
        ' Requires the change privilege; the checking routine returns False to stop here.
        If (Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crALTERA, 0)) Then Exit Sub
        ' An empty code shows a message and moves focus to the last-situation picklist button
        ' instead of calling the update.
        If Trim(txUltSituacao.Text) = "" Then
            oErr.CR_Msg(24, 16, "Crítica")
            Call cmdPlist(1).SetFocus()
            Exit Sub
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With oSitPes
            .CodPessoa = llCodPessoa
            ' Val turns the padded text into a number, so "07" is sent as 7.
            .CodSituacao = Val(txUltSituacao.Text)
            Call .AlteraUltimaSituacao(HSIS.CodEmpresa, liNroFilial, lsCodAgrupMatr)
            If .Retorno = 0 Then
                Call oAudit.CR_Registra("Manut. Última Sit. Colaborador/Matrícula: " & CRMATR1.CR_oMatricula & _
                                        " Cód: " & txUltSituacao.Text)
                ' Stays disabled after a successful update until the user changes txUltSituacao
                ' again.
                cmdAltSit.Enabled = False
            End If
        End With
L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Any runtime error is reported and then resumes at L0, so the hourglass cursor is always reset.
L1:
        oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Atualiza Última Situação")
        Resume L0
    End Sub
    ''' <summary>
    ''' Leaves the hourglass on; PL1_Change or PL1_TrapError turns it off when the picklist answers.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With PL1
            .Indice = Index
            .Tipo = CRPLst80.crEnumTipoPickList.crTPPSQLSIT
            .Titulo = "Situação"
            .Sql = "SITUACAO"
            .Ativa()
        End With
    End Sub
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim CR_ExibeErros_Renamed As Short
        CR_ExibeErros_Renamed = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub

    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        ' Lets pending window messages run before the selection result updates the screen.
        VBLibrary.VB6Methods.DoEvents6()
        If Status Then
            ' Set around all the filling below, so assigning txUltSituacao does not enable
            ' cmdAltSit.
            lfLoading = True
            With CRMATR1
                llCodPessoa = .CR_oCodPessoa
                liNroFilial = .CR_oNroFilial
                lsCodAgrupMatr = .CR_oCodAgrupMatr
                txUltSituacao.Text = .CR_oUltimaSituacao
                liPesFisCadastro = .CR_oTpPessoaCadastro
                'TELA
                If txUltSituacao.Text <> "" Then
                    ' Pads the code to two digits, for example 7 becomes 07, which is the same
                    ' form the grid uses and the form used for the description lookup.
                    txUltSituacao.Text = VBLibrary.VB6Methods.Format6(txUltSituacao.Text, "0#", 0, 0)
                    lblSituacao.Caption = oModObj.CR_fGetDescrCarac("SITUACAO", txUltSituacao.Text)
                Else
                    lblSituacao.Caption = ""
                End If
                ' The toolbar pattern chosen after a selection depends on whether the cadastro
                ' type is 1. CANCELA repeats the same choice.
                If liPesFisCadastro = 1 Then
                    CRTBAR1.CR_SetBarra("1222200")
                Else
                    CRTBAR1.CR_SetBarra("2222200")
                End If
                SSTab1.Tab = 0
                SSTab1.Enabled = True
                SSTab1.TabEnabled(1) = True
                Call smostragrid()
            End With
            lfLoading = False
        Else
            ' With no valid selection, the tab control is disabled and the grid is emptied.
            llCodPessoa = -1
            txUltSituacao.Text = ""
            lblSituacao.Caption = ""
            SSTab1.Tab = 0
            SSTab1.Enabled = False
            SSTab1.TabEnabled(1) = False
            With grCot
                ' Setting Rows to 1 drops every data row. The next line pads the grid with blank
                ' rows to fill its height, for example 10 rows for a height of 2300.
                .Rows = 1
                .Rows = .Height / 230
            End With
        End If
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L7

        ' Each branch sets the toolbar pattern itself; SALVA and EXCLUI finish by pressing Cancel
        ' to reset the screen and reload the grid.
        Select Case Button.Key

            Case "SAI"
                Call VBLibrary.VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
                ' Inclusion uses the change privilege, not a separate one.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crALTERA, 0) Then Exit Sub
                SSTab1.Tab = 0
                SSTab1.TabEnabled(1) = False
                Call sLimpaTela()
                frEdita.Enabled = True
                frEdita.Caption = "Inclusão"
                ' Mode 1 tells Salva to insert. The start date is typed in and becomes the record
                ' key.
                liModoEdicao = 1
                txeDataIni.Enabled = True
                Call CRTBAR1.CR_SetBarra("2221100")
                txeDataIni.SetFocus()

            Case "EDITA"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crALTERA, 0) Then Exit Sub
                SSTab1.Tab = 0
                SSTab1.TabEnabled(1) = False
                frEdita.Enabled = True
                frEdita.Caption = "Edição"
                ' Mode 0 means update. The start date stays locked because it identifies the row
                ' picked in the grid.
                liModoEdicao = 0
                txeDataIni.Enabled = False
                ' Loads the period whose start date grCot_Click placed in txeDataIni.
                Call sBuscaDados()
                Call CRTBAR1.CR_SetBarra("2221100")

            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crEXCLUI, 0) Then Exit Sub
                ' Any answer other than Yes cancels, which leaves the screen in its browse state.
                If oErr.CR_Msg(12, 292, "Exclusão") <> vbYes Then
                    Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancela)
                    Exit Sub
                End If
                With oSitPes
                    .CodPessoa = llCodPessoa
                    ' The record to delete is identified by person and start date, taken from the
                    ' date grCot_Click copied in.
                    .DataInicio = txeDataIni.FormattedText
                    Call .Exclui()
                    If .Retorno = 0 Then
                        Call oAudit.CR_Registra("Exclusão Situação Colaborador/Matrícula/Data: " & CRMATR1.CR_oMatricula & _
                                            "-" & txeDataIni.FormattedText)
                        Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancela)
                    End If
                End With

            ' A start date is required. An end date that is not a valid date is cleared, so the
            ' period is saved with an empty end date.
            Case "SALVA"
                If Not VBLibrary.VB6Methods.IsDate6(txeDataIni.FormattedText) Then
                    oErr.CR_Msg(22, 16, "Crítica")
                    txeDataIni.SetFocus()
                    Exit Sub
                End If
                If Not VBLibrary.VB6Methods.IsDate6(txeDataFim.FormattedText) Then
                    txeDataFim.Text = ""
                End If
                If VBLibrary.VB6Methods.Len6(txCodSit.Text) = 0 Then
                    oErr.CR_Msg(24, 16, "Crítica")
                    Call cmdPlist(0).SetFocus()
                    Exit Sub
                End If

                With oSitPes
                    .CodPessoa = llCodPessoa
                    .DataInicio = txeDataIni.FormattedText
                    ' An empty raw value sends an empty DataFim instead of the formatted mask
                    ' text.
                    If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataFim) = "" Then
                        .DataFim = ""
                    Else
                        .DataFim = txeDataFim.FormattedText
                    End If
                    .CodSituacao = txCodSit.Text
                    ' Retorno 0 means success; only then is the audit entry written and the screen
                    ' reset.
                    Call .Salva(liModoEdicao)
                    If .Retorno = 0 Then
                        Call oAudit.CR_Registra("Inclusão Situação Colaborador/Matrícula/Data/Sit: " & CRMATR1.CR_oMatricula & _
                                            "-" & txeDataIni.FormattedText & "-" & txCodSit.Text)

                        Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancela)
                    End If
                End With

            ' Restores browsing: the second tab is enabled again, the fields are cleared, the grid
            ' is reloaded and the registration selector is unlocked after grCot_Click locked it.
            Case "CANCELA"
                SSTab1.Tab = 0
                SSTab1.TabEnabled(1) = True
                frEdita.Caption = "<...>"
                frEdita.Enabled = False
                Call sLimpaTela()
                Call smostragrid()
                If liPesFisCadastro = 1 Then
                    Call CRTBAR1.CR_SetBarra("1222200")
                Else
                    Call CRTBAR1.CR_SetBarra("2222200")
                End If
                CRMATR1.CR_iBloqueado = False
        End Select

L6:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
' Errors are shown and resume at L6, which resets the cursor.
L7:
        CR_sExibeMsg(CShort(Err.Number), "Operação")
        Resume L6

    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Left = 45
        Me.Top = 45

        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)            'Exibe o Título
        Call CRTBAR1.CR_SetBarra("2222200")

        ' The privilege indicator used by every privilege check on this form.
        lsUsrPrivInd = F_Priv.AltSitCol
        lblSituacao.Caption = ""
        lblUltSituacao.Caption = ""


        ' PL1, oMatExt and oSitPes each get the shared connection and database class before any
        ' query runs.
        With PL1
            .DBClasse = HSIS.BDClasse
            Call SetaConexao(.DBConexao)
        End With

        With oMatExt
            Call SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        With oSitPes
            Call SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse

        End With

        With grCot
            .Cols = 4
            ' The blank rows fill the visible height. Column 2 is narrow because it holds the
            ' two-digit code.
            .Rows = .Height / 230
            'call aligne de cada coluna
            .FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
            .ColWidth(0) = 1300
            .ColWidth(1) = 1300
            .ColWidth(2) = 450
            .ColWidth(3) = 2800
            .Row = 0
            'Dt.Início
            .Col = 0
            .Text = "Dt. Início"
            'Dt.Fim
            .Col = 1
            .Text = "Dt. Fim"
            'Situação
            .Col = 2
            .Text = "Sit."
            'Descrição da Situação
            .Col = 3
            .Text = "Descrição"
        End With
        ' Kept True while the selector starts, since starting it can raise Resposta, which fills
        ' the text boxes.
        lfLoading = True

        MATRIC.Cadastro = CRSelMat80.crEnumTipoCadastro.MTRTPCAD_TODOS
        MATRIC.Pessoa = CRSelMat80.crEnumTipoPessoa.MTRPESTODAS
        MATRIC.Situacao = CRSelMat80.crEnumUltimaSituacao.TODASSITUACOES
        MATRIC.PermiteSelecao = True
        MATRIC.TituloQuadro = "Emissão Individual"
        ' If the registration selector fails to start, the form unloads at once.
        If Not CR_fStartMATRIC(CRMATR1) Then
            Call VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        End If
        lfLoading = False
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
    Private Sub grCot_Click() Handles grCot.Click
        With grCot
            ' Moving to column 0 keeps the clicked row, so the start date of that row is read. An
            ' empty cell, such as a padding row, cancels instead.
            .Col = 0
            If Trim(.Text) = "" Then
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancela)
                Exit Sub
            End If
            txeDataIni.Text = VBLibrary.VB6Methods.Format6(.Text, "dd/mm/yyyy", 0, 0)
            ' Locks the registration selector, so the person cannot change while a period is
            ' selected. CANCELA unlocks it.
            CRMATR1.CR_iBloqueado = True
            Call CRTBAR1.CR_SetBarra("2112100")
            ' Extends the selection to the last column so the whole row is highlighted.
            .ColSel = .Cols - 1
        End With

    End Sub

    Private Sub smostragrid()
        Dim CR_ExibeErros_Renamed As Short
        On Error GoTo L1

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Dim liLin As Short
        With grCot
            .Rows = 1
            ' Pads with 235 per row, which is not the 230 used in Form_Load and CRMATR1_Resposta.
            .Rows = .Height / 235
        End With
        With oSitPes
            .CodPessoa = llCodPessoa

            .TotalSet = True
            Call .MontaSet()
            ' Any nonzero Retorno is treated as True, leaving the grid blank when the person has
            ' no periods or the query fails.
            If .Retorno Then
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If

            liLin = 1
            ' Writes one grid row per record until Retorno becomes nonzero after LeProximo.
            Do While .Retorno = 0

                grCot.Row = liLin
                grCot.Col = 0
                grCot.ColAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grCot.Text = VBLibrary.VB6Methods.Format6(.DataInicio, "dd/mm/yyyy", 0, 0)
                grCot.Col = 1
                grCot.ColAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                grCot.Text = .DataFim
                grCot.Col = 2
                grCot.ColAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
                grCot.Text = VBLibrary.VB6Methods.Format6(.CodSituacao, "0#", 0, 0)
                grCot.Col = 3
                grCot.Text = oModObj.CR_fGetDescrCarac("SITUACAO", VBLibrary.VB6Methods.Format6(.CodSituacao, "0#", 0, 0))

                liLin = liLin + 1
                ' Adds a row once the next line would pass the last one. With 10 rows, filling row
                ' 9 makes liLin 10 and Rows 11, so one empty row always follows the data.
                If liLin > grCot.Rows - 1 Then
                    grCot.Rows = liLin + 1
                End If

                .LeProximo()
            Loop
        End With

L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        CR_ExibeErros_Renamed = oErr.CR_ExibeErros(Err.Number, Err.Description, 0, "Exibição da Tela", 0)
        Resume L0
    End Sub
    Private Sub sBuscaDados()
        Dim CR_ExibeErros_Renamed As Short
        On Error GoTo L1

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        With oSitPes
            .CodPessoa = llCodPessoa
            .DataInicio = txeDataIni.FormattedText

            ' With TotalSet False and DataInicio set, MontaSet fetches the single period for that
            ' start date instead of the whole list.
            .TotalSet = False
            Call .MontaSet()
            ' If the lookup fails, the edit fields stay as they were.
            If .Retorno = 0 Then
                txeDataFim.Text = VBLibrary.VB6Methods.Format6(.DataFim, "dd/mm/yyyy", 0, 0)
                txCodSit.Text = .CodSituacao
                lblUltSituacao.Caption = oModObj.CR_fGetDescrCarac("SITUACAO", VBLibrary.VB6Methods.Format6(.CodSituacao, "0#", 0, 0))
            End If
        End With

L0:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L1:
        CR_ExibeErros_Renamed = oErr.CR_ExibeErros(Err.Number, Err.Description, 0, "Exibição da Tela", 0)
        Resume L0
    End Sub

    Private Sub sLimpaTela()
        ' Prevents the cleared text boxes from switching the toolbar back to editing.
        lfLoading = True
        txeDataIni.Text = ""
        txeDataFim.Text = ""
        txCodSit.Text = ""

        lblUltSituacao.Caption = ""

        lfLoading = False
    End Sub


    Private Sub grCot_DblClick() Handles grCot.DblClick
        With grCot
            .Col = 0
            If Trim(.Text) = "" Then
                Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbCancela)
                Exit Sub
            End If
            CRMATR1.CR_iBloqueado = True
            ' Presses the toolbar's open button in code, so a double-click acts like selecting the
            ' row and pressing that button.
            Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.tbAbre)
            .ColSel = .Cols - 1
        End With
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        Me.Refresh()
        ' A cancelled picklist leaves both fields untouched.
        If Status = True Then
            If Indice = 0 Then
                txCodSit.Text = PL1.Retorno1
                lblUltSituacao.Caption = PL1.Retorno2
            Else
                txUltSituacao.Text = PL1.Retorno1
                lblSituacao.Caption = PL1.Retorno2
            End If
        End If
        ' Turns off the hourglass that cmdPlist_Click set.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Dim CR_ExibeErros_Renamed As Short
        CR_ExibeErros_Renamed = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
    ''' <summary>
    ''' A user edit of the code or the end date switches the toolbar to the same pattern used by
    ''' INCLUI and EDITA.
    ''' </summary>
    Private Sub txCodSit_Change() Handles txCodSit.Change
        If Not lfLoading Then
            Call CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub
    Private Sub txeDataFim_Change() Handles txeDataFim.Change
        If Not lfLoading Then
            Call CRTBAR1.CR_SetBarra("2221100")
        End If
    End Sub
    ''' <summary>
    ''' Typing a new last situation, or picking one, enables cmdAltSit; text set while lfLoading is
    ''' True does not.
    ''' </summary>
    Private Sub txUltSituacao_Change() Handles txUltSituacao.Change
        If Not lfLoading Then
            cmdAltSit.Enabled = True
        End If
    End Sub
End Class
