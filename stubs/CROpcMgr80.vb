' Stand-in for the maker's options manager CROpcMgr80: the class CRGerenciadorOpcoes (F_REM.oOpcMgr)
' that loads the options of a module from SIS_OPCAO_MODULO, answers their values, and shows a plain
' dialog (FrmCROpcoes) listing them, where an administrator edits the values and saves them.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic

Namespace Global.CROpcMgr80

    ''' <summary>One option of a module.</summary>
    Public Class CROpcao
        Public NroOpcao As Integer
        Public Descricao As String = ""
        Public Valor As String = ""
    End Class

    ''' <summary>Options of one module: load, read and edit (SIS_OPCAO_MODULO).</summary>
    Public Class CRGerenciadorOpcoes

        Private mCn As ADODB.Connection
        Private ReadOnly mOpcoes As New SortedDictionary(Of Integer, CROpcao)
        Private mCarregado As Boolean

        ''' <summary>Connection the options are read from and written to (handed in by SetaConexao).</summary>
        Public Property CR_Conexao As ADODB.Connection
            Get
                Return mCn
            End Get
            Set(ByVal value As ADODB.Connection)
                mCn = value
                mCarregado = False
            End Set
        End Property

        Public Property CR_NroModulo As Integer
        Public Property CR_NomeModulo As String = ""
        Public Property CR_ClasseBD As Integer
        Public Property CR_UserNivel As Integer
        Public Property CR_NomeComputador As String = ""
        Public Property CR_UserID As String = ""
        ''' <summary>Changes are written to the audit trail.</summary>
        Public Property CR_AuditAtiva As Boolean
        ''' <summary>The dialog shows the module name as its heading.</summary>
        Public Property CR_MostraTitulo As Boolean

        Private Function Conexao() As ADODB.Connection
            If mCn IsNot Nothing Then Return mCn
            Return CR77LibLogin.HSIS.BDConexao
        End Function

        ''' <summary>Loads the options of module CR_NroModulo. False after a message when they cannot be read.</summary>
        Public Function CR_Inicializa() As Boolean
            mOpcoes.Clear()
            mCarregado = False
            Try
                Dim rs As ADODB.Recordset = CR77Lib.CRConsultaBD.AbreEm(Conexao(), "SELECT opmNroOpcao, opmDenominacao, opmValor FROM SIS_OPCAO_MODULO WHERE opmNroModulo = ? ORDER BY opmNroOpcao", CR_NroModulo)
                Do While Not rs.EOF
                    Dim o As New CROpcao
                    o.NroOpcao = CInt(CR77Lib.CRConsultaBD.Numero(rs.Fields("opmNroOpcao").Value))
                    o.Descricao = CR77Lib.CRConsultaBD.Campo(rs, "opmDenominacao")
                    o.Valor = CR77Lib.CRConsultaBD.Campo(rs, "opmValor")
                    mOpcoes(o.NroOpcao) = o
                    rs.MoveNext()
                Loop
                rs.Close()
                mCarregado = True
                Return True
            Catch ex As Exception
                MsgBox6("Não foi possível carregar as opções do módulo " & CR_NomeModulo & ": " & ex.Message, MsgBoxStyle.Critical, "Opções")
                Return False
            End Try
        End Function

        ''' <summary>Value of option n ("" when it is not registered).</summary>
        Public Function CR_GetValorOpcao(ByVal pNroOpcao As Integer) As String
            If Not mCarregado Then CR_Inicializa()
            Dim o As CROpcao = Nothing
            If mOpcoes.TryGetValue(pNroOpcao, o) Then Return o.Valor
            Return ""
        End Function

        ''' <summary>The loaded options, in option order.</summary>
        Friend ReadOnly Property CR_Opcoes As List(Of CROpcao)
            Get
                If Not mCarregado Then CR_Inicializa()
                Return New List(Of CROpcao)(mOpcoes.Values)
            End Get
        End Property

        ''' <summary>
        ''' Shows the options dialog. Returns 1 when changed values were saved, 0 when nothing
        ''' was saved, -1 on error.
        ''' </summary>
        Public Function CR_Exibe() As Short
            If Not mCarregado AndAlso Not CR_Inicializa() Then Return -1
            Using f As New FrmCROpcoes(Me)
                If f.ShowDialog() <> DialogResult.OK Then Return 0
                Return CR_Grava(f.ValoresAlterados())
            End Using
        End Function

        ''' <summary>
        ''' Saves new values (option number → value): updates SIS_OPCAO_MODULO and the loaded
        ''' options, and records each change in the audit trail when it is on. 1 = saved, 0 =
        ''' nothing to save, -1 = error (after a message).
        ''' </summary>
        Friend Function CR_Grava(ByVal pValores As Dictionary(Of Integer, String)) As Short
            If pValores Is Nothing OrElse pValores.Count = 0 Then Return 0
            Try
                For Each kv As KeyValuePair(Of Integer, String) In pValores
                    CR77Lib.CRConsultaBD.ExecutaEm(Conexao(), "UPDATE SIS_OPCAO_MODULO SET opmValor = ? WHERE opmNroModulo = ? AND opmNroOpcao = ?", kv.Value, CR_NroModulo, kv.Key)
                    Dim o As CROpcao = Nothing
                    If mOpcoes.TryGetValue(kv.Key, o) Then o.Valor = kv.Value
                    If CR_AuditAtiva Then
                        CR77Lib.oAudit.CR_Registra("Opções do módulo " & CR_NomeModulo & ": opção " & kv.Key & " = " & kv.Value)
                    End If
                Next
                Return 1
            Catch ex As Exception
                MsgBox6("Não foi possível gravar as opções: " & ex.Message, MsgBoxStyle.Critical, "Opções")
                Return -1
            End Try
        End Function

    End Class

    ''' <summary>
    ''' The options dialog: a grid of number, option and value; only an administrator (level 0)
    ''' may change values. OK keeps the changes (read with ValoresAlterados), Cancelar drops them.
    ''' </summary>
    Public Class FrmCROpcoes
        Inherits Form

        Public ReadOnly grdOpcoes As New DataGridView
        Public ReadOnly cmdOK As New Button
        Public ReadOnly cmdCancela As New Button
        Private ReadOnly lblTitulo As New Label
        Private ReadOnly mOriginais As New Dictionary(Of Integer, String)

        Friend Sub New(ByVal pGerenciador As CRGerenciadorOpcoes)
            Text = "Opções" & If(pGerenciador.CR_NomeModulo <> "", " - " & pGerenciador.CR_NomeModulo, "")
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterParent
            MinimizeBox = False
            MaximizeBox = False
            ShowInTaskbar = False
            ClientSize = New Size(560, 380)

            lblTitulo.Text = pGerenciador.CR_NomeModulo
            lblTitulo.Font = New Font(Font, FontStyle.Bold)
            lblTitulo.Location = New Point(8, 8)
            lblTitulo.Size = New Size(544, 18)
            lblTitulo.Visible = pGerenciador.CR_MostraTitulo
            Dim topo As Integer = If(pGerenciador.CR_MostraTitulo, 30, 8)

            grdOpcoes.Location = New Point(8, topo)
            grdOpcoes.Size = New Size(544, 332 - topo)
            grdOpcoes.AllowUserToAddRows = False
            grdOpcoes.AllowUserToDeleteRows = False
            grdOpcoes.RowHeadersVisible = False
            grdOpcoes.SelectionMode = DataGridViewSelectionMode.CellSelect
            grdOpcoes.Columns.Add("colNro", "Nº")
            grdOpcoes.Columns.Add("colDescricao", "Opção")
            grdOpcoes.Columns.Add("colValor", "Valor")
            grdOpcoes.Columns(0).Width = 40
            grdOpcoes.Columns(1).Width = 360
            grdOpcoes.Columns(2).Width = 120
            grdOpcoes.Columns(0).ReadOnly = True
            grdOpcoes.Columns(1).ReadOnly = True
            grdOpcoes.Columns(2).ReadOnly = (pGerenciador.CR_UserNivel <> 0)
            For Each o As CROpcao In pGerenciador.CR_Opcoes
                grdOpcoes.Rows.Add(o.NroOpcao, o.Descricao, o.Valor)
                mOriginais(o.NroOpcao) = o.Valor
            Next

            cmdOK.Text = "OK"
            cmdOK.Location = New Point(392, 346)
            cmdOK.Size = New Size(76, 26)
            cmdOK.DialogResult = DialogResult.OK
            cmdCancela.Text = "Cancelar"
            cmdCancela.Location = New Point(476, 346)
            cmdCancela.Size = New Size(76, 26)
            cmdCancela.DialogResult = DialogResult.Cancel
            AcceptButton = cmdOK
            CancelButton = cmdCancela

            Controls.Add(lblTitulo)
            Controls.Add(grdOpcoes)
            Controls.Add(cmdOK)
            Controls.Add(cmdCancela)
        End Sub

        ''' <summary>Options whose value was changed in the grid (number → new value).</summary>
        Public Function ValoresAlterados() As Dictionary(Of Integer, String)
            grdOpcoes.EndEdit()
            Dim d As New Dictionary(Of Integer, String)
            For Each r As DataGridViewRow In grdOpcoes.Rows
                Dim n As Integer = CInt(r.Cells(0).Value)
                Dim v As String = Trim("" & r.Cells(2).Value)
                Dim antes As String = ""
                mOriginais.TryGetValue(n, antes)
                If v <> antes Then d(n) = v
            Next
            Return d
        End Function

    End Class

End Namespace
