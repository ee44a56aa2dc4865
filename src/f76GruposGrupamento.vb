' Maintains the subgroups of one group (code, denomination, grouping code and a reserve value) for
' the company in P_EmpRubrica, with the group taken from F_REM.F_sCodigo. Form_Load lays out the
' screen and calls sMontaGrid, which reads every subgroup through the shared oGrupam object and
' writes one grid row each, keeping the reserve value in a hidden fourth column. Clicking a row
' copies it into the edit fields. CRTBAR1_Clicado then drives include, edit, delete, save and
' cancel; each branch fills oGrupam's keys, calls a data method and treats only a zero Retorno as
' success. For the HomologNet rubric group the reserve value is shown as six incidence check boxes
' instead of a formula box, and which boxes can be used depends on the grouping code.
Option Strict Off
Option Explicit On

Imports System
Imports VB = Microsoft.VisualBasic
Friend Class f76GruposGrupamento
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Single data object shared by listing, loading, saving and deleting; each caller sets
    ''' CodEmpresa and CodGrupo, plus CodSubGrupo when one record is meant, before calling its
    ''' method.
    ''' </summary>
    Private oGrupam As New o76Grupamento

    ''' <summary>
    ''' Holds 1 while a new subgroup is being included (set by INCLUI) and 0 after CANCELA; it goes
    ''' to Salva, picks the audit word Inclui or Edita, and decides whether Enter also saves.
    ''' </summary>
    Private iModoEdicao As Short
    ''' <summary>
    ''' True only while EDITA copies a stored record into the controls, so the Change and Click
    ''' handlers do not enable crTBDesfazer for values the user did not type.
    ''' </summary>
    Private fLoading As Boolean
    ''' <summary>
    ''' Privilege string copied from F_REM.F_grpUsrPriv in Form_Load and checked by
    ''' CR_f76ChecaUsrPriv before include, delete and save.
    ''' </summary>
    Private lsUsrPrivInd As String = ""

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_001})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Writes the three visible column titles into fixed row 0; sMontaGrid calls it after every
    ''' Grid1.Clear, because Clear also empties the header cells.
    ''' </summary>
    Private Sub sMontaCabec()
        With Grid1
            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Denominação"
            .Col = 2
            .Text = "Cód. Agrup."
        End With
    End Sub

    ''' <summary>
    ''' Like every check box and text Change handler below, marks the record as changed by enabling
    ''' crTBDesfazer, but not during a programmatic load.
    ''' </summary>
    Private Sub chk13Sal_Click() Handles chk13Sal.Click

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBDesfazer, crHabilitado)
        End If

    End Sub

    Private Sub chkAvPrevio_Click() Handles chkAvPrevio.Click

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBDesfazer, crHabilitado)
        End If

    End Sub

    Private Sub chkFerias_Click() Handles chkFerias.Click

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBDesfazer, crHabilitado)
        End If

    End Sub

    Private Sub chkFgts_Click() Handles chkFgts.Click

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBDesfazer, crHabilitado)
        End If

    End Sub

    Private Sub chkInss_Click() Handles chkInss.Click

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBDesfazer, crHabilitado)
        End If

    End Sub

    Private Sub chkIrrf_Click() Handles chkIrrf.Click

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBDesfazer, crHabilitado)
        End If

    End Sub

    ''' <summary>
    ''' Sets up the picklist PL1 for the button Index and opens it; only index 1 is configured,
    ''' listing HomologNet rubrics from the RUBHOMLG source. The hourglass set here is cleared later
    ''' in PL1_Change or PL1_TrapError, which receive the outcome.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        With PL1
            .DBClasse = HSIS.BDClasse
            SetaConexao(.DBConexao)
            .Indice = Index
            Select Case Index
                Case 1
                    .Tipo = crPickList
                    .Titulo = "Rubricas HomologNet"
                    .Sql = "RUBHOMLG"
            End Select
            .Ativa()
        End With

    End Sub

    ''' <summary>
    ''' Passes the current subgroup code and denomination to f76GruposGrupamRubricas through F_REM
    ''' fields, then shows that form modeless. This button stays disabled until a grid row is
    ''' clicked again, and Form_Unload closes the second form together with this one.
    ''' </summary>
    Private Sub cmdRubricas_Click() Handles cmdRubricas.Click

        On Error Resume Next

        F_REM.F_sCodSubGrp = txCodSubGrupo.Text
        F_REM.F_sDenomSubGrp = txDenominacao.Text
        cmdRubricas.Enabled = False
        f76GruposGrupamRubricas.Show(0, Nothing)
    End Sub

    ''' <summary>
    ''' Dispatches toolbar buttons by Key. Any runtime error, such as CShort on an empty or
    ''' non-numeric subgroup code, jumps to Erro_Renamed, which shows the error and resumes at
    ''' Saida, so the mouse pointer is reset on every path.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo Erro_Renamed

        Dim iResp As Short

        Dim sMsg As String = ""


        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

                Exit Sub

            Case "INCLUI"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crPrivInclui, 0) Then Exit Sub
                CRTBAR1.CR_SetBarra("22211")
                ' Clears the fields and unlocks the code box, which every other mode keeps locked,
                ' so a new key can be typed; Grid1 is disabled so a row click cannot overwrite the
                ' new record.
                txCodSubGrupo.Text = ""
                txDenominacao.Text = ""
                txAgrupamento.Text = ""
                txFormula.Text = ""
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"
                iModoEdicao = 1
                Grid1.Enabled = False
                txCodSubGrupo.Enabled = True
                txCodSubGrupo.SetFocus()


            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crPrivExclui, 0) Then Exit Sub
                ' Before deleting, builds a query for contabilização rows of this company, group
                ' and subgroup. The company code has its apostrophes doubled and both codes pass
                ' through Val, so only numbers reach the SQL. The delete stops if
                ' CR_fNaoPodeExcluir returns True.
                sMsg = "SELECT gcoCodGrupo FROM GRUPAMENTO_CONTABILIZACAO"
                sMsg = sMsg & " WHERE gcoCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                sMsg = sMsg & " AND gcoCodGrupo=" & Val(F_REM.F_sCodigo)
                sMsg = sMsg & " AND gcoCodSubgrupo=" & Val(txCodSubGrupo.Text)
                If oModObj.CR_fNaoPodeExcluir(sMsg, "Contabilização") Then Exit Sub
                ' Asks for confirmation; any answer other than Yes leaves the record untouched.
                iResp = oErr.CR_Msg(12, 292, "Exclusão de Grupo")
                If iResp <> vbYes Then Exit Sub
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oGrupam
                    .CodEmpresa = P_EmpRubrica
                    .CodGrupo = CShort(F_REM.F_sCodigo)
                    .CodSubGrupo = CShort(txCodSubGrupo.Text)
                    Call .Exclui()
                    ' Only on a zero Retorno is the deletion audited and the grid reloaded, which
                    ' removes the row.
                    If .Retorno = 0 Then
                        oAudit.CR_Registra("Subgrupos/Exclui/Código: " & txCodSubGrupo.Text)
                        Call sMontaGrid()
                    End If
                End With


            Case "EDITA"
                cmdRubricas.Enabled = False
                CRTBAR1.CR_SetBarra("22221")
                ' For the HomologNet group, the grouping code decides which incidence boxes are
                ' usable. The comparison is textual, so for three-digit codes "150" or "950"
                ' clears and locks all six, "350" unlocks all six, "550" clears and locks all six,
                ' and "750" enables chkIrrf while clearing and locking the last three. Grid1_Click
                ' and txAgrupamento_Change repeat this ladder.
                If Val(F_REM.F_sCodigo) = F_REM.F_Opcoes.HomologNetNroGrupoRubricas Then
                    If txAgrupamento.Text <= "299" Or txAgrupamento.Text >= "900" Then
                        chkFgts.Value = System.Windows.Forms.CheckState.Unchecked
                        chkInss.Value = System.Windows.Forms.CheckState.Unchecked
                        chkIrrf.Value = System.Windows.Forms.CheckState.Unchecked
                        chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                        chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                        chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                        chkFgts.Enabled = False
                        chkInss.Enabled = False
                        chkIrrf.Enabled = False
                        chkFerias.Enabled = False
                        chk13Sal.Enabled = False
                        chkAvPrevio.Enabled = False
                    ElseIf txAgrupamento.Text <= "499" Then
                        chkFgts.Enabled = True
                        chkInss.Enabled = True
                        chkIrrf.Enabled = True
                        chkFerias.Enabled = True
                        chk13Sal.Enabled = True
                        chkAvPrevio.Enabled = True
                    ElseIf txAgrupamento.Text <= "699" Then
                        chkFgts.Value = System.Windows.Forms.CheckState.Unchecked
                        chkInss.Value = System.Windows.Forms.CheckState.Unchecked
                        chkIrrf.Value = System.Windows.Forms.CheckState.Unchecked
                        chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                        chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                        chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                        chkFgts.Enabled = False
                        chkInss.Enabled = False
                        chkIrrf.Enabled = False
                        chkFerias.Enabled = False
                        chk13Sal.Enabled = False
                        chkAvPrevio.Enabled = False
                    Else
                        chkIrrf.Enabled = True
                        chkFerias.Enabled = True
                        chk13Sal.Enabled = True
                        chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                        chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                        chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                        chkFerias.Enabled = False
                        chk13Sal.Enabled = False
                        chkAvPrevio.Enabled = False
                    End If
                End If


                ' Reads the single record of the typed subgroup (TotalSet False). If it is found,
                ' the record is copied into the fields under fLoading. Assigning txAgrupamento
                ' raises its Change handler, which runs the ladder again for the stored code, and
                ' the Reserva flags set afterwards override the boxes.
                With oGrupam
                    .CodEmpresa = P_EmpRubrica
                    .CodGrupo = CShort(F_REM.F_sCodigo)
                    .CodSubGrupo = CShort(txCodSubGrupo.Text)
                    .TotalSet = False
                    Call .MontaSet()
                    If .Retorno = 0 Then
                        fLoading = True
                        frEdicao.Enabled = True
                        frEdicao.Caption = "Edição"
                        Grid1.Enabled = False
                        txDenominacao.Text = .DenomGrupamento
                        txAgrupamento.Text = .CodGrupamento

                        If Val(F_REM.F_sCodigo) = F_REM.F_Opcoes.HomologNetNroGrupoRubricas Then
                            ' Reserva holds one character per box in the order chkFgts, chkInss,
                            ' chkIrrf, chkFerias, chk13Sal, chkAvPrevio, and only "1" checks a
                            ' box. For example, "101000" checks chkFgts and chkIrrf and clears the
                            ' rest.
                            chkFgts.Value = If(Mid(.Reserva, 1, 1) = "1", 1, 0)
                            chkInss.Value = If(Mid(.Reserva, 2, 1) = "1", 1, 0)
                            chkIrrf.Value = If(Mid(.Reserva, 3, 1) = "1", 1, 0)
                            chkFerias.Value = If(Mid(.Reserva, 4, 1) = "1", 1, 0)
                            chk13Sal.Value = If(Mid(.Reserva, 5, 1) = "1", 1, 0)
                            chkAvPrevio.Value = If(Mid(.Reserva, 6, 1) = "1", 1, 0)
                        Else
                            ' For other groups Reserva is shown whole as the formula text.
                            txFormula.Text = .Reserva
                        End If
                        fLoading = False
                    End If
                    txDenominacao.SetFocus()
                End With


            Case "SALVA"
                ' Saving needs the include privilege in both include and edit modes.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crPrivInclui, 0) Then Exit Sub

                ' The code must be numeric and not "0", and the denomination and grouping code
                ' must not be blank. Each failure shows a message and puts focus on the offending
                ' box.
                If Not VBLibrary.VB6Methods.IsNumeric6(txCodSubGrupo.Text) Or Trim(txCodSubGrupo.Text) = "0" Then
                    Call oErr.CR_Msg(126, 16, "Crítica")
                    txCodSubGrupo.SetFocus()
                    Exit Sub
                End If

                If Trim(txDenominacao.Text) = "" Then
                    Call oErr.CR_Msg(14, 16, "Crítica")
                    txDenominacao.SetFocus()
                    Exit Sub
                End If

                If Trim(txAgrupamento.Text) = "" Then
                    Call oErr.CR_Msg(127, 16, "Crítica")
                    txAgrupamento.SetFocus()
                    Exit Sub
                End If

                With oGrupam
                    .CodEmpresa = P_EmpRubrica
                    .CodGrupo = CShort(F_REM.F_sCodigo)
                    .CodSubGrupo = CShort(txCodSubGrupo.Text)
                    .DenomGrupamento = txDenominacao.Text
                    .CodGrupamento = txAgrupamento.Text
                    If Val(F_REM.F_sCodigo) = F_REM.F_Opcoes.HomologNetNroGrupoRubricas Then
                        ' Builds Reserva by joining the six box values in the same order that
                        ' EDITA and Grid1_Click decode them.
                        .Reserva = chkFgts.Value & chkInss.Value & chkIrrf.Value & chkFerias.Value & chk13Sal.Value & chkAvPrevio.Value
                    Else
                        .Reserva = txFormula.Text
                    End If
                    ' On a zero Retorno the change is audited with the mode word, and the
                    ' cancel-edit button is pressed to reset the screen.
                    Call .Salva(iModoEdicao)
                    If .Retorno = 0 Then
                        oAudit.CR_Registra("Subrupos/" & If(iModoEdicao = 1, "Inclui", "Edita") & "/Código: " & txCodSubGrupo.Text)
                        Call CRTBAR1.CR_ClicaBotao(crTBCancelarEdicao)
                    End If
                End With

            Case "CANCELA"
                ' Returns to browse mode: clears the fields, clears and locks the incidence boxes,
                ' disables the edit frame, locks the code box, and re-enables and reloads the
                ' grid.
                txCodSubGrupo.Text = ""
                txDenominacao.Text = ""
                txAgrupamento.Text = ""
                txFormula.Text = ""
                If Val(F_REM.F_sCodigo) = F_REM.F_Opcoes.HomologNetNroGrupoRubricas Then
                    chkFgts.Value = System.Windows.Forms.CheckState.Unchecked
                    chkInss.Value = System.Windows.Forms.CheckState.Unchecked
                    chkIrrf.Value = System.Windows.Forms.CheckState.Unchecked
                    chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                    chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                    chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                    chkFgts.Enabled = False
                    chkInss.Enabled = False
                    chkIrrf.Enabled = False
                    chkFerias.Enabled = False
                    chk13Sal.Enabled = False
                    chkAvPrevio.Enabled = False
                End If

                CRTBAR1.CR_SetBarra("12222")
                frEdicao.Enabled = False
                frEdicao.Caption = "<>"
                iModoEdicao = 0
                cmdRubricas.Enabled = False
                Grid1.Enabled = True
                txCodSubGrupo.Enabled = False
                Call sMontaGrid()

        End Select


        GoTo Saida

Erro_Renamed:
        Dim iRet As Short
        iRet = oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Operação", 0)
        Resume Saida

Saida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Me.Top = 370
        Me.Left = 370
        ' The data object needs its connection before sMontaGrid runs at the end of this method.
        SetaConexao(oGrupam.BD)
        lsUsrPrivInd = F_REM.F_grpUsrPriv

        ' Evitar bug do Label cobrir a Barra de Botões no ActiveX de Barra de Botões
        Me.stBar_Control.Width = ((Me.Width / 15) - 1)

        stBar_Panel1.Text = F_REM.F_sCodigo
        stBar_Panel2.Text = F_REM.F_sDenom
        Call CRTBAR1.CR_SetBarra("12222")

        ' The HomologNet group hides the two message labels, enlarges the form, swaps txFormula
        ' for the incidence frame and shows picklist button 1. The ESNroGrupoMultiplosVinculos
        ' group only relabels and resizes, and keeps txFormula.
        If Val(F_REM.F_sCodigo) = F_REM.F_Opcoes.HomologNetNroGrupoRubricas Then
            lblMens1.Visible = False
            lblMens2.Visible = False
            cmdRubricas.Top = 6120
            Me.Height = 7000
            lblExprMat.Caption = "Incidências"
            txFormula.Visible = False
            frIncid.Visible = True
            cmdPlst(1).Visible = True
        ElseIf Val(F_REM.F_sCodigo) = F_REM.F_Opcoes.ESNroGrupoMultiplosVinculos Then
            lblExprMat.Caption = "Identificação Vínculo"
            lblMens1.Visible = False
            lblMens2.Visible = False
            cmdRubricas.Top = 6120
            Me.Height = 7000
        End If

        ' Sizes the row count from the grid height so the visible area starts filled; sMontaGrid
        ' adds rows when the data need more.
        Grid1.Rows = (Grid1.Height / 285) + 1
        Grid1.Cols = 4

        Grid1.FixedAlignment(0) = 5
        Grid1.FixedAlignment(1) = 5
        Grid1.FixedAlignment(2) = 5

        Grid1.ColWidth(0) = 1000
        Grid1.ColWidth(1) = 5000
        Grid1.ColWidth(2) = 1250
        ' Zero width hides column 3, which holds each row's Reserva so Grid1_Click can restore the
        ' formula or flags without another read.
        Grid1.ColWidth(3) = 0

        ' Monta o grid
        Call sMontaGrid()

    End Sub

    ''' <summary>
    ''' If crTBDesfazer is active because something changed, closing asks the user. On Yes that
    ''' button is pressed and Cancel keeps the form open; on No the form closes.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload

        ' Caso o form seja fechado via X ou <ALT+F4>

        If CRTBAR1.CR_BotaoAtivo(crTBDesfazer) Then
            Dim iResp As Short
            iResp = VBLibrary.VB6Methods.MsgBox6("Salva os dados?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Aviso")
            If iResp = vbYes Then
                Call CRTBAR1.CR_ClicaBotao(crTBDesfazer)
                Cancel = True
            End If
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        ' Any error while closing the second form is ignored, so unloading always finishes.
        On Error Resume Next

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        VBLibrary.VB6Methods.Unload6(f76GruposGrupamRubricas)

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit fields. A blank first cell, as in the empty rows below
    ''' the data, presses cancel-edit instead.
    ''' </summary>
    Private Sub Grid1_Click() Handles Grid1.Click

        On Error Resume Next

        With Grid1
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(crTBCancelarEdicao)
                Exit Sub
            End If
            txCodSubGrupo.Text = .Text
            .Col = 1
            txDenominacao.Text = .Text
            .Col = 2
            ' Assigning txAgrupamento raises txAgrupamento_Change, so the ladder below runs twice;
            ' the flags read from column 3 afterwards override the box values it left.
            txAgrupamento.Text = Trim(.Text)
            If Val(F_REM.F_sCodigo) = F_REM.F_Opcoes.HomologNetNroGrupoRubricas Then
                If txAgrupamento.Text <= "299" Or txAgrupamento.Text >= "900" Then
                    chkFgts.Value = System.Windows.Forms.CheckState.Unchecked
                    chkInss.Value = System.Windows.Forms.CheckState.Unchecked
                    chkIrrf.Value = System.Windows.Forms.CheckState.Unchecked
                    chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                    chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                    chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                    chkFgts.Enabled = False
                    chkInss.Enabled = False
                    chkIrrf.Enabled = False
                    chkFerias.Enabled = False
                    chk13Sal.Enabled = False
                    chkAvPrevio.Enabled = False
                ElseIf txAgrupamento.Text <= "499" Then
                    chkFgts.Enabled = True
                    chkInss.Enabled = True
                    chkIrrf.Enabled = True
                    chkFerias.Enabled = True
                    chk13Sal.Enabled = True
                    chkAvPrevio.Enabled = True
                ElseIf txAgrupamento.Text <= "699" Then
                    chkFgts.Value = System.Windows.Forms.CheckState.Unchecked
                    chkInss.Value = System.Windows.Forms.CheckState.Unchecked
                    chkIrrf.Value = System.Windows.Forms.CheckState.Unchecked
                    chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                    chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                    chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                    chkFgts.Enabled = False
                    chkInss.Enabled = False
                    chkIrrf.Enabled = False
                    chkFerias.Enabled = False
                    chk13Sal.Enabled = False
                    chkAvPrevio.Enabled = False
                Else
                    chkFgts.Enabled = True
                    chkInss.Enabled = True
                    chkIrrf.Enabled = True
                    chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                    chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                    chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                    chkFerias.Enabled = False
                    chk13Sal.Enabled = False
                    chkAvPrevio.Enabled = False
                End If
            End If
            .Col = 3
            If Val(F_REM.F_sCodigo) = F_REM.F_Opcoes.HomologNetNroGrupoRubricas Then
                chkFgts.Value = If(Mid(.Text, 1, 1) = "1", 1, 0)
                chkInss.Value = If(Mid(.Text, 2, 1) = "1", 1, 0)
                chkIrrf.Value = If(Mid(.Text, 3, 1) = "1", 1, 0)
                chkFerias.Value = If(Mid(.Text, 4, 1) = "1", 1, 0)
                chk13Sal.Value = If(Mid(.Text, 5, 1) = "1", 1, 0)
                chkAvPrevio.Value = If(Mid(.Text, 6, 1) = "1", 1, 0)
            Else
                txFormula.Text = .Text
            End If
            ' Enables the rubrics button and stretches the selection across all columns to
            ' highlight the whole row; the code box stays locked so the key cannot change.
            cmdRubricas.Enabled = True
            CRTBAR1.CR_SetBarra("21121")
            .Col = 0
            .ColSel = .Cols - 1
        End With

        txCodSubGrupo.Enabled = False

    End Sub

    ''' <summary>
    ''' Puts the row's code into txCodSubGrupo and presses the edit button, whose EDITA branch reads
    ''' the record by that code.
    ''' </summary>
    Private Sub Grid1_DblClick() Handles Grid1.DblClick

        On Error Resume Next

        With Grid1
            .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(crTBCancelarEdicao)
                Exit Sub
            End If
            txCodSubGrupo.Text = .Text
            CRTBAR1.CR_ClicaBotao(crTBEditar)
            .ColSel = .Cols - 1
        End With

    End Sub

    ''' <summary>
    ''' Reloads every subgroup of the group. The current RowSel is saved and the grid is cleared and
    ''' given its headers. Records are then read with TotalSet True, and a nonzero Retorno on the
    ''' first read leaves only the header row. Each record fills the next row from 1, and LeProximo
    ''' advances until Retorno becomes nonzero.
    ''' </summary>
    Private Sub sMontaGrid()

        On Error GoTo Erro_Renamed

        Dim iLinha As Short

        Dim iLinAtual As Short


        Call VBLibrary.VB6Methods.DoEvents6()

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        iLinAtual = Grid1.RowSel

        Grid1.Clear()
        sMontaCabec()
        With oGrupam
            .CodEmpresa = P_EmpRubrica
            .CodGrupo = CShort(F_REM.F_sCodigo)
            .TotalSet = True
            Call .MontaSet()
            If .Retorno Then
                Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                Exit Sub
            End If

            iLinha = 1
            Do Until .Retorno <> 0
                Grid1.Row = iLinha
                Grid1.Col = 0
                Grid1.ColAlignment(0) = 5
                Grid1.Text = CStr(.CodSubGrupo)

                Grid1.Col = 1
                Grid1.ColAlignment(1) = 2
                Grid1.Text = .DenomGrupamento

                Grid1.Col = 2
                Grid1.ColAlignment(2) = 5
                Grid1.Text = .CodGrupamento

                Grid1.Col = 3
                Grid1.Text = .Reserva

                iLinha = iLinha + 1
                ' Grows the grid so the next write has a row: with Rows = 10, writing row 9 makes
                ' iLinha 10, which exceeds 9, so Rows becomes 11.
                If iLinha > Grid1.Rows - 1 Then Grid1.Rows = iLinha + 1

                Call .LeProximo()
                ' Lets the form repaint and handle input during a long read.
                Call VBLibrary.VB6Methods.DoEvents6()
            Loop
        End With

        ' Restores the previous selection only if a row was selected and it still exists.
        If Grid1.Rows > iLinAtual And iLinAtual > -1 Then Grid1.Row = iLinAtual

        GoTo Saida

' After showing the error, execution falls through to Saida, which resets the pointer.
Erro_Renamed:
        Dim iRet As Short
        iRet = oErr.CR_ExibeErros(Err().Number, Err().Description, 16, "Exibição da Tela", 0)

Saida:
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' A false Status means nothing was picked, so the grouping code and denomination are cleared.
    ''' Otherwise the picked code and description are copied from Retorno1 and Retorno2. Both paths
    ''' end the hourglass started in cmdPLst_Click.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = False Then
            Select Case Indice
                Case 1
                    txAgrupamento.Text = ""
                    txDenominacao.Text = ""
            End Select
        Else
            Select Case Indice
                Case 1
                    txAgrupamento.Text = PL1.Retorno1
                    txDenominacao.Text = PL1.Retorno2
            End Select
        End If
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Reports the picklist failure and ends the hourglass, because PL1_Change will not run for
        ' this attempt.
        oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Enter in include mode presses crTBDesfazer and then crTBSalvar; in any other mode it presses
    ''' only crTBDesfazer. txFormula_KeyPress does the same.
    ''' </summary>
    Private Sub txAgrupamento_KeyPress(ByRef KeyAscii As Short) Handles txAgrupamento.KeyPress

        If KeyAscii = 13 Then
            If iModoEdicao = 1 Then
                CRTBAR1.CR_ClicaBotao(crTBDesfazer)
                CRTBAR1.CR_ClicaBotao(crTBSalvar)
            Else
                CRTBAR1.CR_ClicaBotao(crTBDesfazer)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reapplies the incidence-box ladder whenever the grouping code changes, whether typed, picked
    ''' or loaded, and then marks the record changed unless fLoading is set.
    ''' </summary>
    Private Sub txAgrupamento_Change() Handles txAgrupamento.Change

        If Val(F_REM.F_sCodigo) = F_REM.F_Opcoes.HomologNetNroGrupoRubricas Then
            If txAgrupamento.Text <= "299" Or txAgrupamento.Text >= "900" Then
                chkFgts.Value = System.Windows.Forms.CheckState.Unchecked
                chkInss.Value = System.Windows.Forms.CheckState.Unchecked
                chkIrrf.Value = System.Windows.Forms.CheckState.Unchecked
                chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                chkFgts.Enabled = False
                chkInss.Enabled = False
                chkIrrf.Enabled = False
                chkFerias.Enabled = False
                chk13Sal.Enabled = False
                chkAvPrevio.Enabled = False
            ElseIf txAgrupamento.Text <= "499" Then
                chkFgts.Enabled = True
                chkInss.Enabled = True
                chkIrrf.Enabled = True
                chkFerias.Enabled = True
                chk13Sal.Enabled = True
                chkAvPrevio.Enabled = True
            ElseIf txAgrupamento.Text <= "699" Then
                chkFgts.Value = System.Windows.Forms.CheckState.Unchecked
                chkInss.Value = System.Windows.Forms.CheckState.Unchecked
                chkIrrf.Value = System.Windows.Forms.CheckState.Unchecked
                chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                chkFgts.Enabled = False
                chkInss.Enabled = False
                chkIrrf.Enabled = False
                chkFerias.Enabled = False
                chk13Sal.Enabled = False
                chkAvPrevio.Enabled = False
            Else
                chkFgts.Enabled = True
                chkInss.Enabled = True
                chkIrrf.Enabled = True
                chkFerias.Value = System.Windows.Forms.CheckState.Unchecked
                chk13Sal.Value = System.Windows.Forms.CheckState.Unchecked
                chkAvPrevio.Value = System.Windows.Forms.CheckState.Unchecked
                chkFerias.Enabled = False
                chk13Sal.Enabled = False
                chkAvPrevio.Enabled = False
            End If
        End If

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBDesfazer, crHabilitado)
        End If

    End Sub

    Private Sub txDenominacao_Change() Handles txDenominacao.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBDesfazer, crHabilitado)
        End If

    End Sub

    Private Sub txFormula_Change() Handles txFormula.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(crTBDesfazer, crHabilitado)
        End If

    End Sub

    Private Sub txFormula_KeyPress(ByRef KeyAscii As Short) Handles txFormula.KeyPress

        If KeyAscii = 13 Then
            If iModoEdicao = 1 Then
                CRTBAR1.CR_ClicaBotao(crTBDesfazer)
                CRTBAR1.CR_ClicaBotao(crTBSalvar)
            Else
                CRTBAR1.CR_ClicaBotao(crTBDesfazer)
            End If
        End If

    End Sub

End Class
