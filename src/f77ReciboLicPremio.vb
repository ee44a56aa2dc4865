' Collects a date range and a scope choice, then builds a Crystal Reports selection formula over
' records of HIST_LIC_PREMIO_GOZO and prints the report. Event handlers fill the selection state:
' the branch combo sets iNroFilial, the matrícula selector sets lCodPessoa, and pick list PL1
' fills the lotação, área and GRPS fields. sImprime reads all of that state when the toolbar's
' IMPRIME button is pressed. Form_Load must run first, because it recreates Report1, loads the
' branches and starts the matrícula selector, and it unloads the form if the selector fails to
' start.
Imports CR_URLCheck
Imports VBLibrary.VBRUN

Partial Friend Class f77ReciboLicPremio
    Inherits VBLibrary.VB6Form

	''' <summary>
	''' Person chosen in the matrícula selector, or -1 when none is chosen; the filter uses it only
	''' when optOpc(3) is selected.
	''' </summary>
	Private lCodPessoa As Integer

	''' <summary>
	''' ItemData of the selected branch, or -1 when the combo has no selection; used by the branch
	''' filters and by the lotação pick list.
	''' </summary>
	Private iNroFilial As Short

	''' <summary>
	''' Área code returned by pick list index 1. The filter uses this value, while the empty-field
	''' check uses txArea.Text.
	''' </summary>
	Private sArea As String = ""

	''' <summary>
	''' Form_Load replaces this instance with a new one before setting up its preview.
	''' </summary>
	Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_009, cmdPLst_001, cmdPLst_000})
		optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_004, optOpc_001, optOpc_003, optOpc_002, optOpc_000})
		Me.ObjectIsInitializing = False
	End Sub

    ''' <summary>
    ''' Maps the visible combo entry to the branch number held in its ItemData.
    ''' </summary>
    Private Sub cbFilial_Click() Handles cbFilial.Click

        If cbFilial.ListIndex = -1 Then
            iNroFilial = -1
        Else
            iNroFilial = cbFilial.ItemData(cbFilial.ListIndex)
        End If

    End Sub

    ''' <summary>
    ''' Validates the inputs, appends AND clauses to one selection formula, sets formula fields 0 to
    ''' 4 and runs the report. Any runtime error jumps to L1, which shows the error and resumes at
    ''' L0 so the mouse pointer is always restored.
    ''' </summary>
    Private Sub sImprime()

        On Error GoTo L1

        Dim sWhere As String
        Dim sFormulaFim As String
        Dim sNomCrystal As String

        ' Both dates must parse; otherwise a message is shown, focus moves to the bad field and
        ' nothing is printed.
        If Not VBLibrary.VB6Methods.IsDate6(txeDataInicio.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica") 'CRITICA
            txeDataInicio.SetFocus()
            Exit Sub
        End If

        If Not VBLibrary.VB6Methods.IsDate6(txeDataFinal.FormattedText) Then
            oErr.CR_Msg(22, 16, "Crítica") 'CRITICA
            txeDataFinal.SetFocus()
            Exit Sub
        End If

        ' CR 12-01-2006 As áreas faltavam na seleção e ja estavam mapeadas no cristal, só faltava o texto dentro do select
        If optOpc(4).Value = True And txArea.Text = "" Then
            ' The área option cannot run without an área chosen.
            VBLibrary.VB6Methods.MsgBox6("Área não informada!", MsgBoxStyle.Critical, "Crítica")
            txArea.SetFocus()
            Exit Sub
        End If

        ' L0 resets the pointer on both the normal and the error path.
        Me.MousePointer = MousePointerConstants.vbHourglass

        Dim txeDIni As Object
        Dim txeDFin As Object

        ' The formatted texts are held as Object and converted with CDate each time a Date(y,m,d)
        ' literal is built.
        txeDIni = txeDataInicio.FormattedText
        txeDFin = txeDataFinal.FormattedText

        ' Logs on to the report's data source with the stored connection credentials before the
        ' formula is applied.
        Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

        ' Base clauses for company, competence, folha type and characteristic. The form "in ['x',
        ' '']" accepts either the given company or a blank one.
        sWhere = "{FICHAFINANC_HEADER.fihCodEmpresa} = " & "'" & HSIS.CodEmpresa & "' "
        '			'## CR 2002.10.7 : seleção do tipo de folha.o sistema não estava selecionando corretamente as rescisões
        sWhere = sWhere & " AND {TIPOFOLHA.tflCodEmpresa} in ['" & P_EmpTpFolha & "', ''] "
        sWhere = sWhere & " AND {RUBRICA.rubCodEmpresa} in ['" & P_EmpRubrica & "', ''] "
        sWhere = sWhere & " AND {FICHAFINANC_HEADER.fihDataCompet} =" & PC_lCompetencia & " "
        sWhere = sWhere & " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & PC_sTpFolha & "'  "
        ' Dates are passed to Crystal as Date(year, month, day) built from the parts of the
        ' converted value.
        sWhere = sWhere & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(CDate(PC_dDtIniVig)) & "," & Month(CDate(PC_dDtIniVig)) & "," & Microsoft.VisualBasic.Day(CDate(PC_dDtIniVig)) & ") "
        '## CR 2002.11.5.caracFolha ###
        sWhere = sWhere & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & CInt(PC_iFolhaComplem)

        sWhere = sWhere & " AND {LOTACAO.lotCodEmpresa} in ['" & P_EmpLotac & "', '']"

        ' Crystal's "in A to B" is inclusive at both ends, so usage starting on either boundary
        ' date is included.
        sWhere = sWhere & " AND {HIST_LIC_PREMIO_GOZO.hlgInicUsoFruicao} in Date(" & Year(CDate(txeDIni)) & "," & Month(CDate(txeDIni)) & "," & Microsoft.VisualBasic.Day(CDate(txeDIni)) & ") to " & " Date(" & Year(CDate(txeDFin)) & "," & Month(CDate(txeDFin)) & "," & Microsoft.VisualBasic.Day(CDate(txeDFin)) & ")"

        ' Option 1 filters by branch, option 2 by branch and lotação code, and option 3 by person.
        ' Options 0 and 4 add no clause here.
        If optOpc(1).Value = True Then
            sWhere = sWhere & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial
        ElseIf optOpc(2).Value = True Then
            sWhere = sWhere & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & txLotac.Text & "'"
        ElseIf optOpc(3).Value = True Then
            sWhere = sWhere & " AND {FICHAFINANC_HEADER.fihCodPessoa} =" & lCodPessoa
        End If

        ' CR 12-01-2006 Se a opção (Área da Empresa) esta selecionada
        If optOpc(4).Value = True And Trim(txArea.Text) <> "" Then

            ' Para exibir todos projetar no relatorio enviar iNroFilial = 0
            sWhere = sWhere & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial
            ' Uses the code stored from the pick list, not the text box.
            sWhere = sWhere & " AND {CAD_AREA_LOTACAO.CodArea} = '" & sArea & "'"
        End If

        ' The end-of-validity bound is added for every calculation type except 2.
        If PC_iTipoFlCalc <> 2 Then
            sWhere = sWhere & " and  {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & Year(CDate(PC_dDtFimVig)) & "," & Month(CDate(PC_dDtFimVig)) & "," & Microsoft.VisualBasic.Day(CDate(PC_dDtFimVig)) & ")"
        End If

        ' Applies only when the box is ticked and a code is present. The code is appended without
        ' quotes, so it is compared as a number.
        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
            sWhere = sWhere & " AND {FICHAFINANC_HEADER.fihCodGRPS} =" & txCodGRPS.Text
        End If


        ' Appends the restriction clause returned for the company's branch and lotação fields and
        ' the current restriction type.
        sFormulaFim = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
        sWhere = sWhere & sFormulaFim

        ' The second argument of SetFormula is the slot index; slots 0 to 4 are filled below.
        Report1.SelectionFormula = sWhere
        Report1.SetFormula("NomEmpr= " & "'" & HSIS.NomeEmpresa & "'", 0)
        Report1.SetFormula("DtCompetAux= " & "'" & PC_lCompetencia & "'", 1)

        ' Slot 2 is set only when CustomID is exactly "CST0014".
        If HSIS.CustomID = "CST0014" Then
            Report1.SetFormula("P_CstGlb= " & "'" & HSIS.CustomID & "'", 2)
        End If

        ' The report file is resolved from the name "rrrclr" before the GPS caption is decided,
        ' because the next check inspects that name.
        sNomCrystal = CR_f76MontaNomeExterno("rrrclr", False, 0)
        Report1.ReportFileName = sNomCrystal

        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then ' 07/10/2005
            ' NomeGPS is set only when the resolved file name contains neither "Custom" nor
            ' "custom". Single quotes are doubled so the caption stays a valid Crystal string
            ' literal.
            If InStr(sNomCrystal, "Custom") = 0 And InStr(sNomCrystal, "custom") = 0 Then
                Report1.SetFormula("NomeGPS= " & "'GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 3)
            End If
        End If

        'Inserido para verificar se o relatório será impresso de forma normal ou alternativa    09/10/2018
        Report1.SetFormula("OrdAlt= " & chkOrdAlt.Value, 4)


        ' A failed Action(1) shows the report's own error code and message; the form stays open.
        If Not Report1.Action(1) Then

            ' CR 2002.10.17
            Dim L As Short = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)

        End If

L0:
        Me.MousePointer = MousePointerConstants.vbDefault
        Exit Sub

' Shows the runtime error, then resumes at L0 to restore the pointer.
L1:
        Dim L_rtrn As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume L0


    End Sub

	''' <summary>
	''' Configures PL1 for the clicked button and opens it. Indice is echoed back to PL1_Change,
	''' which routes the result: 0 is lotação for the current branch, 1 is áreas of P_EmpLotac, and
	''' 9 is GRPS. The hourglass set here is cleared in PL1_Change or PL1_TrapError.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)

        Me.MousePointer = MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)

        PL1.Tipo = CRPLst80.crEnumTipoPickList.crFixo
        PL1.Indice = Index

        Select Case Index

            Case 0

                PL1.Tipo = CRPLst80.crEnumTipoPickList.crLotacao
                PL1.Titulo = "Lotação"
                PL1.CodEmpresa = HSIS.CodEmpresa
                PL1.NroFilial = iNroFilial
                PL1.Restricao = oModObj.CR_TipoRestricao
                PL1.UserGrupo = HSIS.UsrNivel
                PL1.UserID = HSIS.UsrNome

            Case 1

                PL1.Tipo = CRPLst80.crEnumTipoPickList.crFixo
                PL1.Titulo = "Cadastro de Áreas"
                PL1.Campo1 = "CodArea"
                PL1.Campo2 = "Denominacao"
                ' Doubling quotes keeps the company code inside the SQL string literal.
                PL1.Sql = "CAD_AREA Where CodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "'"
                PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
                PL1.SqlOrdCod = "ORDER BY CodArea ASC"

            Case 9

                PL1.Tipo = CRPLst80.crEnumTipoPickList.crFixo
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' Lists only GRPS rows whose grpHabilitado is 0 or Null.
                PL1.Sql = "GPRS" & " WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'" & " AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
        End Select

        PL1.Ativa()

    End Sub

	Private Sub cmdTelaOK_Click()

		VBLibrary.VB6Methods.Unload6(Me)

	End Sub

	Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro

		Dim L_rtrn As Short = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
	End Sub

	''' <summary>
	''' On success, stores the person and selects option 3. On failure, clears the person, disables
	''' option 3 and falls back to option 0 if option 3 was selected.
	''' </summary>
	Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta

		' Lets pending events run before the option buttons are changed.
		VBLibrary.VB6Methods.DoEvents6()
		If Status = True Then
            With CRMATR1
                lCodPessoa = .CR_oCodPessoa
            End With

            optOpc(3).Enabled = True
            optOpc(3).Value = True
        Else
            lCodPessoa = -1
            optOpc(3).Enabled = False
            If optOpc(3).Value = True Then
                optOpc(0).Value = True
            End If
        End If

    End Sub

	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo L1

        ' Unknown keys exit quietly; errors from sImprime are handled there, and this handler
        ' catches only its own.
        Select Case Button.Key

            Case "SAI" 'SAIR
                VBLibrary.VB6Methods.Unload6(Me)

            Case "IMPRIME" 'Imprimir
                sImprime()

            Case Else
                Exit Sub

        End Select

        Exit Sub

L1:

        ' CR 2002.08.09
        Dim L_rtrn As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub

    ''' <summary>
    ''' Without a folha type the report cannot be filtered, so the form closes on activation.
    ''' </summary>
    Private Sub Form_Activate() Handles Me.Activate

        If VBLibrary.VB6Methods.Len6(PC_sTpFolha) = 0 Then
            oErr.CR_Msg(131, 16, "Emissão da Folha de Pagamento") 'VERIFIQUE OS DADOS DE TP FOLHA EM EMRESAS
            VBLibrary.VB6Methods.Unload6(Me)
        End If

    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon

        Me.Top = 45
        Me.Left = 45

        lblGPS.Caption = ""
        lblArea.Caption = ""

        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' Creates the report manager anew and sizes its preview with the form caption.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, Me.Caption)

        oModObj.CR_sCarregaFiliais(cbFilial, 2)

        txeDataInicio.Text = PC_dDtIniVig
        txeDataFinal.Text = PC_dDtFimVig

        lblLotacao.Caption = ""
        lCodPessoa = -1

        ' For every CustomID other than "CST0002", the alternate-order checkbox is hidden and the
        ' form is shortened.
        If HSIS.CustomID <> "CST0002" Then '10723 - 27/04/2012
            Me.Height = 6495
            chkOrdAlt.Visible = False
        End If

        'INICIALIZA VARIAVEIS DE SELECAO DE MATRICULA
        With CRLibMatric.MATRIC
            ' Sets the selector to current records of employees in any last situation, with
            ' selection allowed.
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crVigentes
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crFuncionario
            .Situacao = CRSelMat80.crEnumUltimaSituacao.crTodos
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With
        '*******************************************

        If CRLibMatric.CR_fStartMATRIC(CRMATR1) = False Then
            ' The form cannot work without the matrícula selector, so it closes here.
            VBLibrary.VB6Methods.Unload6(Me)
            Exit Sub
        End If

    End Sub

	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

	End Sub

	''' <summary>
	''' Any option change clears the lotação and área fields and enables only the pick list button
	''' that matches the chosen option.
	''' </summary>
	Private Sub optOpc_Click(ByRef Index As Short)

		cmdPLst(0).Enabled = False
		cmdPLst(1).Enabled = False
		txLotac.Text = ""
		lblLotacao.Caption = ""

		txArea.Text = ""
		lblArea.Caption = ""

		If optOpc(2).Value = True Then
			cmdPLst(0).Enabled = True
		End If

		If optOpc(4).Value = True Then
			cmdPLst(1).Enabled = True
		End If

	End Sub

	''' <summary>
	''' Routes a successful pick by the Indice set in cmdPLst_Click; a cancelled pick changes
	''' nothing except the pointer.
	''' </summary>
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

		If Status = True Then
			If Indice = 0 Then
				txLotac.Text = PL1.Retorno1
				lblLotacao.Caption = PL1.Retorno2
			ElseIf Indice = 1 Then
				'CR 12-01-2006 Antes esta atribuindo o texto a sArea usando text em área então está errado

				sArea = PL1.Retorno1
				'CR - Aparentemente este trecho é desnecessário, mas de qualquer forma inclui correção do comentário acima para sArea=PL1.retorno1 para prevenção.
				txArea.Text = PL1.Retorno1

				' Retorno1 is the code and Retorno2 is the description shown beside it.
				lblArea.Caption = PL1.Retorno2

			ElseIf Indice = 9 Then
                txCodGRPS.Text = PL1.Retorno1
                lblGPS.Caption = PL1.Retorno2
                ' Ticking the box makes sImprime apply the chosen GRPS filter.
                chkGpsEsp.Value = 1
            End If
        End If

        ' Restores the pointer that cmdPLst_Click set, whether or not a value was picked.
        Me.MousePointer = MousePointerConstants.vbDefault

	End Sub

	''' <summary>
	''' Shows the pick list error and restores the pointer, since PL1_Change will not run for this
	''' request.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

		Dim L_rtrn As Short = oErr.CR_ExibeErros(CodErro, Descricao, 16, "Picklist", Tipo)
		Me.MousePointer = MousePointerConstants.vbDefault

	End Sub

End Class
