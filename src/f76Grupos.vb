Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Imports CRSegMgr80
Imports CRToolBar80

Partial Friend Class f76Grupos
	Inherits VB6Form
	
	'Variaveis indicando a operacao corrente (inclusao/exclusao/alteracao)
	Private iModoEdicao As Short 'Indica o modo de edicao: 0-inativo 1-Inclusao 2-Alteracao
	Private fLoading As Boolean 'Utilizada para controlar o evento change
	Dim oGrupo As New o76GruposRubricas
	
	'String contendo as operacoes permitidas para o usuario
	Dim lsUsrPrivInd As String = ""
	
	' ---------------------------------------------------------------------------------
	' Monta o cabecalho do Grid 
	' ---------------------------------------------------------------------------------
	Private Sub sMontaCabec()
		With Grid1
			.Row = 0
			.Col = 0
			.Text = "Cód."
			.Col = 1 : .Text = "Denominação"
		End With
	End Sub
	
	''' <summary>
	''' Copies the current code, denomination and privilege string into F_REM so the subgroup form
	''' can read them once it is shown.
	''' </summary>
	Private Sub cmdSubGrupo_Click() Handles cmdSubGrupo.Click
		F_REM.F_sCodigo = txCodigo.Text
		F_REM.F_sDenom = txDenominacao.Text
		F_REM.F_grpUsrPriv = lsUsrPrivInd

		f76GruposGrupamento.Show(0, Nothing)
	End Sub
	
	'----------------------------------------------------------------------------
	'Event Routine for Controller Bar click event
	'----------------------------------------------------------------------------
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		' Any runtime error in a toolbar action shows a message and resumes at Fim, which always
		' restores the mouse pointer.
		On Error GoTo TrataErro
        Dim sSql As String = ""

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
                ' Inclusion needs the include privilege; it clears the fields, enables the edit
                ' frame and locks the grid until the user saves or cancels.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CRPRIV_INCLUIR, 0) Then Exit Sub
                CRTBAR1.CR_SetBarra("2221102")
                txCodigo.Text = ""
                txDenominacao.Text = ""
                frEdicao.Enabled = True
                frEdicao.Caption = "Inclusão"
                iModoEdicao = 1
                Grid1.Enabled = False
                txCodigo.SetFocus()
            Case "EXCLUI"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CRPRIV_EXCLUIR, 0) Then Exit Sub
                ' Before deleting, checks whether the group is still used in
                ' GRUPAMENTO_CONTABILIZACAO; if CR_fNaoPodeExcluir reports a reference, deletion
                ' stops. Apostrophes in the company code are doubled, and Val turns a code such as
                ' "12a" into 12.
                sSql = "SELECT gcoCodGrupo FROM GRUPAMENTO_CONTABILIZACAO"
                sSql = sSql & " WHERE gcoCodEmpresa='" & Replace(P_EmpRubrica, "'", "''") & "'"
                sSql = sSql & " AND gcoCodGrupo=" & Val(txCodigo.Text)
                If oModObj.CR_fNaoPodeExcluir(sSql, "Contabilização") Then Exit Sub
                ' The user must answer Yes to the confirmation before anything is deleted.
                If oErr.CR_Msg(12, 292, "Exclusão de Grupo") <> vbYes Then Exit Sub
                MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
                With oGrupo : .CodEmpresa = P_EmpRubrica
                    .CodGrupo = txCodigo.Text
                    .Exclui()
                    ' A Retorno of 0 means the operation succeeded; only then is an audit entry
                    ' written and the grid rebuilt.
                    If .Retorno = 0 Then
                        oAudit.CR_Registra("Grupos/Exclui/Código: " & txCodigo.Text)
                        sMontaGrid()
                    End If
                End With
            Case "EDITA"
                ' Edit loads a single record: TotalSet False makes MontaSet read just the group
                ' whose code is in txCodigo.
                cmdSubGrupo.Enabled = False
                CRTBAR1.CR_SetBarra("2222102")
                With oGrupo : .CodEmpresa = P_EmpRubrica
                    .CodGrupo = txCodigo.Text
                    .TotalSet = False
                    .MontaSet()
                    If .Retorno = 0 Then
                        ' fLoading is raised while the denomination is filled so the Change
                        ' handler does not enable Confirm for a value the user never typed.
                        fLoading = True
                        Grid1.Enabled = False
                        frEdicao.Enabled = True
                        frEdicao.Caption = "Edição"
                        iModoEdicao = 2
                        txDenominacao.Text = .Denominacao
                        fLoading = False
                    End If
                End With
            Case "SALVA"
                ' Saving checks the include privilege in both inclusion and alteration modes.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CRPRIV_INCLUIR, 0) Then Exit Sub
                ' The code must be numeric and must not be "0". Because Or evaluates both sides,
                ' Trim still runs when the first test already fails.
                If Not VB6Methods.IsNumeric6(txCodigo.Text) Or Trim(txCodigo.Text) = "0" Then
                    Call oErr.CR_Msg(126, 16, "Crítica")
                    txCodigo.SetFocus()
                    Exit Sub
                End If
                If Trim(txDenominacao.Text) = "" Then
                    Call oErr.CR_Msg(14, 16, "Crítica")
                    txDenominacao.SetFocus()
                    Exit Sub
                End If
                With oGrupo : .CodEmpresa = P_EmpRubrica
                    .CodGrupo = txCodigo.Text
                    .Denominacao = txDenominacao.Text
                    ' iModoEdicao is passed through, so Salva gets 1 for inclusion and 2 for
                    ' alteration.
                    .Salva(iModoEdicao)
                    If .Retorno = 0 Then
                        oAudit.CR_Registra("Grupos/" & If(iModoEdicao = 1, "Inclui", "Edita") & "/Código: " & txCodigo.Text)
                        ' After a successful save, this clicks the Include button, which runs the
                        ' INCLUI branch again and clears the form for the next entry.
                        CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBInclui)
                    End If
                End With
            Case "CANCELA"
                ' Cancel returns the form to its idle state and rebuilds the grid from the
                ' database.
                txCodigo.Text = ""
                txDenominacao.Text = ""
                frEdicao.Enabled = False
                frEdicao.Caption = "<>"
                iModoEdicao = 0
                cmdSubGrupo.Enabled = False
                Grid1.Enabled = True
                CRTBAR1.CR_SetBarra("1222201")
                sMontaGrid()
            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, crEnumPrivilegios.CRPRIV_IMPRIMIR, 0) Then Exit Sub
                ' The print form gets the current code through F_REM.
                F_REM.F_sCodigo = txCodigo.Text

                f76GruposImprime.Show(0, Nothing)
                Me.Refresh()
        End Select
Fim:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume Fim
    End Sub

    '------------------------------------------------------------------
    'O Form_Load e chamado quando da abertura do form.
    '------------------------------------------------------------------
    Private Sub Form_Load() Handles Me.Load
        setaHelpContextID(Me)
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' The privilege string is read once at load, and every later privilege check uses this
        ' copy.
        lsUsrPrivInd = F_REM.F_Priv.CadGrupos

        Top = 15
        ' Centres the form horizontally and keeps it near the top of the screen.
        Left = (VisualBasic6_Support.Screen6.Width / 2) - (Width / 2)
        CRTBAR1.CR_SetBarra("1222201")

        With oGrupo
            ' Seta conexão e classe para nova forma de acessar o banco
            SetaConexao(.BDConexao)
            .BDClasse = HSIS.BDClasse
        End With

        ' Sizes the visible rows from the grid height at 230 per row plus the header. For example,
        ' a height of 2300 gives 10 + 1 = 11 rows.
        Grid1.Rows = Grid1.Height / 230 + 1
        Grid1.Cols = 2
        Grid1.set_FixedAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        Grid1.set_FixedAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        Grid1.set_ColWidth(0, 750)
        ' Column 1 gets the width left after column 0's 750 and a further 285.
        Grid1.set_ColWidth(1, Grid1.Width - 1035)
        ' When the form was opened from the rubrics registry, a flag records that this form is
        ' open. Form_Unload clears the flag again.
        If F_REM.F_OrigemCadRubricas Then
            F_REM.F_CadGrupoRubrAberto = True
        End If
        sMontaGrid()
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload
        ' If Confirm is still active there are unsaved changes. When the user chooses to save, the
        ' save runs and the unload is cancelled so the form stays open.
        If CRTBAR1.CR_BotaoAtivo(crEnumTBBotoes.crTBConfirma) Then
            If VB6Methods.MsgBox6("Salva os dados?", vbQuestion + vbYesNo, "Aviso") = vbYes Then
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBConfirma)
                Cancel = True
            End If
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        ' Closes the subgroup form and resets the shared flags. Errors here are ignored by the
        ' Resume Next above.
        VB6Methods.Unload6(f76GruposGrupamento)
        F_REM.F_CadGrupoRubrAberto = False
        F_REM.F_OrigemCadRubricas = False
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
	
	Private Sub Grid1_Click() Handles Grid1.Click
		On Error Resume Next
		With Grid1 : .Col = 0
			' An empty code cell marks a blank row, so clicking it starts an inclusion instead of
			' selecting a record.
			If .Text = "" Then
				CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBInclui)
			Else
				txCodigo.Text = .Text
				.Col = 1 : txDenominacao.Text = .Text
				cmdSubGrupo.Enabled = True
				CRTBAR1.CR_SetBarra("2112101")
				' Widens the selection to every column so the whole row is highlighted.
				.Col = 0 : .ColSel = .Cols - 1
			End If
		End With
    End Sub

    Private Sub Grid1_DblClick() Handles Grid1.DblClick
        On Error Resume Next
        With Grid1 : .Col = 0
            If .Text = "" Then
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBInclui)
            Else
                txCodigo.Text = .Text
                ' A double click on a filled row puts its code in txCodigo and then goes through
                ' the EDITA branch via the toolbar.
                CRTBAR1.CR_ClicaBotao(crEnumTBBotoes.crTBEdita)
                .ColSel = .Cols - 1
            End If
        End With
    End Sub

    '----------------------------------------------------------------------------------------
    'Monta o Grid conforme a filtragem desejada
    '----------------------------------------------------------------------------------------
    Private Sub sMontaGrid()
        On Error GoTo TrataErro
        Dim iTotReg As Short, iLinAtu As Short

        ' Keeps the selected row so it can be selected again after the grid is rebuilt.
        iLinAtu = Grid1.RowSel
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        Grid1.Clear()
        sMontaCabec()

        With oGrupo : .CodEmpresa = P_EmpRubrica
            ' TotalSet True loads every group of the company. A nonzero Retorno right away means
            ' there are no records, and the grid keeps only its header.
            .TotalSet = True : .MontaSet()
            If .Retorno <> 0 Then GoTo Fim
            iTotReg = 1
            While .Retorno = 0
                Grid1.Row = iTotReg
                With Grid1
                    .Col = 0 : .Text = CStr(oGrupo.CodGrupo)
                    .Col = 1 : .Text = oGrupo.Denominacao
                End With
                iTotReg = iTotReg + 1
                ' Adds a row once the grid fills up, so there is always a spare blank row. For
                ' example, with Rows 11, writing row 10 makes iTotReg 11, which is more than 10,
                ' so Rows becomes 12.
                If iTotReg > Grid1.Rows - 1 Then Grid1.Rows = iTotReg + 1
                oGrupo.LeProximo()
                ' DoEvents keeps the window responsive while a long list loads.
                VB6Methods.DoEvents6()
            End While
        End With

        ' The old selection comes back only if that row still exists after the rebuild.
        If Grid1.Rows > iLinAtu And iLinAtu > -1 Then Grid1.Row = iLinAtu

Fim:
        MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

TrataErro:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        GoTo Fim
    End Sub

    Private Sub txDenominacao_Change() Handles txDenominacao.Change
        ' A typed change to the denomination enables Confirm, and Form_QueryUnload later uses
        ' Confirm to detect unsaved data.
        If Not fLoading Then CRTBAR1.CR_SetBotao(crEnumTBBotoes.crTBConfirma, crEnumTBBotaoStatus.crTBHabilitado)
    End Sub
End Class
