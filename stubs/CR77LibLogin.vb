' Stand-in for the maker's session and login library CR77LibLogin: HSIS (the session: the one
' open ADODB connection, the database class, the company, user, station and module),
' HConexLoginAtivo (what Main reads from the command line \SRC\station\USR\level), SetaConexao,
' oLogin and CR_f77Login. The maker's sign-in is not rebuilt: CR_f77Login takes the user the
' command line names, reads his row of SIS_USUARIO and his profiles (SIS_USUARIO_PERFIL) and
' fills HSIS; an unknown, disabled or profile-less user is refused with a message.
Option Strict Off
Option Explicit On

Imports Lantalia

Namespace Global.CR77LibLogin

    ''' <summary>The session (type of HSIS).</summary>
    Public Class CRSessao
        ''' <summary>The program's one open connection (opened by CR77Lib.CR_f77AbreConexao).</summary>
        Public Property BDConexao() As ADODB.Connection
        ''' <summary>Database class (Lantalia.ini [Conexao] ClasseBD; 3 = MariaDB here); -1 until read.</summary>
        Public Property BDClasse() As Short = -1
        ''' <summary>Connection string built from Lantalia.ini.</summary>
        Public Property BDCnxString() As String = ""
        Public Property CodEmpresa() As String = ""
        Public Property NomeEmpresa() As String = ""
        ''' <summary>Customer id ([Sistema] CustomID of Lantalia.ini, "" when absent).</summary>
        Public Property CustomID() As String = ""
        ''' <summary>User code (SIS_USUARIO.CodUsuario).</summary>
        Public Property UsrNome() As String = ""
        ''' <summary>User level; 0 is the administrator.</summary>
        Public Property UsrNivel() As Short
        Public Property UsrNomeNivel() As String = ""
        Public Property UsrPrivilegioNivel() As String = ""
        ''' <summary>Workstation number (from the command line).</summary>
        Public Property NroEstacao() As Short
        ''' <summary>Computer name.</summary>
        Public Property NomeEstacao() As String = ""
        ''' <summary>Module number (ModCodigo.REM for this program).</summary>
        Public Property NroModulo() As Integer
        Public Property NroChaveModKey() As Integer
        ''' <summary>Program version "major.minor".</summary>
        Public Property VERSAO() As String = ""
        ''' <summary>Toolbars show their captions.</summary>
        Public Property MostraTituloTBar() As Boolean
        ''' <summary>Folder for temporary and export files, ending in a separator.</summary>
        Public Property DiretorioTemp() As String = ""
        ''' <summary>Installation folder (the exe's), ending in a separator.</summary>
        Public Property DiretorioRoot() As String = ""
        ''' <summary>Drive letter of the installation folder; "" where paths have no drive.</summary>
        Public Property Drive() As String = ""
        ''' <summary>Audit trail on ([Sistema] GeraTrilha of Lantalia.ini; on when absent).</summary>
        Public Property GeraTrilha() As Boolean
        ''' <summary>Default person type ([Sistema] TipoPessoaPadrao of Lantalia.ini).</summary>
        Public Property TipoPessoaPadrao() As String = ""
    End Class

    Public Module CR77LibLoginGlobais

        Public HSIS As New CRSessao

        ''' <summary>Login data from the command line (set by Main).</summary>
        Public HConexLoginAtivo As TD_ConexLoginAtivo

        Public oLogin As New CRLgnMgr80.CRLogin

        ''' <summary>The session under the name that the test code in lfPresetDeRescisao of f76SelRescisaoEditaNewDP uses.</summary>
        Public ReadOnly Property ZENTATRA() As CRSessao
            Get
                Return HSIS
            End Get
        End Property

        ''' <summary>Hands the program's open connection to pConexao.</summary>
        Public Sub SetaConexao(ByRef pConexao As ADODB.Connection)
            pConexao = HSIS.BDConexao
        End Sub

        ''' <summary>
        ''' Signs in the user named on the command line (HConexLoginAtivo.UserID), or pUsuario
        ''' when given. With pDialogo the user and password are asked in a dialog instead; with
        ''' pTrocaSenha the user is then offered a password change. False, after a message, when
        ''' the user is refused.
        ''' </summary>
        Public Function CR_f77Login(ByVal pDialogo As Boolean, ByVal pTrocaSenha As Boolean, ByVal pUsuario As String) As Boolean
            Dim sUser As String = Trim(pUsuario & "")
            If sUser = "" Then sUser = Trim(HConexLoginAtivo.UserID & "")
            If HSIS.BDConexao Is Nothing OrElse HSIS.BDConexao.State <> ADODB.ObjectStateEnum.adStateOpen Then
                CR77Lib.CR_fMsgBoxCR("Não há conexão aberta com o banco de dados para validar o usuário.", MsgBoxStyle.Critical, "Login")
                Return False
            End If

            Dim p As CRLgnMgr80.CRPerfil
            oLogin.CR_BDConexao = HSIS.BDConexao
            oLogin.CR_BDClasse = HSIS.BDClasse
            oLogin.CR_BDCnxStr = HSIS.BDCnxString
            If pDialogo Then
                p = oLogin.CR_LoginInternoFlexivel(sUser)
                If p Is Nothing Then Return False
            Else
                If sUser = "" Then
                    CR77Lib.CR_fMsgBoxCR("Nenhum usuário foi informado na linha de comando (\SRC\estação\USR\nível).", MsgBoxStyle.Critical, "Login")
                    Return False
                End If
                Dim sMotivo As String = ""
                Try
                    p = CRLgnMgr80.CRPerfil.Le(HSIS.BDConexao, sUser, sMotivo)
                Catch ex As Exception
                    CR77Lib.CR_fMsgBoxCR("Não foi possível ler o usuário " & UCase(sUser) & ":" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Login")
                    Return False
                End Try
                If p Is Nothing Then
                    CR77Lib.CR_fMsgBoxCR(sMotivo & " Acesso negado.", MsgBoxStyle.Critical, "Login")
                    Return False
                End If
            End If

            HSIS.UsrNome = p.CR_UserID
            HSIS.UsrNivel = p.CR_UserNivel
            HSIS.UsrNomeNivel = p.CR_UserNomeNivel
            HSIS.UsrPrivilegioNivel = p.CR_UserPrivilegioNivel
            HSIS.NroEstacao = HConexLoginAtivo.NroEstacao
            HSIS.NomeEstacao = Environment.MachineName
            CR77Lib.I_TempoMaxInatividade = p.TempoMaxInatividade
            CR77Lib.I_RestricaoHorario = p.RestricaoHorario
            HConexLoginAtivo.UserID = p.CR_UserID
            HConexLoginAtivo.UsrNivel = p.CR_UserNivel

            CR77Lib.oAudit.CR_aUserID = UCase(p.CR_UserID)
            CR77Lib.oAudit.CR_Registra("Login")

            If pTrocaSenha Then oLogin.CR_TrocaSenha(p.CR_UserID)
            Return True
        End Function

    End Module

End Namespace
