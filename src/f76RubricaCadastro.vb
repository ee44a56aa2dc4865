' Lists payroll rubrics from the database in a tree and launches the forms that create, edit,
' print or map them. The user either asks for a numeric range of codes or filters by type and
' nature through two checkboxes, or searches by name; each path rebuilds the tree from oRub's
' result set. The last range start is kept in the registry so the form reopens at the same place.
' Node clicks store the selected code in shared state that the toolbar, the editor form and
' Form_Activate all read.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = VBLibrary

Imports CR77Lib
Imports CR77LibView
Imports CR77LibLogin
Imports VBLibrary

Partial Friend Class f76RubricaCadastro
	Inherits VB6Form
	'**************
	' NOME             : Form/Class f76RubricaCadastro
	'**************
	' OBJETIVO         : Cadastro de Rubricas
	'**************
	' VERSAO.DATA.HORA : 5.00.000
	' ULTIMA ATUALIZACAO: 14/11/2007 20:40
	'**************
	Dim oRub As New o76Rubricas
	''' <summary>
	''' Filter mode: 0 means a plain code range, 1 type only, 2 nature only, 3 both; chkVisual_Click
	''' sets it and sMostraRubricas switches on it.
	''' </summary>
	Dim liOpVisual As Short
	Dim lfLoading As Boolean
	Dim lsOpTitulo As String = ""
	Dim lsTipo As String = ""
	Dim lsNat As String = ""
	''' <summary>
	''' Tree index of the last clicked rubric node, kept so Form_Activate can relabel that node
	''' after the editor changes its name.
	''' </summary>
	Dim liIndRub As Short
	''' <summary>
	''' Last code of the requested range; cmdBusca_Click keeps it at 5000 or below.
	''' </summary>
	Dim liRubFinal As Short
	''' <summary>
	''' Privilege set for this form, filled in Form_Load and passed to each privilege check before
	''' including or printing.
	''' </summary>
	Dim lsUsrPrivInd As String = ""
	'============================

    Private Sub cbNatRub_Click() Handles cbNatRub.Click
        ' Only the first letter is kept as the nature filter, so "Calculada" becomes "C".
        lsNat = VB.UCase(VB.Left(cbNatRub.Text, 1))
        If chkVisual(0).Value = 1 Then
            ' With the type filter also on, the title joins both choices, e.g. "Provento,
            ' Calculada".
            lsOpTitulo = cbTpRub.Text & ", " & cbNatRub.Text
        Else
            lsOpTitulo = cbNatRub.Text
        End If
    End Sub

    Private Sub cbTpRub_Click() Handles cbTpRub.Click
        ' Same first-letter rule as for nature: "Desconto" gives "D".
        lsTipo = VB.UCase(VB.Left(cbTpRub.Text, 1))
        lsOpTitulo = cbTpRub.Text
        If chkVisual(1).Value = 1 Then lsOpTitulo = lsOpTitulo & ", " & cbNatRub.Text
    End Sub

    Private Sub chkVisual_Click(ByRef Index As Short)
        ' The two checkboxes add up as bit values, so both checked gives 1 + 2 = 3.
        Dim liOpVisual1, liOpVisual2 As Short
        If chkVisual(0).Value = 1 Then
            liOpVisual1 = 1
            cbTpRub.Enabled = True
            ' Re-running the combo handler refreshes lsTipo and the title from the current
            ' selection.
            cbTpRub_Click()
        Else
            cbTpRub.Enabled = False
            liOpVisual1 = 0

        End If
        If chkVisual(1).Value = 1 Then
            cbNatRub.Enabled = True
            cbNatRub_Click()
            liOpVisual2 = 2
        Else
            cbNatRub.Enabled = False
            liOpVisual2 = 0
        End If
        liOpVisual = liOpVisual1 + liOpVisual2
        ' With no filter the range boxes come back with defaults 1 and 100; with a filter they are
        ' blanked, so sMostraRubricas later reads a start code of Val("") = 0.
        If liOpVisual = 0 Then
            lsOpTitulo = "Geral"
            Label1.Enabled = True
            Label2.Enabled = True
            txRubInicial.Text = 1
            txRubInicial.Enabled = True
            txQuantas.Text = 100
            txQuantas.Enabled = True
        Else
            Label1.Enabled = False
            Label2.Enabled = False
            txRubInicial.Text = ""
            txRubInicial.Enabled = False
            txQuantas.Text = ""
            txQuantas.Enabled = False
        End If
    End Sub

    Private Sub cmdBusca_Click() Handles cmdBusca.Click
        ' Range inputs are only checked in range mode; in filter mode the tree is rebuilt straight
        ' away.
        If liOpVisual = 0 Then
            ' Non-numeric start falls back to 1 and non-numeric count to 100; a count of zero
            ' becomes 1.
            If Not VB6Methods.IsNumeric6(txRubInicial.Text) Then txRubInicial.Text = 1
            If Val(txRubInicial.Text) > 5000 Then
                oErr.CR_Msg(170, 16, "Crítica")
                txRubInicial.SetFocus()
                Exit Sub
            End If
            If Not VB6Methods.IsNumeric6(txQuantas.Text) Then txQuantas.Text = 100
            If Val(txQuantas.Text) = 0 Then txQuantas.Text = 1
            ' The end is start + count - 1, capped at 5000: start 10 with count 100 gives 109,
            ' while start 4950 with count 100 gives 5000.
            If Val(txRubInicial.Text) + Val(txQuantas.Text) > 5000 Then
                liRubFinal = 5000
            Else
                liRubFinal = Val(txRubInicial.Text) + Val(txQuantas.Text) - 1
            End If
        End If
        sMostraRubricas()
        VB6Methods.DoEvents6()
    End Sub
    Private Sub sMostraNomeRubricas()
        On Error GoTo L1
        Dim lNode As VB6.VB6Node
        Dim lsRoot As String = ""
        Dim lsRub As String = ""
        Dim lsParentes As String = ""

        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' An empty search text leaves the tree untouched.
        If txArgumentoNome.Text <> "" Then
            With TWRub
                .Nodes.Clear()
                .Style = MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
                .LabelEdit = MSComctlLib.LabelEditConstants.tvwManual
                .ImageList = MDILantalia.ImageList1
                .Indentation = 2
                lsRoot = "Root"
                ' Every rubric node is added as a child of this single root, whose key "Root" is
                ' reused below.
                lNode = TWRub.Nodes.Add(Nothing, MSComctlLib.TreeRelationshipConstants.tvwNext, lsRoot, "Rubricas - " & lsOpTitulo, 0, 0)
                lNode.Image = 6
                lNode.Expanded = True

                With oRub
                    .CodEmpresa = P_EmpRubrica
                    .Denominacao = txArgumentoNome.Text
                    ' The first option button selects search mode 0, any other state selects mode
                    ' 1.
                    If optArgum(0).Value Then
                        .OpcaoArgum = 0
                    Else
                        .OpcaoArgum = 1
                    End If
                    .MontaSetDescr()
                    If .Retorno = 0 Then
                        .MontaSetDescr()
                        VB6Methods.DoEvents6()
                        With oRub
                            Do While .Retorno = 0

                                ' Node keys are "R" plus the code, so each code can appear only
                                ' once in the tree; the code is also kept in Tag for later lookup.
                                lsRub = "R" & CStr(.CodigoRubrica)

                                If .CodigoRegra <> "" Then
                                    lsParentes = " (" & .CodigoRegra & ")"
                                Else
                                    ' A rubric without a rule code gets eleven spaces in place of
                                    ' the parenthesised rule.
                                    lsParentes = VB6Methods.String6(11, " ")
                                End If

                                lNode = TWRub.Nodes.Add(lsRoot, MSComctlLib.TreeRelationshipConstants.tvwChild, lsRub, CStr(.CodigoRubrica) & lsParentes & " - " & .Denominacao, 0, 0)
                                lNode.Image = 6
                                lNode.Tag = .CodigoRubrica
                                lNode.Expanded = True
                                ' The loop ends when Retorno turns nonzero after LeProximo.
                                .LeProximo()
                                VB6Methods.DoEvents6()
                            Loop
                        End With
                    End If
                End With
            End With
        End If
L0:
        ' Runs on both the normal and the error path, since the error handler resumes at L0.
        CR_sExibeMsg(1, "")
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        VB6Methods.DoEvents6()
        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Mostra Rubricas", 0)
        Resume L0
    End Sub

    Private Sub sMostraRubricas()
        On Error GoTo L1
        Dim lNode As VB6.VB6Node
        Dim lsRoot As String = ""
        Dim lsRub As String = ""
        Dim lsParentes As String = ""

        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        With TWRub
            .Nodes.Clear()
            .Style = MSComctlLib.TreeStyleConstants.tvwTreelinesPlusMinusPictureText
            .LabelEdit = MSComctlLib.LabelEditConstants.tvwManual
            .ImageList = MDILantalia.ImageList1
            .Indentation = 2
            lsRoot = "Root"
            lNode = TWRub.Nodes.Add(Nothing, MSComctlLib.TreeRelationshipConstants.tvwNext, lsRoot, "Rubricas - " & lsOpTitulo, 0, 0)
            lNode.Image = 6
            lNode.Expanded = True

            With oRub
                .CodEmpresa = P_EmpRubrica
                .CodigoRubrica = Val(txRubInicial.Text)
                .CodRubricaFinal = liRubFinal
                ' Mode 0 sets neither filter field, so only the code range bounds the query.
                Select Case liOpVisual
                    Case 1
                        .Tipo = lsTipo
                    Case 2
                        .Composicao = lsNat
                    Case 3
                        .Tipo = lsTipo
                        .Composicao = lsNat
                End Select
                .OpcaoVisual = liOpVisual
                .MontaSet()
                If .Retorno = 0 Then
                    .MontaSet()
                    VB6Methods.DoEvents6()
                    With oRub
                        Do While .Retorno = 0

                            lsRub = "R" & CStr(.CodigoRubrica)

                            ' Labels are built the same way as in sMostraNomeRubricas: code,
                            ' optional rule in parentheses, then name.
                            If .CodigoRegra <> "" Then
                                lsParentes = " (" & .CodigoRegra & ")"
                            Else
                                lsParentes = VB6Methods.String6(11, " ")
                            End If

                            lNode = TWRub.Nodes.Add(lsRoot, MSComctlLib.TreeRelationshipConstants.tvwChild, lsRub, CStr(.CodigoRubrica) & lsParentes & " - " & .Denominacao, 0, 0)
                            lNode.Image = 6
                            lNode.Tag = .CodigoRubrica
                            lNode.Expanded = True
                            .LeProximo()
                            VB6Methods.DoEvents6()
                        Loop
                    End With
                    ' Only a range search that returned rows saves its start code, which Form_Load
                    ' reads back on the next opening.
                    If liOpVisual = 0 Then fRegistro(False, Val(txRubInicial.Text))
                End If
            End With
        End With
L0:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        VB6Methods.DoEvents6()
        Exit Sub
L1:
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Mostra Rubricas", 0)
        Resume L0
    End Sub

    ''' <summary>
    ''' With pBusca False it writes pRubrica and returns 0; with pBusca True it returns the stored
    ''' start, or pRubrica when nothing is stored yet.
    ''' </summary>
    Private Function fRegistro(ByVal pBusca As Boolean, ByVal pRubrica As Short) As Short
        Dim lsRet As String = ""
        With oRegistry
            .CR_HKEY = CRRegMgr80.crEnumTipoHKEY.crkHKEY_LOCAL_MACHINE
            .CR_PermanentKey = "SOFTWARE"
            ' The subkey includes the system version, so each version keeps its own last
            ' selection.
            .CR_SubKey = "Mitadex\" & HSIS.VERSAO
            If Not pBusca Then
                .CR_GravaValor("UltimaSelecao", "RubricaInicial", CStr(pRubrica))
                fRegistro = 0
            Else
                lsRet = .CR_LeValor("UltimaSelecao", "RubricaInicial")
                If lsRet = "" Then
                    fRegistro = pRubrica
                Else
                    fRegistro = CShort(lsRet)
                End If
            End If
        End With
    End Function

    Private Sub cmdBuscaNome_Click() Handles cmdBuscaNome.Click
        sMostraNomeRubricas()
    End Sub

    Private Sub cmdMapaRegras_Click() Handles cmdMapaRegras.Click
        f76RubricaMapaRegras.Show(0, Nothing)
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VB6.VB6Button) Handles CRTBAR1.Clicado
        On Error GoTo L6
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
                Exit Sub
            Case "INCLUI"
                ' Inclusion needs the include privilege; without it the click does nothing more.
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivIncluir, 0) Then
                    Exit Sub
                End If
                ' Mode 1 tells Form_Activate to rebuild the tree when the editor returns with
                ' P_CodRetorno set.
                F_rubModoAbre = 1
                ' The editor is modeless: Form_Activate shows the tree again once it is closed.
                f76RubricaEditaESocial30.Show(0, Nothing)
                If P_CodRetorno <> 0 Then
                    Call sMostraRubricas()
                End If
            Case "EDITA"
                ' Mode 0 with the name flag cleared lets Form_Activate relabel the node only if
                ' the editor sets F_rubAltNome.
                F_rubModoAbre = 0
                F_rubAltNome = False
                ' The editor is modeless: Form_Activate shows a changed name once it is closed.
                f76RubricaEditaESocial30.Show(0, Nothing)
                ' Pressing the toolbar's delete button through code right after the editor opens.
                CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbExcluir)
            Case "CANCELA"
                Call CRTBAR1.CR_SetBarra("1220201")
            Case "IMPRIME"
                If Not CR_f76ChecaUsrPriv(lsUsrPrivInd, CRSegMgr80.crEnumPrivilegios.crPrivExecutar, 0) Then
                    Exit Sub
                End If
                ' The print form receives the currently selected code; it is 0 when the root or
                ' nothing was clicked.
                F_RBase = F_rubCodRubrica
                f76RubricaImp.Show(0, Nothing)
        End Select
L5:
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
L6:
        ' Any error in a toolbar action is shown and control resumes at L5, which restores the
        ' mouse pointer.
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume L5
    End Sub
    ''' <summary>
    ''' After the editor opened by INCLUI is closed with an item saved, the tree is shown again;
    ''' after the one opened by EDITA is closed, a name changed there is shown here.
    ''' </summary>
    Private Sub Form_Activate() Handles MyBase.Activate
        Dim lsMsg As String = ""
        If F_rubModoAbre = 1 And P_CodRetorno <> 0 And Not F_EdicaoCadRubrAberto Then
            P_CodRetorno = 0
            Call sMostraRubricas()
        End If
        If F_rubModoAbre <> 0 Or Not F_rubAltNome Or F_EdicaoCadRubrAberto Then Exit Sub
        F_rubAltNome = False
        On Error Resume Next
        With oRub
            .CodEmpresa = P_EmpRubrica
            .CodigoRubrica = F_rubCodRubrica
            .OpcaoVisual = -1
            .MontaSet()
            If .Retorno = 0 Then
                If .CodigoRegra <> "" Then
                    lsMsg = " (" & .CodigoRegra & ")"
                Else
                    lsMsg = VB6Methods.String6(11, " ")
                End If
                ' Only the edited node's label is refreshed, using the index saved at the last
                ' NodeClick, and only while that node still holds the edited item.
                If TWRub.Nodes.Item(liIndRub).Tag = .CodigoRubrica Then TWRub.Nodes.Item(liIndRub).Text = CStr(.CodigoRubrica) & lsMsg & " - " & .Denominacao
            End If
        End With
    End Sub
    Private Sub Form_Load() Handles MyBase.Load
        Call setaHelpContextID(Me)
        Me.Icon = FMDI.Icon
        Me.Top = 45
        Me.Left = 45
        Me.Width = 9405
        ' Privileges must be read before any toolbar action that checks them.
        lsUsrPrivInd = F_Priv.CadRubr
        Call CRTBAR1.CR_SetBarra("1220201")
        With oRub
            ' The rubric object needs its connection and database type before the first query at
            ' the end of this method.
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With
        ' Item order matters only through first letters: P, D, A, B for type and C, I, F, G for
        ' nature become the filter values.
        cbTpRub.AddItem("Provento", -1)
        cbTpRub.AddItem("Desconto", -1)
        cbTpRub.AddItem("Auxiliar", -1)
        cbTpRub.AddItem("Base", -1)
        cbTpRub.ListIndex = 0
        cbNatRub.AddItem("Calculada", -1)
        cbNatRub.AddItem("Informada", -1)
        cbNatRub.AddItem("Fixa", -1)
        cbNatRub.AddItem("Gerada", -1)
        cbNatRub.ListIndex = 0
        chkVisual(0).Value = 0
        ' The start code comes from the registry, default 1, so a stored 200 lists codes 200 to
        ' 300.
        txRubInicial.Text = CStr(fRegistro(True, 1))
        txQuantas.Text = "100"
        liRubFinal = CDbl(txRubInicial.Text) + 100
        sMostraRubricas()
    End Sub
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        ' Closing is refused while the maintenance screen is open, since it shares the selection
        ' state with this form.
        If F_EdicaoCadRubrAberto Then
            VB6Methods.MsgBox6("Encerre antes a tela de manutenção do Cadastro de Rubricas!", MsgBoxStyle.Critical, "Aviso")
            Cancel = True
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        ' Released on unload; errors here are ignored by On Error Resume Next.
        oRub = Nothing
        VB6Methods.Unload6(Me)
    End Sub

    Private Sub TWRub_DblClick() Handles TWRub.DblClick
        ' Double-clicking the root or empty space does nothing because no code is selected.
        If F_rubCodRubrica = 0 Then Exit Sub

        Call CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbConsulta)
        ' Reset so a later double-click needs a fresh node click first.
        F_rubCodRubrica = 0
    End Sub
    Private Sub TWRub_NodeClick(ByVal Node As VB6.VB6Node) Handles TWRub.NodeClick
        ' The root has no parent, so clicking it clears the selection; a rubric node stores its
        ' code and tree index for the toolbar and Form_Activate.
        If Node.Parent Is Nothing Then
            CRTBAR1.CR_ClicaBotao(CRToolBar80.crEnumTBBotoes.crtbExcluir)
            F_rubCodRubrica = 0
        Else
            F_rubCodRubrica = Node.Tag
            liIndRub = Node.Index
            Call CRTBAR1.CR_SetBarra("2120101")
        End If
    End Sub
End Class
