' Stand-in for the maker's login manager CRLgnMgr80: the profile CRPerfil of a signed-in user and
' the class CRLogin (the type of CR77LibLogin.oLogin). The maker's sign-in is not rebuilt: a plain
' dialog asks for the user and password, checked against SIS_USUARIO (Senha holds the SHA-256 of
' the password in hexadecimal; an empty Senha means no password), and CR_TrocaSenha writes a new
' one. A user who is not in SIS_USUARIO, is disabled, or (below level 0) has no profile in
' SIS_USUARIO_PERFIL is refused.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Security.Cryptography
Imports System.Text
Imports System.Windows.Forms

Namespace Global.CRLgnMgr80

    ''' <summary>A user as read from SIS_USUARIO.</summary>
    Public Class CRPerfil
        Public Property CR_UserID() As String = ""
        Public Property CR_UserNome() As String = ""
        Public Property CR_UserNivel() As Short
        Public Property CR_UserNomeNivel() As String = ""
        Public Property CR_UserPrivilegioNivel() As String = ""
        Friend Property SenhaHash() As String = ""
        Friend Property TempoMaxInatividade() As Integer
        Friend Property RestricaoHorario() As Integer

        ''' <summary>
        ''' Reads user pUsuario. Nothing, with the reason in pMotivo, when he is unknown, disabled,
        ''' or has no profile while below level 0.
        ''' </summary>
        Friend Shared Function Le(ByVal pCn As ADODB.Connection, ByVal pUsuario As String, ByRef pMotivo As String) As CRPerfil
            Dim sUser As String = UCase(Trim(pUsuario & ""))
            pMotivo = ""
            If sUser = "" Then
                pMotivo = "Nenhum usuário foi informado."
                Return Nothing
            End If
            Dim rs As ADODB.Recordset = CR77Lib.CR_fConsultaParamCn(pCn, "SELECT CodUsuario, NomeUsuario, Senha, Nivel, NomeNivel, PrivilegioNivel, Habilitado, TempoMaxInatividade, RestricaoHorario FROM SIS_USUARIO WHERE CodUsuario = ?", sUser)
            If rs.EOF Then
                rs.Close()
                pMotivo = "O usuário " & sUser & " não está cadastrado."
                Return Nothing
            End If
            Dim p As New CRPerfil
            p.CR_UserID = CR77Lib.CR_fTexto(rs.Fields("CodUsuario").Value).Trim()
            p.CR_UserNome = CR77Lib.CR_fTexto(rs.Fields("NomeUsuario").Value).Trim()
            p.SenhaHash = CR77Lib.CR_fTexto(rs.Fields("Senha").Value).Trim()
            p.CR_UserNivel = CShort(CR77Lib.oLib.CR_fFormataValor(rs.Fields("Nivel").Value))
            p.CR_UserNomeNivel = CR77Lib.CR_fTexto(rs.Fields("NomeNivel").Value).Trim()
            p.CR_UserPrivilegioNivel = CR77Lib.CR_fTexto(rs.Fields("PrivilegioNivel").Value).Trim()
            p.TempoMaxInatividade = CInt(CR77Lib.oLib.CR_fFormataValor(rs.Fields("TempoMaxInatividade").Value))
            p.RestricaoHorario = CInt(CR77Lib.oLib.CR_fFormataValor(rs.Fields("RestricaoHorario").Value))
            Dim bHabilitado As Boolean = CR77Lib.oLib.CR_fFormataValor(rs.Fields("Habilitado").Value) <> 0
            rs.Close()
            If Not bHabilitado Then
                pMotivo = "O usuário " & sUser & " está desabilitado."
                Return Nothing
            End If
            If p.CR_UserNivel <> 0 Then
                rs = CR77Lib.CR_fConsultaParamCn(pCn, "SELECT COUNT(*) AS Qtd FROM SIS_USUARIO_PERFIL WHERE CodUsuario = ?", sUser)
                Dim nPerfis As Double = CR77Lib.oLib.CR_fFormataValor(rs.Fields("Qtd").Value)
                rs.Close()
                If nPerfis = 0 Then
                    pMotivo = "O usuário " & sUser & " não tem perfil de acesso."
                    Return Nothing
                End If
            End If
            Return p
        End Function

        ''' <summary>True when pSenha is this user's password.</summary>
        Friend Function ConfereSenha(ByVal pSenha As String) As Boolean
            If SenhaHash = "" Then Return (pSenha & "") = ""
            Return String.Equals(SenhaHash, CalculaHash(pSenha), StringComparison.OrdinalIgnoreCase)
        End Function

        Friend Shared Function CalculaHash(ByVal pSenha As String) As String
            Using sha As SHA256 = SHA256.Create()
                Dim b As Byte() = sha.ComputeHash(Encoding.UTF8.GetBytes(pSenha & ""))
                Dim sb As New StringBuilder
                For Each x As Byte In b
                    sb.Append(x.ToString("x2"))
                Next
                Return sb.ToString()
            End Using
        End Function
    End Class

    ''' <summary>Signs users in again while the program runs, and changes passwords.</summary>
    Public Class CRLogin

        Public Property CR_BDConexao() As ADODB.Connection
        Public Property CR_BDClasse() As Short
        Public Property CR_BDCnxStr() As String = ""

        ''' <summary>Asks the password of user pUsuario (the user cannot be changed); Nothing when cancelled.</summary>
        Public Function CR_LoginInterno(ByVal pUsuario As String) As CRPerfil
            Return fDialogo(pUsuario, False)
        End Function

        ''' <summary>
        ''' Asks a user and password, starting from pUsuario, so that another user may sign in
        ''' (to authorise an operation); Nothing when cancelled.
        ''' </summary>
        Public Function CR_LoginInternoFlexivel(ByVal pUsuario As String) As CRPerfil
            Return fDialogo(pUsuario, True)
        End Function

        ''' <summary>Asks the current and the new password of pUsuario and writes the new one; True when changed.</summary>
        Public Function CR_TrocaSenha(ByVal pUsuario As String) As Boolean
            Dim cn As ADODB.Connection = fConexao()
            Using f As New FrmCRLogin("Troca de Senha", True)
                f.Usuario = UCase(Trim(pUsuario & ""))
                f.UsuarioEditavel = False
                Do
                    If f.ShowDialog() <> DialogResult.OK Then Return False
                    Dim sMotivo As String = ""
                    Dim p As CRPerfil = CRPerfil.Le(cn, f.Usuario, sMotivo)
                    If p Is Nothing Then
                        CR77Lib.CR_fMsgBoxCR(sMotivo, MsgBoxStyle.Critical, "Troca de Senha")
                        Return False
                    End If
                    If Not p.ConfereSenha(f.Senha) Then
                        CR77Lib.CR_fMsgBoxCR("A senha atual não confere.", MsgBoxStyle.Critical, "Troca de Senha")
                    ElseIf f.NovaSenha <> f.Confirmacao Then
                        CR77Lib.CR_fMsgBoxCR("A nova senha e a confirmação são diferentes.", MsgBoxStyle.Critical, "Troca de Senha")
                    Else
                        CR77Lib.CR_fExecutaParamCn(cn, "UPDATE SIS_USUARIO SET Senha = ? WHERE CodUsuario = ?", If(f.NovaSenha = "", "", CRPerfil.CalculaHash(f.NovaSenha)), p.CR_UserID)
                        Return True
                    End If
                Loop
            End Using
        End Function

        Private Function fConexao() As ADODB.Connection
            If CR_BDConexao IsNot Nothing Then Return CR_BDConexao
            Return CR77LibLogin.HSIS.BDConexao
        End Function

        Private Function fDialogo(ByVal pUsuario As String, ByVal pEditavel As Boolean) As CRPerfil
            Dim cn As ADODB.Connection = fConexao()
            Using f As New FrmCRLogin("Login", False)
                f.Usuario = UCase(Trim(pUsuario & ""))
                f.UsuarioEditavel = pEditavel OrElse f.Usuario = ""
                Do
                    If f.ShowDialog() <> DialogResult.OK Then Return Nothing
                    Dim sMotivo As String = ""
                    Dim p As CRPerfil = CRPerfil.Le(cn, f.Usuario, sMotivo)
                    If p Is Nothing Then
                        CR77Lib.CR_fMsgBoxCR(sMotivo, MsgBoxStyle.Critical, "Login")
                    ElseIf Not p.ConfereSenha(f.Senha) Then
                        CR77Lib.CR_fMsgBoxCR("Senha inválida para o usuário " & p.CR_UserID & ".", MsgBoxStyle.Critical, "Login")
                    Else
                        Return p
                    End If
                Loop
            End Using
        End Function

    End Class

    ''' <summary>The sign-in and password-change dialog.</summary>
    Friend Class FrmCRLogin
        Inherits Form

        Private ReadOnly txUsuario As New TextBox
        Private ReadOnly txSenha As New TextBox With {.UseSystemPasswordChar = True}
        Private ReadOnly txNova As New TextBox With {.UseSystemPasswordChar = True}
        Private ReadOnly txConfirma As New TextBox With {.UseSystemPasswordChar = True}

        Public Sub New(ByVal pTitulo As String, ByVal pTroca As Boolean)
            Text = pTitulo
            FormBorderStyle = FormBorderStyle.FixedDialog
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            Dim y As Integer = 12
            sLinha("Usuário:", txUsuario, y)
            sLinha(If(pTroca, "Senha atual:", "Senha:"), txSenha, y)
            If pTroca Then
                sLinha("Nova senha:", txNova, y)
                sLinha("Confirmação:", txConfirma, y)
            End If
            Dim btOk As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(110, y + 4), .Width = 80}
            Dim btCancela As New Button With {.Text = "Cancelar", .DialogResult = DialogResult.Cancel, .Location = New Point(200, y + 4), .Width = 80}
            Controls.Add(btOk)
            Controls.Add(btCancela)
            AcceptButton = btOk
            CancelButton = btCancela
            ClientSize = New Size(300, y + 40)
        End Sub

        Private Sub sLinha(ByVal pRotulo As String, ByVal pCaixa As TextBox, ByRef y As Integer)
            Controls.Add(New Label With {.Text = pRotulo, .Location = New Point(10, y + 3), .AutoSize = True})
            pCaixa.Location = New Point(110, y)
            pCaixa.Width = 170
            Controls.Add(pCaixa)
            y += 30
        End Sub

        Public Property Usuario() As String
            Get
                Return UCase(Trim(txUsuario.Text))
            End Get
            Set(ByVal value As String)
                txUsuario.Text = value
            End Set
        End Property

        Public WriteOnly Property UsuarioEditavel() As Boolean
            Set(ByVal value As Boolean)
                txUsuario.ReadOnly = Not value
            End Set
        End Property

        Public ReadOnly Property Senha() As String
            Get
                Return txSenha.Text
            End Get
        End Property

        Public ReadOnly Property NovaSenha() As String
            Get
                Return txNova.Text
            End Get
        End Property

        Public ReadOnly Property Confirmacao() As String
            Get
                Return txConfirma.Text
            End Get
        End Property

        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            MyBase.OnShown(e)
            If txUsuario.ReadOnly Then txSenha.Focus() Else txUsuario.Focus()
            txSenha.Text = ""
            txNova.Text = ""
            txConfirma.Text = ""
        End Sub

    End Class

End Namespace
