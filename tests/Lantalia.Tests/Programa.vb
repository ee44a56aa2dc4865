Option Strict Off
Option Explicit On

Imports CR77LibLogin

''' <summary>
''' The program's start as Main runs it up to the licence check (settings, connection, login),
''' and what follows the check (boot-up, the main window): the licence stand-in always refuses,
''' so tests begin behind it. Messages are recorded and answered from Respostas (default: Yes/OK).
''' </summary>
Friend Module Programa

    Public ReadOnly Mensagens As New List(Of String)
    Public ReadOnly Respostas As New Queue(Of MsgBoxResult)

    Private Function Responde(texto As String, estilo As MsgBoxStyle, titulo As String) As MsgBoxResult
        Mensagens.Add(texto)
        If Respostas.Count > 0 Then Return Respostas.Dequeue()
        Select Case estilo And 7
            Case MsgBoxStyle.YesNo, MsgBoxStyle.YesNoCancel : Return MsgBoxResult.Yes
            Case MsgBoxStyle.OkCancel : Return MsgBoxResult.Ok
            Case MsgBoxStyle.RetryCancel : Return MsgBoxResult.Cancel
            Case MsgBoxStyle.AbortRetryIgnore : Return MsgBoxResult.Ignore
        End Select
        Return MsgBoxResult.Ok
    End Function

    ''' <summary>
    ''' A fresh program run in the same process: the selected payroll (PC_*) and the interface state
    ''' (I_*) of the previous test are cleared, and no test hook is left set.
    ''' </summary>
    Private Sub ZeraSessao()
        For Each t In GetType(MDILantalia).Assembly.GetTypes().Where(Function(x) x.Namespace = "CR77Lib")
            For Each f In t.GetFields(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
                If (f.Name.StartsWith("PC_") OrElse f.Name.StartsWith("I_")) AndAlso Not f.IsLiteral AndAlso Not f.IsInitOnly Then
                    f.SetValue(Nothing, If(f.FieldType Is GetType(String), "", If(f.FieldType.IsValueType, Activator.CreateInstance(f.FieldType), Nothing)))
                End If
            Next
        Next
        CRPLst80.PL.EscolhaHook = Nothing
        CR77Lib.CRCalendario.EscolhaHook = Nothing
        CRResMgr80.CRGerenciadorResumos.ExibeHook = Nothing
        VBLibrary.VB6CommonDialog.FileDialogHook = Nothing
    End Sub

    Private mVigia As Timer

    ''' <summary>
    ''' A few forms call the runtime's own MsgBox, which no hook answers: while a test runs, such a
    ''' box is recorded in Mensagens and closed.
    ''' </summary>
    Private Sub VigiaCaixas()
        If mVigia IsNot Nothing Then mVigia.Dispose()
        mVigia = New Timer With {.Interval = 100}
        AddHandler mVigia.Tick, Sub()
                                    For Each caixa In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name.Contains("MessageBox")).ToList()
                                        Dim campo = caixa.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                        Mensagens.Add(caixa.Text & ": " & If(campo Is Nothing, "", CStr(campo.GetValue(caixa))))
                                        caixa.Close()
                                    Next
                                End Sub
        mVigia.Start()
    End Sub

    ''' <summary>A fresh database with the test's rows; settings, connection and login as Main does them.</summary>
    Public Sub Entra(ParamArray linhas() As String)
        FechaTudo()
        ZeraSessao()
        TestDb.Recria(linhas)
        VisualBasic6_Support.EnsureVB6LibraryInitialization()
        Mensagens.Clear()
        Respostas.Clear()
        VBLibrary.VB6Methods.MsgBoxHook = AddressOf Responde
        VigiaCaixas()
        CRRelMgr80.CRGerenciadorRelatorios.ExibeJanela = False
        HSIS.NroModulo = ModCodigo.[REM]
        HConexLoginAtivo.FonteDados = "LANTALIA"
        HConexLoginAtivo.NroEstacao = 1
        HConexLoginAtivo.UserID = "ADMIN"
        HConexLoginAtivo.UsrNivel = 0
        Assert.True(CR77LibConfig.CR_f77BuscaConfiguracao())
        HSIS.BDCnxString = HSIS.BDCnxString.Replace("Database=lantalia", "Database=" & TestDb.Banco)
        Assert.True(CR77Lib.CR_f77AbreConexao(0, False, 0, False, "", ""))
        Assert.True(CR77LibLogin.CR_f77Login(False, False, ""))
    End Sub

    ''' <summary>Behind the licence check: boot-up and the main window, as Main continues.</summary>
    Public Function AbreMDI() As MDILantalia
        Assert.True(CR77Lib.CR_f77BootUp())
        ' The default instance, as Main opens it: the forms write to the main window by that name.
        Dim m = Lantalia.My.MyProject.Forms.MDILantalia
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    ''' <summary>Opens the main window and chooses the company in cbEmpresa, as the user does.</summary>
    Public Function AbreMDIComEmpresa(Optional codEmpresa As String = "001") As MDILantalia
        Dim m = AbreMDI()
        For i As Integer = 0 To m.cbEmpresa.Items.Count - 1
            If m.cbEmpresa.Items(i).ToString().StartsWith(codEmpresa) Then m.cbEmpresa.SelectedIndex = i
        Next
        Application.DoEvents()
        Assert.Equal(codEmpresa, HSIS.CodEmpresa)
        Return m
    End Function

    ''' <summary>
    ''' Runs acao on the first open form of type T as soon as it shows and has finished loading
    ''' (a Load that calls DoEvents would otherwise let it run inside the Load), from the message
    ''' loop, so that it also reaches a form shown modally (Show(1)) by the code the test then calls.
    ''' </summary>
    Public Sub QuandoAbrir(Of T As Form)(acao As Action(Of T))
        Dim emCarga = GetType(VBLibrary.VB6Form).GetField("mInLoad", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible AndAlso Not (TypeOf x Is VBLibrary.VB6Form AndAlso CBool(emCarga.GetValue(x))))
                                If f Is Nothing Then Exit Sub
                                tm.Stop()
                                tm.Dispose()
                                acao(f)
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>Closes every open form (the main window and its children) between tests.</summary>
    Public Sub FechaTudo()
        For Each f In Application.OpenForms.Cast(Of Form)().Reverse().ToList()
            f.Dispose()
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>The next pick list chooses the row that has valor in one of its columns.</summary>
    Public Sub Escolhe(valor As String)
        CRPLst80.PL.EscolhaHook = Function(pl, t)
                                      For i = 0 To t.Rows.Count - 1
                                          If t.Rows(i).ItemArray.Any(Function(c) Not IsDBNull(c) AndAlso CStr(c).Trim() = valor) Then Return i
                                      Next
                                      Return -1
                                  End Function
    End Sub

    ''' <summary>Picks the registration in a CRMATR selector through its "..." button.</summary>
    Public Sub EscolheMatricula(selector As Control, matricula As String)
        Escolhe(matricula)
        selector.Controls(0).Controls.OfType(Of Button)().First().PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>A click on a cell of a flex grid.</summary>
    Public Sub ClicaCelula(g As VBLibrary.VB6MSFlexGrid, linha As Integer, coluna As Integer)
        Dim dgv = g.DataGridView
        dgv.CurrentCell = dgv.Rows(linha).Cells(coluna)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(dgv, {New DataGridViewCellEventArgs(coluna, linha)})
        Application.DoEvents()
    End Sub

    ''' <summary>A key pressed in a control (Enter also as a key press), as the user does.</summary>
    Public Sub Tecla(c As Control, k As Keys)
        Dim f = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        GetType(Control).GetMethod("OnKeyDown", f).Invoke(c, {New KeyEventArgs(k)})
        If k = Keys.Enter Then GetType(Control).GetMethod("OnKeyPress", f).Invoke(c, {New KeyPressEventArgs(ChrW(13))})
        Application.DoEvents()
    End Sub

    ''' <summary>Clicks the first node of a tree whose text starts with inicio, as the user does.</summary>
    Public Sub ClicaNo(arvore As TreeView, inicio As String)
        Dim achado As TreeNode = Nothing
        Dim pilha As New Stack(Of TreeNode)(arvore.Nodes.Cast(Of TreeNode)())
        While pilha.Count > 0 AndAlso achado Is Nothing
            Dim n = pilha.Pop()
            If n.Text.StartsWith(inicio) Then achado = n
            For Each f As TreeNode In n.Nodes
                pilha.Push(f)
            Next
        End While
        Assert.True(achado IsNot Nothing, inicio & " não está na árvore")
        GetType(TreeView).GetMethod("OnNodeMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(arvore, {New TreeNodeMouseClickEventArgs(achado, MouseButtons.Left, 1, 0, 0)})
        Application.DoEvents()
    End Sub

End Module
