' Event handlers for a report-options form that builds filter and grouping choices for a print
' run. Form_Load hides or disables options by customer ID and access restriction, sets up the
' grCot header, and fills the branch combo and person-type list. The option-button handlers keep
' the break criterion, restriction type, output option and summary level consistent with one
' another. Each cmdPLst button configures PL1 with a table, columns and orderings and then
' activates it. PL1_Change branches on the same index numbers 0–6, copies the returned values into
' fields and form state, and appends codes to the sLotacAcm, sCCustAcm and sGPSAcm lists; the
' IMPRIME toolbar key then calls sImprime.
Partial Friend Class f76ResumosImpNew2
	Inherits VBLibrary.VB6Form

    Dim lsDtCompet As String = ""
    ''' <summary>
    ''' Code picked through lookup index 0; it is cleared when the pick is cleared or when the
    ''' access check in PL1_Change fails.
    ''' </summary>
    Dim sLotac As String = ""
    Dim CgcFormat As String = ""
    Dim CgcMask As String = ""
    Dim CeiMask As String = ""
    Dim CeiFormat As String = ""
    ''' <summary>
    ''' Form_Load replaces this instance with a new one before passing it to CR_s77SetRPreviewDim.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Comma-separated list of single-quoted lotação codes. With chkSelLotac checked, picking A and
    ''' then B gives 'A','B'; with it unchecked, each pick replaces the list with the single code.
    ''' </summary>
    Dim sLotacAcm As String = ""
    ''' <summary>
    ''' Built the same way as sLotacAcm, but only from index 4 picks made while lblCCCR does not
    ''' read "Centro de Resultado".
    ''' </summary>
    Dim sCCustAcm As String = ""
    ''' <summary>
    ''' Unlike the other two lists, GPS codes are joined without quotes, e.g. 12,15.
    ''' </summary>
    Dim sGPSAcm As String = ""
    ''' <summary>
    ''' Sets the connection, title, code and name columns, and the FROM/WHERE text for the chosen
    ''' index. Ordering clauses are set separately, and index 2 sets no alphabetic order. An index
    ''' outside 0–6 keeps whatever properties were set before.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)

        ' The hourglass stays until PL1_Change or PL1_TrapError restores the default pointer.
        MousePointer = vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLSimples
        PL1.Indice = Index

        Select Case Index

            Case 0 ' Lotação
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Only rows for the company in CR77Lib.P_EmpLotac that have lotHabilitado=0 are
                ' offered.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & CR77Lib.P_EmpLotac & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

            Case 1 ' Estrutura Lotação
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

            Case 2 ' Indic. Econômico
                PL1.Titulo = "Indic. Econômicos"
                PL1.Campo1 = "iecCodIndicEconomico"
                PL1.Campo2 = "iecDenominacao"
                PL1.Sql = "INDIC_ECONOMICO"
                PL1.SqlOrdCod = "ORDER BY iecCodIndicEconomico ASC"

            Case 3 'Gps
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLSimples
                PL1.Titulo = "Gps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' Filters by CR77LibLogin.HSIS.CodEmpresa rather than a P_Emp value, and treats a
                ' null grpHabilitado the same as 0.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & CR77LibLogin.HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

            Case 4 ' centro de custo
                ' The caption written by opCriQbr_Click indices 2 and 3 chooses the table, so the
                ' text must match "Centro de Resultado" exactly.
                If lblCCCR.Caption = "Centro de Resultado" Then ' se for centro de resultado
                    PL1.Titulo = "Centro de Resultado"
                    PL1.Campo1 = "crsCodCentroResultado"
                    PL1.Campo2 = "crsDenominacao"
                    PL1.Sql = "CENTRO_RESULTADO WHERE crsCodEmpresa='" & CR77Lib.P_EmpCCusto & "'"
                    PL1.SqlOrdCod = "ORDER BY crsCodCentroResultado ASC"
                    PL1.SqlOrdAlfa = "ORDER BY crsDenominacao ASC"
                Else
                    PL1.Titulo = "Centro de Custo"
                    PL1.Campo1 = "ccuCodCentroCusto"
                    PL1.Campo2 = "ccuDenominacao"
                    PL1.Sql = "CENTRO_CUSTO WHERE ccuCodEmpresa='" & CR77Lib.P_EmpCCusto & "'"
                    PL1.SqlOrdCod = "ORDER BY ccuCodCentroCusto ASC"
                    PL1.SqlOrdAlfa = "ORDER BY ccuDenominacao ASC"
                End If

            Case 5 ' Estrutura Centro de Custo
                PL1.Titulo = "Estrutura Centro de Custo"
                PL1.Campo1 = "escCentrCusNroSeql"
                PL1.Campo2 = "escCentrCusDenominacao"
                PL1.Sql = "ESTRUTURA_CENTRO_CUSTO"
                PL1.SqlOrdCod = "ORDER BY escCentrCusNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY escCentrCusDenominacao ASC"

            Case 6 ' grupo de rubricas
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPLSimples
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & CR77Lib.P_EmpRubrica & "'"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

        End Select

        ' Called only after every property is set; the selection comes back through PL1_Change.
        PL1.Ativa()

    End Sub
    ''' <summary>
    ''' Marks every entry that sCarregaTiposPessoa loaded at form load.
    ''' </summary>
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click

        Dim i As Short
        For i = 0 To lstTipoPessoa.ListCount - 1
            lstTipoPessoa.Selected(i) = True
        Next

    End Sub
	
	
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		
		' Errors raised while unloading or printing are skipped without a message.
		On Error Resume Next
		
		Select Case Button.Key
			
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
				
			Case "IMPRIME"
				sImprime()
				
		End Select
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		
		setaHelpContextID(Me)
		Me.Icon = FMDI.Icon
		Me.Left = 45
		Me.Top = 45
		MDILantalia.WindowState = System.Windows.Forms.FormWindowState.Maximized
		
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' For any customer ID other than CST0041, the fourth break option is hidden and the frame
        ' is shortened to 1000 to close the gap.
        If HSIS.CustomID <> "CST0041" Then
            opCriQbr(3).Visible = False
            frCriQbr.Height = 1000
        End If

        ' Only CST0007 sees the processing-date frame, which is prefilled with PC_dDtIniVig and
        ' PC_dDtFimVig.
        If CR77LibLogin.HSIS.CustomID <> "CST0007" Then
            frDataProcessamento.Visible = False
        Else
            txeDataInicio.Text = PC_dDtIniVig
            txeDataFinal.Text = PC_dDtFimVig
        End If

        ' optOpc(3) can be used only when the security manager reports no restriction.
        If CR77Lib.oSegMgr.CR_Restricao = CRRegMgr80.crEnumTipoRestricao.crTrNenhuma Then
            optOpc(3).Enabled = True
        Else
            optOpc(3).Enabled = False
        End If


        ' A restriction type at or above crTrLotacao in enum order disables restriction type 1,
        ' break options 1 and 2, and lookups 3 to 5.
        If CR77Lib.oModObj.CR_TipoRestricao >= CRRegMgr80.crEnumTipoRestricao.crTrLotacao Then
            opTpRes(1).Enabled = False
            opCriQbr(1).Enabled = False
            opCriQbr(2).Enabled = False
            cmdPLst(3).Enabled = False
            cmdPLst(4).Enabled = False
            cmdPLst(5).Enabled = False
        End If

        ' The row count comes from the grid height at 235 per row; for example, a height of 2350
        ' gives 10 rows.
        grCot.Rows = grCot.Height / 235
        grCot.Cols = 7
		
		grCot.set_ColWidth(0, 600)
		grCot.set_ColWidth(1, 3550)
		grCot.set_ColWidth(2, 375)
		grCot.set_ColWidth(3, 850)
        grCot.set_ColWidth(4, 1125)
        grCot.set_ColWidth(5, 1125)
		grCot.set_ColWidth(6, 800)

		grCot.set_FixedAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(2, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(3, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        grCot.set_FixedAlignment(4, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        grCot.set_FixedAlignment(5, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		grCot.set_FixedAlignment(6, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
		
		' Row 0 holds the headers. Column 2 ("?") is where grCot_Click toggles the check picture.
		grCot.Row = 0
		grCot.Col = 0
		grCot.Text = "Folha"
		grCot.Col = 1
		grCot.Text = "Denominação"
		grCot.Col = 2
		grCot.Text = "?"
		grCot.Col = 3
		grCot.Text = "Compet."
		grCot.Col = 4
		grCot.Text = "Inic. Vig."
		grCot.Col = 5
		grCot.Text = "Fim Vig."
		grCot.Col = 6
		grCot.Text = "Carac."
		
		' PL1_Change index 0 reads cbFilial.ItemData at SelectedIndex, so the combo must have a
		' selection before a lotação is picked.
		CR77Lib.oModObj.CR_sCarregaFiliais(cbFilial)
		sCarregaTiposPessoa(Me.lstTipoPessoa)
        SSTab1.Tab = 1

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(Report1, Me.Caption)

    End Sub
	
	Private Sub Form_Paint() Handles MyBase.Paint
        ' Redraws the outline around grCot on every paint.
        CR_sOutline(grCot, Me)
    End Sub
	
	
	
	Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Toggles picOk's picture in column 2 of the current row, but only when column 0 is not empty.
    ''' A second click compares by reference, matches picOk.Picture and clears the cell.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click

        grCot.Col = 0

        If grCot.Text <> "" Then
            grCot.Col = 2

            If grCot.CellPicture Is picOk.Picture Then
                grCot.CellPicture = VBLibrary.VB6Methods.LoadPicture6()
                Exit Sub
            End If
            grCot.CellPicture = picOk.Picture
        End If

    End Sub	
	
	
	''' <summary>
	''' Relabels optOpc(2) and opRes(2) for the chosen break criterion. If the specific option is
	''' selected but its field is still empty, the selection falls back to optOpc(1).
	''' </summary>
	Private Sub opCriQbr_Click(ByRef Index As Short)

        ' This runs first, so for index 1 the enable is undone further down, where optOpc(3) is
        ' disabled again.
        If opTpRes(0).Value = True Then
            optOpc(3).Enabled = True
        End If
		
		' ChkDesprezaFilial is always unchecked here, and it is enabled only for summary level
		' opRes(2) combined with break 2 or 3.
		If opRes(2).Value = True And (Index = 2 Or Index = 3) Then
			ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
			ChkDesprezaFilial.Enabled = True
		Else
			ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
			ChkDesprezaFilial.Enabled = False
		End If
		
		If Index = 0 Then
			optOpc(2).Caption = "Lotação Específica"
			opRes(2).Caption = "Lotação"
			
			If Trim(txNomeLotacao.Text) = "" And optOpc(2).Value = True Then
				optOpc(1).Value = True
			End If
			
		ElseIf Index = 1 Then 
			optOpc(2).Caption = "GPS Específica"
			opRes(2).Caption = "Cód. GPS"
			
            If Trim(txCodGRPS.Text) = "" And optOpc(2).Value = True Then
                optOpc(1).Value = True
            End If

            ' For GPS breaks, optOpc(3) is moved off to optOpc(0) before it is disabled, so no
            ' disabled option stays selected.
            If optOpc(3).Value = True Then
                optOpc(0).Value = True
            End If
            optOpc(3).Enabled = False
		
		ElseIf Index = 2 Then 
			optOpc(2).Caption = "Centro de Custo Específico"
			opRes(2).Caption = "Cód. Centro de Custo"
            ' Both cmdPLst_Click and PL1_Change read this caption for index 4.
            lblCCCR.Caption = "Centro de Custo"

            If Trim(txNomeCentroCusto.Text) = "" And optOpc(2).Value = True Then
                optOpc(1).Value = True
            End If
		
		ElseIf Index = 3 Then 
			optOpc(2).Caption = "Centro Result. Específico"
			opRes(2).Caption = "Cód. Centro Resultado"
            lblCCCR.Caption = "Centro de Resultado"
            If Trim(txNomeCentroCusto.Text) = "" And optOpc(2).Value = True Then
                optOpc(1).Value = True
            End If
		End If
		
	End Sub
	
	''' <summary>
	''' Index 0 clears the group selection and resets wgCodGrupo to 0. Any other index re-enables
	''' the lookup and sub-group break and checks the break.
	''' </summary>
	Private Sub opGrupo_Click(ByRef Index As Short)
		
		If Index = 0 Then
			chkQbrSbGrp.Value = System.Windows.Forms.CheckState.Unchecked
			chkQbrSbGrp.Enabled = False
			txDenomGrupo.Text = ""
			cmdPLst(6).Enabled = False
			wgCodGrupo = 0
		Else
			chkQbrSbGrp.Enabled = True
			cmdPLst(6).Enabled = True
			chkQbrSbGrp.Value = System.Windows.Forms.CheckState.Checked
		End If
		
	End Sub
	
	''' <summary>
	''' Only summary level 2 allows a new page per group, and it starts checked. ChkDesprezaFilial
	''' follows this only while break 2 or 3 is selected.
	''' </summary>
	Private Sub opRes_Click(ByRef Index As Short)
		
		If Index = 2 Then 
			chkPaginaNova.Enabled = True
			chkPaginaNova.Value = System.Windows.Forms.CheckState.Checked
			If opCriQbr(2).Value = True Or opCriQbr(3).Value = True Then
				ChkDesprezaFilial.Enabled = True
				ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
			End If
		Else
			chkPaginaNova.Value = System.Windows.Forms.CheckState.Unchecked
			chkPaginaNova.Enabled = False
			If opCriQbr(2).Value = True Or opCriQbr(3).Value = True Then
				ChkDesprezaFilial.Value = System.Windows.Forms.CheckState.Unchecked
				ChkDesprezaFilial.Enabled = False
			End If
		End If
		
	End Sub
	
	''' <summary>
	''' Options 0 and 3 enable every summary level. Option 1 disables level 0 and moves a level-0
	''' selection to level 1. Option 2 allows and forces level 2.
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
			If opRes(0).Value = True Then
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
	''' Type 0 enables the currency and rubric frames. Any other type clears the indicator and
	''' quotation fields, disables both frames and resets the group to opGrupo(0).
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
		
		' Type 1 cannot use the cost or result-centre breaks or optOpc(3), so those selections
		' move to break 0 and optOpc(0) before being disabled.
		If Index = 1 Then
			If opCriQbr(2).Value = True Then
				opCriQbr(0).Value = True
			End If
			If opCriQbr(3).Value = True Then
				opCriQbr(0).Value = True
			End If

            opCriQbr(2).Enabled = False
            opCriQbr(3).Enabled = False

            optOpc(3).Enabled = False
            If optOpc(3).Value = True Then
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
	
	
	
	Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
		
		' Status False means the pick was cleared. Each lookup's dependent fields are reset.
		' Index 3 has no clearing branch.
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
			ElseIf Indice = 6 Then
				wgCodGrupo = 0
				txDenomGrupo.Text = ""
			End If
			
		Else
			
			If Indice = 0 Then 
				
				sLotac = CStr(PL1.Retorno1)
				txNomeLotacao.Text = CStr(PL1.Retorno1)

                ' Checks access for the company, the selected branch's ItemData and the current
                ' restriction type. On failure it shows message 559, undoes the pick and restores
                ' the pointer itself, because it exits before the end of the method.
                If Not CR_GetAcessoLotacao(HSIS.CodEmpresa, cbFilial.ItemData(cbFilial.SelectedIndex), sLotac, CR77Lib.oModObj.CR_TipoRestricao) Then
                    CR77Lib.oErr.CR_Msg(559, 16, "Crítica")
                    sLotac = ""
                    txNomeLotacao.Text = ""
                    MousePointer = vbDefault
                    Exit Sub
                End If

                ' Appends to the quoted list only when chkSelLotac is checked and the list already
                ' has a code; otherwise the list restarts with this code.
                If Me.chkSelLotac.Value = System.Windows.Forms.CheckState.Checked And sLotacAcm <> "" Then
                    sLotacAcm &= ",'" & Trim(CStr(PL1.Retorno1)) & "'"
                Else
                    sLotacAcm = "'" & Trim(CStr(PL1.Retorno1)) & "'"
                End If

                ' With a lotação break, a picked value switches the output to the specific option.
                If opCriQbr(0).Value = True Then
					optOpc(2).Enabled = True
					optOpc(2).Value = True
				End If
				
			ElseIf Indice = 1 Then 
				
				' Retorno1 holds the sequence number and Retorno2 the text shown. Enabling
				' opEstrLot(1) lets the structure option be used only after a pick.
				nroPrm = PL1.Retorno1
				txSubDvLot.Text = PL1.Retorno2
				opEstrLot(1).Enabled = True
				
			ElseIf Indice = 2 Then 
				
                txCodIndic.Text = CStr(PL1.Retorno1)
				txNomeIndic.Text = CStr(PL1.Retorno2)
				cmdCotacao.Enabled = True
				
			ElseIf Indice = 3 Then 
				txCodGRPS.Text = CStr(PL1.Retorno1)

                If Me.chkSelLotac.Value = System.Windows.Forms.CheckState.Checked And sGPSAcm <> "" Then
                    ' Numeric GPS codes are added without quotes, so this list has a different
                    ' form from the other two.
                    sGPSAcm &= "," & PL1.Retorno1
                Else
                    sGPSAcm = PL1.Retorno1
                End If

                If opCriQbr(1).Value = True Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If

            ElseIf Indice = 4 Then ' centro de custo

                txNomeCentroCusto.Text = CStr(PL1.Retorno1)

                ' Result-centre picks fill the name field but are never added to sCCustAcm.
                If lblCCCR.Caption <> "Centro de Resultado" Then
                    If Me.chkSelLotac.Value = System.Windows.Forms.CheckState.Checked And sCCustAcm <> "" Then
                        sCCustAcm &= ",'" & Trim(CStr(PL1.Retorno1)) & "'"
                    Else
                        sCCustAcm = "'" & Trim(CStr(PL1.Retorno1)) & "'"
                    End If
                End If


                If opCriQbr(2).Value = True Or opCriQbr(3).Value = True Then
                    optOpc(2).Enabled = True
                    optOpc(2).Value = True
                End If
				
			ElseIf Indice = 5 Then 
				
				nroPrmCC = PL1.Retorno1
				txSubDvCC.Text = PL1.Retorno2
				opEstrCC(1).Enabled = True
				
			ElseIf Indice = 6 Then 
				' Val turns a non-numeric return into 0, the same value opGrupo index 0 uses for
				' no group.
				wgCodGrupo = Val(PL1.Retorno1)
				txDenomGrupo.Text = PL1.Retorno2
				opGrupo(1).Value = True
				
			End If
		End If
		
		' Every path that does not exit early ends here and resets the hourglass set in
		' cmdPLst_Click.
		MousePointer = vbDefault
		
	End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Restores the pointer because a failed lookup does not reach the reset in PL1_Change.
        CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, vbCritical, "Picklist")
        MousePointer = vbDefault

    End Sub
	
	
	Private Sub txeCompet_Change(ByRef Index As Short)
		
		If Index = 0 Then
			' Typing into the first competence field copies its value into the second, so the
			' range end follows the start unless edited afterwards.
			txeCompet(1).Text = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet(0))
		End If
		
	End Sub
	Private Sub txeCompet_GotFocus(ByRef Index As Short)
		
		' Applies the mask only on focus: four digits, a slash, then two digits.
		txeCompet(Index).Mask = "####\/##"
		
	End Sub
    ''' <summary>
    ''' Clears the list, then adds one "code - denomination" line per TIPO_PESSOA row, ordered by
    ''' code.
    ''' </summary>
    Private Sub sCarregaTiposPessoa(ByRef pLst As VBLibrary.VB6ListBox)

        On Error GoTo L1

        Dim rs As ADODB.Recordset
        Dim sSql As String
        Dim lin As Short

        sSql = "SELECT tppCodTipoPessoa, tppDenominacao"
        sSql = sSql & " FROM " & "TIPO_PESSOA"
        sSql = sSql & " ORDER BY " & "tppCodTipoPessoa"
        rs = CR77LibLogin.HSIS.BDConexao.Execute(sSql)
        pLst.Clear()
        While Not rs.EOF
            pLst.AddItem(rs.Fields("tppCodTipoPessoa").Value & " - " & rs.Fields("tppDenominacao").Value)
            rs.MoveNext()
        End While

L0:
        ' rs is Nothing when Execute itself failed, so it is closed only if it was opened.
        If Not rs Is Nothing Then
            rs.Close()
        End If
        rs = Nothing
        Exit Sub

L1:
        ' A handler result of 5 continues with the statement after the failing one. Any other
        ' result goes to L0, which closes the recordset and leaves.
        lin = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Sub: sCarregaTipoPessoa")
        If lin = 5 Then
            Resume Next
        End If
        Resume L0

    End Sub
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        txDataPgto = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txDataPgto_000, txDataPgto_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_002, cmdPLst_006, cmdPLst_005, cmdPLst_004, cmdPLst_003, cmdPLst_000, cmdPLst_001})
        txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txeCompet_000, txeCompet_001})
        opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupo_001, opGrupo_000})
        opEstrCC = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrCC_000, opEstrCC_001})
        opTpRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpRes_001, opTpRes_000})
        opCriQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opCriQbr_003, opCriQbr_002, opCriQbr_000, opCriQbr_001})
        opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRes_002, opRes_001, opRes_000})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_003, optOpc_002, optOpc_001, optOpc_000})
        opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_001, opEstrLot_000})
        MyBase.ObjectIsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region
End Class
