' Dialog for choosing which companies, branches, people types and filters a payroll calculation
' covers. Form_Load fills the combos for the current sheet type and competence, and disables the
' main window's sheet-selection and rules menu and toolbar entries. Form_Unload turns those
' entries back on only if they were enabled before, and the two keep I_ProcGeracaoAtivo balanced.
' optCalculo_Click switches between multi-company mode and single-branch mode. cmdPlist_Click sets
' up the shared picker PL1 for each filter button and then opens it with Ativa.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Partial Friend Class f77DialogoCalculoSelEmp
	Inherits VBLibrary.VB6Form

	''' <summary>
	''' Load sets lfLoading to -1 while it runs and to False when it finishes, so optCalculo_Click
	''' does nothing until Load has succeeded.
	''' </summary>
	Dim lfLoading As Short
	''' <summary>
	''' Sheet kind returned by CR_fGetTipoFolha; 2 enables the vacation frames, 3 enables the
	''' termination frame and the active-registration lookup.
	''' </summary>
	Dim TpFol As Short
    ''' <summary>
    ''' 1 when the main window's rules menu or toolbar entry was enabled at load; Unload re-enables
    ''' those entries only in that case.
    ''' </summary>
    Dim iMnuRegras As Short
	''' <summary>
	''' Same role as iMnuRegras, but for the sheet-selection menu item and the SELFOLHA toolbar
	''' button.
	''' </summary>
	Dim iMnuSelFolha As Short
    ''' <summary>
    ''' Set only by Load's error exit, after an empty sheet type or no people types to choose from.
    ''' </summary>
    Dim mCancela As Boolean
    Public WithEvents lblTick As VBLibrary.VB6Label
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	'---------------------------------------------------------------------------------------
	' cmdPlist_Click
	'---------------------------------------------------------------------------------------
	
	Private Sub cmdPlist_Click(ByRef Index As Short)
		
		Dim lsSql As String
		lsSql = "" 

        ' Every case below starts from the same connection and table-type defaults; a case changes
        ' Tipo only when it needs a different picker mode.
        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
		PL1.Tipo = crPLTabela
		' An Index that matches no Case still reaches Ativa at the end, with only these defaults
		' and whatever PL1 kept from its last use.
		PL1.Indice = Index
		
		Select Case Index
			
			Case 0 '-- Cargos
				PL1.Titulo = "Cargos"
				PL1.Campo1 = "CodCargo"
				PL1.Campo2 = "Denominacao"
				' Quotes in the company code are doubled, so a code such as A'B stays inside the
				' SQL literal; only enabled positions (Habilitado=0) are listed.
				PL1.Sql = "CES_CARGO WHERE CodEmpresa='" & Replace(P_EmpCargo, "'", "''") & "' AND Habilitado=0"
				' When position codes are numeric they must sort by value, so "10" comes after
				' "9". Each database class uses its own conversion: Val for class 0, TO_NUMBER for
				' class 1 and any unlisted class, CAST for classes 2 to 4.
				If oModObj.CR_f76CodCargoNumerico Then
					If HSIS.BDClasse = 0 Then
						PL1.SqlOrdCod = "ORDER BY Val(Codcargo) ASC"
					ElseIf HSIS.BDClasse = 1 Then 
						PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
                    ElseIf HSIS.BDClasse = 2 _
                        Or HSIS.BDClasse = 3 _
                        Or HSIS.BDClasse = 4 Then
                        PL1.SqlOrdCod = "ORDER BY Cast(Codcargo as int) ASC"
                    Else
						PL1.SqlOrdCod = "ORDER BY TO_NUMBER(Codcargo) ASC"
					End If
				Else
					PL1.SqlOrdCod = "ORDER BY Codcargo ASC"
				End If
				PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
			
			Case 1 '-- Sindicato
				PL1.Titulo = "Sindicatos"
				PL1.Campo1 = "sinCodSindicato"
				PL1.Campo2 = "sinNomeSindicato"
                ' A union counts as enabled when sinHabilitado is null as well as when it is 0.
                PL1.Sql = "SINDICATO WHERE (sinHabilitado Is Null or sinHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY  sinCodSindicato ASC"
				PL1.SqlOrdAlfa = "ORDER BY sinNomeSindicato ASC"
			
			Case 2, 8 '-- Lotação
				
				' The location picker needs a chosen branch. With liNroFilial at 0 a message is
				' shown and PL1 is never activated.
				If liNroFilial = 0 Then
                    Call oErr.CR_Msg(577, 16, "Lotação")
					Exit Sub
				End If
				
				' Location and regional filters exclude each other: choosing one clears the other,
				' here the regional code and its caption.
				If txRegional.Text <> "" Then
					Call MsgBox6("O filtro Regional não é compatível com o filtro Lotação, será limpo!", MsgBoxStyle.Critical, "Crítica")
					txRegional.Text = ""
					lblRegional.Caption = ""
				End If
				
				PL1.Tipo = crPLObjGerenc
				PL1.Titulo = "Lotação"
				PL1.CodEmpresa = HSIS.CodEmpresa
				PL1.NroFilial = liNroFilial
				' The location tree is limited by the user's restriction type, group and name.
				PL1.Restricao = oModObj.CR_TipoRestricao
				PL1.UserGrupo = HSIS.UsrNivel
				PL1.UserID = HSIS.UsrNome
				
			Case 3, 4 '-- Matrícula
				
				If liNroFilial = 0 Then
                    Call oErr.CR_Msg(132, 16, "Matrículas")
					Exit Sub
				End If
				
				PL1.Titulo = "Matrículas"
				PL1.CodEmpresa = HSIS.CodEmpresa
				PL1.NroFilial = liNroFilial
				' Cases 3, 4 and 10 set the registration picker up the same way; Index does not
				' change anything inside the block.
				PL1.CodAgrupMatriculas = Trim(lsCdAgrMatr)
				PL1.Tipo = crPLMatricula
				
				PL1.UserID = HSIS.UsrNome
				PL1.UserGrupo = HSIS.UsrNivel
				PL1.PermiteSelecao = True
				
				lsSql = "MATRICULA_EXTERNA"
				' For a termination sheet (TpFol 3) the first registration is looked up with True
				' and the situation mode keeps its default. Any other sheet lists dismissed
				' employees as well and passes False.
				Select Case TpFol
					
					Case 3
						
						' The second argument is the branch number unless P_InsNumMatr is 1, in
						' which case 0 is passed.
						PL1.MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, liNroFilial, 0), liNroFilial, Trim(lsCdAgrMatr), 0, True)
						
					Case Else
						
						PL1.ModoSituacao = crPLMatrDemitidos
						PL1.MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, liNroFilial, 0), liNroFilial, Trim(lsCdAgrMatr), 0, False)
						
				End Select
				
				PL1.Sql = lsSql
			
			Case 5 '-- Identificação da seleção de rubricas
				
				
				PL1.Tipo = crPLTabela
				PL1.Titulo = "Identificação de Seleção"
				PL1.TituloCol2 = "Cód. Empresa"
				
				' Class 0 puts brackets around the column inside DISTINCT; the other classes use
				' the plain name.
				If HSIS.BDClasse = 0 Then
					PL1.Campo1 = "DISTINCT [rscIdSelecao]"
				Else
					PL1.Campo1 = "DISTINCT rscIdSelecao"
				End If
				
				PL1.Campo2 = "mteCodEmpresa"
				' Lists each distinct termination selection id whose person has a registration in
				' the current company, is not a candidate (mteCandidato=0), and falls in the
				' original competence PC_lCompetOrig.
				lsSql = "SELECAO_RESCISAO, MATRICULA_EXTERNA "
				lsSql = lsSql & " WHERE mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
				lsSql = lsSql & " AND mteCandidato=0"
				lsSql = lsSql & " AND mteCodPessoa=rscCodPessoa"
				lsSql = lsSql & " AND rscCompetRescisao=" & PC_lCompetOrig
				PL1.Sql = lsSql
				PL1.SqlOrdCod = "ORDER BY rscIdSelecao ASC"
				
			Case 6 '-- Identificação da seleção de rubricas
				
				PL1.Tipo = crPLTabela
				PL1.Titulo = "Identificação de Seleção"
				PL1.TituloCol2 = "Cód. Empresa"
				
				If HSIS.BDClasse = 0 Then
					PL1.Campo1 = "DISTINCT [prfIdSelecao]"
				Else
					PL1.Campo1 = "DISTINCT prfIdSelecao"
				End If
				
				PL1.Campo2 = "mteCodEmpresa"
				' Same query as case 5, run against vacation scheduling and its prfCompetFerias
				' competence.
				lsSql = "PROGRAMACAO_FERIAS, MATRICULA_EXTERNA "
				lsSql = lsSql & " WHERE mteCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
				lsSql = lsSql & " AND mteCandidato=0"
				lsSql = lsSql & " AND mteCodPessoa=prfCodPessoa"
				lsSql = lsSql & " AND prfCompetFerias=" & PC_lCompetOrig
				PL1.Sql = lsSql
				PL1.SqlOrdCod = "ORDER BY prfIdSelecao ASC"
			
			Case 7
				
				PL1.Tipo = crPLTabela
				PL1.Titulo = "Cód. GRPS"
				PL1.Campo1 = "grpCodGRPS"
				PL1.Campo2 = "grpDenominacao"
				PL1.Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
				PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
				PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
			
			Case 9 '-- Regional
				
				' The reverse of the location rule: both location bounds are cleared before the
				' regional picker opens.
				If txLotac.Text <> "" Or txLotacFinal.Text <> "" Then
					Call MsgBox6("O filtro Lotação não é compatível com o filtro Regional, será limpo!", MsgBoxStyle.Critical, "Crítica")
					txLotac.Text = ""
					txLotacFinal.Text = ""
				End If
				PL1.Tipo = crPLRegional
				PL1.Titulo = "Regionais"
				PL1.Sql = "REGIONAL"
			
			Case 10 '-- Matrícula
				
				If liNroFilial = 0 Then
                    Call oErr.CR_Msg(132, 16, "Matrículas")
					Exit Sub
				End If
				
				PL1.Titulo = "Matrículas"
				PL1.CodEmpresa = HSIS.CodEmpresa
				PL1.NroFilial = liNroFilial
				PL1.CodAgrupMatriculas = Trim(lsCdAgrMatr)
				PL1.Tipo = crPLMatricula
				
				PL1.UserID = HSIS.UsrNome
				PL1.UserGrupo = HSIS.UsrNivel
				PL1.PermiteSelecao = True
				
				lsSql = "MATRICULA_EXTERNA"
				Select Case TpFol
					
					Case 3
						
						PL1.MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, liNroFilial, 0), liNroFilial, Trim(lsCdAgrMatr), 0, True)
						
					Case Else
						
						PL1.ModoSituacao = crPLMatrDemitidos
						PL1.MatrInicial = oModObj.CR_fGetMatrInicial(HSIS.CodEmpresa, If(P_InsNumMatr <> 1, liNroFilial, 0), liNroFilial, Trim(lsCdAgrMatr), 0, False)
						
				End Select
				
				PL1.Sql = lsSql
				
		End Select
		
		PL1.Ativa()
		
	End Sub
	
	
	''' <summary>
	''' Goes back to the first tab and enables tabs 0 to 2 again (tab 2 included, unlike at load),
	''' with tab 3 disabled.
	''' </summary>
	Private Sub cmdSai_Click() Handles cmdSai.Click
		
		cmdCalcula.Enabled = True
		cmdCancelaCalc.Enabled = True
		cmdVerifTotal.Enabled = True
		SSTab1.set_TabEnabled(0, True)
		SSTab1.set_TabEnabled(1, True)
		SSTab1.set_TabEnabled(2, True)
		SSTab1.set_TabEnabled(3, False)
		SSTab1.Tab = 0
		
	End Sub
	
	Private Sub cmdSelEmpTodos_Click() Handles cmdSelEmpTodos.Click
		
		Dim liCont As Short
		
		' The list is hidden while every row is selected and shown again afterwards.
		lstEmpresa.Visible = False
		
		For liCont = 0 To lstEmpresa.ListCount - 1
			lstEmpresa.set_Selected(liCont, True)
		Next 
		
		lstEmpresa.Visible = True
		
	End Sub
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		Select Case Button.Key
			Case "SAI"
				Unload6(Me)
		End Select
	End Sub
	
    ''' <summary>
    ''' The help context is set before the error handler is installed, so a failure there does not
    ''' go to Erro_Form_Load.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)

        On Error GoTo Erro_Form_Load

        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        Top = 45
        Left = 45
        ' Form_Unload decrements this counter; the pair keeps it equal to the number of these
        ' dialogs that are open.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
        '-- invalida qualquer tentativa de uso do form antes da conclusao do Load
        lfLoading = -1
        '-- esconde o botao da opcao processamento
        cmdCancelaOperacao.Top = 6480

        If HSIS.CustomID <> "CST0007" Then
            frProcessamento.Visible = False
        End If

        ' The selection tab in SSTab2 stays visible only if the control table has the
        ' SelMatriculas01 column.
        If f77ExisteColunaTabela("REM_CONTROLE_CALCULO", "SelMatriculas01") = False Then
            SSTab2.set_TabVisible(1, False)
        End If

        If I_fExecMonitor = False Then
            chkDepura.Enabled = False
        End If

        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        Call CRTBAR1.CR_SetBarra("00")

        ' The toolbar check runs after the menu check and overwrites iMnuSelFolha, so the button's
        ' state decides the saved value; the rules flag below works the same way.
        If MDILantalia.mnuPagOpc.Item(0).Enabled = False Then
            iMnuSelFolha = 0
        Else
            iMnuSelFolha = 1
        End If

        If MDILantalia.Toolbar.Buttons.Item("SELFOLHA").Enabled = False Then
            iMnuSelFolha = 0
        Else
            iMnuSelFolha = 1
        End If

        If MDILantalia.mnuCadOpc.Item(0).Enabled = False Then
            iMnuRegras = 0
        Else
            iMnuRegras = 1
        End If

        If MDILantalia.Toolbar.Buttons.Item("LDR").Enabled = False Then
            iMnuRegras = 0
        Else
            iMnuRegras = 1
        End If

        ' The entries are disabled only after their states are saved, so Unload can restore them.
        MDILantalia.mnuPagOpc.Item(0).Enabled = False
        MDILantalia.Toolbar.Buttons.Item("SELFOLHA").Enabled = False
        MDILantalia.mnuCadOpc.Item(0).Enabled = False
        MDILantalia.Toolbar.Buttons.Item("LDR").Enabled = False
        lblCargo.Caption = ""
        lblRegional.Caption = ""
        lblSind.Caption = ""
        lblCdGrps.Caption = ""
        chkDepura.Value = VBRUN.CheckBoxConstants.vbUnchecked
        lfFilMat = 0
        lfPesMat = 0
        lfSetMatr = 0

        ' An empty sheet type, or (below) no people types for the sheet, leads to the error exit.
        ' lfLoading then stays -1 and the option buttons have no effect.
        If Len6(PC_sTpFolha) = 0 Then
            Call oErr.CR_ExibeErros(131, "", 16, "Crítica", 1)

            GoTo Erro_Form_Load
        End If

        ' Multi-company calculation can be chosen only by a user with restriction 0.
        If oSegMgr.CR_Restricao = 0 Then
            optCalculo(0).Enabled = True
        Else
            optCalculo(0).Enabled = False
        End If

        If I_fExecMonitor = False Then
            chkDepura.Enabled = False
        Else
            chkDepura.Enabled = True
        End If

        ' A competence such as 202403 displays as 2024/03.
        stBar_Panel1.Text = Format6(PC_lCompetencia, "####\/0#")
        stBar_Panel2.Text = Format6(PC_sTpFolha, "0#\.0#")

        TpFol = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, PC_sTpFolha)

        oREMObj.REM_CodEmpTabela = P_EmpRubrica

        stBar_Panel3.Text = oREMObj.REM_fGetNomeTpFolha(PC_sTpFolha)

        Call oModObj.CR_sCarregaFiliais(cbFilial, 3)
        Call F_sBuscaTpPessFol(cbTpPess, PC_sTpFolApr)

        If cbTpPess.ListCount = 0 Then
            Call oErr.CR_Msg(342, 16, "Diálogo de Cálculo")
            GoTo Erro_Form_Load
        End If

        chkAbono.Value = VBRUN.CheckBoxConstants.vbUnchecked
        chk13Sal.Value = VBRUN.CheckBoxConstants.vbUnchecked

        chkAbono.Enabled = False
        chk13Sal.Enabled = False
        frFerias.Enabled = False
        frFerCol.Enabled = False
        frFerRestr.Enabled = False
        frRescisao.Enabled = False

        ' Frames were all disabled above. Sheet kind 2 with complement 4 enables the collective
        ' and restricted vacation frames plus the bonus and 13th-salary checks; any other kind-2
        ' sheet enables the plain vacation frame; kind 3 enables termination.
        If TpFol = 2 Then
            If PC_iFolhaComplem = 4 Then
                frFerCol.Enabled = True
                frFerRestr.Enabled = True
                chkAbono.Enabled = True
                chk13Sal.Enabled = True
            Else
                frFerias.Enabled = True
            End If

        ElseIf TpFol = 3 Then
            frRescisao.Enabled = True
        End If

        Call DoEvents6()

        SSTab1.Enabled = True
        SSTab1.set_TabEnabled(0, True)
        SSTab1.set_TabEnabled(1, True)
        SSTab1.set_TabEnabled(2, False)
        SSTab1.set_TabEnabled(3, False)

        cbFilial.Enabled = True
        cmdCalcula.Enabled = True
        cmdCancelaCalc.Enabled = True
        cmdCancela.Enabled = True
        cmdVerifTotal.Enabled = True

        With oPDRControle
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        Call sControleTela(True)

        lfNaoPodeFechar = False
        lblTick.Caption = Slider1.Value
        MousePointer = VBRUN.MousePointerConstants.vbDefault

        ' Set while lfLoading is still -1, so optCalculo_Click ignores it. The single-branch state
        ' comes from the assignments above, not from the click handler.
        optCalculo.Item(1).Value = True
        lfLoading = False
        Exit Sub

Erro_Form_Load:
        mCancela = True

    End Sub

    ''' <summary>
    ''' Closing is refused while lfNaoPodeFechar is set; Load clears it.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles Me.QueryUnload

        If lfNaoPodeFechar Then
            Cancel = True
        End If

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        '----------------------------------------------------------------------------------
        ' Form_Unload
        '----------------------------------------------------------------------------------
        ' Nao verifica erro para evitar volta no processo de fechamento do formulario
        ' Acontece quando o Form encontra-se minimizado sobre outra aplicacao aberta
        ' numa empresa diferente, e ao tentar fechar este processo, retorna ao Lantalia80
        ' para informar que esta em outra empresa.
        '----------------------------------------------------------------------------------
        On Error Resume Next

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Não deve habilitar os menus, quando se estah em outra empresa
        If iMnuSelFolha = 1 Then
            MDILantalia.mnuPagOpc.Item(0).Enabled = True
            MDILantalia.Toolbar.Buttons.Item("SELFOLHA").Enabled = True
        End If

        If iMnuRegras = 1 Then
            MDILantalia.mnuCadOpc.Item(0).Enabled = True
            MDILantalia.Toolbar.Buttons.Item("LDR").Enabled = True
        End If

        MousePointer = VBRUN.MousePointerConstants.vbDefault

        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1

    End Sub
	
    Private Sub sMostraProgresso(ByVal pFase As String, ByVal pProc As String, ByVal pPerc As Short, ByVal pPercGlobal As Short)
        ' Shows pPerc in the tray icon text, for example "Processados: 40%".
        CR77LibSysTray.AtuConteudoOnTray(MDILantalia.NotifyIcon1, "Processados: " & pPerc & "%")
    End Sub

    Private Sub sOcupaTempo()
        '----------------------------------------------------------------------------------
        ' sOcupaTempo
        '----------------------------------------------------------------------
        ' provoca um retardo na execucao
        '----------------------------------------------------------------------------------

        Dim liTestContador As Short
        Dim lsSql As String = ""
        Dim rsTmp As ADODB.Recordset

        On Error GoTo TrataErro

        ' The delay comes from reading every RUBRICA row one at a time, so the wait grows with the
        ' size of that table.
        lsSql = "SELECT * FROM RUBRICA" '--- vai servir para calcular o tamanho da tabela
        lsSql = lsSql & " ORDER BY rubCodigoRubrica"

        rsTmp = HSIS.BDConexao.Execute(lsSql)
        Do While Not rsTmp.EOF
            liTestContador = liTestContador + 1
            rsTmp.MoveNext()
        Loop

Sai:
        If Not rsTmp Is Nothing Then rsTmp.Close()
        rsTmp = Nothing

        Exit Sub
TrataErro:
        ' The counter variable reuses the error handler's return value; 5 continues after the
        ' failing statement, any other value goes to Sai, which closes the recordset if one was
        ' opened.
        liTestContador = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Rotina de Varredura")

        If liTestContador = 5 Then Resume Next
        Resume Sai

    End Sub
	
	Private Sub optCalculo_Click(ByRef Index As Short)
		
		' Does nothing while Load is running or after Load failed.
		If lfLoading = 0 Then '-- somente se estiver liberado
			
			' Option 0 is multi-company mode. It empties the branch, people type and every filter,
			' and disables the pickers for position, union, location (both buttons), GRPS and
			' regional.
			If optCalculo(0).Value = True Then
				
				' Apaga todos
				
				cbFilial.ListIndex = -1
				cbFilial.Enabled = False
				
				cbTpPess.ListIndex = -1
				
				SSTab2.Tab = 0
				SSTab2.Enabled = False
				cbTpPess.Enabled = False
				
				lstMatriculas.Items.Clear()
				txMatrI.Text = ""
				txMatrF.Text = ""
				lblCargo.Caption = ""
				lblRegional.Caption = ""
				lblSind.Caption = ""
				
				txCargo.Text = ""
				txRegional.Text = ""
				txLotac.Text = ""
				txLotacFinal.Text = ""
				txSind.Text = ""
                cmdPlist.Item(0).Enabled = False
                cmdPlist.Item(1).Enabled = False
                cmdPlist.Item(2).Enabled = False
                cmdPlist.Item(7).Enabled = False
                cmdPlist.Item(8).Enabled = False
                cmdPlist.Item(9).Enabled = False

                chkDepura.Value = VBRUN.CheckBoxConstants.vbUnchecked
                chkDepura.Enabled = False

                Dim liCont As Short
                Dim piPos As Short

				lstEmpresa.Clear()
				
				'UPGRADE_WARNING: Vetor de leitura do for-loop 'liCont' foi alterado de 'MDILantalia.cbEmpresa.ListCount - 1' para 'Short', o que pode gerar diferenças de comportamento.
                For liCont = 0 To MDILantalia.cbEmpresa.ListCount - 1
                    Call DoEvents6()

                    ' Each main-window company entry must have the form "code - name". For "001 -
                    ' ACME", the hyphen is at position 5 and Left takes 3 characters, giving
                    ' "001".
                    piPos = InStr(MDILantalia.cbEmpresa.get_List(liCont), "-")

                    ' Only companies whose calculation-parameter check returns 1 are listed, and
                    ' all of them start selected.
                    If F_fEmpresaTemParamCalc(Trim(VB.Left(MDILantalia.cbEmpresa.get_List(liCont), piPos - 2))) = 1 Then
                        lstEmpresa.AddItem(MDILantalia.cbEmpresa.get_List(liCont))
                    End If
                Next

                For liCont = 0 To lstEmpresa.ListCount - 1
                    lstEmpresa.set_Selected(liCont, True)
                Next

                ' Tab 2 is only usable in multi-company mode; the else branch disables it again.
                SSTab1.set_TabEnabled(2, True)

            Else

                ' Habilita a opção de Calcula Multifilial

				cbFilial.ListIndex = 0
				cbFilial.Enabled = True
				
				cbTpPess.ListIndex = 0
				SSTab2.Enabled = True
				cbTpPess.Enabled = True
				
				cmdPlist.Item(0).Enabled = True
                cmdPlist.Item(1).Enabled = True
                cmdPlist.Item(2).Enabled = True
                cmdPlist.Item(7).Enabled = True
                cmdPlist.Item(8).Enabled = True
                cmdPlist.Item(9).Enabled = True


                ' The debug check is turned on and then turned off again if I_fExecMonitor is
                ' False, as Load does.
                chkDepura.Enabled = True

				If I_fExecMonitor = False Then
					chkDepura.Enabled = False
				End If
				
				SSTab1.set_TabEnabled(2, False)
				
			End If
			
		End If
		
	End Sub
End Class
