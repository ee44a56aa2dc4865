' Stand-in for the maker's security manager CRSegMgr80: the privilege enum that
' CR77Lib.CR_f76ChecaUsrPriv checks, the reader of a user's privileges on the module's resources
' (RecursoSistema, read by F_REM.F_fVerificaAcesso), and the type of CR77Lib.oSegMgr (the user's
' branch/department restriction). Data: SIS_RECURSO lists the resources of each module,
' SIS_PERFIL_RECURSO the privileges a profile has on a resource, SIS_USUARIO_PERFIL the user's
' profiles, SIS_PERFIL_EMPRESA / _FILIAL / _LOTACAO the companies, branches and departments a
' profile may see.
' A privilege string holds one letter per privilege: L read, I insert, A alter, E delete,
' R reports/printing, X execute, S supervisor. The many spellings of the enum that the code uses
' each carry the value of the privilege they name.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic

Namespace Global.CRSegMgr80

    Public Enum crEnumPrivilegios
        ' L - leitura
        crEnumPrivLeitura = 1
        prvNor = 1
        ' I - inclusão
        Incluir = 2
        crPrivIncluir = 2
        crPrivInclui = 2
        CRPRIV_INCLUIR = 2
        crPrivInclusao = 2
        crCadIncluir = 2
        crInclui = 2
        crIncluir = 2
        InclusaoPriv = 2
        cprIncluir = 2
        CR_PRIV_ADICIONAR = 2
        CRPrivInc = 2
        crRDB_PrivInclui = 2
        dosPrivInclusao = 2
        privInclusao = 2
        crPrivCria = 2
        ' A - alteração
        crALTERA = 4
        crPrivAlterar = 4
        CRSegMgr__Alteração = 4
        cr2Alterar = 4
        crPrivEdita = 4
        prvEdicao = 4
        PrivAlter = 4
        VG_ALTERACAO = 4
        crPrivGrava = 4
        cr_GravAcesso = 4
        ' E - exclusão
        crPrivDel = 8
        crPrivExcluir = 8
        crPrivExclui = 8
        Excluir = 8
        CRPRIV_EXCLUIR = 8
        crPrivExclusao = 8
        ExclusaoPriv = 8
        crCadExcluir = 8
        crEXCLUI = 8
        crPrivDeleta = 8
        cr_ExclAcesso = 8
        privExclusao = 8
        VG_EXCLUSAO = 8
        ' R - relatórios e impressão
        crEnumPrivRelatorios = 16
        crPrivImpressao = 16
        CRPRIV_IMPRIMIR = 16
        cr4Imprimir = 16
        crCadImprimir = 16
        crImprime = 16
        CRM_IMPRESSAO = 16
        crPrint = 16
        crPrivImprime = 16
        crPrivImprimir = 16
        CRSegMgr__Impressão = 16
        ' X - execução de processos
        CR_EXECUTE = 32
        crPrivExecutar = 32
        ' S - supervisor
        prvSup = 64
        ' L and A together
        crPrivReadWrite = 5
    End Enum

    Public Enum crEnumModoBusca
        crEnumModoBuscaDireto = 0
    End Enum

    Public Enum crEnumRetornoBusca
        crEnumRetornoBuscaOK = 0
        crEnumRetornoBuscaNRegs = 1
        crEnumRetornoBuscaErro = 2
    End Enum

    Public Enum crEnumRestLotac
        crSegRestNenhuma = 0
    End Enum

    ''' <summary>Privilege values the code passes under names of their own (2nd argument of CR_f76ChecaUsrPriv).</summary>
    Public Module CRSegMgr80Constantes
        Public Const CRPrivInclusao As Integer = crEnumPrivilegios.crPrivInclusao
        Public Const cr77priv_Inclusao As Integer = crEnumPrivilegios.crPrivInclusao
        Public Const crSEG_EXCLUIR As Integer = crEnumPrivilegios.crPrivExcluir
        Public Const cr77priv_Exclusao As Integer = crEnumPrivilegios.crPrivExcluir
        Public Const CRPrivExclusao As Integer = crEnumPrivilegios.crPrivExcluir
        Public Const cr77priv_Impressao As Integer = crEnumPrivilegios.crPrivImpressao
        Public Const CRPrivImpressao As Integer = crEnumPrivilegios.crPrivImpressao
        Public Const crPrivInclui As Integer = crEnumPrivilegios.crPrivInclui
        Public Const crPrivExclui As Integer = crEnumPrivilegios.crPrivExclui
        ' Guards a save (f76FichaFinancCabec fCriticaOK): the alter privilege.
        Public Const crFuncDesativada As Integer = crEnumPrivilegios.crPrivAlterar

        ''' <summary>Every privilege letter, the set an administrator (level 0) holds.</summary>
        Friend Const CR_TODOS_PRIVILEGIOS As String = "LIAERXS"

        ''' <summary>The letters of the privileges in value pPriv (a crEnumPrivilegios value).</summary>
        Friend Function CR_fLetrasPrivilegio(ByVal pPriv As Integer) As String
            Dim s As String = ""
            For k As Integer = 0 To 6
                If (pPriv And (1 << k)) <> 0 Then s &= CR_TODOS_PRIVILEGIOS(k)
            Next
            Return s
        End Function

        ''' <summary>Portuguese name of the privileges in pPriv, for the refusal message.</summary>
        Friend Function CR_fNomePrivilegio(ByVal pPriv As Integer) As String
            Dim nomes As String() = {"leitura", "inclusão", "alteração", "exclusão", "relatórios/impressão", "execução", "supervisão"}
            Dim l As New List(Of String)
            For k As Integer = 0 To 6
                If (pPriv And (1 << k)) <> 0 Then l.Add(nomes(k))
            Next
            Return String.Join(" e ", l.ToArray())
        End Function

        ''' <summary>Joins privilege strings into one, each letter once, in the order LIAERXS.</summary>
        Friend Function CR_fUneLetras(ByVal pLetras As String) As String
            Dim s As String = ""
            For Each c As Char In CR_TODOS_PRIVILEGIOS
                If pLetras.IndexOf(c.ToString(), StringComparison.OrdinalIgnoreCase) >= 0 Then s &= c
            Next
            Return s
        End Function
    End Module

    ''' <summary>
    ''' The resources of a module with the privileges the user holds on each: set CustomID,
    ''' NroModulo and CodUsuario, call BuscaRecurso, then read ItemID and PrivilegioIndividual
    ''' while Retorno is crEnumRetornoBuscaOK, calling BuscaProximo. An administrator (level 0)
    ''' holds every privilege; another user the union of those of his profiles.
    ''' </summary>
    Public Class RecursoSistema

        Private mItens As New List(Of KeyValuePair(Of String, String))
        Private mPos As Integer
        Private mRetorno As crEnumRetornoBusca = crEnumRetornoBusca.crEnumRetornoBuscaNRegs

        ''' <summary>Customer id; the resources kept here are the same for every customer.</summary>
        Public Property CustomID() As String = ""
        Public Property NroModulo() As Integer
        Public Property CodUsuario() As String = ""

        Public ReadOnly Property Retorno() As crEnumRetornoBusca
            Get
                Return mRetorno
            End Get
        End Property

        Public ReadOnly Property ItemID() As String
            Get
                Return If(mRetorno = crEnumRetornoBusca.crEnumRetornoBuscaOK, mItens(mPos).Key, "")
            End Get
        End Property

        Public ReadOnly Property PrivilegioIndividual() As String
            Get
                Return If(mRetorno = crEnumRetornoBusca.crEnumRetornoBuscaOK, mItens(mPos).Value, "")
            End Get
        End Property

        ''' <summary>Reads the module's resources; Retorno NRegs when there is none, Erro when the read failed.</summary>
        Public Sub BuscaRecurso(ByVal pModo As crEnumModoBusca)
            mItens.Clear()
            mPos = 0
            Try
                Dim bAdmin As Boolean = fNivelUsuario(CodUsuario) = 0
                Dim rs As ADODB.Recordset = CR77Lib.CR_fConsultaParam("SELECT R.CodRecurso, P.Privilegio FROM SIS_RECURSO R LEFT JOIN (SIS_PERFIL_RECURSO P INNER JOIN SIS_USUARIO_PERFIL UP ON UP.CodPerfil = P.CodPerfil AND UP.CodUsuario = ?) ON P.NroModulo = R.NroModulo AND P.CodRecurso = R.CodRecurso WHERE R.NroModulo = ? ORDER BY R.CodRecurso", UCase(CodUsuario), NroModulo)
                Dim dic As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                Dim ordem As New List(Of String)
                Do While Not rs.EOF
                    Dim sCod As String = CR77Lib.CR_fTexto(rs.Fields("CodRecurso").Value).Trim()
                    If Not dic.ContainsKey(sCod) Then
                        dic(sCod) = ""
                        ordem.Add(sCod)
                    End If
                    dic(sCod) &= CR77Lib.CR_fTexto(rs.Fields("Privilegio").Value)
                    rs.MoveNext()
                Loop
                rs.Close()
                For Each sCod As String In ordem
                    mItens.Add(New KeyValuePair(Of String, String)(sCod, If(bAdmin, CR_TODOS_PRIVILEGIOS, CR_fUneLetras(dic(sCod)))))
                Next
                mRetorno = If(mItens.Count > 0, crEnumRetornoBusca.crEnumRetornoBuscaOK, crEnumRetornoBusca.crEnumRetornoBuscaNRegs)
            Catch ex As Exception
                System.Diagnostics.Trace.WriteLine("RecursoSistema.BuscaRecurso: " & ex.Message)
                mRetorno = crEnumRetornoBusca.crEnumRetornoBuscaErro
            End Try
        End Sub

        ''' <summary>Moves to the next resource; Retorno NRegs after the last one.</summary>
        Public Sub BuscaProximo(ByVal pModo As crEnumModoBusca)
            If mRetorno <> crEnumRetornoBusca.crEnumRetornoBuscaOK Then Exit Sub
            mPos += 1
            If mPos >= mItens.Count Then mRetorno = crEnumRetornoBusca.crEnumRetornoBuscaNRegs
        End Sub

        ' The user's level from SIS_USUARIO (the session's when it is the session's user).
        Private Shared Function fNivelUsuario(ByVal pUsuario As String) As Integer
            If String.Equals(Trim(pUsuario), Trim(CR77LibLogin.HSIS.UsrNome), StringComparison.OrdinalIgnoreCase) Then Return CR77LibLogin.HSIS.UsrNivel
            Dim rs As ADODB.Recordset = CR77Lib.CR_fConsultaParam("SELECT Nivel FROM SIS_USUARIO WHERE CodUsuario = ?", UCase(Trim(pUsuario)))
            Dim n As Integer = If(rs.EOF, -1, CInt(CR77Lib.oLib.CR_fFormataValor(rs.Fields("Nivel").Value)))
            rs.Close()
            Return n
        End Function

    End Class

    ''' <summary>
    ''' The type of CR77Lib.oSegMgr: how the session's user is restricted inside a company, from
    ''' his profiles' grants (crEnumTipoRestricao of CRRegMgr80: 0 none for an administrator,
    ''' 1 whole company, 2 by branch, 3 by department).
    ''' </summary>
    Public Class CRGerenciadorSeguranca

        ''' <summary>Restriction type of the user in company pCodEmpresa.</summary>
        Public Function CR_TipoRestricao(ByVal pCodEmpresa As String) As Integer
            If CR77LibLogin.HSIS.UsrNivel = 0 Then Return CRRegMgr80.crEnumTipoRestricao.crTrNenhuma
            Dim g As CR77Lib.CRConcessoes = CR77Lib.CRConcessoes.Le(pCodEmpresa)
            If g.EmpresaInteira OrElse g.Filiais.Count = 0 Then Return CRRegMgr80.crEnumTipoRestricao.crTrEmpresa
            For Each kv In g.Filiais
                If kv.Value IsNot Nothing Then Return CRRegMgr80.crEnumTipoRestricao.crTrLotacao
            Next
            Return CRRegMgr80.crEnumTipoRestricao.crTrFilial
        End Function

        ''' <summary>
        ''' Restriction of the user inside the current company: 0 when he sees all of it, else
        ''' 2 (branches) or 3 (departments).
        ''' </summary>
        Public Function CR_Restricao() As Integer
            Dim t As Integer = CR_TipoRestricao(CR77LibLogin.HSIS.CodEmpresa)
            Return If(t <= CRRegMgr80.crEnumTipoRestricao.crTrEmpresa, CInt(crEnumRestLotac.crSegRestNenhuma), t)
        End Function

    End Class

End Namespace
