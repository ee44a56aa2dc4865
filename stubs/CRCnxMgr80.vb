' Stand-in for the maker's connection manager CRCnxMgr80: the database-class enum and the
' connection registry record CRRegConexao (the type of CR77Lib.CR_oRegConexao), which
' CR77LibConfig.CR_f77BuscaConfiguracao fills from Lantalia.ini and the report forms read to log
' the report engine on to the database (FonteDados, UserID, UserPWD).
Option Strict Off
Option Explicit On

Namespace Global.CRCnxMgr80

    Public Enum crEnumBDClasse
        crEnumBDAccess = 0
    End Enum

    Public Class CRRegConexao
        ''' <summary>Data source name ([Conexao] FonteDados).</summary>
        Public Property FonteDados() As String = ""
        ''' <summary>Database server ([Conexao] Servidor).</summary>
        Public Property Servidor() As String = ""
        ''' <summary>Server port ([Conexao] Porta).</summary>
        Public Property Porta() As Integer
        ''' <summary>Database name ([Conexao] BancoDados).</summary>
        Public Property BancoDados() As String = ""
        ''' <summary>Database user ([Conexao] Usuario).</summary>
        Public Property UserID() As String = ""
        ''' <summary>Database password ([Conexao] Senha).</summary>
        Public Property UserPWD() As String = ""
        ''' <summary>Database class ([Conexao] ClasseBD).</summary>
        Public Property ClasseBD() As Short
        ''' <summary>Reports folder, absolute ([Relatorios] Pasta, relative to the exe folder).</summary>
        Public Property PastaRelatorios() As String = ""
    End Class

End Namespace
