' Stand-in for the maker's audit trail CRAudit80 (class CRTrilhaAuditoria, the type of
' CR77Lib.oAudit). CR_Registra writes one row into SIS_TRILHA_AUDITORIA with the time, user,
' company, module, station and the text, when the session's audit trail is on
' (CR77LibLogin.HSIS.GeraTrilha). The user and company are the ones set through CR_aUserID and
' CR_aCodEmpresa, or the session's when they were not set. A failed write is traced, not
' raised, so the audited operation itself goes on.
Option Strict Off
Option Explicit On

Namespace Global.CRAudit80

    Public Class CRTrilhaAuditoria

        Private mUserID As String = ""
        Private mCodEmpresa As String = ""

        Public WriteOnly Property CR_aUserID() As String
            Set(ByVal value As String)
                mUserID = If(value, "")
            End Set
        End Property

        Public WriteOnly Property CR_aCodEmpresa() As String
            Set(ByVal value As String)
                mCodEmpresa = If(value, "")
            End Set
        End Property

        ''' <summary>Writes an audit row with pTexto; the text is cut to the column's 255 characters.</summary>
        Public Sub CR_Registra(ByVal pTexto As Object)
            Dim hs = CR77LibLogin.HSIS
            If Not hs.GeraTrilha Then Exit Sub
            If Not CR77Lib.CR_fConexaoAberta() Then
                System.Diagnostics.Trace.WriteLine("CR_Registra sem conexão: " & CStr(pTexto & ""))
                Exit Sub
            End If
            Dim sTexto As String = CStr(If(pTexto Is Nothing OrElse IsDBNull(pTexto), "", pTexto))
            If sTexto.Length > 255 Then sTexto = sTexto.Substring(0, 255)
            Dim sUser As String = If(mUserID <> "", mUserID, UCase(hs.UsrNome))
            Dim sEmp As String = If(mCodEmpresa <> "", mCodEmpresa, hs.CodEmpresa)
            Try
                CR77Lib.CR_fExecutaParam("INSERT INTO SIS_TRILHA_AUDITORIA (trlDataHora, trlCodUsuario, trlCodEmpresa, trlNroModulo, trlNroEstacao, trlNomeEstacao, trlDescricao) VALUES (?, ?, ?, ?, ?, ?, ?)",
                                         Now, sUser, sEmp, hs.NroModulo, CInt(hs.NroEstacao), hs.NomeEstacao, sTexto)
            Catch ex As Exception
                System.Diagnostics.Trace.WriteLine("CR_Registra: " & ex.Message)
            End Try
        End Sub

    End Class

End Namespace
