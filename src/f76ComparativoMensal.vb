' Sets up and drives the parameter screen for a monthly comparative payroll report. Form_Load
' builds the payroll grid header, fills the branch combo and the rubric list, and decides whether
' a fourth scope option is shown. The four picker buttons share one picklist control (PL1), whose
' Change event stores the picked group, lotação or team, structure number or GRPS into form
' fields. The option groups optOpc and opRes constrain each other, and the toolbar either closes
' the form or calls sImprime.
Imports VBLibrary

Friend Class f76ComparativoMensal
    Inherits VBLibrary.VB6Form
    Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios = New CRRelMgr80.CRGerenciadorRelatorios
    Private vtCodFolha() As String
    Private vtDtInicVigencia() As Object
    Private vtDtFimVigencia() As Object
    Private vtTpFol() As Short
    Private vtCaracFolha() As Short
    Private sLotac As String = ""
    ''' <summary>
    ''' Group code, lotação or team code, and structure number, each filled in by PL1_Change when
    ''' the matching picker returns a selection.
    ''' </summary>
    Private vtRubricas() As Short
    Private nroPrm As Short
    Private iCodGrupo As Short
    ''' <summary>
    ''' Fills the given list with every rubric of the rubric company, ordered by code, as lines like
    ''' "0012 - Denomination" (a code of 12 formatted with "0000").
    ''' </summary>
    Private Sub sCarregaRubricas(ByRef pLstRubricas As VBLibrary.VB6ListBox)
        On Error GoTo TrataErro

        Dim sComando As String = "SELECT * FROM RUBRICA"

        lstRubricas.Clear()

        ' Single quotes are doubled so the company code stays inside its SQL string literal.
        sComando = sComando & " WHERE rubCodEmpresa = " & "'" & Replace(P_EmpRubrica, "'", "''") & "'"
        sComando = sComando & " ORDER BY rubCodigoRubrica ASC"

        With HSIS.BDConexao.Execute(sComando, , 0)
            If Not .EOF Then
                While Not .EOF
                    pLstRubricas.AddItem(VB6Methods.Format6(.Fields("rubCodigoRubrica").Value, "0000", 0, 0) & " - " & .Fields("rubDenominacao").Value, -1)
                    .MoveNext()
                    ' Lets the form repaint while long rubric tables load.
                    VB6Methods.DoEvents6()
                End While
            End If
        End With

Fim:
        Exit Sub

TrataErro:
        ' On any query error a message box is shown and control goes to Fim, leaving the list with
        ' whatever rows were already added.
        Dim i As Short = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Rel. Bancária em Meio Magnético", 0)
        Resume Fim
    End Sub

    ''' <summary>
    ''' Configures the shared picklist for the clicked button and opens it. The hourglass set here
    ''' is reset only in PL1_Change or PL1_TrapError.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        PL1.Tipo = CRPLst80.crEnumTipoPickList.PL_Abrangente
        PL1.Indice = Index
        Select Case Index
            Case 0 ' Grupos de Rubricas
                PL1.Titulo = "Grupos de Rubricas"
                PL1.Campo1 = "grpCodGrupo"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GRUPO WHERE grpCodEmpresa=" & "'" & Replace(P_EmpRubrica, "'", "''") & "'"
                PL1.SqlOrdCod = "ORDER BY grpCodGrupo ASC"
            Case 1 ' Lotação
                ' The same button picks either enabled lotações of the company or enabled project
                ' teams, depending on which scope option is selected.
                If opRes(2).Value = True Then
                    PL1.Titulo = "Lotação"
                    PL1.Campo1 = "lotCodLotacao"
                    PL1.Campo2 = "lotDenominacao"
                    ' A null Habilitado counts as enabled for teams and GRPS, but lotações must
                    ' have lotHabilitado exactly 0.
                    PL1.Sql = "LOTACAO" & _
                              " WHERE lotCodEmpresa=" & "'" & Replace(P_EmpLotac, "'", "''") & "'" & _
                              " AND lotHabilitado=0"
                    PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                    PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"
                Else
                    PL1.Titulo = "Times"
                    PL1.Campo1 = "CodTime"
                    PL1.Campo2 = "Denominacao"
                    PL1.Sql = " PROJETO_TIME" & _
                              " WHERE (Habilitado = 0 OR Habilitado Is Null)"
                    PL1.SqlOrdCod = "ORDER BY CodTime ASC"
                    PL1.SqlOrdAlfa = "ORDER BY Denominacao ASC"
                End If


            Case 2 ' Estrutura Lotação
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

            Case 3 ' Grps
                PL1.Tipo = CRPLst80.crEnumTipoPickList.PL_Abrangente
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                PL1.Sql = "GPRS WHERE grpCodEmpresa=" & "'" & Replace(HSIS.CodEmpresa, "'", "''") & "'" & _
                        " AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"
        End Select
        PL1.Ativa()
    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado

        ' Errors raised by sImprime or by unloading are ignored here rather than reported.
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
            Case "IMPRIME"
                sImprime()
        End Select

    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        CR77Lib.setaHelpContextID(Me)
        Me.Top = 0.0
        Me.Left = 200.0
        Dim sOpcao As String
        Dim nAbrangCR As Short
        lblGPS.Caption = ""

        PL1.DBClasse = HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)

        Me.CRTBAR1.CR_SetBarra("0000001")

        ' Dados Básicos
        Me.grCot.Rows = Me.grCot.Height / 235
        Me.grCot.Cols = 6
        grCot.ColWidth(0) = 750 ' Folha
        grCot.ColWidth(1) = 3700 ' Descrição
        grCot.ColWidth(2) = 375 ' Situação
        grCot.ColWidth(3) = 1245 ' Inic. de Vigência
        grCot.ColWidth(4) = 1245 ' Fim de Vigência
        grCot.ColWidth(5) = 895 ' Caracterização
        grCot.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        grCot.FixedAlignment(5) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

        Me.grCot.Row = 0

        Me.grCot.Col = 0
        Me.grCot.Text = "Folha"

        Me.grCot.Col = 1
        Me.grCot.Text = "Denominação"

        Me.grCot.Col = 2
        Me.grCot.Text = "?"

        Me.grCot.Col = 3
        Me.grCot.Text = "Inic. Vig."

        Me.grCot.Col = 4
        Me.grCot.Text = "Fim Vig."

        Me.grCot.Col = 5
        Me.grCot.Text = "Carac."


        'Carrega combobox filiais
        oModObj.CR_sCarregaFiliais(Me.cbFilial, 2)

        ' opções de emissão
        Me.optOpc(0).Value = True

        Call sCarregaRubricas(Me.lstRubricas)

        ' Module option 13 of module 6 holds "1" or "2" to enable the team scope. Any other value
        ' maps to 0, which keeps the fourth scope option hidden.
        Call oFAD.CR_fGetOpcaoModulo(6, 13, sOpcao)
        If Trim(sOpcao) = "1" Then
            nAbrangCR = 1
        ElseIf Trim(sOpcao) = "2" Then
            nAbrangCR = 2
        Else
            nAbrangCR = 0
        End If
        ' The fourth scope option appears only when I_PacRelTime is nonzero and the module option
        ' is 1 or 2.
        If I_PacRelTime = 0 Or nAbrangCR = 0 Then
            Me.opRes(3).Visible = False
        Else
            Me.opRes(3).Visible = True
        End If

        ' A fresh report manager is created, and its preview window is titled with the form
        ' caption.
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        Report1 = Nothing
    End Sub
    ''' <summary>
    ''' Toggles the check picture in column 2 of the clicked row, which marks that payroll as
    ''' selected. Rows with an empty Folha cell are ignored.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        On Error Resume Next
        With Me.grCot
            .Col = 0
            If .Text = "" Then Exit Sub
            .Col = 2
            If .CellPicture Is Me.picOk.Picture Then
                .CellPicture = VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                .CellPicture = Me.picOk.Picture
            End If
        End With
    End Sub

    ''' <summary>
    ''' Turning on the difference option and enabling its frame happen together, so choosing the
    ''' first option also clears and locks that checkbox.
    ''' </summary>
    Private Sub opSinteticoAnalitico_Click(ByRef Index As Short)
        If Index = 0 Then
            Me.chkAnaliticoDiferenca.Value = VBRUN.CheckBoxConstants.vbUnchecked
            Me.frAnaliticoDiferenca.Enabled = False
        Else
            Me.chkAnaliticoDiferenca.Value = VBRUN.CheckBoxConstants.vbChecked
            Me.frAnaliticoDiferenca.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Each emission option limits the allowed scope options. Option 1 disables the first scope and
    ''' moves the selection from it to the second, and option 2 leaves only the third scope, which
    ''' it forces on.
    ''' </summary>
    Private Sub optOpc_Click(ByRef Index As Short)
        If Index = 0 Then
            Me.opRes(0).Enabled = True
            Me.opRes(1).Enabled = True
            Me.opRes(2).Enabled = True
        End If

        If Index = 1 Then
            Me.opRes(0).Enabled = False
            Me.opRes(1).Enabled = True
            Me.opRes(2).Enabled = True
            If Me.opRes(0).Value = True Then Me.opRes(1).Value = True
        End If

        If Index = 2 Then
            Me.opRes(0).Enabled = False
            Me.opRes(1).Enabled = False
            Me.opRes(2).Enabled = True
            Me.opRes(2).Value = True
        End If

        If Index = 3 Then
            Me.opRes(0).Enabled = True
            Me.opRes(1).Enabled = True
            Me.opRes(2).Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Status False means the picker was cancelled, so the stored values stay as they were and only
    ''' the cursor is reset.
    ''' </summary>
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        If Status = True Then
            If Indice = 0 Then
                ' Val turns text that is not numeric into 0 instead of raising an error.
                iCodGrupo = Val(PL1.Retorno1)
                Me.txDenomGrupo.Text = PL1.Retorno2
            ElseIf Indice = 1 Then
                sLotac = PL1.Retorno1
                Me.txNomeLotacao.Text = PL1.Retorno2
                ' Choosing a lotação also enables and selects the lotação emission option.
                Me.optOpc(2).Enabled = True
                Me.optOpc(2).Value = True
            ElseIf Indice = 2 Then
                ' CShort raises a conversion error if the returned code is not numeric.
                nroPrm = CShort(PL1.Retorno1)
                Me.txSubDvLot.Text = PL1.Retorno2
                Me.opEstrLot(1).Enabled = True
                Me.opEstrLot(1).Value = True
            ElseIf Indice = 3 Then
                Me.txCodGRPS.Text = PL1.Retorno1
                Me.lblGPS.Caption = PL1.Retorno2
                Me.chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked
            End If
        End If
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        Dim i As Short = oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
        MousePointer = VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Switching between lotação and team scope relabels the emission option and clears the chosen
    ''' code, since it was picked from the other table.
    ''' </summary>
    Private Sub opRes_002_Click() Handles opRes_002.Click
        Me.optOpc_002.Text = "Lotação"
        sLotac = ""
        Me.txNomeLotacao.Text = ""
    End Sub
    Private Sub opRes_003_Click() Handles opRes_003.Click

        Me.optOpc_002.Text = "Time"
        sLotac = ""
        Me.txNomeLotacao.Text = ""
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponents()
        ' The fetch-payrolls button is attached here by AddHandler rather than by a Handles
        ' clause.
        AddHandler cmdBuscaFolhas.Click, AddressOf cmdBuscaFolhas_Click
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        opSinteticoAnalitico = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSinteticoAnalitico_001, opSinteticoAnalitico_000})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_003, cmdPLst_000, cmdPLst_002, cmdPLst_001})
        opRelat = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRelat_001, opRelat_000})
        opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_000, opEstrLot_001})
        opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRes_000, opRes_002, opRes_001, opRes_003})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_003, optOpc_000, optOpc_001, optOpc_002})
        Me.ObjectIsInitializing = False
    End Sub
End Class
