Option Strict Off
Option Explicit On
Imports VBLibrary

Partial Friend Class f76ResumosImpNew3
    Inherits VBLibrary.VB6Form
	
	Dim lsDtCompet As String = ""
	Dim sLotac As String = ""
	Dim CgcFormat As String = ""
	Dim CgcMask As String = ""
	Dim CeiMask As String = ""
	Dim CeiFormat As String = ""
	Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios
	Dim sLotacAcm As String = ""
	Dim sCCustAcm As String = ""
	Dim sGPSAcm As String = ""

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponents()
	End Sub

	''' <summary>
	''' Configures the shared picklist PL1 for the lookup chosen by Index and then calls Ativa.
	''' Index is copied to PL1.Indice, so the picked value comes back through PL1_Change with the
	''' same number. The hourglass set here is put back to default in PL1_Change or in
	''' PL1_TrapError.
	''' </summary>
	Private Sub cmdPLst_Click(ByRef Index As Short)
		MousePointer = VBRUN.MousePointerConstants.vbHourglass
		
		PL1.DBClasse = CR77LibLogin.HSIS.BDClasse
		CR77LibLogin.SetaConexao(PL1.DBConexao)
		
		PL1.Tipo = 0
		PL1.Indice = Index
		Select Case Index
			Case 0
				PL1.Titulo = "Lotação"
				PL1.Campo1 = "lotCodLotacao"
				PL1.Campo2 = "lotDenominacao"
                ' Lists only the lotações of the lotação company that have lotHabilitado = 0. The
                ' text after the table name supplies the WHERE clause, and the ORDER BY strings
                ' supply the code or alphabetical ordering.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & CR77Lib.P_EmpLotac & "' AND lotHabilitado=0"
				PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
				PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
				
			Case 1
				PL1.Titulo = "Estrutura Lotação"
				PL1.Campo1 = "eslLotacaoNroSeql"
				PL1.Campo2 = "eslLotacaoDenominacao"
				PL1.Sql = "ESTRUTURA_LOTACAO"
				PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
				PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"
				
			Case 2
				PL1.Titulo = "Indic. Econômicos"
				PL1.Campo1 = "iecCodIndicEconomico"
				PL1.Campo2 = "iecDenominacao"
				' Only a code ordering is assigned for economic indicators; no alphabetical
				' ordering string is set in this branch.
				PL1.Sql = "INDIC_ECONOMICO"
				PL1.SqlOrdCod = "ORDER BY iecCodIndicEconomico ASC"
				
			Case 3
                PL1.Tipo = 0
				PL1.Titulo = "Gps"
				PL1.Campo1 = "grpCodGRPS"
				PL1.Campo2 = "grpDenominacao"
                ' GPS rows are limited to the logged-in company and accept either a zero or a null
                ' grpHabilitado flag.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
				PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
				PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
				
			Case 4
				' The table is chosen from the caption that opCriQbr_Click writes into lblCCCR.
				' Any caption other than "Centro de Resultado" or "Centro de Custo" falls through
				' to the PROJETO_TIME list.
				If lblCCCR.Caption = "Centro de Resultado" Then
					PL1.Titulo = "Centro de Resultado"
					PL1.Campo1 = "crsCodCentroResultado"
					PL1.Campo2 = "crsDenominacao"
					PL1.Sql = "CENTRO_RESULTADO WHERE crsCodEmpresa='" & CR77Lib.P_EmpCCusto & "'"
					PL1.SqlOrdCod = "ORDER BY crsCodCentroResultado ASC"
					PL1.SqlOrdAlfa = "ORDER BY crsDenominacao ASC"
                ElseIf lblCCCR.Caption = "Centro de Custo" Then
                    PL1.Titulo = "Centro de Custo"
                    PL1.Campo1 = "ccuCodCentroCusto"
                    PL1.Campo2 = "ccuDenominacao"
                    PL1.Sql = "CENTRO_CUSTO WHERE ccuCodEmpresa='" & CR77Lib.P_EmpCCusto & "'"
                    PL1.SqlOrdCod = "ORDER BY ccuCodCentroCusto ASC"
                    PL1.SqlOrdAlfa = "ORDER BY ccuDenominacao ASC"
                Else
                    PL1.Titulo = "Times"
                    PL1.Campo1 = "CodTime"
                    PL1.Campo2 = "Denominacao"
                    PL1.Sql = " PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
                    PL1.SqlOrdCod = "ORDER BY CodTime ASC"
                    PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
                End If
			Case 5
				PL1.Titulo = "Estrutura Centro de Custo"
				PL1.Campo1 = "escCentrCusNroSeql"
				PL1.Campo2 = "escCentrCusDenominacao"
				PL1.Sql = "ESTRUTURA_CENTRO_CUSTO"
				PL1.SqlOrdCod = "ORDER BY escCentrCusNroSeql ASC"
				PL1.SqlOrdAlfa = "ORDER BY escCentrCusDenominacao ASC"
				
			Case 6
				PL1.Tipo = 0
				PL1.Titulo = "Grupos de Rubricas"
				PL1.Campo1 = "grpCodGrupo"
				PL1.Campo2 = "grpDenominacao"
				PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & CR77Lib.P_EmpRubrica & "'"
				PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
				PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
		End Select
		PL1.Ativa()
	End Sub
	
	''' <summary>
	''' Row 0 is the header, so the loop starts at 1. Every row whose Folha column (0) is non-empty
	''' gets the picOk picture in column 2, which is the mark that grCot_Click toggles one row at a
	''' time.
	''' </summary>
	Private Sub CmdSelTodasFolhas_Click() Handles CmdSelTodasFolhas.Click
		Dim i As Short
		For i = 1 To grCot.Rows - 1
			grCot.Row = i
			grCot.Col = 0
			If grCot.Text <> "" Then
				grCot.Col = 2
				grCot.CellPicture = picOk.Picture
			End If
		Next 
	End Sub
	
	''' <summary>
	''' Selects every entry that sCarregaTiposPessoa loaded into lstTipoPessoa.
	''' </summary>
	Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
		Dim i As Short
		
		For i = 0 To lstTipoPessoa.ListCount - 1
			lstTipoPessoa.set_Selected(i, True)
		Next 
	End Sub
	
	''' <summary>
	''' Dispatches on the toolbar button Key. Because of On Error Resume Next, an error that reaches
	''' this handler from Unload6 or from an unhandled failure in sImprime is skipped and not shown.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error Resume Next
		Select Case Button.Key
			Case "SAI"
				VB6Methods.Unload6(Me)
			Case "IMPRIME"
				Call sImprime()
		End Select
		
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		Dim sCodAssocTrab As String
		Dim det As Short
		CR77Lib.setaHelpContextID(Me)
		
		Icon = CR77LibView.FMDI.Icon
		Left = 45
		Top = 0
		
		MDILantalia.WindowState = System.Windows.Forms.FormWindowState.Maximized
		
		CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")
		
		' Only the CST0007 customisation shows the processing-date frame, prefilled with the
		' vigência start and end dates. For every other CustomID the frame is hidden.
		If CR77LibLogin.HSIS.CustomID = "CST0007" Then
			txeDataInicio.Text = CR77Lib.PC_dDtIniVig
			txeDataFinal.Text = CR77Lib.PC_dDtFimVig
		Else
            frDataProcessamento.Visible = False
		End If
		
		' optOpc(3) is enabled only when there is no security restriction and the lotação company
		' code is "000". Both conditions must hold.
		If CR77Lib.oSegMgr.CR_Restricao = 0 And CR77Lib.P_EmpLotac = "000" Then
			optOpc(3).Enabled = True
		Else
			optOpc(3).Enabled = False
		End If

        ' A restriction type of 2 or higher disables opTpRes(1), the GPS and cost-centre breaks,
        ' and picklist buttons 3 to 5, so those lookups cannot be opened.
        If CR77Lib.oModObj.CR_TipoRestricao >= 2 Then
            opTpRes(1).Enabled = False
            opCriQbr(1).Enabled = False
            opCriQbr(2).Enabled = False
            cmdPLst(3).Enabled = False
            cmdPLst(4).Enabled = False
            cmdPLst(5).Enabled = False
        End If
		
		' The row count is derived from the grid height. For example, a height of 2350 divided by
		' 235 gives 10 rows, header included. With Option Strict Off the quotient is converted to
		' Short implicitly.
		grCot.Rows = Me.grCot.Height / 235
		grCot.Cols = 7
		grCot.set_ColWidth(0, 600)
		grCot.set_ColWidth(1, 3550)
		grCot.set_ColWidth(2, 375)
		grCot.set_ColWidth(3, 850)
		grCot.set_ColWidth(4, 1125)
		grCot.set_ColWidth(5, 1125)
		grCot.set_ColWidth(6, 800)
		grCot.set_FixedAlignment(0, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(1, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(2, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(3, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(4, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(5, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(6, MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		' Writes the seven header captions into fixed row 0 by moving the current cell. Column 2,
		' headed "?", is the selection-mark column used by the click handlers.
		grCot.Row = 0
		grCot.Col = 0
		grCot.Text = "Folha"
		grCot.Col = 1
		grCot.Text = "Denominação"
		grCot.Col = 2
        Me.grCot.Text = "?"
		grCot.Col = 3
		grCot.Text = "Compet."
		grCot.Col = 4
		grCot.Text = "Inic. Vig."
		grCot.Col = 5
		grCot.Text = "Fim Vig."
		grCot.Col = 6
		grCot.Text = "Carac."
        ' Fills cbFilial. PL1_Change later reads the ItemData of the selected entry for the
        ' lotação access check.
        CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial, 2)
		Call sCarregaTiposPessoa(lstTipoPessoa)
        ' Module option (6, 13) is read into sCodAssocTrab. Only the trimmed values "1" or "2"
        ' give a non-zero det, and anything else gives 0.
        CR77Lib.oFAD.CR_fGetOpcaoModulo(6, 13, sCodAssocTrab)

        If Trim(sCodAssocTrab) = "1" Then
            det = 1
        ElseIf Trim(sCodAssocTrab) = "2" Then
            det = 2
        Else
            det = 0
        End If

        ' The Time break option opCriQbr(4) is shown only when I_PacRelTime is non-zero and det is
        ' non-zero. If either is zero it stays hidden.
        If CR77Lib.I_PacRelTime = 0 Or det = 0 Then
            opCriQbr(4).Visible = False
        Else
            opCriQbr(4).Visible = True
        End If

        SSTab1.Tab = 1
        ' Report1 receives a fresh instance here before its preview is set up with the form
        ' caption.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Caption)
	End Sub
	
	Private Sub Form_Paint() Handles MyBase.Paint
		Call CRObsoletas.CR_sOutline(grCot, Me)
	End Sub
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
		On Error Resume Next
	End Sub
	
	''' <summary>
	''' Toggles the mark in column 2 of the clicked row, but only if that row has a Folha code in
	''' column 0. Is compares object references, so the mark is seen only when the cell holds the
	''' picOk.Picture object itself. The LoadPicture6 call with all Nothing arguments is what clears
	''' the cell.
	''' </summary>
	Private Sub grCot_Click() Handles grCot.Click
		grCot.Col = 0
		If grCot.Text <> "" Then
			grCot.Col = 2
			If grCot.CellPicture Is picOk.Picture Then
				grCot.CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
			Else
				grCot.CellPicture = picOk.Picture
			End If
		End If
	End Sub
	
	''' <summary>
	''' Index picks the break criterion: 0 lotação, 1 GPS, 2 cost centre, 3 result centre, 4 time.
	''' Each branch retitles optOpc(2) and opRes(2). If "specific" is selected but the matching text
	''' box is blank, the selection falls back to optOpc(1).
	''' </summary>
	Private Sub opCriQbr_Click(ByRef Index As Short)
		
		If opTpRes(0).Value Then
			optOpc(3).Enabled = True
		End If
		' ChkDesprezaFilial is always left unchecked. It is enabled only when opRes(2) is selected
		' and the break is cost centre or result centre.
		If opRes(2).Value And (Index = 2 Or Index = 3) Then
			ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbUnchecked
			ChkDesprezaFilial.Enabled = True
		Else
			ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbUnchecked
			ChkDesprezaFilial.Enabled = False
		End If
		If Index = 0 Then
			optOpc(2).Caption = "Lotação Específica"
			opRes(2).Caption = "Lotação"
			If Trim(txNomeLotacao.Text) = "" And optOpc(2).Value Then
				optOpc(1).Value = True
			End If
		ElseIf Index = 1 Then 
			optOpc(2).Caption = "GPS Específica"
			opRes(2).Caption = "Cód. GPS"
			If Trim(txCodGRPS.Text) = "" And optOpc(2).Value Then
				optOpc(1).Value = True
			End If
			' The GPS break cannot use optOpc(3). If optOpc(3) was selected, the choice moves to
			' optOpc(0) before the option is disabled.
			If optOpc(3).Value Then
				optOpc(0).Value = True
			End If
			optOpc(3).Enabled = False
		ElseIf Index = 2 Then 
			optOpc(2).Caption = "Centro de Custo Específico"
			opRes(2).Caption = "Cód. Centro de Custo"
			' The lblCCCR caption set in branches 2 to 4 is what cmdPLst_Click case 4 and
			' PL1_Change index 4 test. Both rely on these exact strings.
			lblCCCR.Caption = "Centro de Custo"
			If Trim(txNomeCentroCusto.Text) = "" And optOpc(2).Value Then
				optOpc(1).Value = True
			End If
		ElseIf Index = 3 Then 
			optOpc(2).Caption = "Centro Result. Específico"
			opRes(2).Caption = "Cód. Centro Resultado"
			lblCCCR.Caption = "Centro de Resultado"
			If Trim(txNomeCentroCusto.Text) = "" And optOpc(2).Value Then
				optOpc(1).Value = True
			End If
        ElseIf Index = 4 Then
            optOpc(2).Caption = "Time Específico"
            opRes(2).Caption = "Cód. Time"
            lblCCCR.Caption = "Time"
            If Trim(txNomeCentroCusto.Text) = "" And optOpc(2).Value Then
                optOpc(1).Value = True
            End If
        End If
	End Sub
	
	''' <summary>
	''' Index 0 means no rubric group. It clears the group name, sets wgCodGrupo to 0, and disables
	''' both the subgroup break and picklist 6. Any other index enables them and checks the subgroup
	''' break.
	''' </summary>
	Private Sub opGrupo_Click(ByRef Index As Short)
		If Index = 0 Then
			chkQbrSbGrp.Value = VBRUN.CheckBoxConstants.vbUnchecked
			chkQbrSbGrp.Enabled = False
			txDenomGrupo.Text = ""
			cmdPLst(6).Enabled = False
			wgCodGrupo = 0
		Else
			chkQbrSbGrp.Enabled = True
			cmdPLst(6).Enabled = True
			chkQbrSbGrp.Value = VBRUN.CheckBoxConstants.vbChecked
		End If
	End Sub
	
	''' <summary>
	''' Only opRes(2) allows a new page per break and checks it by default. The other choices
	''' uncheck and disable that option. ChkDesprezaFilial is touched here only while the
	''' cost-centre break opCriQbr(2) is selected.
	''' </summary>
	Private Sub opRes_Click(ByRef Index As Short)
		If Index = 2 Then
			chkPaginaNova.Enabled = True
			chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbChecked
			If opCriQbr(2).Value = True Then
				ChkDesprezaFilial.Enabled = True
				ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbUnchecked
			End If
		Else
			chkPaginaNova.Value = VBRUN.CheckBoxConstants.vbUnchecked
			chkPaginaNova.Enabled = False
			If opCriQbr(2).Value = True Then
				ChkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbUnchecked
				ChkDesprezaFilial.Enabled = False
			End If
		End If
	End Sub
	
	''' <summary>
	''' Index 0 or 3 enables all three opRes choices. Index 1 disables opRes(0) and moves a
	''' selection from 0 to 1. Index 2 leaves only opRes(2) enabled and selects it.
	''' </summary>
	Private Sub optOpc_Click(ByRef Index As Short)
		If Index = 0 Or Index = 3 Then
			opRes(0).Enabled = True
			opRes(1).Enabled = True
			opRes(2).Enabled = True
		End If
		If Index = 1 Then
			opRes(0).Enabled = False
			opRes(1).Enabled = True
			opRes(2).Enabled = True
			If opRes(0).Value Then
				opRes(1).Value = True
			End If
		End If
		If Index = 2 Then
			opRes(0).Enabled = False
			opRes(1).Enabled = False
			opRes(2).Enabled = True
			opRes(2).Value = True
		End If
	End Sub
	
	''' <summary>
	''' Index 0 enables the alternate-currency and target-rubric frames. Any other index clears the
	''' indicator and quotation fields, disables both frames, and resets the group choice to
	''' opGrupo(0).
	''' </summary>
	Private Sub opTpRes_Click(ByRef Index As Short)
		If Index = 0 Then
			frMoedaAlt.Enabled = True
		Else
			txCodIndic.Text = ""
			txNomeIndic.Text = ""
			txeDataCotac.Text = ""
			txValorCotac.Text = ""
			txMultiplCotac.Text = ""
			txDivisCotac.Text = ""
			frMoedaAlt.Enabled = False
		End If
		' Index 1 moves a cost-centre or result-centre break back to lotação (0), then disables
		' those breaks and optOpc(3). If optOpc(3) was selected, optOpc(0) is selected instead.
		If Index = 1 Then
			If opCriQbr(2).Value Then
				opCriQbr(0).Value = True
			End If
			If opCriQbr(3).Value Then
				opCriQbr(0).Value = True
			End If
			opCriQbr(2).Enabled = False
			opCriQbr(3).Enabled = False
			optOpc(3).Enabled = False
			If optOpc(3).Value Then
				optOpc(0).Value = True
			End If
		Else
			opCriQbr(2).Enabled = True
			opCriQbr(3).Enabled = True
			optOpc(3).Enabled = True
		End If
		If Index = 0 Then
			frRubAlvo.Enabled = True
		Else
			frRubAlvo.Enabled = False
			opGrupo(0).Value = True
		End If
	End Sub
	
	'UPGRADE_WARNING: O evento PL1.Change foi atualizado para incluir o parâmetro 'ByVal Status As Boolean'. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htmlfeedback-92AFD2D4-7BCE-4CA3-80FB-7BC32F1D01D8'
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		' A False Status resets the fields tied to Indice, and for structure lookups also the
		' stored sequence number. Indices 3 and 6 have no reset branch. A True Status copies
		' Retorno1 and Retorno2 into the form.
		If Status = False Then
			If Indice = 0 Then
				sLotac = ""
				txNomeLotacao.Text = ""
			ElseIf Indice = 1 Then 
				nroPrm = 0
				txSubDvLot.Text = ""
				opEstrLot(0).Value = True
				opEstrLot(1).Enabled = False
			ElseIf Indice = 2 Then 
				txNomeIndic.Text = ""
				cmdCotacao.Enabled = False
				txeDataCotac.Text = ""
				txValorCotac.Text = ""
				txMultiplCotac.Text = ""
				txDivisCotac.Text = ""
			ElseIf Indice = 4 Then 
				txNomeCentroCusto.Text = ""
			ElseIf Indice = 5 Then 
				nroPrmCC = 0
				txSubDvCC.Text = ""
				opEstrCC(0).Value = True
				opEstrCC(1).Enabled = False
            End If
        Else
            If Indice = 0 Then
                sLotac = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno1
                ' The chosen lotação is checked against the company, the ItemData of the selected
                ' cbFilial entry, and the restriction type. On refusal, message 559 is shown, the
                ' choice is cleared, the pointer is restored, and the method exits before anything
                ' is accumulated.
                If Not CR77Lib.CR_GetAcessoLotacao(CR77LibLogin.HSIS.CodEmpresa, cbFilial.get_ItemData(cbFilial.ListIndex), sLotac, CR77Lib.oModObj.CR_TipoRestricao) Then
                    CR77Lib.oErr.CR_Msg(559, 16, "Crítica")
                    sLotac = ""
                    txNomeLotacao.Text = ""
                    MousePointer = VBRUN.MousePointerConstants.vbDefault
                    Exit Sub
                End If
                ' With chkSelLotac checked and sLotacAcm already holding "'001'", picking 002
                ' gives "'001','002'". When the box is unchecked or the list is empty, it restarts
                ' as "'002'". GPS codes below are joined the same way but without quotes, for
                ' example "10,20".
                If chkSelLotac.Value = VBRUN.CheckBoxConstants.vbChecked And sLotacAcm <> "" Then
                    sLotacAcm = sLotacAcm & ",'" & Trim(PL1.Retorno1) & "'"
                Else
                    sLotacAcm = "'" & Trim(PL1.Retorno1) & "'"
                End If
                If opCriQbr(0).Value Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If
            ElseIf Indice = 1 Then
                nroPrm = PL1.Retorno1
                txSubDvLot.Text = PL1.Retorno2
                opEstrLot(1).Enabled = True
            ElseIf Indice = 2 Then
                txCodIndic.Text = PL1.Retorno1
                txNomeIndic.Text = PL1.Retorno2
                cmdCotacao.Enabled = True
            ElseIf Indice = 3 Then
                txCodGRPS.Text = PL1.Retorno1
                If chkSelLotac.Value = VBRUN.CheckBoxConstants.vbChecked And sGPSAcm <> "" Then
                    sGPSAcm = sGPSAcm & "," & PL1.Retorno1
                Else
                    sGPSAcm = PL1.Retorno1
                End If
                If opCriQbr(1).Value Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If
            ElseIf Indice = 4 Then
                txNomeCentroCusto.Text = PL1.Retorno1

                ' Codes are accumulated into sCCustAcm only when the caption is neither "Centro de
                ' Resultado" nor "Time". Result-centre and time picks only fill the text box.
                If lblCCCR.Caption <> "Centro de Resultado" And lblCCCR.Caption <> "Time" Then
                    If chkSelLotac.Value = VBRUN.CheckBoxConstants.vbChecked And sCCustAcm <> "" Then
                        sCCustAcm = sCCustAcm & ",'" & Trim(PL1.Retorno1) & "'"
                    Else
                        sCCustAcm = "'" & Trim(PL1.Retorno1) & "'"
                    End If
                End If
                If opCriQbr(2).Value Or opCriQbr(3).Value Or opCriQbr(4).Value Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If
            ElseIf Indice = 5 Then
                nroPrmCC = PL1.Retorno1
                txSubDvCC.Text = PL1.Retorno2
                opEstrCC(1).Enabled = True
            ElseIf Indice = 6 Then
                ' Val returns 0 for non-numeric text. CShort raises an overflow error for values
                ' outside the Short range.
                wgCodGrupo = CShort(Val(PL1.Retorno1))
                txDenomGrupo.Text = PL1.Retorno2
                opGrupo(1).Value = True
            End If
        End If
        MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Sends picklist errors to the shared handler with style 16 and restores the pointer that
	''' cmdPLst_Click set to hourglass.
	''' </summary>
	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' ---------------------------------------------------------------
        ' Rtina de trap padrão, alterar caso seja necessário personalizar
        ' ---------------------------------------------------------------
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        ' ----------------------
        ' Fim do trap de erro...
        ' ----------------------
        MousePointer = VBRUN.MousePointerConstants.vbDefault
	End Sub
	
	''' <summary>
	''' Typing in the first competence box copies its value into the second box. Editing the second
	''' box does not copy back.
	''' </summary>
	Private Sub txeCompet_Change(ByRef Index As Short)
		If Index = 0 Then
			txeCompet(1).Text = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet(0))
		End If
	End Sub
	
	Private Sub txeCompet_GotFocus(ByRef Index As Short)
		' The mask is four digits, a literal slash and two digits, and it is applied only when the
		' box gains focus.
		txeCompet(Index).Mask = "####\/##"
	End Sub
	
	''' <summary>
	''' Loads TIPO_PESSOA rows into pLst as "code - denomination", ordered by code. The list is
	''' cleared only after the query returns, so a failed query leaves the earlier items in place.
	''' </summary>
	Private Sub sCarregaTiposPessoa(ByRef pLst As VBLibrary.VB6ListBox)
		
		On Error GoTo L1
		
		Dim rs As ADODB.Recordset
        Dim sSql As String
        Dim det As Short


        sSql = "SELECT tppCodTipoPessoa, tppDenominacao"
        sSql = sSql & " FROM "
        sSql = sSql & "TIPO_PESSOA"
        sSql = sSql & " ORDER BY "
        sSql = sSql & "tppCodTipoPessoa"

        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSql, , 0)

        pLst.Clear()
        Do While Not rs.EOF
            pLst.AddItem(rs.Fields("tppCodTipoPessoa").Value & " - " & rs.Fields("tppDenominacao").Value)
            rs.MoveNext()
        Loop
L0:
        ' The Nothing check lets this cleanup run even when the error happened before rs was
        ' assigned.
        If Not rs Is Nothing Then
            rs.Close()
        End If
        rs = Nothing
        Exit Sub
' When the error handler returns 5, Resume Next continues at the statement after the failing one.
' Any other result jumps to L0, which closes the recordset and leaves the method.
L1:     det = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Sub: sCarregaTipoPessoa")

        If det = 5 Then
            Resume Next
        End If

        Resume L0
		
	End Sub
End Class
