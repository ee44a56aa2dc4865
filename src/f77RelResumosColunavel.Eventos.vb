' Event handlers for a report form where the user chooses filters, grouping and the target
' currency, then prints or closes it from the toolbar. Picklist buttons configure the shared PL1
' control and open it. PL1_Change then receives the chosen value under the same index and stores
' it in text boxes and in form-level fields such as sCodLotacaoAcumulado, iParametroLotacao and
' iCodGrupo. The option-button handlers enable, disable and reselect each other's options, so
' their order of firing decides which combinations stay valid. Form_Load must run first, because
' it builds the grid, loads the branch and person-type lists and creates Report1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VBLibrary.CompatibilityHelper.Visual_Basic_6
Partial Friend Class f77RelResumosColunavel
	Inherits VBLibrary.VB6Form
	
    ''' <summary>
    ''' Fills PL1 for the clicked button and opens it with Ativa. The selection comes back through
    ''' PL1_Change, and the hourglass set here is reset there or in PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickRelacionamento

        ' Indice travels with the picklist and comes back as the Indice argument of PL1_Change, so
        ' it must match the branches there.
        PL1.Indice = Index
        Select Case Index
            Case 0 'Lotação
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                ' Sql holds the table name plus an optional WHERE clause, with the ordering
                ' clauses kept separately. Company values are concatenated inside single quotes.
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & P_EmpLotac & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
            Case 1 'Estrutura Lotação
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

            Case 2 ' Moedas
                PL1.Titulo = "Indic. Econômicos"
                PL1.Campo1 = "iecCodIndicEconomico"
                PL1.Campo2 = "iecDenominacao"
                PL1.Sql = "INDIC_ECONOMICO"
                PL1.SqlOrdCod = "ORDER BY iecCodIndicEconomico ASC"

            Case 3
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickRelacionamento
                PL1.Titulo = "Gps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' A null grpHabilitado is counted the same as 0, so rows without the flag are
                ' still listed.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & HSIS.CodEmpresa & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"


            Case 4 'Centro de custo / Projeto / Times / Centro Resultado
                ' The table is chosen by the label text that opCriQbr_Click sets. Any caption
                ' other than the two tested here falls through to the teams table.
                If lblCCCR.Caption = "Centro de Resultado" Then
                    PL1.Titulo = "Centro de Resultado"
                    PL1.Campo1 = "crsCodCentroResultado"
                    PL1.Campo2 = "crsDenominacao"
                    PL1.Sql = "CENTRO_RESULTADO WHERE crsCodEmpresa='" & P_EmpCCusto & "'"
                    PL1.SqlOrdCod = "ORDER BY crsCodCentroResultado ASC"
                    PL1.SqlOrdAlfa = "ORDER BY crsDenominacao ASC"
                ElseIf lblCCCR.Caption = "Centro de Custo" Then
                    PL1.Titulo = "Centro de Custo"
                    PL1.Campo1 = "ccuCodCentroCusto"
                    PL1.Campo2 = "ccuDenominacao"
                    PL1.Sql = "CENTRO_CUSTO WHERE ccuCodEmpresa='" & P_EmpCCusto & "'"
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


            Case 5 ' Estrutura Centro de Custo
                PL1.Titulo = "Estrutura Centro de Custo"
                PL1.Campo1 = "escCentrCusNroSeql"
                PL1.Campo2 = "escCentrCusDenominacao"
                PL1.Sql = "ESTRUTURA_CENTRO_CUSTO"
                PL1.SqlOrdCod = "ORDER BY escCentrCusNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY escCentrCusDenominacao ASC"

            Case 6
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickRelacionamento
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO WHERE grpCodEmpresa='" & P_EmpRubrica & "'"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

        End Select

        PL1.Ativa()
    End Sub

	''' <summary>
	''' Marks every entry of lstTipoPessoa as selected. An empty list skips the loop.
	''' </summary>
	Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
		Dim sOpcao As Short
		For sOpcao = 0 To lstTipoPessoa.ListCount - 1
			lstTipoPessoa.Selected(sOpcao) = True
		Next 
	End Sub
	
	''' <summary>
	''' On Error Resume Next swallows any error from unloading or from sImprime. Keys other than SAI
	''' and IMPRIME do nothing.
	''' </summary>
	Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
		On Error Resume Next
		Select Case Button.Key
			Case "SAI"
				VBLibrary.VB6Methods.Unload6(Me)
			Case "IMPRIME"
				sImprime()
		End Select
	End Sub
	
	Private Sub Form_Load() Handles MyBase.Load
		Dim sOpcao77 As String
		Dim iOpcao77 As Short
		Call CR77Lib.setaHelpContextID(Me)
		
		Me.Icon = FMDI.Icon
		Me.Left = 45
		Me.Top = 0
		MDILantalia.WindowState = System.Windows.Forms.FormWindowState.Maximized
		
		CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
		CRTBAR1.CR_SetBarra("0000001")
		' The fourth break option is kept only for CST0041. Otherwise it is hidden and the frame
		' is shortened to 1000 so no empty space is left.
		If HSIS.CustomID <> "CST0041" Then
            opCriQbr(3).Visible = False
            frCriQbr.Height = 1000
		End If
		
		' The processing-date frame appears only for CST0007, and then its two masked fields are
		' prefilled with the validity start and end.
		If HSIS.CustomID <> "CST0007" Then
			frDataProcessamento.Visible = False
		Else
			mskDataATS(0).Text = PC_dDtIniVig
			mskDataATS(1).Text = PC_dDtFimVig
		End If
		
		' optOpc(0) is usable only when CR_Restricao is exactly 0.
		If oSegMgr.CR_Restricao = 0 Then
            optOpc(0).Enabled = True
		Else
            optOpc(0).Enabled = False
		End If
		
		' With restriction type 2 or higher, the GPS and cost-centre grouping options and
		' picklists 3 to 5 are all locked.
		If oModObj.CR_TipoRestricao >= 2 Then
            opTpRes(1).Enabled = False
            opCriQbr(1).Enabled = False
            opCriQbr(2).Enabled = False
            cmdPLst(3).Enabled = False
            cmdPLst(4).Enabled = False
            cmdPLst(5).Enabled = False
		End If
		
		' Inicializa a tela
        grCot.Rows = grCot.Height / 235
		grCot.Cols = 7
        grCot.ColWidth(0) = 600
        grCot.ColWidth(1) = 3550
        grCot.ColWidth(2) = 375
        grCot.ColWidth(3) = 850
        grCot.ColWidth(4) = 1125
        grCot.ColWidth(5) = 1125
        grCot.ColWidth(6) = 800
        grCot.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter
        grCot.FixedAlignment(6) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter

		' Text writes to the current cell, so Row and Col are set before each header caption.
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
		Call oModObj.CR_sCarregaFiliais(cbFilial, 2)
		Call sCarregaTiposPessoa(lstTipoPessoa)
		
		' Reads module option 6/13. The trimmed text "1" maps to 1, "2" maps to 2, and anything
		' else, including blank, maps to 0.
		Call oFAD.CR_fGetOpcaoModulo(6, 13, sOpcao77)
		If Trim(sOpcao77) = "1" Then
			iOpcao77 = 1 ' LCM
		ElseIf Trim(sOpcao77) = "2" Then
			iOpcao77 = 2 ' Peso
		Else
			iOpcao77 = 0
		End If
		
        ' The teams option shows only when both I_PacRelTime and the module option are non-zero.
        If I_PacRelTime = 0 Or iOpcao77 = 0 Then
            opCriQbr(4).Visible = False
        Else
            opCriQbr(4).Visible = True
        End If

        SSTab1.Tab = 1

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        CR_s77SetRPreviewDim(Report1, Me.Caption)

	End Sub
	
	''' <summary>
	''' Draws the outline around grCot on every paint.
	''' </summary>
	Private Sub Form_Paint() Handles Me.Paint
            CR_sOutline(grCot, Me)
	End Sub
	
    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        On Error Resume Next
    End Sub
	
	''' <summary>
	''' Toggles the tick picture in column 2 of the clicked row, but only for rows whose column 0
	''' has text. The check compares the object reference with picOk.Picture. The current column is
	''' left at 2 afterwards.
	''' </summary>
	Private Sub grCot_Click() Handles grCot.Click
        grCot.Col = 0
        If grCot.Text <> "" Then
            grCot.Col = 2
            If grCot.CellPicture Is picOk.Picture Then
                grCot.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                grCot.CellPicture = picOk.Picture
            End If

        End If
	End Sub
	
	''' <summary>
	''' Re-enables optOpc(0) whenever opTpRes(0) is chosen, and the GPS case below disables it
	''' again. Each case relabels the "specific" and break options. If "specific" is selected but
	''' nothing has been picked, the choice falls back to optOpc(2).
	''' </summary>
	Private Sub opCriQbr_Click(ByRef Index As Short)
		If opTpRes(0).Value Then
            optOpc(0).Enabled = True
		End If
		
		Select Case Index
			Case 0 ' Lotação
				optOpc(3).Caption = "Lotação Específica"
                optQbr(3).Caption = "Lotação"
				If Trim(txNomeLotacao.Text) = "" And optOpc(3).Value = True Then
                    optOpc(2).Value = True
				End If
			Case 1	' GPS
				optOpc(3).Caption = "GPS Específica"
                optQbr(3).Caption = "Cód. GPS"
				If Trim(txCodGRPS.Text) = "" And optOpc(3).Value = True Then
                    optOpc(2).Value = True
				End If
                If optOpc(0).Value = True Then
                    optOpc(1).Value = True
                End If
                optOpc(0).Enabled = False

            ' Cases 2 to 4 share txNomeCentroCusto and set lblCCCR, which cmdPLst_Click and
            ' PL1_Change later read to choose a table and decide on accumulation.
            Case 2 ' Centro de custo
                optOpc(3).Caption = "Centro de Custo Específico"
                optQbr(3).Caption = "Cód. Centro de Custo"
                lblCCCR.Caption = "Centro de Custo"
                If Trim(txNomeCentroCusto.Text) = "" And optOpc(3).Value = True Then
                    optOpc(2).Value = True
                End If
            Case 3 ' Centro de resultado
                optOpc(3).Caption = "Centro Result. Específico"
                optQbr(3).Caption = "Cód. Centro Resultado"
                lblCCCR.Caption = "Centro de Resultado"
                If Trim(txNomeCentroCusto.Text) = "" And optOpc(3).Value = True Then
                    optOpc(2).Value = True
                End If

            Case 4 ' Times
                optOpc(3).Caption = "Time"
                optQbr(3).Caption = "Cód. Time"
                lblCCCR.Caption = "Time"
                If Trim(txNomeCentroCusto.Text) = "" And optOpc(3).Value = True Then
                    optOpc(2).Value = True
                End If

		End Select
	End Sub
	
	''' <summary>
	''' Index 0 means no rubric group: the stored group is cleared, iCodGrupo is reset to 0 and
	''' picklist 6 is locked.
	''' </summary>
	Private Sub opGrupo_Click(ByRef Index As Short)
        If Index = 0 Then
            txDenomGrupo.Text = ""
            cmdPLst(6).Enabled = False
            iCodGrupo = 0
        Else
            cmdPLst(6).Enabled = True

        End If

	End Sub
	
	''' <summary>
	''' Limits which break options fit the chosen scope. Option 2 removes optQbr(1) and moves a
	''' selection on it to optQbr(2). Option 3 forces optQbr(3).
	''' </summary>
	Private Sub optOpc_Click(ByRef Index As Short)
		
        Select Case Index

            Case 0, 1
                     ' Origina e inclusão pelo cr
                optQbr(1).Enabled = True
                optQbr(2).Enabled = True
                optQbr(3).Enabled = True
            Case 2
                optQbr(1).Enabled = False
                optQbr(2).Enabled = True
                optQbr(3).Enabled = True
                If optQbr(1).Value = True Then
                    optQbr(2).Value = True
                End If
            Case 3
                optQbr(1).Enabled = False
                optQbr(2).Enabled = False
                optQbr(3).Enabled = True
                optQbr(3).Value = True


        End Select

    End Sub

    ''' <summary>
    ''' Index 0 enables the alternate-currency frame. Any other index clears every currency and
    ''' quotation field before disabling it.
    ''' </summary>
    Private Sub opTpRes_Click(ByRef Index As Short)
        If Index = 0 Then
            frMoedaAlt.Enabled = True
        Else
            txCodIndic.Text = ""
            txNomeIndic.Text = ""
            mskDataCotac.Text = ""
            txValorCotac.Text = ""
            txMultiplCotac.Text = ""
            txDivisCotac.Text = ""
            frMoedaAlt.Enabled = False
        End If


        ' Index 1 does not allow cost-centre or result-centre grouping, so a selection on either
        ' goes back to lotação. optOpc(0) is likewise moved to optOpc(1).
        If Index = 1 Then
            If opCriQbr(2).Value Then
                opCriQbr(0).Value = True
            End If

            If opCriQbr(3).Value Then
                opCriQbr(0).Value = True
            End If
            opCriQbr(2).Enabled = False
            opCriQbr(3).Enabled = False
            optOpc(0).Enabled = False
            If optOpc(0).Value = True Then
                optOpc(1).Value = True
            End If
        Else
            opCriQbr(2).Enabled = True
            opCriQbr(3).Enabled = True
            optOpc(0).Enabled = True

        End If

        ' The rubric-group frame is active only for index 0. Otherwise opGrupo(0) is selected.
        If Index = 0 Then
            frRubAlvo.Enabled = True
        Else
            frRubAlvo.Enabled = False
            opGrupo.Item(0).Value = True
        End If

    End Sub

    ''' <summary>
    ''' Status False means the picklist was cleared, so the fields for that index are reset. Indices
    ''' 3 and 6 have no reset branch. Status True stores Retorno1 and Retorno2 into the matching
    ''' fields.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        If Status = False Then
            If Indice = 0 Then  'lotação
                sCodLotacao = ""
                txNomeLotacao.Text = ""
            ElseIf Indice = 1 Then  'estrutura
                iParametroLotacao = 0
                txSubDvLot.Text = ""
                opEstrLot(0).Value = True
                opEstrLot(1).Enabled = False
            ElseIf Indice = 2 Then  ' moedas
                txNomeIndic.Text = ""
                cmdCotacao.Enabled = False
                mskDataCotac.Text = ""
                txValorCotac.Text = ""
                txMultiplCotac.Text = ""
                txDivisCotac.Text = ""
            ElseIf Indice = 4 Then 'Centro de custo
                txNomeCentroCusto.Text = ""
            ElseIf Indice = 5 Then  'estrutura
                iParametroCentroCusto = 0
                txSubDvCC.Text = ""
                opEstrCC(0).Value = True
                opEstrCC(1).Enabled = False
            End If

        Else
            If Indice = 0 Then

                sCodLotacao = PL1.Retorno1
                txNomeLotacao.Text = PL1.Retorno1
                ' Checks that the chosen lotação is allowed for the company, the selected branch
                ' and the restriction type. On refusal it shows message 559, clears the selection
                ' and restores the pointer before leaving early.
                If CR77Lib.CR_GetAcessoLotacao(HSIS.CodEmpresa, cbFilial.ItemData(cbFilial.ListIndex), sCodLotacao, oModObj.CR_TipoRestricao) = False Then
                    Call oErr.CR_Msg(559, 16, "Crítica")
                    sCodLotacao = ""
                    txNomeLotacao.Text = ""
                    Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
                    Exit Sub
                End If

                ' When chkSelLotac is ticked and codes already exist, the new code is appended.
                ' For example, picking 01 and then 02 gives '01','02'. Otherwise the list restarts
                ' with the single quoted code.
                If chkSelLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And sCodLotacaoAcumulado <> "" Then
                    sCodLotacaoAcumulado = sCodLotacaoAcumulado & ",'" & Trim(PL1.Retorno1) & "'"
                Else
                    sCodLotacaoAcumulado = "'" & Trim(PL1.Retorno1) & "'"
                End If

                If opCriQbr(0).Value Then
                    optOpc(3).Enabled = True
                    optOpc(3).Value = True
                End If

            ElseIf Indice = 1 Then 'estrutura
                ' Retorno1 is assigned to a numeric field, relying on Option Strict Off
                ' conversion.
                iParametroLotacao = PL1.Retorno1
                txSubDvLot.Text = PL1.Retorno2
                opEstrLot(1).Enabled = True
            ElseIf Indice = 2 Then ' moedas
                txCodIndic.Text = PL1.Retorno1
                txNomeIndic.Text = PL1.Retorno2
                cmdCotacao.Enabled = True
            ElseIf Indice = 3 Then
                txCodGRPS.Text = PL1.Retorno1

                If chkSelLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And sCodGrpsAcumulado <> "" Then
                    ' GPS codes are joined without quotes. For example, picking 10 and then 20
                    ' gives 10,20.
                    sCodGrpsAcumulado = sCodGrpsAcumulado & ("," & PL1.Retorno1)
                Else
                    sCodGrpsAcumulado = PL1.Retorno1
                End If
                If opCriQbr(1).Value Then
                    optOpc(3).Enabled = True
                    optOpc(3).Value = True
                End If

            ElseIf Indice = 4 Then  'Centro de custo
                txNomeCentroCusto.Text = PL1.Retorno1
                ' Codes are accumulated only when the label is neither the result-centre nor the
                ' team caption, so those selections leave sCodCentroCustoAcumulado unchanged.
                If Me.lblCCCR.Caption <> "Centro de Resultado" And Me.lblCCCR.Caption <> "Time" Then
                    If chkSelLotac.Value = VBLibrary.VBRUN.CheckBoxConstants.vbChecked And sCodCentroCustoAcumulado <> "" Then
                        sCodCentroCustoAcumulado = sCodCentroCustoAcumulado & ",'" & Trim(PL1.Retorno1) & "'"
                    Else
                        sCodCentroCustoAcumulado = "'" & Trim(PL1.Retorno1) & "'"
                    End If
                End If
                ' Any of the three centre/team groupings switches the scope to "specific" once a
                ' value is chosen.
                If opCriQbr(2).Value Or opCriQbr(3).Value Or opCriQbr(4).Value Then
                    optOpc(3).Enabled = True
                    optOpc(3).Value = True
                End If

            ElseIf Indice = 5 Then 'estrutura
                iParametroCentroCusto = PL1.Retorno1
                txSubDvCC.Text = PL1.Retorno2
                opEstrCC(1).Enabled = True
            ElseIf Indice = 6 Then ' Grupo de rubrica
                ' Val turns a non-numeric return into 0, the same value opGrupo_Click uses for no
                ' group.
                iCodGrupo = Val(PL1.Retorno1)
                txDenomGrupo.Text = PL1.Retorno2
                opGrupo.Item(1).Value = True

            End If
        End If

        ' Restores the pointer that cmdPLst_Click set to the hourglass.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Passes picklist errors to the shared handler and restores the pointer, since PL1_Change will
    ''' not run to do it.
    ''' </summary>
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Call CR77Lib.oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault

    End Sub

    ''' <summary>
    ''' Fills the list with "code - name" entries from TIPO_PESSOA, ordered by code, replacing
    ''' earlier items. The numbered lines let Erl report the failing line in the error text.
    ''' </summary>
    Private Sub sCarregaTiposPessoa(ByRef pLst As VBLibrary.VB6ListBox)

10000:  On Error GoTo trata_erro

10005:  Dim rsTpPessoa As ADODB.Recordset
10010:  Dim sSql As String

10015:  sSql = ""

10020:  sSql = "SELECT tppCodTipoPessoa, tppDenominacao"

10025:  sSql = sSql & " FROM "

10030:  sSql = sSql & "TIPO_PESSOA"

10035:  sSql = sSql & " ORDER BY "

10040:  sSql = sSql & "tppCodTipoPessoa"

10045:  rsTpPessoa = HSIS.BDConexao.Execute(sSql, , 0)


10050:  pLst.Clear()


10055:  Do While Not rsTpPessoa.EOF

10060:      pLst.AddItem(rsTpPessoa.Fields("tppCodTipoPessoa").Value & " - " & rsTpPessoa.Fields("tppDenominacao").Value, -1)

10065:      rsTpPessoa.MoveNext()

10070:
        Loop

10075:
' Shared exit path: the recordset is closed only if it was created, and then released.
sCarregaTipoPessoa_Exit:

10080:  If Not (rsTpPessoa Is Nothing) Then rsTpPessoa.Close()

10085:  rsTpPessoa = Nothing

10090:  Exit Sub

10095:
' A return of 5 from the error handler resumes at the statement after the failure. Any other value
' jumps to the exit label so the recordset is still closed.
trata_erro:

10100:  Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "sCarregaTipoPessoa - Linha: " & Erl())
            Case 5
10105:          Resume Next
        End Select

10110:  Resume sCarregaTipoPessoa_Exit

    End Sub
End Class
