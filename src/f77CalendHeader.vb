' Lists calendar headers in a grid and edits a header's scope: global, company, branch or grouped
' branch. Form_Load sets up the toolbar, the picklist PL1 and the data object oCalHea, builds the
' grid headings and calls smostragrid. smostragrid reads records with MontaSet and then LeProximo
' until Retorno is nonzero. A company or branch is chosen through PL1, whose result comes back in
' PL1_Change. Clicking a row copies its code and description into REM_CodCalend and
' REM_DescrCalend. Field edits call CR_SetBotao(6, 1) unless fLoading is True.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary
Friend Class f77CalendHeader
	Inherits VBLibrary.VB6Form


    ''' <summary>
    ''' Created in Form_Load and released in Form_Unload; smostragrid needs it to be set.
    ''' </summary>
    Dim oCalHea As o77CalendHeader
    Dim fLoading As Boolean
    Dim iModoEdicao As Short
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    Dim lsUsrPrivInd As String = ""
    ''' <summary>
    ''' Company code taken from PL1.Retorno1 for picklist index 1, and used to filter the branch
    ''' picklist; cleared when scope 1 or 2 is chosen or the company pick is cancelled.
    ''' </summary>
    Dim vrCodEmpresa As String = ""

    Private Sub chkDesabilitado_Click() Handles chkDesabilitado.Click
        If Not fLoading Then CRTBAR1.CR_SetBotao(6, 1)
    End Sub

	Private Sub cmdCalendario_Click() Handles cmdCalendario.Click
        Lantalia.f77CalendDetalhe.Show(0, Nothing)
	End Sub

    ''' <summary>
    ''' Sets up PL1 for the given index and opens it with Ativa; the pick is delivered to PL1_Change
    ''' with the same Indice, which restores the mouse pointer.
    ''' </summary>
    Private Sub cmdPlist_Click(ByRef Index As Short)

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        PL1.DBClasse = HSIS.BDClasse
        SetaConexao(PL1.DBConexao)
        ' SQL type is the default, and both shown cases replace it with the grid type.
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crpTipoSQL
        PL1.Indice = Index

        Select Case Index

            Case 1
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crpTipoGRADE
                PL1.Titulo = "Empresas"
                PL1.Campo1 = "empCodEmpresa"
                PL1.Campo2 = "empRazaoSocial"
                PL1.Sql = "EMPRESA"
                PL1.SqlOrdCod = "ORDER BY empCodEmpresa ASC"
                PL1.SqlOrdAlfa = "ORDER BY empRazaoSocial ASC"

            Case 2
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crpTipoGRADE
                PL1.Titulo = "Filiais"
                PL1.Campo1 = "filNroFilial"
                PL1.Campo2 = "filNomeFilial"
                ' Single quotes are doubled so the company code stays inside the literal, e.g. O'K
                ' becomes O''K; only branches whose filHabilitado is null or 0 are listed.
                PL1.Sql = "FILIAL WHERE filCodEmpresa='" & Replace(vrCodEmpresa, "'", "''") & "' AND (filHabilitado Is Null OR filHabilitado = 0)"
                PL1.SqlOrdCod = "ORDER BY filNroFilial ASC"
                PL1.SqlOrdAlfa = "ORDER BY filNomeFilial ASC"

        End Select

        PL1.Ativa()

    End Sub

	Private Sub sLimpaTela()
		txCodGrupo.Text = ""
		txDenom.Text = ""
        txEmpresa.Text = ""
        txFilial.Text = ""
        lblFilial.Caption = ""
        txCodAgrupFilial.Text = ""
        opAbrang(2).Value = True
    End Sub

    Private Sub Form_Load() Handles MyBase.Load

        setaHelpContextID(Me)
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' The icon is copied from the main FMDI form.
        Me.Icon = CType(FMDI, VBLibrary.VB6Form).Icon
        Me.Top = 45
        Me.Left = 45

        CRTBAR1.CR_SetBarra("1222201")

        Dim PrivilegiosIndicadores As TD_Privilegio = F_REM.F_Priv

        lsUsrPrivInd = PrivilegiosIndicadores.CalendarioPagamento

        ' Código para inicialização

        lblFilial.Caption = ""

        With PL1
            .DBClasse = HSIS.BDClasse
            SetaConexao(.DBConexao)
        End With

        oCalHea = New o77CalendHeader

        With oCalHea
            .BDClasse = HSIS.BDClasse
            SetaConexao(.BDConexao)
        End With

        'Carga Inicial da Grade
        'Grade Grid
        With grGrade

            ' Option Strict Off converts the Double to a whole row count, e.g. a height of 2300
            ' gives 10 rows; smostragrid later resizes with 235.
            .Rows = Me.grGrade.Height / 230

            .Cols = 7

            ' Alignment 4 is applied to the fixed heading cell of each of the seven columns.
            .set_FixedAlignment(0, 4)
            .set_FixedAlignment(1, 4)
            .set_FixedAlignment(2, 4)
            .set_FixedAlignment(3, 4)
            .set_FixedAlignment(4, 4)
            .set_FixedAlignment(5, 4)
            .set_FixedAlignment(6, 4)

            .set_ColWidth(0, 1200)
            .set_ColWidth(1, 3500)
            .set_ColWidth(2, 1200)
            .set_ColWidth(3, 1000)
            .set_ColWidth(4, 1000)
            .set_ColWidth(5, 3200)
            .set_ColWidth(6, 800)

            .Row = 0
            .Col = 0
            .Text = "Código"
            .Col = 1
            .Text = "Descrição"
            .Col = 2
            .Text = "Abrangência"
            .Col = 3
            .Text = "Empresa"
            .Col = 4
            .Text = "Filial/Agrup."
            .Col = 5
            .Text = "Denominação Filial"
            .Col = 6
            .Text = "Habilitado"

            smostragrid()

        End With

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        ' The report manager gets the form caption for its preview setup.
        CR_s77SetRPreviewDim(Report1, Me.Caption)

    End Sub

	''' <summary>
	''' Refills the grid from oCalHea, starting at row 1 under the headings. Any error is shown by
	''' oErr, and Resume L0 then restores the mouse pointer.
	''' </summary>
	Private Sub smostragrid()

		On Error GoTo L1

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        ' Dropping to one row first discards all old data rows before the grid grows back to fit
        ' the visible height, e.g. 2300 / 235 = 9.79, which rounds to 10.
        grGrade.Rows = 1
        grGrade.Rows = grGrade.Height / 235

        With oCalHea
            .TotalSet = True
            .MontaSet()

            ' A nonzero Retorno right after MontaSet leaves the grid with empty rows and only
            ' resets the toolbar.
            If .Retorno <> 0 Then
                CRTBAR1.CR_SetBarra("1222201")
                GoTo L0
            End If

			Dim i As Short = 1

            While .Retorno = 0
                grGrade.Row = i
                grGrade.Col = 0
                grGrade.set_ColAlignment(0, 2)
                grGrade.Text = .CodCalend
                grGrade.Col = 1
                grGrade.set_ColAlignment(1, 2)
                grGrade.Text = (.Descricao)
                grGrade.Col = 2
                grGrade.set_ColAlignment(2, 5)
                ' Scope codes 0, 1 and 2 are named, and any other value is shown as grouped; this
                ' is the same order as the opAbrang buttons, where index 3 enables
                ' txCodAgrupFilial.
                If .Abrangencia = 0 Then
                    grGrade.Text = "Global"
                ElseIf .Abrangencia = 1 Then
                    grGrade.Text = "Empresa"
                ElseIf .Abrangencia = 2 Then
                    grGrade.Text = "Filial"
                Else
                    grGrade.Text = "Global/Agrup."
                End If
                grGrade.Col = 3
                grGrade.set_ColAlignment(3, 5)
                ' The company is shown only for company or branch scope.
                If .Abrangencia = 1 Or .Abrangencia = 2 Then
                    grGrade.Text = .CodEmpresa
                Else
                    grGrade.Text = ""
                End If
                grGrade.Col = 4
                grGrade.set_ColAlignment(4, 5)
                If .Abrangencia = 2 Then
                    grGrade.Text = CStr(.NroFilial)
                    grGrade.Col = 5
                    grGrade.set_ColAlignment(5, 2)
                    ' The branch name is looked up under the row's company, and HSIS.CodEmpresa is
                    ' put back afterwards; if the lookup raises, the jump to L1 skips that
                    ' restore.
                    oModObj.CR_CodEmpresa = .CodEmpresa
                    grGrade.Text = (oModObj.CR_fGetNomeFilial(.NroFilial))
                    oModObj.CR_CodEmpresa = HSIS.CodEmpresa
                ElseIf .Abrangencia = 3 Then
                    grGrade.Text = CStr(.NroFilial)
                    grGrade.Col = 5
                    grGrade.set_ColAlignment(5, 2)
                    grGrade.Text = ""
                Else
                    grGrade.Text = ""
                    grGrade.Col = 5
                    grGrade.set_ColAlignment(5, 2)
                    grGrade.Text = ""
                End If

                grGrade.Col = 6
                grGrade.set_ColAlignment(6, 5)
                ' 0 shows as Sim and any other value as Não, matching the branch filter, which
                ' treats 0 as enabled.
                If .Habilitado = 0 Then
                    grGrade.Text = "Sim"
                Else
                    grGrade.Text = "Não"
                End If

                i = i + 1

                ' The grid is kept one row ahead of the data, e.g. with 10 rows, filling row 9
                ' makes i = 10 > 9, so Rows becomes 11.
                If i > grGrade.Rows - 1 Then grGrade.Rows = i + 1

                .LeProximo()

                ' Lets pending UI events run between records, so other handlers may fire while the
                ' fill is in progress.
                VBLibrary.VB6Methods.DoEvents6()

            End While

		End With

        CRTBAR1.CR_SetBarra("1222201")

L0:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Exibição da Tela", 0)

        Resume L0

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        ' Errors while releasing are ignored.
        oCalHea = Nothing

    End Sub

	''' <summary>
	''' An empty code cell triggers toolbar button 7. Otherwise columns 0 to 5 of the row are
	''' highlighted, the code and description are published, and the calendar button is enabled.
	''' </summary>
	Private Sub grGrade_Click() Handles grGrade.Click

        With grGrade
            .Col = 0

            If Trim((.Text)) = ("") Then
                CRTBAR1.CR_ClicaBotao(7)
            Else
                .HighLight = 1
                REM_CodCalend = Trim((.Text))
                .Col = 1
                REM_DescrCalend = (.Text)
                .Col = 0
                .ColSel = 5
                cmdCalendario.Enabled = True
                CRTBAR1.CR_SetBarra("2112101")
            End If

        End With

	End Sub

	''' <summary>
	''' Same selection as a single click, but it then triggers toolbar button 4 instead of enabling
	''' the calendar button.
	''' </summary>
	Private Sub grGrade_DblClick() Handles grGrade.DblClick

		With grGrade
			.Col = 0

            If Trim((.Text)) = ("") Then
                CRTBAR1.CR_ClicaBotao(7)
            Else
                .HighLight = 1
                REM_CodCalend = Trim((.Text))
                .Col = 1
                REM_DescrCalend = (.Text)
                .Col = 0
                .ColSel = 5
                CRTBAR1.CR_ClicaBotao(4)
            End If

        End With

	End Sub

    ''' <summary>
    ''' Index 0 greys out both company and branch, 1 allows only company, and 2 allows both; any
    ''' other index enables only the group code. Fields are cleared in every case, but vrCodEmpresa
    ''' only for 1 and 2.
    ''' </summary>
    Private Sub opAbrang_Click(ByRef Index As Short)

        If Index = 0 Then
            cmdPList(1).Enabled = False
            cmdPList(2).Enabled = False
            txEmpresa.Text = ""
            txFilial.Text = ""
            lblFilial.Caption = ""
            txEmpresa.BackColor = System.Drawing.Color.Silver
            txFilial.BackColor = System.Drawing.Color.Silver
            txCodAgrupFilial.Text = ""
            txCodAgrupFilial.Enabled = False
        ElseIf Index = 1 Then
            cmdPList(1).Enabled = True
            cmdPList(2).Enabled = False
            vrCodEmpresa = ""
            txEmpresa.Text = ""
            txFilial.Text = ""
            lblFilial.Caption = ""
            txEmpresa.BackColor = System.Drawing.SystemColors.Window
            txFilial.BackColor = System.Drawing.Color.Silver
            txCodAgrupFilial.Text = ""
            txCodAgrupFilial.Enabled = False
        ElseIf Index = 2 Then
            cmdPList(1).Enabled = True
            cmdPList(2).Enabled = True
            vrCodEmpresa = ""
            txEmpresa.Text = ""
            txFilial.Text = ""
            lblFilial.Caption = ""
            txEmpresa.BackColor = System.Drawing.SystemColors.Window
            txFilial.BackColor = System.Drawing.SystemColors.Window
            txCodAgrupFilial.Text = ""
            txCodAgrupFilial.Enabled = False
        Else
            cmdPList(1).Enabled = False
            cmdPList(2).Enabled = False
            txEmpresa.Text = ""
            txFilial.Text = ""
            lblFilial.Caption = ""
            txEmpresa.BackColor = System.Drawing.Color.Silver
            txFilial.BackColor = System.Drawing.Color.Silver
            txCodAgrupFilial.Enabled = True
            txCodAgrupFilial.Text = ""
        End If

        If Not fLoading Then CRTBAR1.CR_SetBotao(6, 1)

    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' A false Status means nothing was picked, so only the fields for that index are cleared.
        If Not Status Then
            Select Case Indice

                Case 1
                    vrCodEmpresa = ""
                    txEmpresa.Text = ""

                Case 2
                    txFilial.Text = ""
                    lblFilial.Caption = ""

            End Select
            GoTo L0
        End If

        Select Case Indice

            Case 1
                ' Retorno1 carries the code and Retorno2 the description; setting txEmpresa.Text
                ' fires txEmpresa_Change, which clears any branch chosen for the previous company.
                vrCodEmpresa = PL1.Retorno1
                txEmpresa.Text = PL1.Retorno2

            Case 2
                txFilial.Text = PL1.Retorno1
                lblFilial.Caption = PL1.Retorno2

        End Select

L0:
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

	Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError

        ' Reports the picklist failure and restores the pointer set to hourglass in
        ' cmdPlist_Click.
        oErr.CR_TrataErros(CodErro, Descricao, vbCritical, "Picklist")
        MousePointer = VBRUN.MousePointerConstants.vbDefault

    End Sub

	Private Sub txCodAgrupFilial_Change() Handles txCodAgrupFilial.Change

        If Not fLoading Then CRTBAR1.CR_SetBotao(6, 1)

    End Sub

    Private Sub txDenom_Change() Handles txDenom.Change

        If Not fLoading Then CRTBAR1.CR_SetBotao(6, 1)

    End Sub

    Private Sub txEmpresa_Change() Handles txEmpresa.Change

        If Not fLoading Then
            CRTBAR1.CR_SetBotao(6, 1)
            ' The branch is cleared because the branch picklist depends on the company just
            ' changed.
            txFilial.Text = ""
            lblFilial.Caption = ""
        End If

    End Sub

    Private Sub txFilial_Change() Handles txFilial.Change

        If Not fLoading Then CRTBAR1.CR_SetBotao(6, 1)

    End Sub
End Class
