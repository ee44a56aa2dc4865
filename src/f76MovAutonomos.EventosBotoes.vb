' Event handlers for a payroll-period screen for self-employed workers. Incluir puts the form in
' edit mode, and Salvar or Cancelar puts it back in browse mode. Salvar validates the entries,
' fills the shared oSelFol record, saves it and writes an audit entry. cmdPLst sets up the shared
' PL1 picklist for each button index and then opens it. The combo and competence handlers store
' module-level state (I_iNroFilial, PC_sTipoPessoa, llCompetencia) that the picklist and save
' steps later read.
Option Strict Off
Option Explicit On

Imports CRCnxMgr80
Imports CRLgnMgr80
Imports VBLibrary
Imports CRLib80


Partial Friend Class f76MovAutonomos
	Inherits VBLibrary.VB6Form

    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label20 As VBLibrary.VB6Label
    Public WithEvents Label22 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents txeTpFol As VBLibrary.VB6MaskEdBox
	Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents Shape As VBLibrary.VB6Shape
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Line1 As VBLibrary.VB6Line
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel4 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel5 As System.Windows.Forms.ToolStripStatusLabel

#Region "Variáveis"

#End Region

    ''' <summary>
    ''' Does nothing while lfLoading is true, so checkboxes changed during loading don't move focus.
    ''' Indices 1 to 6 each focus their matching entry field, and index 0 or any other value does
    ''' nothing. On Error Resume Next ignores any error raised by SetFocus.
    ''' </summary>
    Private Sub chkCmp_Click(ByRef Index As Short)
        On Error Resume Next

        If lfLoading = True Then
            Exit Sub
        End If

        Select Case Index

            Case 1
                txCodLotac.SetFocus()

            Case 2
                txeDtLanc.SetFocus()

            Case 3
                txCodRub.SetFocus()

            Case 4
                txRef.SetFocus()

            Case 5
                txVal.SetFocus()

            Case 6
                txNroVzs.SetFocus()

        End Select

    End Sub
	
	''' <summary>
	''' Each click reloads the list of launches, so the list follows the current checkbox state.
	''' </summary>
	Private Sub chkMovFuturo_Click()

		Call sCarregaLancamentos

	End Sub

    ''' <summary>
    ''' Puts the form back in browse mode, the reverse of cmdIncluir. It locks the date fields,
    ''' clears the entries, shows Incluir again and re-enables picklist 2 while disabling the folha
    ''' picklist (3).
    ''' </summary>
    Private Sub cmdCancelar_Click() Handles cmdCancelar.Click

        txeDtIniVig.Enabled = False
        txeDtFimVig.Enabled = False
        txeDtPag.Enabled = False
        txeCompet.Text = ""
        txeTpFol.Text = ""
        txNomeFol.Text = ""
        txeDtIniVig.Text = ""
        txeDtFimVig.Text = ""
        txeDtPag.Text = ""
        cmdIncluir.Visible = True
        cmdSalvar.Visible = False
        cmdPlst(2).Enabled = True
        cmdPlst(3).Enabled = False

    End Sub
	
    ''' <summary>
    ''' Edit mode: the date fields are unlocked, Salvar replaces Incluir, and only the folha-type
    ''' picklist (3) stays usable.
    ''' </summary>
    Private Sub cmdIncluir_Click() Handles cmdIncluir.Click

        txeDtIniVig.Enabled = True
        txeDtFimVig.Enabled = True
        txeDtPag.Enabled = True
        cmdSalvar.Visible = True
        cmdIncluir.Visible = False
        cmdPlst(2).Enabled = False

        cmdPlst(3).Enabled = True

        txeCompet.Text = ""
        txeTpFol.Text = ""
        txNomeFol.Text = ""
        txeDtIniVig.Text = ""
        txeDtFimVig.Text = ""
        txeDtPag.Text = ""

        cmdCancelar.Enabled = True
	End Sub
	
	''' <summary>
	''' Caches the competence as an integer (llCompetencia) and as a string (lsDtCompet), or 0 and
	''' "" when empty. cmdSalvar saves llCompetencia, so it holds whatever was typed at the last
	''' focus loss. CInt raises an error on non-numeric text.
	''' </summary>
	Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus
		
        If CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CInt(CRBiblioteca.GetTextBoxValue(txeCompet))
            lsDtCompet = CStr(CRBiblioteca.GetTextBoxValue(txeCompet))
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If

	End Sub
	
    ''' <summary>
    ''' Checks run in a fixed order, and the first failure shows its message, focuses the field and
    ''' stops the save. Competence is checked first, then folha type, both dates, date order and
    ''' finally the month span.
    ''' </summary>
    Private Sub cmdSalvar_Click() Handles cmdSalvar.Click

        Dim lsErrCrit As String = "Crítica"

        If Trim(CRBiblioteca.GetTextBoxValue(txeCompet)) = "" Then
            oErr.CR_Msg(130, 16, lsErrCrit)
            txeCompet.SetFocus()
            Exit Sub
        Else
            If oLib.CR_fValidaCompetencia(txeCompet.FormattedText) <> 0 Then
                oErr.CR_Msg(535, 16, lsErrCrit)
                txeCompet.SetFocus()
                Exit Sub
            End If
        End If

        If Trim(CRBiblioteca.GetTextBoxValue(txeTpFol)) = "" Then
            oErr.CR_Msg(42, 16, lsErrCrit)
            txeTpFol.SetFocus()
            Exit Sub
        End If

        ' Only the start date is trimmed before the date test, and the end date is tested as
        ' formatted.
        If Not VB6Methods.IsDate6(Trim(txeDtIniVig.FormattedText)) Then
            oErr.CR_Msg(22, 16, lsErrCrit)
            txeDtIniVig.SetFocus()
            Exit Sub
        End If

        If Not VB6Methods.IsDate6(txeDtFimVig.FormattedText) Then
            oErr.CR_Msg(22, 16, lsErrCrit)
            txeDtFimVig.SetFocus()
            Exit Sub
        End If

        ' DateDiff counts days from start to end, so a negative value means the end is before the
        ' start, and a same-day range (0) passes.
        If VB6VariantMethods.DateDiff6("d", txeDtIniVig.FormattedText, txeDtFimVig.FormattedText, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) < 0 Then
            oErr.CR_Msg(238, 16, "Intervalo de Dados")
            txeDtIniVig.SetFocus()
            Exit Sub
        End If

        ' The months are counted together with the year. For example, 15/01 to 20/03 gives 2 and
        ' is rejected, while 15/12 to 20/01 gives 1 and passes.
        If ((Year(CDate(txeDtFimVig.FormattedText)) * 12 + Month(CDate(txeDtFimVig.FormattedText))) - (Year(CDate(txeDtIniVig.FormattedText)) * 12 + Month(CDate(txeDtIniVig.FormattedText)))) > 1 Then
            oErr.CR_Msg(543, 16, "Intervalo de Dados")
            txeDtIniVig.SetFocus()
            Exit Sub
        End If

        ' The cursor is set here, after every early validation exit, and reset at the end of the
        ' method.
        Me.MousePointer = 11

        ' Both company fields take the session company, and Reserva repeats the folha code. The
        ' period is stored as it is formatted in the masked fields.
        With oSelFol
            .CodEmpresa = HSIS.CodEmpresa
            .CodEmpresaLocal = HSIS.CodEmpresa
            .CodFolha = CStr(CRBiblioteca.GetTextBoxValue(txeTpFol))
            .DataCompetencia = llCompetencia
            .DtInicVigencia = txeDtIniVig.FormattedText
            .ValidFolha = 0
            .FolhaFechada = False
            .Reserva = CStr(CRBiblioteca.GetTextBoxValue(txeTpFol))
            .DtFimVigencia = txeDtFimVig.FormattedText
            .DataPagto = txeDtPag.FormattedText

            Call .Salva2()

            ' Only return codes above 2 are shown, as message numbers. The audit and the return to
            ' browse mode still run either way.
            If .Retorno > 2 Then
                oErr.CR_Msg(.Retorno, 16, "Salva (Empresa: " & .CodEmpresa & ")")
            End If

            ' The audit text joins status panels 2 and 4 of the main MDI form with the formatted
            ' competence.
            oAudit.CR_Registra("Movimento de Autônomos (Inclusão) " & MDILantalia.stBar_Panel2.Text & "-" & MDILantalia.stBar_Panel4.Text & "-" & txeCompet.FormattedText)

        End With

        CR_sExibeMsg(1, "")

        ' Returns to the same browse state as cmdCancelar and also disables Cancelar.
        cmdSalvar.Visible = False
        cmdIncluir.Visible = True

        cmdPlst(2).Enabled = True
        cmdPlst(3).Enabled = False
        txeDtIniVig.Enabled = False
        txeDtFimVig.Enabled = False
        txeDtPag.Enabled = False
        cmdCancelar.Enabled = False
        Me.MousePointer = 0
    End Sub
	
    ''' <summary>
    ''' PL1 is shared across every index, so Tipo and Indice are reset on each call before the case
    ''' sets its own title, columns and SQL. PL1.Ativa then opens the list. The picklist's SQL is
    ''' the text after FROM, with separate ORDER BY clauses for code and name order.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Dim lsCondic As String = ""
        Dim lsRestricao As String = ""

        Me.MousePointer = 11

        iLoad = 2
        PL1.Tipo = 0
        PL1.Indice = Index


        Select Case Index

            Case 0

                ' When MetodoRateio is 1, a type-3 lotação list filtered by the user's
                ' restriction, level and name is shown. Otherwise a plain GRPS table list is used.
                If F_REM.F_Opcoes.MetodoRateio = 1 Then

                    PL1.Tipo = 3
                    PL1.Titulo = "Lotação"
                    PL1.CodEmpresa = HSIS.CodEmpresa
                    PL1.NroFilial = I_iNroFilial
                    PL1.Restricao = oModObj.CR_TipoRestricao
                    PL1.UserGrupo = CR77LibLogin.HSIS.UsrNivel
                    PL1.UserID = CR77LibLogin.HSIS.UsrNome

                Else
                    PL1.Tipo = 0
                    PL1.Titulo = "Grps"
                    PL1.Campo1 = "grpCodGRPS"
                    PL1.Campo2 = "grpDenominacao"
                    'Pick List de GRPS não traz os grupos marcados como não contemplados na folha de pagamento
                    PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                    PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                    PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
        
                End If

            Case 1
                'RUBRICAS
                PL1.Titulo = "Rubricas"
                PL1.TituloCol1 = "Código"
                PL1.TituloCol2 = "Tipo"
                PL1.TituloCol3 = "Denominação"
                PL1.Campo1 = "rubCodigoRubrica"
                PL1.Campo2 = "rubTipo"
                PL1.Campo3 = "rubDenominacao"
                ' Rubricas are joined to TIPOFOLHA_RUBRICA so only those linked to the current
                ' folha type (PC_sTpFolha) and not disabled are listed. The values are
                ' concatenated straight into the SQL text.
                lsCondic = "RUBRICA R, TIPOFOLHA_RUBRICA TR"
                lsCondic = lsCondic & " WHERE R.rubCodEmpresa='" & CR77Lib.P_EmpRubrica & "'"
                lsCondic = lsCondic & " AND R.rubCodigoRubrica=TR.ttrCodigoRubrica"
                lsCondic = lsCondic & " AND TR.ttrTipoFolha='" & CR77Lib.PC_sTpFolha & "'"
                lsCondic = lsCondic & " AND (R.rubHabilitada=0 OR rubHabilitada IS NULL)"
                PL1.Sql = lsCondic
                PL1.SqlOrdCod = "ORDER BY R.rubCodigoRubrica ASC"
                PL1.SqlOrdAlfa = "ORDER BY R.rubDenominacao ASC"

            ' Clears the entry fields, checks chkCmp 0 and 1 and opens the folha-selection form.
            ' It exits before PL1.Ativa, so no picklist is shown.
            Case 2
                txRef.Text = ""
                txVal.Text = ""
                txCodRub.Text = ""
                txCodLotac.Text = ""
                txNroVzs.Text = ""
                chkCmp(0).Value = VBRUN.CheckBoxConstants.vbChecked
                chkCmp(1).Value = VBRUN.CheckBoxConstants.vbChecked
                lblLotacao.Caption = ""
                lblRubrica.Caption = ""

                f76SelFolhaAutonomo.Show(0, Nothing)
                Exit Sub

            ' Lists only folha types flagged with tflIdFolha4 = 1 and not disabled, read from the
            ' company given by P_EmpTpFolha.
            Case 3
                PL1.Tipo = 0
                PL1.Titulo = "Cadastro de Folhas"
                PL1.Campo1 = "tflCodFolha"
                PL1.Campo2 = "tflDenominRotina"
                lsCondic = "TIPOFOLHA WHERE tflCodEmpresa='" & P_EmpTpFolha & "'"
                lsCondic = lsCondic & " AND tflIdFolha4 = 1"
                lsCondic += " AND (tflHabilitado = 0 OR tflHabilitado Is Null)"
                PL1.Sql = lsCondic
                PL1.SqlOrdCod = "ORDER BY tflCodFolha ASC"
                PL1.SqlOrdAlfa = "ORDER BY tflDenominRotina ASC"

            ' Matrículas are limited to the selected filial and agrupamento, exclude candidates
            ' and require a person type linked to the approved folha type. The restriction SQL
            ' from CR_GetSqlAplRestricao is appended as is.
            Case 4
                PL1.Tipo = 2
                PL1.Titulo = "Matrículas"
                lsCondic = "MATRICULA_EXTERNA,PESSOA_PESS,TIPOFOLHA_TIPOPESSOA, PESSOA_FUNC WHERE mteCodEmpresa = '" & HSIS.CodEmpresa & "'"
                lsCondic = lsCondic & " and mteCodPessoa = pfuCodPessoa"
                lsCondic = lsCondic & " and mteNroFilial = " & CInt(I_iNroFilial)
                lsCondic = lsCondic & " and mteCodAgrupMatr = '" & F_REM.F_movCodAgrupMatr & "'"
                lsCondic = lsCondic & " and mteCandidato =0"
                lsCondic = lsCondic & " and mteCodPessoa = pesCodPessoa"
                lsCondic = lsCondic & " and pesTipoPessoa = ttpTipoPessoa"
                lsCondic = lsCondic & " and ttpCodEmpresa = '" & P_EmpTpFolha & "'"
                lsCondic = lsCondic & " and ttptipofolha = '" & PC_sTpFolApr & "'"

                lsRestricao = CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", CType(oModObj.CR_TipoRestricao, crEnumTipoRestricao))

                lsCondic = lsCondic + lsRestricao

                PL1.Sql = lsCondic


                ' When P_InsNumMatr is 1, the filial argument is 0 in place of the current filial.
                ' The current filial is always passed as the third argument.
                PL1.MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa,
                                                             If(CR77Lib.P_InsNumMatr = 1, 0, I_iNroFilial),
                                                             I_iNroFilial,
                                                             F_REM.F_movCodAgrupMatr,
                                                             0,
                                                             True)
        End Select

        PL1.Ativa()

    End Sub
	
    ''' <summary>
    ''' Changing the person type clears the chosen matrícula and its label, because a matrícula from
    ''' the old type no longer applies.
    ''' </summary>
    Private Sub cbTpPess_Click() Handles cbTpPess.Click

        Dim lsTipo As String = ""
        Dim liPos As Short

        txMatric.Text = ""
        Label17.Caption = ""

        lsTipo = cbTpPess.Text
        liPos = InStr(lsTipo, "-")

        ' Keeps the text before the first hyphen, so "3-Autônomo" gives "3". The item text must
        ' contain a hyphen, since with none InStr returns 0 and Left gets -1, which raises an
        ' error.
        lsTipo = Strings.Left(lsTipo, liPos - 1)

        liPos = oFAD.CR_fGetAgrupMatricula(lsTipo, F_REM.F_movCodAgrupMatr)

        ' PC_sTipoPessoa holds the code for later use by other parts of the form.
        PC_sTipoPessoa = lsTipo


    End Sub
	
    Private Sub CRDater1_Click() Handles CRDater1.Click

        ' Copies the date picked in the calendar control into the launch date field.
        txeDtLanc.Text = CRDater1.Data

    End Sub
	
	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)

		' Errors from the matrícula control are shown under the title "Seleção de Matrícula", with
		' their type passed through.
		Dim liRet As Short = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)

	End Sub
	
    ''' <summary>
    ''' Changing the filial clears the matrícula, because matrículas are filtered by filial.
    ''' I_iNroFilial takes the selected item's ItemData and is read by picklist cases 0 and 4.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click
        txMatric.Text = ""
        Label17.Caption = ""
        I_iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
    End Sub
End Class
