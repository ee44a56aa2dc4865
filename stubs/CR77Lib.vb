' Stand-in for the maker's main library CR77Lib, in three parts. Part 1 (the first namespace
' block): the session-wide state of the payroll module (the company tables P_Emp*, the selected
' payroll PC_*, the interface state I_*, the person and vacation records PP, HPA, PF, HPF), the
' objects oLib (text, number and date functions, and the SQL literal writers for the database
' class), oSQL (the neutral SQL translator), oErr (messages), oAudit, oRegistry, oSegMgr and
' CR_oRegConexao, the privilege and restriction functions (read from the user's profiles:
' SIS_USUARIO_PERFIL, SIS_PERFIL_EMPRESA, SIS_PERFIL_FILIAL, SIS_PERFIL_LOTACAO,
' SIS_PERFIL_FOLHA, SIS_RECURSO, SIS_PERFIL_RECURSO), the enums and loose constants the code
' uses with them, and module-level copies of the oErr/oLib functions that five files call bare
' after "Imports CR77Lib.oErr" / "Imports CR77Lib.oLib".
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.Globalization
Imports System.Text
Imports Lantalia
Imports System.IO
Imports System.Linq
Imports VBLibrary.VB6Methods

Namespace Global.CR77Lib

#Region "Enums"

    Public Enum crMsgError
        crERR_NAO_PERMITIDO = 18001
        crERR_PESSOA_INATIVA = 18002
        crERR_COLABORADOR_NAO_LIBERADO_ACESSO = 18003
        crERR_MATR_FILIAL_INVALIDA = 18004
    End Enum

    ''' <summary>Used as the style argument of oErr: both show a critical message.</summary>
    Public Enum TP_MATRIZ_ERRO
        SQL = 16
        SISTEMA = 48
    End Enum

    ''' <summary>Kinds of error that oErr.CR_TrataErros answers (3021 is VB's number for ADO's "no current record").</summary>
    Public Enum crEnumErro
        crErroRecordsetEOF = 3021
        crErroTimeOut = 3234
    End Enum

    ''' <summary>How the termination editor opens: 0 = a new selection (blank, person free), else the person's.</summary>
    Public Enum crEnumModoAbreTelas
        CrModoInclui = 0
        CrModoAltera = 1
    End Enum

    Public Enum TrataErros
        vbRetry = MsgBoxResult.Retry
        vbIgnore = MsgBoxResult.Ignore
    End Enum

    ''' <summary>crErr_NextResume: oErr.CR_TrataErros answered a read past the last record.</summary>
    Public Enum crEnumErroAcao
        crErr_NextResume = crEnumErro.crErroRecordsetEOF
    End Enum

    Public Enum crEnumModoProc
        crModRes = 3
    End Enum

    ''' <summary>State of a pay item answered by oModObj.CR_fRubFixa: 2 = disabled (at rest).</summary>
    Public Enum crEnumTipoRubrica
        crTP_REPOUSO = 2
    End Enum

    Public Enum crRetorno
        crOK = 0
    End Enum

    ''' <summary>Style argument of oErr.CR_TrataErros in o77TermRescHeader (0 = OK only).</summary>
    Public Enum crEnumParada
        crParadaNormal = 0
    End Enum

    ''' <summary>Restriction type (o77TermRescHeader casts oModObj.CR_TipoRestricao to it): the scale of CRRegMgr80.crEnumTipoRestricao.</summary>
    Public Enum crEnumTipoRestricao
        crTrNenhuma = 0
        crTrEmpresa = 1
        crTrFilial = 2
        crTrLotacao = 3
    End Enum

    ''' <summary>Outcome of a data class's operation (o76SalAltProgramada.mRetorno).</summary>
    Public Enum CRErroRetorno
        crOK = 0
        crAvisoSemDados = 1
        crFalha = 2
    End Enum

#End Region

    Public Module CR77LibGlobais

#Region "Company tables (set by CR_f77IniciaEmpresa)"
        Public P_EmpRubrica As String = ""
        Public P_EmpTpFolha As String = ""
        Public P_EmpLotac As String = ""
        Public P_EmpHorar As String = ""
        Public P_EmpCargo As String = ""
        Public P_EmpCCusto As String = ""
        Public P_EmpBenef As String = ""
        Public P_EmpPrest As String = ""
        Public P_EmpPlnContbl As String = ""
        Public P_EmpEquip As String = ""
        Public P_EmpExMed As String = ""
        Public P_EmpTabSalar As String = ""
        ''' <summary>1 = registration numbers are unique per company (branch 0), else per branch.</summary>
        Public P_InsNumMatr As Integer
#End Region

#Region "Selected payroll (set by f76SelFolhaEdita and MDILantalia)"
        Public PC_sTpFolha As String = ""
        Public PC_sNomeFolha As String = ""
        Public PC_lCompetencia As Integer
        Public PC_lCompetOrig As Integer
        Public PC_dDtIniVig As Date
        Public PC_dDtFimVig As Date
        Public PC_dDtIniVigOrig As Date
        Public PC_dDtFimVigOrig As Date
        Public PC_dDtPagto As String = ""
        Public PC_iTipoFlCalc As Short
        Public PC_iFolhaComplem As Short
        Public PC_sTpFolApr As String = ""
        Public PC_fFolhaFechada As Boolean
        Public PC_sTipoPessoa As String = ""
        Public PC_iValidade As Integer
#End Region

#Region "Interface state"
        ''' <summary>Open generation/report windows (+1 on load, -1 on unload).</summary>
        Public I_ProcGeracaoAtivo As Integer
        Public I_iNroFilial As Short
        Public I_sArgRet As String = ""
        Public I_dArgRet As Object
        Public I_PacRelTime As Integer
        Public I_lNroMatricula As Integer
        Public I_sNomePessoa As String = ""
        Public I_AdmRecr As Boolean
        Public I_EmprSelec As Object
        Public I_FilSelec As Object
        Public I_fExecMonitor As Boolean
        Public I_ModBloqInatRestAcesso As Boolean
        Public I_MaqRTErro As Integer
        Public I_TempoAnterior As Short
        ''' <summary>Idle minutes before the main window locks the module (0 = never); from SIS_USUARIO at login.</summary>
        Public I_TempoMaxInatividade As Integer
        ''' <summary>1 = the user has a time-of-day restriction; from SIS_USUARIO at login.</summary>
        Public I_RestricaoHorario As Integer
        Public I_TpMatrESocial As Integer
#End Region

#Region "Person and vacation records"
        Friend PP As TD_ParamPessoa
        Friend HPA As TD_HistAqs
        Friend PF As TD_ParamFerias
        Friend HPF As TD_ParamFerias
#End Region

#Region "Objects"
        Public CR_oRegConexao As New CRCnxMgr80.CRRegConexao
        Public oLib As New CRFuncoesLib
        Public oSQL As New CRSql80.CRSql
        Public oErr As New CRErro80.CRGerenciadorDeErros
        Public oAudit As New CRAudit80.CRTrilhaAuditoria
        Public oRegistry As New CRRegMgr80.CRRegistro
        Public oSegMgr As New CRSegMgr80.CRGerenciadorSeguranca
        ''' <summary>Licence version text (set by the licence functions).</summary>
        Public gVersaoLicenca As String = ""
#End Region

#Region "Loose constants"
        ' Answers of oErr.CR_TrataErros: Resume (run the statement again) / Resume Next.
        Public Const vbResume As Integer = MsgBoxResult.Retry
        Public Const vbResumeNext As Integer = MsgBoxResult.Ignore
        ' VB6 truth values as the code stores them in Short flags (f76SelRescisaoEdita).
        Public Const cTrue As Short = -1
        Public Const cFalse As Short = 0
        ' Message numbers and styles named after them.
        Public Const CRCritica0022 As Integer = 22
        Public Const CRCritica0024 As Integer = 24
        Public Const CRCritica0093 As Integer = 93
        Public Const CRCritica0188 As Integer = 188
        Public Const CRCritica0466 As Integer = 466
        Public Const CRAvisoNaoExiste146 As Integer = 146
        Public Const CRProgResp012 As Integer = 12
        Public Const CRErrAviso16 As Integer = MsgBoxStyle.Critical
        Public Const CRAviso36 As Integer = MsgBoxStyle.Question Or MsgBoxStyle.YesNo
        Public Const CRConfirmaExclui292 As Integer = MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2
        ' Answers of oErr.CR_ExibeErros (its styles and modes are the program's, o76Constantes).
        Public Const crVOLTAR As Integer = MsgBoxResult.Abort
        Public Const crAVALIAR As Integer = MsgBoxResult.Retry
        Public Const crCONTINUAR As Integer = MsgBoxResult.Ignore
#End Region

#Region "Privileges"
        ''' <summary>
        ''' True when privilege string pPrivUsr holds privilege pPrivilegio (a
        ''' CRSegMgr80.crEnumPrivilegios value); an administrator (level 0) holds them all.
        ''' Unless pSilencioso (1/True), a refusal is shown to the user.
        ''' </summary>
        Public Function CR_f76ChecaUsrPriv(ByVal pPrivUsr As String, ByVal pPrivilegio As Integer, Optional ByVal pSilencioso As Object = 0) As Boolean
            If CR77LibLogin.HSIS.UsrNivel = 0 Then Return True
            Dim sLetras As String = CRSegMgr80.CR_fLetrasPrivilegio(pPrivilegio)
            Dim sUsr As String = UCase(Trim(pPrivUsr & ""))
            Dim bOk As Boolean = sLetras <> "" AndAlso sUsr <> "*"
            For Each c As Char In sLetras
                If sUsr.IndexOf(c) < 0 Then bOk = False
            Next
            Dim bSilencioso As Boolean = False
            If pSilencioso IsNot Nothing AndAlso Not IsDBNull(pSilencioso) Then bSilencioso = CBool(pSilencioso)
            If Not bOk AndAlso Not bSilencioso Then
                CR_fMsgBoxCR("O usuário " & CR77LibLogin.HSIS.UsrNome & " não tem privilégio de " & CRSegMgr80.CR_fNomePrivilegio(pPrivilegio) & " nesta função.", MsgBoxStyle.Critical, "Privilégio")
            End If
            Return bOk
        End Function

        ''' <summary>
        ''' Privilege string of the user on resource pRecurso of module pModulo: the union of his
        ''' profiles' privileges (all for an administrator), "" when none, "*" when the resource is
        ''' not registered. Callers pass 1 as pTipo.
        ''' </summary>
        Public Function CR_f76BuscaPrivilegios(ByVal pModulo As Integer, ByVal pRecurso As String, ByVal pTipo As Integer) As String
            Dim rs As ADODB.Recordset = CR_fConsultaParam("SELECT COUNT(*) AS Qtd FROM SIS_RECURSO WHERE NroModulo = ? AND CodRecurso = ?", pModulo, Trim(pRecurso & ""))
            Dim bExiste As Boolean = oLib.CR_fFormataValor(rs.Fields("Qtd").Value) > 0
            rs.Close()
            If Not bExiste Then Return "*"
            If CR77LibLogin.HSIS.UsrNivel = 0 Then Return CRSegMgr80.CR_TODOS_PRIVILEGIOS
            rs = CR_fConsultaParam("SELECT P.Privilegio FROM SIS_PERFIL_RECURSO P INNER JOIN SIS_USUARIO_PERFIL UP ON UP.CodPerfil = P.CodPerfil WHERE UP.CodUsuario = ? AND P.NroModulo = ? AND P.CodRecurso = ?", UCase(CR77LibLogin.HSIS.UsrNome), pModulo, Trim(pRecurso & ""))
            Dim s As String = ""
            Do While Not rs.EOF
                s &= CR_fTexto(rs.Fields("Privilegio").Value)
                rs.MoveNext()
            Loop
            rs.Close()
            Return CRSegMgr80.CR_fUneLetras(s)
        End Function
#End Region

#Region "Branch and department restriction"
        ''' <summary>
        ''' SQL condition (" AND (...)", "" when unrestricted) that keeps only the branches
        ''' (column pColFilial) and departments (column pColLotacao, by code prefix) the user may
        ''' see in company pCodEmpresa, for restriction type pTipo (CRRegMgr80.crEnumTipoRestricao).
        ''' </summary>
        Public Function CR_GetSqlAplRestricao(ByVal pCodEmpresa As Object, ByVal pColFilial As String, ByVal pColLotacao As String, ByVal pTipo As Integer) As String
            Return fMontaRestricao(CStr(pCodEmpresa & ""), pColFilial, pColLotacao, pTipo, False)
        End Function

        ''' <summary>The same condition in report selection-formula syntax ({TABLE.column} fields).</summary>
        Public Function CR_GetSqlRelRestricao(ByVal pCodEmpresa As Object, ByVal pCampoFilial As String, ByVal pCampoLotacao As String, ByVal pTipo As Integer) As String
            Return fMontaRestricao(CStr(pCodEmpresa & ""), pCampoFilial, pCampoLotacao, pTipo, True)
        End Function

        ''' <summary>True when the user may see department pLotacao of branch pFilial of company pCodEmpresa.</summary>
        Public Function CR_GetAcessoLotacao(ByVal pCodEmpresa As Object, ByVal pFilial As Object, ByVal pLotacao As Object, ByVal pTipo As Integer) As Boolean
            If CR77LibLogin.HSIS.UsrNivel = 0 OrElse pTipo = CRRegMgr80.crEnumTipoRestricao.crTrNenhuma Then Return True
            Dim g As CRConcessoes = CRConcessoes.Le(CStr(pCodEmpresa & ""))
            If Not g.Existe Then Return False
            If g.EmpresaInteira OrElse pTipo <= CRRegMgr80.crEnumTipoRestricao.crTrEmpresa Then Return True
            Dim iFilial As Integer = CInt(Val(CStr(pFilial & "")))
            If Not g.Filiais.ContainsKey(iFilial) Then Return False
            Dim lst As List(Of String) = g.Filiais(iFilial)
            If lst Is Nothing OrElse pTipo = CRRegMgr80.crEnumTipoRestricao.crTrFilial Then Return True
            Dim sLot As String = Trim(CStr(pLotacao & ""))
            For Each sPrefixo As String In lst
                If sLot.StartsWith(sPrefixo, StringComparison.OrdinalIgnoreCase) Then Return True
            Next
            Return False
        End Function

        ''' <summary>
        ''' True when the user may see person type pTipoPessoa: always for an administrator or with
        ''' no restriction; otherwise when his profiles bind no payroll sheet (SIS_PERFIL_FOLHA), or
        ''' one of their sheets covers the type (TIPOFOLHA_TIPOPESSOA of the company's sheet tables).
        ''' </summary>
        Public Function CR_GetAcessoTipoPessoa(ByVal pTipoPessoa As Object, ByVal pTipo As Integer) As Boolean
            If CR77LibLogin.HSIS.UsrNivel = 0 OrElse pTipo = CRRegMgr80.crEnumTipoRestricao.crTrNenhuma Then Return True
            Dim sUser As String = UCase(CR77LibLogin.HSIS.UsrNome)
            Dim rs As ADODB.Recordset = CR_fConsultaParam("SELECT COUNT(*) AS Qtd FROM SIS_PERFIL_FOLHA PF INNER JOIN SIS_USUARIO_PERFIL UP ON UP.CodPerfil = PF.CodPerfil WHERE UP.CodUsuario = ?", sUser)
            Dim nFolhas As Double = oLib.CR_fFormataValor(rs.Fields("Qtd").Value)
            rs.Close()
            If nFolhas = 0 Then Return True
            Dim sEmp As String = If(P_EmpTpFolha <> "", P_EmpTpFolha, CR77LibLogin.HSIS.CodEmpresa)
            rs = CR_fConsultaParam("SELECT COUNT(*) AS Qtd FROM (TIPOFOLHA_TIPOPESSOA T INNER JOIN SIS_PERFIL_FOLHA PF ON PF.CodFolha = T.ttpTipoFolha) INNER JOIN SIS_USUARIO_PERFIL UP ON UP.CodPerfil = PF.CodPerfil WHERE UP.CodUsuario = ? AND T.ttpCodEmpresa = ? AND T.ttpTipoPessoa = ?", sUser, sEmp, Trim(CStr(pTipoPessoa & "")))
            Dim n As Double = oLib.CR_fFormataValor(rs.Fields("Qtd").Value)
            rs.Close()
            Return n > 0
        End Function

        Private Function fMontaRestricao(ByVal pCodEmpresa As String, ByVal pColFilial As String, ByVal pColLotacao As String, ByVal pTipo As Integer, ByVal pFormula As Boolean) As String
            If CR77LibLogin.HSIS.UsrNivel = 0 OrElse pTipo <= CRRegMgr80.crEnumTipoRestricao.crTrEmpresa Then Return ""
            Dim g As CRConcessoes = CRConcessoes.Le(pCodEmpresa)
            If g.EmpresaInteira Then Return ""
            Dim sE As String = If(pFormula, " and ", " AND ")
            Dim sOu As String = If(pFormula, " or ", " OR ")
            If g.Filiais.Count = 0 Then Return If(pFormula, " and false", " AND 1 = 0")
            Dim partes As New List(Of String)
            For Each kv As KeyValuePair(Of Integer, List(Of String)) In g.Filiais
                Dim s As String = pColFilial & " = " & kv.Key
                If kv.Value IsNot Nothing AndAlso pTipo >= CRRegMgr80.crEnumTipoRestricao.crTrLotacao AndAlso Trim(pColLotacao & "") <> "" Then
                    Dim lots As New List(Of String)
                    For Each sLot As String In kv.Value
                        If pFormula Then
                            lots.Add(pColLotacao & " startswith '" & sLot.Replace("'", "''") & "'")
                        Else
                            lots.Add(pColLotacao & " LIKE '" & sLot.Replace("'", "''") & "%'")
                        End If
                    Next
                    s &= sE & "(" & String.Join(sOu, lots.ToArray()) & ")"
                End If
                partes.Add("(" & s & ")")
            Next
            Return sE & "(" & String.Join(sOu, partes.ToArray()) & ")"
        End Function
#End Region

#Region "Messages"
        ''' <summary>
        ''' Shows message pCodigo (with the current error's text when it is that error) titled pTitulo.
        ''' A message with no title and no error, as the lists end with CR_sExibeMsg(1, ""), is a note
        ''' on the first panel of the main window's status bar.
        ''' </summary>
        Public Sub CR_sExibeMsg(ByVal pCodigo As Integer, ByVal pTitulo As String)
            If pCodigo <> 0 AndAlso Err.Number = pCodigo AndAlso Err.Description <> "" Then
                oErr.CR_ExibeErros(pCodigo, Err.Description, MsgBoxStyle.Critical, pTitulo, Global.Lantalia.o76Constantes.smtNormal)
            ElseIf Trim(pTitulo & "") <> "" OrElse Not fNotaNaBarra("Mensagem nº " & pCodigo & ".") Then
                oErr.CR_Msg(pCodigo, MsgBoxStyle.Exclamation, pTitulo)
            End If
        End Sub

        Private Function fNotaNaBarra(ByVal pTexto As String) As Boolean
            Dim mdi As System.Windows.Forms.Form = TryCast(CR77LibView.FMDI, System.Windows.Forms.Form)
            If mdi Is Nothing OrElse mdi.IsDisposed Then Return False
            For Each c As System.Windows.Forms.Control In mdi.Controls
                Dim barra As System.Windows.Forms.StatusStrip = TryCast(c, System.Windows.Forms.StatusStrip)
                If barra IsNot Nothing AndAlso barra.Items.Count > 0 Then
                    barra.Items(0).Text = pTexto
                    Return True
                End If
            Next
            Return False
        End Function

        ''' <summary>Shows the error held by pErro (number, description, source) titled pTitulo.</summary>
        Public Sub CR_s77ExibeMsg(ByVal pErro As ErrObject, ByVal pTitulo As String)
            Dim sTexto As String = pErro.Description
            If Trim(pErro.Source & "") <> "" Then sTexto &= vbNewLine & "(" & pErro.Source & ")"
            oErr.CR_ExibeErros(pErro.Number, sTexto, MsgBoxStyle.Critical, pTitulo, Global.Lantalia.o76Constantes.smtNormal)
        End Sub
#End Region

#Region "Module-level copies for the files that import CR77Lib.oErr / CR77Lib.oLib"
        Public Function CR_TrataErros(ByVal pCodigo As Integer, ByVal pTexto As String, ByVal pEstilo As Integer, ByVal pOnde As String) As Short
            Return oErr.CR_TrataErros(pCodigo, pTexto, pEstilo, pOnde)
        End Function

        Public Function CR_FormatData(ByVal pData As Object, Optional ByVal pClasse As Integer = -1) As String
            Return oLib.CR_FormatData(pData, pClasse)
        End Function

        Public Function CR_FormatDataEdit(ByVal pData As Object, Optional ByVal pClasse As Integer = -1, Optional ByVal pFormato As String = "") As String
            Return oLib.CR_FormatDataEdit(pData, pClasse, pFormato)
        End Function

        Public Function CR_DesformatVlr(ByVal pValor As Object) As String
            Return oLib.CR_DesformatVlr(pValor)
        End Function

        Public Function CR_fCheckTexto(ByVal pTexto As Object) As String
            Return oLib.CR_fCheckTexto(pTexto)
        End Function

        Public Function CR_fFormataValor(ByVal pValor As Object) As Double
            Return oLib.CR_fFormataValor(pValor)
        End Function
#End Region

    End Module

    ''' <summary>Database and message helpers shared by the stand-ins.</summary>
    Friend Module CR77LibAcessoBD

        ''' <summary>Shows pTexto through VBLibrary's MsgBox6 and returns the answer.</summary>
        Friend Function CR_fMsgBoxCR(ByVal pTexto As String, ByVal pEstilo As Integer, ByVal pTitulo As String) As Integer
            Return CInt(VBLibrary.VB6Methods.MsgBox6(pTexto, CType(CR_fEstiloMsg(pEstilo), MsgBoxStyle), pTitulo))
        End Function

        ''' <summary>
        ''' The MsgBox style bits of pEstilo (buttons, icon, default button). Callers also pass
        ''' other numbers there (Erl, a line number); their other bits are dropped.
        ''' </summary>
        Friend Function CR_fEstiloMsg(ByVal pEstilo As Integer) As Integer
            Dim iBotoes As Integer = pEstilo And 7
            If iBotoes > 5 Then iBotoes = 0
            Dim iIcone As Integer = pEstilo And &H70
            If iIcone <> 16 AndAlso iIcone <> 32 AndAlso iIcone <> 48 AndAlso iIcone <> 64 Then iIcone = 0
            Return iBotoes Or iIcone Or (pEstilo And &H300)
        End Function

        Friend Function CR_fConexaoAberta() As Boolean
            Dim cn As ADODB.Connection = CR77LibLogin.HSIS.BDConexao
            Return cn IsNot Nothing AndAlso cn.State = ADODB.ObjectStateEnum.adStateOpen
        End Function

        ''' <summary>Runs pSQL, with ? markers filled from pValores in order, on the session's connection.</summary>
        Friend Function CR_fConsultaParam(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
            Return CR_fConsultaParamCn(CR77LibLogin.HSIS.BDConexao, pSQL, pValores)
        End Function

        Friend Function CR_fConsultaParamCn(ByVal pCn As ADODB.Connection, ByVal pSQL As String, ByVal ParamArray pValores() As Object) As ADODB.Recordset
            Return fComando(pCn, pSQL, pValores).Execute()
        End Function

        ''' <summary>Runs a statement with ? markers on the session's connection; returns the rows affected.</summary>
        Friend Function CR_fExecutaParam(ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Integer
            Return CR_fExecutaParamCn(CR77LibLogin.HSIS.BDConexao, pSQL, pValores)
        End Function

        Friend Function CR_fExecutaParamCn(ByVal pCn As ADODB.Connection, ByVal pSQL As String, ByVal ParamArray pValores() As Object) As Integer
            Dim n As Object = 0
            fComando(pCn, pSQL, pValores).Execute(n)
            Return CInt(n)
        End Function

        ''' <summary>A database value as text; NULL gives "".</summary>
        Friend Function CR_fTexto(ByVal pValor As Object) As String
            If pValor Is Nothing OrElse IsDBNull(pValor) Then Return ""
            Return CStr(pValor)
        End Function

        Private Function fComando(ByVal pCn As ADODB.Connection, ByVal pSQL As String, ByVal pValores() As Object) As ADODB.Command
            If pCn Is Nothing Then Throw New InvalidOperationException("Não há conexão aberta com o banco de dados.")
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = pCn
            cmd.CommandText = pSQL
            If pValores IsNot Nothing Then
                For Each v As Object In pValores
                    Dim t As ADODB.DataTypeEnum = ADODB.DataTypeEnum.adVarChar
                    If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Long OrElse TypeOf v Is Byte Then t = ADODB.DataTypeEnum.adInteger
                    cmd.Parameters.Append(cmd.CreateParameter("", t, ADODB.ParameterDirectionEnum.adParamInput, 0, v))
                Next
            End If
            Return cmd
        End Function

    End Module

    ''' <summary>
    ''' The branches and departments the session's user may see in a company, from his profiles:
    ''' a profile row without branch grants the whole company, a branch without department the
    ''' whole branch, a department its code and the codes below it.
    ''' </summary>
    Friend Class CRConcessoes
        Public EmpresaInteira As Boolean
        ''' <summary>Branch number to department codes; Nothing = the whole branch.</summary>
        Public ReadOnly Filiais As New SortedDictionary(Of Integer, List(Of String))

        Public ReadOnly Property Existe() As Boolean
            Get
                Return EmpresaInteira OrElse Filiais.Count > 0
            End Get
        End Property

        Public Shared Function Le(ByVal pCodEmpresa As String) As CRConcessoes
            Dim g As New CRConcessoes
            Dim rs As ADODB.Recordset = CR_fConsultaParam("SELECT PE.CodEmpresa, PF.NroFilial, PL.CodLotacao FROM ((SIS_USUARIO_PERFIL UP INNER JOIN SIS_PERFIL_EMPRESA PE ON UP.CodPerfil = PE.CodPerfil) LEFT JOIN SIS_PERFIL_FILIAL PF ON PF.CodPerfil = PE.CodPerfil AND PF.CodEmpresa = PE.CodEmpresa) LEFT JOIN SIS_PERFIL_LOTACAO PL ON PL.CodPerfil = PF.CodPerfil AND PL.CodEmpresa = PF.CodEmpresa AND PL.NroFilial = PF.NroFilial WHERE UP.CodUsuario = ? AND PE.CodEmpresa = ?", UCase(CR77LibLogin.HSIS.UsrNome), Trim(pCodEmpresa & ""))
            Do While Not rs.EOF
                Dim vFil As Object = rs.Fields("NroFilial").Value
                Dim vLot As Object = rs.Fields("CodLotacao").Value
                If IsDBNull(vFil) Then
                    g.EmpresaInteira = True
                Else
                    Dim f As Integer = CInt(vFil)
                    If IsDBNull(vLot) OrElse Trim(CStr(vLot)) = "" Then
                        g.Filiais(f) = Nothing
                    ElseIf Not g.Filiais.ContainsKey(f) Then
                        g.Filiais(f) = New List(Of String) From {Trim(CStr(vLot))}
                    ElseIf g.Filiais(f) IsNot Nothing Then
                        g.Filiais(f).Add(Trim(CStr(vLot)))
                    End If
                End If
                rs.MoveNext()
            Loop
            rs.Close()
            Return g
        End Function
    End Class

    ''' <summary>
    ''' The type of oLib: text, number and date functions. The SQL literal writers follow the
    ''' database class: 0 Access #MM/dd/yyyy#, 1 Oracle TO_DATE('dd/MM/yyyy','DD/MM/YYYY'),
    ''' 2 SQL Server 'yyyyMMdd', 3 and 4 (MariaDB here) 'yyyy-MM-dd'; numbers with a '.' decimal
    ''' point; texts with their quotes doubled. Dates are read as the program writes them:
    ''' dd/mm/yyyy text (pt-BR), Date values, database values, or yyyy-mm-dd.
    ''' </summary>
    Public Class CRFuncoesLib

        Private Shared ReadOnly mPtBR As CultureInfo = CultureInfo.GetCultureInfo("pt-BR")
        Private Shared ReadOnly mFormatosData As String() = {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "d/M/yyyy H:mm:ss", "dd/MM/yyyy HH:mm", "d/M/yyyy H:mm", "dd/MM/yy", "d/M/yy", "yyyy-MM-dd", "yyyy-M-d", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd H:mm:ss", "yyyy-MM-ddTHH:mm:ss", "yyyy/MM/dd", "yyyyMMdd", "ddMMyyyy"}

#Region "Dates in SQL"
        ''' <summary>Date literal for the database class (pClasse; HSIS.BDClasse when negative); NULL for an empty date.</summary>
        Public Function CR_FormatData(ByVal pData As Object, Optional ByVal pClasse As Integer = -1) As String
            Return fLiteralData(fData(pData, ""), pClasse)
        End Function

        Public Function CR_fFormatData(ByVal pData As Object, Optional ByVal pClasse As Integer = -1) As String
            Return CR_FormatData(pData, pClasse)
        End Function

        ''' <summary>Date literal of a typed date, read with input format pFormato (VB6 style, "dd/mm/yyyy" when empty); NULL for an empty date.</summary>
        Public Function CR_FormatDataEdit(ByVal pData As Object, Optional ByVal pClasse As Integer = -1, Optional ByVal pFormato As String = "") As String
            Return fLiteralData(fData(pData, pFormato), pClasse)
        End Function

        Public Function CR_fFormatDataEdit(ByVal pData As Object, Optional ByVal pClasse As Integer = -1, Optional ByVal pFormato As String = "") As String
            Return CR_FormatDataEdit(pData, pClasse, pFormato)
        End Function

        ''' <summary>True when pValor is a complete date.</summary>
        Public Function CR_fIsDate(ByVal pValor As Object) As Boolean
            Try
                Return fData(pValor, "").HasValue
            Catch ex As InvalidCastException
                Return False
            End Try
        End Function

        Private Function fLiteralData(ByVal d As Date?, ByVal pClasse As Integer) As String
            If Not d.HasValue Then Return "NULL"
            Dim iClasse As Integer = If(pClasse < 0, CInt(CR77LibLogin.HSIS.BDClasse), pClasse)
            Dim dt As Date = d.Value
            Dim bHora As Boolean = dt.TimeOfDay.Ticks <> 0
            Dim inv As CultureInfo = CultureInfo.InvariantCulture
            Select Case iClasse
                Case 0
                    Return "#" & dt.ToString(If(bHora, "MM/dd/yyyy HH:mm:ss", "MM/dd/yyyy"), inv) & "#"
                Case 1
                    If bHora Then Return "TO_DATE('" & dt.ToString("dd/MM/yyyy HH:mm:ss", inv) & "','DD/MM/YYYY HH24:MI:SS')"
                    Return "TO_DATE('" & dt.ToString("dd/MM/yyyy", inv) & "','DD/MM/YYYY')"
                Case 2
                    Return "'" & dt.ToString(If(bHora, "yyyyMMdd HH:mm:ss", "yyyyMMdd"), inv) & "'"
                Case Else
                    Return "'" & dt.ToString(If(bHora, "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd"), inv) & "'"
            End Select
        End Function

        ''' <summary>
        ''' The date in pValor; Nothing when it is empty (Nothing, NULL, blank or an unfilled
        ''' mask); raises error 13 (type mismatch) when it is not a date.
        ''' </summary>
        Friend Function fData(ByVal pValor As Object, ByVal pFormato As String) As Date?
            If pValor Is Nothing OrElse IsDBNull(pValor) Then Return Nothing
            If TypeOf pValor Is Date Then Return DirectCast(pValor, Date)
            If TypeOf pValor Is ADODB.Field Then Return fData(DirectCast(pValor, ADODB.Field).Value, pFormato)
            Dim s As String = CStr(pValor).Trim()
            Dim sResto As String = s
            For Each c As Char In "_ /-:."
                sResto = sResto.Replace(c, "")
            Next
            If sResto = "" Then Return Nothing
            Dim d As Date
            Dim formatos As New List(Of String)
            If Trim(pFormato & "") <> "" Then formatos.Add(fFormatoNet(pFormato))
            formatos.AddRange(mFormatosData)
            If Date.TryParseExact(s, formatos.ToArray(), CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
            If Date.TryParse(s, mPtBR, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
            Throw New InvalidCastException("'" & s & "' não é uma data válida.")
        End Function

        ' VB6 date format ("dd/mm/yyyy hh:nn:ss") to a .NET one ("dd/MM/yyyy HH:mm:ss").
        Private Shared Function fFormatoNet(ByVal pFormato As String) As String
            Dim sb As New StringBuilder
            For Each c As Char In pFormato
                Select Case c
                    Case "m"c, "M"c : sb.Append("M"c)
                    Case "n"c, "N"c : sb.Append("m"c)
                    Case "h"c, "H"c : sb.Append("H"c)
                    Case "D"c : sb.Append("d"c)
                    Case "Y"c : sb.Append("y"c)
                    Case Else : sb.Append(c)
                End Select
            Next
            Return sb.ToString()
        End Function
#End Region

#Region "Numbers and texts in SQL"
        ''' <summary>A number as a SQL literal: '.' decimal point, no thousands separator; NULL/empty gives 0.</summary>
        Public Function CR_DesformatVlr(ByVal pValor As Object) As String
            Dim inv As CultureInfo = CultureInfo.InvariantCulture
            If TypeOf pValor Is ADODB.Field Then pValor = DirectCast(pValor, ADODB.Field).Value
            If TypeOf pValor Is Decimal Then Return DirectCast(pValor, Decimal).ToString(inv)
            ' A Single keeps its own seven digits (0.1F is 0.1, not 0.100000001490116).
            If TypeOf pValor Is Single Then Return CDec(DirectCast(pValor, Single)).ToString(inv)
            Dim dbl As Double = CR_fFormataValor(pValor)
            If Math.Abs(dbl) < 7.9E+27 Then Return CDec(dbl).ToString(inv)
            Return dbl.ToString("R", inv)
        End Function

        Public Function CR_fDesformatVlr(ByVal pValor As Object) As String
            Return CR_DesformatVlr(pValor)
        End Function

        ''' <summary>Text for inside a SQL '...' literal: its quotes doubled; NULL gives "".</summary>
        Public Function CR_fCheckTexto(ByVal pTexto As Object) As String
            If pTexto Is Nothing OrElse IsDBNull(pTexto) Then Return ""
            Return CStr(pTexto).Replace("'", "''")
        End Function

        ''' <summary>A database or typed value as a number; NULL or empty gives 0 (text may use a pt-BR comma).</summary>
        Public Function CR_fFormataValor(ByVal pValor As Object) As Double
            If pValor Is Nothing OrElse IsDBNull(pValor) Then Return 0
            If TypeOf pValor Is ADODB.Field Then Return CR_fFormataValor(DirectCast(pValor, ADODB.Field).Value)
            If TypeOf pValor Is Boolean Then Return If(CBool(pValor), -1, 0)
            If TypeOf pValor Is String Then
                Dim s As String = CStr(pValor).Trim()
                If s = "" Then Return 0
                Return fNumeroTexto(s)
            End If
            Return Convert.ToDouble(pValor, CultureInfo.InvariantCulture)
        End Function

        ' "1.234,56" (pt-BR) or "1234.56"; raises error 13 when it is not a number.
        Private Shared Function fNumeroTexto(ByVal s As String) As Double
            Dim d As Double
            If s.Contains(",") Then
                If Double.TryParse(s, NumberStyles.Any, mPtBR, d) Then Return d
            ElseIf Double.TryParse(s, NumberStyles.Any, CultureInfo.InvariantCulture, d) Then
                Return d
            End If
            Throw New InvalidCastException("'" & s & "' não é um número válido.")
        End Function
#End Region

#Region "Text"
        ''' <summary>pTexto without accents (ç as c); with pMaiusculas also in upper case.</summary>
        Public Function CR_fEliminaAcentos(ByVal pTexto As Object, Optional ByVal pMaiusculas As Boolean = False) As String
            If pTexto Is Nothing OrElse IsDBNull(pTexto) Then Return ""
            Dim sNorm As String = CStr(pTexto).Normalize(NormalizationForm.FormD)
            Dim sb As New StringBuilder(sNorm.Length)
            For Each c As Char In sNorm
                If CharUnicodeInfo.GetUnicodeCategory(c) <> UnicodeCategory.NonSpacingMark Then sb.Append(c)
            Next
            Dim s As String = sb.ToString().Normalize(NormalizationForm.FormC)
            Return If(pMaiusculas, s.ToUpperInvariant(), s)
        End Function

        ''' <summary>pTexto right-aligned in pTamanho characters, filled on the left with pCaracter (a space when empty).</summary>
        Public Function CR_fAjustaDireita(ByVal pTexto As Object, ByVal pTamanho As Integer, ByVal pCaracter As String) As String
            Dim s As String = If(pTexto Is Nothing OrElse IsDBNull(pTexto), "", CStr(pTexto).Trim())
            Dim c As Char = If(pCaracter & "" = "", " "c, pCaracter(0))
            If s.Length >= pTamanho Then Return s.Substring(s.Length - pTamanho)
            Return s.PadLeft(pTamanho, c)
        End Function

        ''' <summary>CPF digits as 000.000.000-00 (other text unchanged).</summary>
        Public Function CR_FormataCPF(ByVal pCPF As Object) As String
            Dim s As String = fDigitos(pCPF)
            If s.Length = 0 OrElse s.Length > 11 Then Return Trim(CStr(pCPF & ""))
            s = s.PadLeft(11, "0"c)
            Return s.Substring(0, 3) & "." & s.Substring(3, 3) & "." & s.Substring(6, 3) & "-" & s.Substring(9, 2)
        End Function

        ''' <summary>CEP digits as 00000-000 (other text unchanged).</summary>
        Public Function CR_FormataCEP(ByVal pCEP As Object) As String
            Dim s As String = fDigitos(pCEP)
            If s.Length = 0 OrElse s.Length > 8 Then Return Trim(CStr(pCEP & ""))
            s = s.PadLeft(8, "0"c)
            Return s.Substring(0, 5) & "-" & s.Substring(5, 3)
        End Function

        ''' <summary>True when pTexto is a registration number: digits only, 0 (no range) to 2147483647.</summary>
        Public Function CR_fValidaMatricula(ByVal pTexto As Object) As Boolean
            Dim s As String = Trim(CStr(pTexto & ""))
            If s = "" OrElse s.Length > 10 Then Return False
            For Each c As Char In s
                If Not Char.IsDigit(c) Then Return False
            Next
            Dim n As Long = CLng(s)
            Return n >= 0 AndAlso n <= Integer.MaxValue
        End Function

        Private Shared Function fDigitos(ByVal pValor As Object) As String
            Dim sb As New StringBuilder
            For Each c As Char In CStr(pValor & "")
                If Char.IsDigit(c) Then sb.Append(c)
            Next
            Return sb.ToString()
        End Function
#End Region

#Region "Calendar and pay period"
        ''' <summary>
        ''' 0 (valid) or 1 (invalid) for a pay period typed as mm/yyyy, mmyyyy, yyyy/mm or yyyymm.
        ''' </summary>
        Public Function CR_fValidaCompetencia(ByVal pCompetencia As Object) As CRLib80.crEnumValCompetencia
            Dim iAno, iMes As Integer
            If fCompetencia(pCompetencia, iAno, iMes) Then Return CRLib80.crEnumValCompetencia.crOK
            Return CRLib80.crEnumValCompetencia.COMP_INVALIDA
        End Function

        ''' <summary>The first day of a pay period (mm/yyyy, mmyyyy, yyyymm...) as dd/mm/yyyy; "" when it is not valid.</summary>
        Public Function CR_fExtendCompetencia(ByVal pCompetencia As Object) As String
            Dim iAno, iMes As Integer
            If Not fCompetencia(pCompetencia, iAno, iMes) Then Return ""
            Return "01/" & iMes.ToString("00") & "/" & iAno.ToString("0000")
        End Function

        Private Shared Function fCompetencia(ByVal pValor As Object, ByRef pAno As Integer, ByRef pMes As Integer) As Boolean
            Dim s As String = fDigitos(pValor)
            If s.Length <> 6 Then Return False
            Dim a As Integer = CInt(s.Substring(0, 2)), b As Integer = CInt(s.Substring(2, 4))
            If a >= 1 AndAlso a <= 12 AndAlso b >= 1900 AndAlso b <= 2999 Then
                pMes = a : pAno = b
                Return True
            End If
            a = CInt(s.Substring(0, 4)) : b = CInt(s.Substring(4, 2))
            If a >= 1900 AndAlso a <= 2999 AndAlso b >= 1 AndAlso b <= 12 Then
                pAno = a : pMes = b
                Return True
            End If
            Return False
        End Function

        ''' <summary>Last day of month pMes of year pAno.</summary>
        Public Function CR_fUltimoDiaMes(ByVal pMes As Integer, ByVal pAno As Integer) As Short
            Return CShort(Date.DaysInMonth(pAno, pMes))
        End Function

        ''' <summary>Name of weekday pDia (1 = Sunday ... 7 = Saturday).</summary>
        Public Function CR_fDiaDaSemana(ByVal pDia As Integer) As String
            Dim nomes As String() = {"Domingo", "Segunda-feira", "Terça-feira", "Quarta-feira", "Quinta-feira", "Sexta-feira", "Sábado"}
            If pDia < 1 OrElse pDia > 7 Then Return ""
            Return nomes(pDia - 1)
        End Function

        ''' <summary>Name of month pMes (1-12), abbreviated to three letters with pAbreviado.</summary>
        Public Function CR_fNomeDoMes(ByVal pMes As Integer, Optional ByVal pAbreviado As Boolean = False) As String
            Dim nomes As String() = {"Janeiro", "Fevereiro", "Março", "Abril", "Maio", "Junho", "Julho", "Agosto", "Setembro", "Outubro", "Novembro", "Dezembro"}
            If pMes < 1 OrElse pMes > 12 Then Return ""
            Return If(pAbreviado, nomes(pMes - 1).Substring(0, 3), nomes(pMes - 1))
        End Function
#End Region

#Region "Arithmetic"
        ''' <summary>pValor cut (not rounded) to pCasas decimal places.</summary>
        Public Function CR_fTrunca(ByVal pValor As Double, ByVal pCasas As Integer) As Double
            If pCasas < 0 Then pCasas = 0
            If Math.Abs(pValor) >= 7.9E+27 / Math.Pow(10, pCasas) Then Return pValor
            Dim fator As Decimal = CDec(Math.Pow(10, pCasas))
            Return CDbl(Decimal.Truncate(CDec(pValor) * fator) / fator)
        End Function

        ''' <summary>Hours written as h.mm (minutes after the point) to hundredths of an hour: 1.30 gives 1.5.</summary>
        Public Function CR_fConvMinParaCents(ByVal pValor As Double) As Double
            Dim dValor As Decimal = Math.Abs(CDec(pValor))
            Dim dHoras As Decimal = Decimal.Truncate(dValor)
            Dim dMinutos As Decimal = Math.Round((dValor - dHoras) * 100D, 0)
            Dim r As Decimal = dHoras + Math.Round(dMinutos / 60D, 2)
            Return CDbl(If(pValor < 0, -r, r))
        End Function
#End Region

#Region "Amount in words"
        ''' <summary>
        ''' An amount (text such as "1.234,56" or a number) in Portuguese words, with currency
        ''' names pPlural / pSingular and centavos ("mil duzentos e trinta Reais e cinco centavos").
        ''' </summary>
        Public Function CR_fExtenso(ByVal pValor As Object, ByVal pPlural As String, ByVal pSingular As String) As String
            Dim v As Decimal = Math.Round(CDec(Math.Abs(CR_fFormataValor(pValor))), 2)
            Dim inteiro As Long = CLng(Decimal.Truncate(v))
            Dim centavos As Integer = CInt((v - inteiro) * 100D)
            Dim partes As New List(Of String)
            If inteiro > 0 Then
                Dim s As String = fExtensoInteiro(inteiro)
                If inteiro = 1 Then
                    s &= " " & pSingular
                ElseIf inteiro >= 1000000 AndAlso inteiro Mod 1000000 = 0 Then
                    s &= " de " & pPlural
                Else
                    s &= " " & pPlural
                End If
                partes.Add(s)
            End If
            If centavos > 0 Then partes.Add(fExtensoInteiro(centavos) & If(centavos = 1, " centavo", " centavos"))
            If partes.Count = 0 Then Return "zero " & pPlural
            Return String.Join(" e ", partes.ToArray())
        End Function

        Private Shared Function fExtensoInteiro(ByVal n As Long) As String
            Dim escalasSing As String() = {"", "mil", "milhão", "bilhão", "trilhão"}
            Dim escalasPlur As String() = {"", "mil", "milhões", "bilhões", "trilhões"}
            Dim grupos As New List(Of Integer)
            Dim x As Long = n
            Do While x > 0
                grupos.Add(CInt(x Mod 1000))
                x \= 1000
            Loop
            Dim iUltimo As Integer = 0
            Do While iUltimo < grupos.Count - 1 AndAlso grupos(iUltimo) = 0
                iUltimo += 1
            Loop
            Dim sb As New StringBuilder
            For g As Integer = grupos.Count - 1 To 0 Step -1
                Dim v As Integer = grupos(g)
                If v = 0 Then Continue For
                Dim s As String
                If g = 1 AndAlso v = 1 Then
                    s = "mil"
                Else
                    s = fExtensoCentena(v)
                    If g > 0 Then s &= " " & If(v = 1, escalasSing(g), escalasPlur(g))
                End If
                If sb.Length > 0 Then
                    ' "e" before the last group when it is below 100 or a round hundred.
                    sb.Append(If(g = iUltimo AndAlso (v < 100 OrElse v Mod 100 = 0), " e ", " "))
                End If
                sb.Append(s)
            Next
            Return sb.ToString()
        End Function

        Private Shared Function fExtensoCentena(ByVal v As Integer) As String
            Dim unidades As String() = {"", "um", "dois", "três", "quatro", "cinco", "seis", "sete", "oito", "nove", "dez", "onze", "doze", "treze", "quatorze", "quinze", "dezesseis", "dezessete", "dezoito", "dezenove"}
            Dim dezenas As String() = {"", "", "vinte", "trinta", "quarenta", "cinquenta", "sessenta", "setenta", "oitenta", "noventa"}
            Dim centenas As String() = {"", "cento", "duzentos", "trezentos", "quatrocentos", "quinhentos", "seiscentos", "setecentos", "oitocentos", "novecentos"}
            If v = 100 Then Return "cem"
            Dim l As New List(Of String)
            If v >= 100 Then l.Add(centenas(v \ 100))
            Dim r As Integer = v Mod 100
            If r >= 20 Then
                l.Add(dezenas(r \ 10))
                If r Mod 10 > 0 Then l.Add(unidades(r Mod 10))
            ElseIf r > 0 Then
                l.Add(unidades(r))
            End If
            Return String.Join(" e ", l.ToArray())
        End Function
#End Region

    End Class

End Namespace

' Part 2: the start-up and company functions of the
' module (connection, licence check, boot, company list and company start, selected payroll,
' report and help file names, customisations) and the lookup object oModObj with its class
' CR77ModObj. The licence and key checks always refuse: no key is made and no setting passes
' them. Lookups run their SQL on HSIS.BDConexao against the tables the program itself uses.
Namespace Global.CR77Lib

    ''' <summary>
    ''' SQL with positional ? markers, run on the session connection (HSIS.BDConexao) or on a
    ''' given one, and the conversions the lookups share.
    ''' </summary>
    Friend NotInheritable Class CRConsultaBD

        Private Sub New()
        End Sub

        Friend Shared ReadOnly Property Conexao As ADODB.Connection
            Get
                Return CR77LibLogin.HSIS.BDConexao
            End Get
        End Property

        ''' <summary>Builds a Command whose ? markers take the values in order.</summary>
        Friend Shared Function Comando(ByVal cn As ADODB.Connection, ByVal sql As String, ByVal valores() As Object) As ADODB.Command
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = cn
            cmd.CommandText = sql
            If valores IsNot Nothing Then
                For Each v As Object In valores
                    Dim tipo As ADODB.DataTypeEnum = ADODB.DataTypeEnum.adVarChar
                    If TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Byte Then tipo = ADODB.DataTypeEnum.adInteger
                    cmd.Parameters.Append(cmd.CreateParameter("", tipo, ADODB.ParameterDirectionEnum.adParamInput, 0, ValorParametro(v)))
                Next
            End If
            Return cmd
        End Function

        Private Shared Function ValorParametro(ByVal v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            If TypeOf v Is Single OrElse TypeOf v Is Decimal Then Return CDbl(v)
            If TypeOf v Is Long Then Return CLng(v)
            Return v
        End Function

        Friend Shared Function Abre(ByVal sql As String, ByVal ParamArray valores() As Object) As ADODB.Recordset
            Return Comando(Conexao, sql, valores).Execute()
        End Function

        Friend Shared Function AbreEm(ByVal cn As ADODB.Connection, ByVal sql As String, ByVal ParamArray valores() As Object) As ADODB.Recordset
            Return Comando(cn, sql, valores).Execute()
        End Function

        ''' <summary>Runs an INSERT/UPDATE/DELETE and gives the number of rows it touched.</summary>
        Friend Shared Function Executa(ByVal sql As String, ByVal ParamArray valores() As Object) As Integer
            Return ExecutaEm(Conexao, sql, valores)
        End Function

        Friend Shared Function ExecutaEm(ByVal cn As ADODB.Connection, ByVal sql As String, ByVal ParamArray valores() As Object) As Integer
            Dim n As Object = 0
            Comando(cn, sql, valores).Execute(n)
            If n Is Nothing OrElse IsDBNull(n) Then Return 0
            Return CInt(n)
        End Function

        ''' <summary>First column of the first row; Nothing when there is no row or the value is NULL.</summary>
        Friend Shared Function Primeiro(ByVal sql As String, ByVal ParamArray valores() As Object) As Object
            Return PrimeiroEm(Conexao, sql, valores)
        End Function

        Friend Shared Function PrimeiroEm(ByVal cn As ADODB.Connection, ByVal sql As String, ByVal ParamArray valores() As Object) As Object
            Dim rs As ADODB.Recordset = Comando(cn, sql, valores).Execute()
            Dim v As Object = Nothing
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                If Not rs.EOF Then v = rs.Fields(0).Value
                rs.Close()
            End If
            If v IsNot Nothing AndAlso IsDBNull(v) Then v = Nothing
            Return v
        End Function

        ''' <summary>First column of the first row as trimmed text; "" when absent or NULL.</summary>
        Friend Shared Function Texto(ByVal sql As String, ByVal ParamArray valores() As Object) As String
            Dim v As Object = PrimeiroEm(Conexao, sql, valores)
            If v Is Nothing Then Return ""
            If TypeOf v Is Date Then Return CDate(v).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            Return Trim(CStr(v))
        End Function

        Friend Shared Function Existe(ByVal sql As String, ByVal ParamArray valores() As Object) As Boolean
            Dim rs As ADODB.Recordset = Comando(Conexao, sql, valores).Execute()
            Dim achou As Boolean = False
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then
                achou = Not rs.EOF
                rs.Close()
            End If
            Return achou
        End Function

        Friend Shared Function Numero(ByVal v As Object) As Double
            If v Is Nothing OrElse IsDBNull(v) Then Return 0
            If TypeOf v Is String Then
                Dim d As Double
                If Double.TryParse(CStr(v).Trim(), NumberStyles.Any, CultureInfo.InvariantCulture, d) Then Return d
                If Double.TryParse(CStr(v).Trim(), NumberStyles.Any, New CultureInfo("pt-BR"), d) Then Return d
                Return 0
            End If
            Return CDbl(v)
        End Function

        Friend Shared Function Campo(ByVal rs As ADODB.Recordset, ByVal nome As String) As String
            Dim v As Object = rs.Fields(nome).Value
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If TypeOf v Is Date Then Return CDate(v).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            Return Trim(CStr(v))
        End Function

        ''' <summary>
        ''' A date from a Date or from text as the forms give it (dd/mm/yyyy, also yyyy-mm-dd);
        ''' Nothing when it is not a date.
        ''' </summary>
        Friend Shared Function ParaData(ByVal v As Object) As Date?
            If v Is Nothing OrElse IsDBNull(v) Then Return Nothing
            If TypeOf v Is Date Then
                If CDate(v) = Date.MinValue Then Return Nothing
                Return CDate(v).Date
            End If
            Dim s As String = Trim(CStr(v))
            If s = "" OrElse s.Replace("/", "").Replace("_", "").Trim() = "" Then Return Nothing
            Dim d As Date
            Dim formatos() As String = {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yy", "d/M/yy", "yyyy-MM-dd", "dd/MM/yyyy HH:mm:ss", "d/M/yyyy HH:mm:ss", "yyyy-MM-dd HH:mm:ss"}
            If Date.TryParseExact(s, formatos, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d.Date
            ' A Date turned into text by CStr follows the current culture.
            If Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d.Date
            If Date.TryParse(s, New CultureInfo("pt-BR"), DateTimeStyles.AllowWhiteSpaces, d) Then Return d.Date
            Return Nothing
        End Function

        Friend Shared Function TextoData(ByVal d As Date?) As String
            If Not d.HasValue Then Return ""
            Return d.Value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A table or column name as given, or "" when it holds anything but letters, digits and _.</summary>
        Friend Shared Function Identificador(ByVal nome As String) As String
            Dim s As String = Trim("" & nome)
            If s = "" Then Return ""
            For Each c As Char In s
                If Not (Char.IsLetterOrDigit(c) OrElse c = "_"c) Then Return ""
            Next
            Return s
        End Function

        ''' <summary>Clears a VB6 combo or list box (or another control with Clear).</summary>
        Friend Shared Sub ListaLimpa(ByVal pLista As Object)
            If TypeOf pLista Is VBLibrary.VB6ComboBox Then
                DirectCast(pLista, VBLibrary.VB6ComboBox).Clear()
            ElseIf TypeOf pLista Is VBLibrary.VB6ListBox Then
                DirectCast(pLista, VBLibrary.VB6ListBox).Clear()
            Else
                pLista.Clear()
            End If
        End Sub

        ''' <summary>Adds an item to a VB6 combo or list box, with its ItemData when given.</summary>
        Friend Shared Sub ListaAdiciona(ByVal pLista As Object, ByVal pTexto As String, Optional ByVal pDado As Integer? = Nothing)
            If TypeOf pLista Is VBLibrary.VB6ComboBox Then
                Dim cb As VBLibrary.VB6ComboBox = DirectCast(pLista, VBLibrary.VB6ComboBox)
                cb.AddItem(pTexto)
                If pDado.HasValue Then cb.ItemData(cb.NewIndex) = pDado.Value
            ElseIf TypeOf pLista Is VBLibrary.VB6ListBox Then
                Dim lb As VBLibrary.VB6ListBox = DirectCast(pLista, VBLibrary.VB6ListBox)
                lb.AddItem(pTexto)
                If pDado.HasValue Then lb.ItemData(lb.NewIndex) = pDado.Value
            Else
                pLista.AddItem(pTexto)
                If pDado.HasValue Then
                    Dim i As Integer = pLista.NewIndex
                    Dim dados As Object = pLista.ItemData
                    dados(i) = pDado.Value
                End If
            End If
        End Sub

        ''' <summary>The folder of the program (where Lantalia.ini lies).</summary>
        Friend Shared ReadOnly Property PastaPrograma As String
            Get
                Return AppDomain.CurrentDomain.BaseDirectory
            End Get
        End Property

    End Class

    ''' <summary>One entry of the module table read by CR_vModulo.</summary>
    Public Class CR77InfoModulo
        Public NroModulo As Integer
        Public Nome As String = ""
        Public Sigla As String = ""
    End Class

    ''' <summary>
    ''' Start-up and company functions of CR77Lib, and the lookup objects oModObj and oFAD.
    ''' </summary>
    Public Module CR77LibInicio

        ''' <summary>Lookup functions ("model objects") used by the forms and data classes.</summary>
        Public oModObj As New CR77ModObj

        ''' <summary>Data-access functions: parameters, module options, accumulations.</summary>
        Public oFAD As New CRLibFAD80.CRFncAccessoDados

        ''' <summary>Style flags for oErr.CR_ExibeErros and the answer that means "ignore".</summary>
        Public Const crErrResume As Integer = MsgBoxStyle.AbortRetryIgnore
        Public Const crErrIdIgnorar As Integer = MsgBoxStyle.DefaultButton3
        Public Const crErrIgnorar As Short = MsgBoxResult.Ignore

        ' Customer key as fetched from the maker; it stays empty because there is no key server.
        Private mChaveCliente As String = ""
        Private mChaveVerificada As Boolean = False
        ' Help file chosen by CR_f76SetCaminhoAjuda.
        Private mCaminhoAjuda As String = ""
        ' Left positions remembered by CR_s77SetLeftPos, per form name.
        Private ReadOnly mPosicoes As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        ' Customisation menu items added by CR_f77CarregaCustomizacoes.
        Private ReadOnly mItensCustom As New List(Of ToolStripItem)
        ' Forms whose F1 key was joined to the help file by setaHelpContextID.
        Private ReadOnly mFormsAjuda As New List(Of Form)

        '------------------------------------------------------------------------------------
        ' Connection, licence and boot
        '------------------------------------------------------------------------------------

        ''' <summary>
        ''' Opens HSIS.BDConexao with the connection string that CR_f77BuscaConfiguracao built
        ''' from the settings. False (with the reason shown) stops the start.
        ''' </summary>
        Public Function CR_f77AbreConexao(Optional ByVal pTentativas As Integer = 0, Optional ByVal pSilencioso As Boolean = False, Optional ByVal pTimeout As Integer = 0, Optional ByVal pReabre As Boolean = False, Optional ByVal pUsuario As String = "", Optional ByVal pSenha As String = "") As Boolean
            Dim sCnx As String = "" & CR77LibLogin.HSIS.BDCnxString
            If Trim(sCnx) = "" Then
                If Not pSilencioso Then MsgBox6("A configuração da conexão com o banco de dados não foi lida (Lantalia.ini, seção [Conexao]).", MsgBoxStyle.Critical, "Conexão")
                Return False
            End If
            Dim nTentativas As Integer = Math.Max(1, pTentativas)
            Dim sErro As String = ""
            For i As Integer = 1 To nTentativas
                Try
                    Dim cn As ADODB.Connection = Nothing
                    If Not pReabre Then
                        Try
                            cn = CR77LibLogin.HSIS.BDConexao
                        Catch
                            cn = Nothing
                        End Try
                    End If
                    If cn IsNot Nothing AndAlso cn.State = ADODB.ObjectStateEnum.adStateOpen Then Return True
                    cn = New ADODB.Connection
                    If pTimeout > 0 Then cn.CommandTimeout = pTimeout
                    cn.Open(sCnx, pUsuario, pSenha)
                    CR77LibLogin.HSIS.BDConexao = cn
                    Return True
                Catch ex As Exception
                    sErro = ex.Message
                End Try
            Next
            If Not pSilencioso Then MsgBox6("Não foi possível conectar ao banco de dados." & vbCrLf & sErro, MsgBoxStyle.Critical, "Conexão")
            Return False
        End Function

        ''' <summary>
        ''' The licence check. The maker's licence server and the customer's encrypted key are
        ''' not part of this program, so the check always refuses and says why.
        ''' </summary>
        Public Function CR_f77VerificaLicenca(ByVal pNroModulo As Integer, ByVal pModo As Integer) As Boolean
            fBuscaChaveClienteNaMitadex()
            fVerificaChaveCripto()
            Dim nModulo As Integer = If(pNroModulo <> 0, pNroModulo, CInt(Val("" & CR77LibLogin.HSIS.NroModulo)))
            Dim sMsg As String = "Licença de uso não confirmada para o módulo " & CR_vModulo(nModulo).Nome & "." & vbCrLf
            If mChaveCliente = "" Then
                sMsg &= "A chave do cliente não foi obtida: não há acesso ao servidor de licenças do fabricante."
            ElseIf Not mChaveVerificada Then
                sMsg &= "A chave criptografada do cliente não pôde ser validada."
            End If
            MsgBox6(sMsg, MsgBoxStyle.Critical, "Licença")
            Return False
        End Function

        ''' <summary>
        ''' Fetches the customer key from the maker. There is no key server: the key stays empty,
        ''' and the licence version shown is the program's own version.
        ''' </summary>
        Public Sub fBuscaChaveClienteNaMitadex()
            mChaveCliente = ""
            mChaveVerificada = False
            gVersaoLicenca = "" & CR77LibLogin.HSIS.VERSAO
        End Sub

        ''' <summary>
        ''' Verifies the encrypted customer key. Without a key from the maker the verification
        ''' fails, so the key is never taken as valid.
        ''' </summary>
        Public Sub fVerificaChaveCripto()
            mChaveVerificada = False
            If mChaveCliente = "" Then Exit Sub
            ' A key would have to decrypt to the customer id and module; none is ever issued.
            mChaveVerificada = False
        End Sub

        ''' <summary>
        ''' Prepares the session after login: the connection must be open and a user logged in.
        ''' Loads the installation state (registration numbering) and resets the counters.
        ''' </summary>
        Public Function CR_f77BootUp() As Boolean
            Dim cn As ADODB.Connection = Nothing
            Try
                cn = CRConsultaBD.Conexao
            Catch
                cn = Nothing
            End Try
            If cn Is Nothing OrElse cn.State <> ADODB.ObjectStateEnum.adStateOpen Then
                MsgBox6("A conexão com o banco de dados não está aberta.", MsgBoxStyle.Critical, "Inicialização")
                Return False
            End If
            If Trim("" & CR77LibLogin.HSIS.UsrNome) = "" Then
                MsgBox6("Nenhum usuário identificado.", MsgBoxStyle.Critical, "Inicialização")
                Return False
            End If
            Try
                Dim sNum As String = ""
                If oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.GLOBAL, "", 0, 1, sNum) Then
                    P_InsNumMatr = CInt(Val(sNum))
                Else
                    P_InsNumMatr = 0
                End If
                I_ProcGeracaoAtivo = 0
                oModObj.CR_NroWSAtual = "" & CR77LibLogin.HSIS.NroEstacao
                oModObj.CR_CodEmpresa = "" & CR77LibLogin.HSIS.CodEmpresa
            Catch ex As Exception
                MsgBox6("Erro na inicialização do sistema: " & ex.Message, MsgBoxStyle.Critical, "Inicialização")
                Return False
            End Try
            Return True
        End Function

        ''' <summary>
        ''' Initialises the module: refuses a second copy running on the station and a closed
        ''' connection. pComando is the command line (already read by Main).
        ''' </summary>
        Public Function CR_f77Inicializa(ByVal pPrevInstance As Object, ByVal pComando As String, ByVal pNroModulo As Object) As Boolean
            Dim oMod As CR77InfoModulo = CR_vModulo(pNroModulo)
            If CBool(pPrevInstance) Then
                MsgBox6("O módulo " & oMod.Nome & " já está em execução nesta estação!", MsgBoxStyle.Critical, "Inicialização")
                Return False
            End If
            Dim cn As ADODB.Connection = Nothing
            Try
                cn = CRConsultaBD.Conexao
            Catch
                cn = Nothing
            End Try
            If cn Is Nothing OrElse cn.State <> ADODB.ObjectStateEnum.adStateOpen Then
                MsgBox6("O módulo " & oMod.Nome & " não tem conexão com o banco de dados.", MsgBoxStyle.Critical, "Inicialização")
                Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' Looks for a program update. There is no update server: the answer compares the
        ''' running version with the one registered in SIS_VERSAO_PROGRAMA. 0 = up to date,
        ''' 1 = a newer version is registered but cannot be fetched (both let the module go on).
        ''' </summary>
        Public Function CR_f77VerificaAtualizacao() As Short
            Try
                Dim sPrograma As String = System.Reflection.Assembly.GetEntryAssembly()?.GetName().Name
                If String.IsNullOrEmpty(sPrograma) Then sPrograma = "Lantalia"
                Dim sVersaoBD As String = CRConsultaBD.Texto("SELECT vpgVersao FROM SIS_VERSAO_PROGRAMA WHERE vpgNomePrograma = ? OR vpgNomePrograma = ?", sPrograma, sPrograma & ".exe")
                If sVersaoBD = "" Then Return 0
                If ComparaVersao(sVersaoBD, "" & CR77LibLogin.HSIS.VERSAO) > 0 Then Return 1
                Return 0
            Catch
                Return 0
            End Try
        End Function

        Private Function ComparaVersao(ByVal a As String, ByVal b As String) As Integer
            Dim pa() As String = a.Split("."c), pb() As String = b.Split("."c)
            For i As Integer = 0 To Math.Max(pa.Length, pb.Length) - 1
                Dim na As Double = If(i < pa.Length, Val(pa(i)), 0)
                Dim nb As Double = If(i < pb.Length, Val(pb(i)), 0)
                If na > nb Then Return 1
                If na < nb Then Return -1
            Next
            Return 0
        End Function

        ''' <summary>
        ''' The module table (SIS_MODULO): CR_vModulo(n).Nome is the name of module n. A module
        ''' missing from the table is named by its number.
        ''' </summary>
        Public Function CR_vModulo(ByVal pNroModulo As Object) As CR77InfoModulo
            Dim oMod As New CR77InfoModulo
            oMod.NroModulo = CInt(Val("" & pNroModulo))
            oMod.Nome = "Módulo " & oMod.NroModulo
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT modNome, modSigla FROM SIS_MODULO WHERE modNroModulo = ?", oMod.NroModulo)
                If Not rs.EOF Then
                    If CRConsultaBD.Campo(rs, "modNome") <> "" Then oMod.Nome = CRConsultaBD.Campo(rs, "modNome")
                    oMod.Sigla = CRConsultaBD.Campo(rs, "modSigla")
                End If
                rs.Close()
            Catch
            End Try
            Return oMod
        End Function

        '------------------------------------------------------------------------------------
        ' Company
        '------------------------------------------------------------------------------------

        ''' <summary>
        ''' Fills the MDI form's company combo (cbEmpresa) with the companies of the user's
        ''' profiles, as "code - name". False when the user has no company.
        ''' </summary>
        Public Function CR_f76CarregaEmpresasUsuario() As Boolean
            Dim cb As Object = Nothing
            Try
                Dim fMDI As Object = CR77LibView.FMDI
                cb = fMDI.cbEmpresa
            Catch
                cb = Nothing
            End Try
            If cb Is Nothing Then Return False
            Dim n As Integer = 0
            Try
                CRConsultaBD.ListaLimpa(cb)
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre(
                    "SELECT DISTINCT E.empCodEmpresa, E.empRazaoSocial" &
                    " FROM SIS_USUARIO_PERFIL UP" &
                    " INNER JOIN SIS_PERFIL_EMPRESA PE ON PE.CodPerfil = UP.CodPerfil" &
                    " INNER JOIN EMPRESA E ON E.empCodEmpresa = PE.CodEmpresa" &
                    " WHERE UP.CodUsuario = ?" &
                    " ORDER BY E.empCodEmpresa", UCase(Trim("" & CR77LibLogin.HSIS.UsrNome)))
                Do While Not rs.EOF
                    CRConsultaBD.ListaAdiciona(cb, CRConsultaBD.Campo(rs, "empCodEmpresa") & " - " & CRConsultaBD.Campo(rs, "empRazaoSocial"))
                    n += 1
                    rs.MoveNext()
                Loop
                rs.Close()
            Catch ex As Exception
                MsgBox6("Erro ao carregar as empresas do usuário: " & ex.Message, MsgBoxStyle.Critical, "Empresas")
                Return False
            End Try
            If n = 0 Then
                MsgBox6("Nenhuma empresa está liberada para o perfil do usuário " & CR77LibLogin.HSIS.UsrNome & "!", MsgBoxStyle.Critical, "Empresas")
                Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' Opens the company in HSIS.CodEmpresa: it must be in the user's profile, registered in
        ''' EMPRESA and have an enabled branch. Fills HSIS.NomeEmpresa, the companies whose tables
        ''' apply (P_Emp*, from EMPRESA_DESCRITOR; the company itself where none is set), the
        ''' first branch (I_iNroFilial) and the registration numbering (company parameter 1,
        ''' else installation parameter 1).
        ''' </summary>
        Public Function CR_f77IniciaEmpresa() As Boolean
            Dim sEmp As String = Trim("" & CR77LibLogin.HSIS.CodEmpresa)
            If sEmp = "" Then Return False
            Try
                If Not CRConsultaBD.Existe("SELECT PE.CodEmpresa FROM SIS_USUARIO_PERFIL UP INNER JOIN SIS_PERFIL_EMPRESA PE ON PE.CodPerfil = UP.CodPerfil WHERE UP.CodUsuario = ? AND PE.CodEmpresa = ?", UCase(Trim("" & CR77LibLogin.HSIS.UsrNome)), sEmp) Then
                    MsgBox6("A empresa " & sEmp & " não está liberada para o usuário " & CR77LibLogin.HSIS.UsrNome & "!", MsgBoxStyle.Critical, "Empresa")
                    Return False
                End If

                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT empRazaoSocial FROM EMPRESA WHERE empCodEmpresa = ?", sEmp)
                If rs.EOF Then
                    rs.Close()
                    MsgBox6("A empresa " & sEmp & " não está cadastrada!", MsgBoxStyle.Critical, "Empresa")
                    Return False
                End If
                Dim sNome As String = CRConsultaBD.Campo(rs, "empRazaoSocial")
                rs.Close()
                If sNome <> "" Then CR77LibLogin.HSIS.NomeEmpresa = sNome

                Dim oFil As Object = CRConsultaBD.Primeiro("SELECT MIN(filNroFilial) FROM FILIAL WHERE filCodEmpresa = ? AND (filHabilitado = 0 OR filHabilitado IS NULL)", sEmp)
                If oFil Is Nothing Then
                    MsgBox6("A empresa " & sEmp & " não tem filial habilitada!", MsgBoxStyle.Critical, "Empresa")
                    Return False
                End If
                I_iNroFilial = CShort(oFil)

                ' Companies whose tables apply to this one.
                Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                rs = CRConsultaBD.Abre("SELECT * FROM EMPRESA_DESCRITOR WHERE dcrCodEmpresa = ?", sEmp)
                If Not rs.EOF Then
                    For i As Integer = 0 To rs.Fields.Count - 1
                        Dim v As Object = rs.Fields(i).Value
                        d(rs.Fields(i).Name) = If(v Is Nothing OrElse IsDBNull(v), "", Trim(CStr(v)))
                    Next
                End If
                rs.Close()
                Dim fEmp = Function(col As String) As String
                               Dim s As String = ""
                               If d.TryGetValue(col, s) AndAlso s <> "" Then Return s
                               Return sEmp
                           End Function
                P_EmpRubrica = fEmp("dcrCodEmpRubrica")
                P_EmpTpFolha = fEmp("dcrCodEmpTpFolha")
                P_EmpLotac = fEmp("dcrCodEmpLotac")
                P_EmpCargo = fEmp("dcrCodEmpCargo")
                P_EmpHorar = fEmp("dcrCodEmpHorar")
                P_EmpCCusto = fEmp("dcrCodEmpCCusto")
                P_EmpBenef = fEmp("dcrCodEmpBenef")
                P_EmpPrest = fEmp("dcrCodEmpPrest")
                P_EmpPlnContbl = fEmp("dcrCodEmpPlnContbl")
                P_EmpTabSalar = fEmp("dcrCodEmpTabSalar")
                P_EmpEquip = fEmp("dcrCodEmpEquip")
                P_EmpExMed = fEmp("dcrCodEmpExMed")

                ' Registration numbering: company parameter 1, else installation parameter 1.
                Dim sNum As String = ""
                If Not oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.EMPRESA, sEmp, 0, 1, sNum) OrElse Trim(sNum) = "" Then
                    oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.GLOBAL, "", 0, 1, sNum)
                End If
                P_InsNumMatr = CInt(Val(sNum))

                oModObj.CR_CodEmpresa = sEmp
                oModObj.CR_CodEmpTabela = P_EmpRubrica
            Catch ex As Exception
                MsgBox6("Erro ao iniciar a empresa " & sEmp & ": " & ex.Message, MsgBoxStyle.Critical, "Empresa")
                Return False
            End Try
            Return True
        End Function

        '------------------------------------------------------------------------------------
        ' Selected payroll
        '------------------------------------------------------------------------------------

        ''' <summary>
        ''' Loads the payroll the user last selected in this company (SIS_PARAMCALC_USUARIO) into
        ''' the PC_* state, reading the payroll itself from PARAMCALC and its name and type from
        ''' TIPOFOLHA. True when a selection exists and its payroll is still registered.
        ''' </summary>
        Public Function CR_sGetIniParamCalc() As Boolean
            sLimpaParamCalc()
            Try
                Dim sEmp As String = Trim("" & CR77LibLogin.HSIS.CodEmpresa)
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT * FROM SIS_PARAMCALC_USUARIO WHERE pcuCodUsuario = ? AND pcuCodEmpresa = ?", UCase(Trim("" & CR77LibLogin.HSIS.UsrNome)), sEmp)
                If rs.EOF Then
                    rs.Close()
                    Return False
                End If
                Dim sFolha As String = CRConsultaBD.Campo(rs, "pcuCodFolha")
                Dim lCompet As Integer = CInt(Val(CRConsultaBD.Campo(rs, "pcuDataCompetencia")))
                Dim dIni As Date? = CRConsultaBD.ParaData(rs.Fields("pcuDtInicVigencia").Value)
                Dim iCarac As Short = CShort(Val(CRConsultaBD.Campo(rs, "pcuCaracFolha")))
                Dim sApr As String = CRConsultaBD.Campo(rs, "pcuTipoFolhaApr")
                Dim dIniOrig As Date? = CRConsultaBD.ParaData(rs.Fields("pcuDtInicVigOrig").Value)
                rs.Close()
                If Not dIni.HasValue Then Return False

                rs = CRConsultaBD.Abre("SELECT * FROM PARAMCALC WHERE pclCodEmpresa = ? AND pclCodFolha = ? AND pclDataCompetencia = ? AND pclDtInicVigencia = ? AND pclCaracFolha = ?", sEmp, sFolha, lCompet, dIni.Value, iCarac)
                If rs.EOF Then
                    rs.Close()
                    Return False
                End If
                PC_sTpFolha = sFolha
                PC_lCompetencia = lCompet
                PC_dDtIniVig = dIni.Value
                Dim dFim As Date? = CRConsultaBD.ParaData(rs.Fields("pclDtFimVigencia").Value)
                If dFim.HasValue Then PC_dDtFimVig = dFim.Value
                PC_iFolhaComplem = iCarac
                PC_dDtPagto = CRConsultaBD.TextoData(CRConsultaBD.ParaData(rs.Fields("pclDataPagto").Value))
                PC_iValidade = CInt(Val(CRConsultaBD.Campo(rs, "pclValidFolha")))
                rs.Close()

                PC_sTpFolApr = If(sApr <> "", sApr, sFolha)
                PC_sNomeFolha = oModObj.CR_fGetNomeFolha(P_EmpTpFolha, sFolha)
                PC_iTipoFlCalc = oModObj.CR_fGetTipoFolha(P_EmpTpFolha, sFolha)
                PC_fFolhaFechada = False
                If dIniOrig.HasValue Then
                    PC_dDtIniVigOrig = dIniOrig.Value
                    PC_lCompetOrig = dIniOrig.Value.Year * 100 + dIniOrig.Value.Month
                End If
                Return True
            Catch ex As Exception
                sLimpaParamCalc()
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Saves the payroll now selected (PC_*) as the user's selection in this company.
        ''' </summary>
        Public Sub CR_sSetIniParamCalc()
            Dim sUsr As String = UCase(Trim("" & CR77LibLogin.HSIS.UsrNome))
            Dim sEmp As String = Trim("" & CR77LibLogin.HSIS.CodEmpresa)
            Dim dIni As Date? = CRConsultaBD.ParaData(PC_dDtIniVig)
            Dim dIniOrig As Date? = CRConsultaBD.ParaData(PC_dDtIniVigOrig)
            Try
                CRConsultaBD.Executa("DELETE FROM SIS_PARAMCALC_USUARIO WHERE pcuCodUsuario = ? AND pcuCodEmpresa = ?", sUsr, sEmp)
                If Trim("" & PC_sTpFolha) = "" OrElse Not dIni.HasValue Then Exit Sub
                CRConsultaBD.Executa("INSERT INTO SIS_PARAMCALC_USUARIO (pcuCodUsuario, pcuCodEmpresa, pcuCodFolha, pcuDataCompetencia, pcuDtInicVigencia, pcuCaracFolha, pcuTipoFolhaApr, pcuDtInicVigOrig) VALUES (?, ?, ?, ?, ?, ?, ?, ?)",
                    sUsr, sEmp, Trim("" & PC_sTpFolha), CInt(Val("" & PC_lCompetencia)), dIni.Value, CInt(Val("" & PC_iFolhaComplem)), Trim("" & PC_sTpFolApr), If(dIniOrig.HasValue, CType(dIniOrig.Value, Object), DBNull.Value))
            Catch ex As Exception
                MsgBox6("Não foi possível gravar a folha selecionada: " & ex.Message, MsgBoxStyle.Exclamation, "Seleção de Folha")
            End Try
        End Sub

        Private Sub sLimpaParamCalc()
            PC_sTpFolha = ""
            PC_sNomeFolha = ""
            PC_lCompetencia = 0
            PC_lCompetOrig = 0
            PC_dDtIniVig = Nothing
            PC_dDtFimVig = Nothing
            PC_dDtIniVigOrig = Nothing
            PC_dDtFimVigOrig = Nothing
            PC_dDtPagto = ""
            PC_iFolhaComplem = 0
            PC_iTipoFlCalc = 0
            PC_iValidade = 0
            PC_sTpFolApr = ""
            PC_fFolhaFechada = False
        End Sub

        '------------------------------------------------------------------------------------
        ' Sheet characteristic
        '------------------------------------------------------------------------------------

        ''' <summary>
        ''' The label of a payroll characteristic for the payroll's calculation type: type 2
        ''' (collective) has 3 = Normal and 4 = Coletivas; the others 0 = Normal, 1 = Complementar.
        ''' </summary>
        Public Function CR_fCaracFolhaLit(ByVal pCarac As Object, ByVal pTipoFolha As Object) As String
            Dim iCarac As Integer = CInt(Val("" & pCarac))
            If CInt(Val("" & pTipoFolha)) = 2 Then
                Select Case iCarac
                    Case 3 : Return "Normal"
                    Case 4 : Return "Coletivas"
                End Select
            Else
                Select Case iCarac
                    Case 0 : Return "Normal"
                    Case 1 : Return "Complementar"
                End Select
            End If
            Return CStr(iCarac)
        End Function

        ''' <summary>The inverse of CR_fCaracFolhaLit (a bare number is taken as it is).</summary>
        Public Function CR_fCaracFolhaNum(ByVal pTexto As String, ByVal pTipoFolha As Object) As Short
            Dim s As String = UCase(Trim("" & pTexto))
            Dim fColetiva As Boolean = (CInt(Val("" & pTipoFolha)) = 2)
            If s <> "" AndAlso IsNumeric(s) Then Return CShort(Val(s))
            If s.StartsWith("NORMAL") OrElse s = "" Then Return CShort(If(fColetiva, 3, 0))
            If s.StartsWith("COLET") Then Return 4
            If s.StartsWith("COMPL") Then Return 1
            Return CShort(If(fColetiva, 3, 0))
        End Function

        '------------------------------------------------------------------------------------
        ' Report, help and image files
        '------------------------------------------------------------------------------------

        ''' <summary>
        ''' The full path of a report in the reports folder of the settings: a key ("rrexff") gets
        ''' ".rpt", a variant number above 0 is added to the key ("rrsgde" + 1 = "rrsgde1.rpt"),
        ''' and pNomeCompleto = True takes pChave as the file name itself.
        ''' </summary>
        Public Function CR_f76MontaNomeExterno(ByVal pChave As String, Optional ByVal pNomeCompleto As Boolean = False, Optional ByVal pVariante As Integer = 0) As String
            Dim sNome As String = Trim("" & pChave)
            If Not pNomeCompleto Then
                If pVariante > 0 Then sNome &= CStr(pVariante)
                If Path.GetExtension(sNome) = "" Then sNome &= ".rpt"
            End If
            Return Path.Combine(PastaRelatorios(), sNome)
        End Function

        Private Function PastaRelatorios() As String
            Dim sPasta As String = ""
            Try
                sPasta = Trim("" & CR_oRegConexao.PastaRelatorios)
            Catch
                sPasta = ""
            End Try
            If sPasta = "" Then sPasta = "Relatorios"
            If Not Path.IsPathRooted(sPasta) Then sPasta = Path.Combine(CRConsultaBD.PastaPrograma, sPasta)
            Return sPasta
        End Function

        ''' <summary>The full path of a help file: the program folder, or its Ajuda subfolder when the file is there.</summary>
        Public Function CR_f76SetCaminhoAjuda(ByVal pArquivo As String) As String
            Dim sArq As String = Path.GetFileName(Trim("" & pArquivo))
            Dim sSub As String = Path.Combine(Path.Combine(CRConsultaBD.PastaPrograma, "Ajuda"), sArq)
            If File.Exists(sSub) Then
                mCaminhoAjuda = sSub
            Else
                mCaminhoAjuda = Path.Combine(CRConsultaBD.PastaPrograma, sArq)
            End If
            Return mCaminhoAjuda
        End Function

        ''' <summary>
        ''' Gives the form (a VB6 form) a help context id derived from its name and joins its F1
        ''' key to that topic of the help file. Returns the id.
        ''' </summary>
        Public Function setaHelpContextID(ByVal pForm As Object) As Integer
            Dim frm As Form = TryCast(pForm, Form)
            If frm Is Nothing Then Return 0
            Dim sNome As String = UCase(frm.Name)
            If sNome = "" Then sNome = UCase(frm.GetType().Name)
            Dim id As Integer = 0
            For i As Integer = 0 To sNome.Length - 1
                id = (id * 31 + AscW(sNome(i))) Mod 900000
            Next
            id += 100000
            Dim vf As VBLibrary.VB6Form = TryCast(frm, VBLibrary.VB6Form)
            If vf IsNot Nothing Then vf.HelpContextID = id
            If Not mFormsAjuda.Contains(frm) Then
                mFormsAjuda.Add(frm)
                frm.KeyPreview = True
                AddHandler frm.KeyDown, AddressOf sTeclaAjuda
                AddHandler frm.FormClosed, Sub(s As Object, e As FormClosedEventArgs) mFormsAjuda.Remove(DirectCast(s, Form))
            End If
            Return id
        End Function

        Private Sub sTeclaAjuda(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode <> Keys.F1 Then Exit Sub
            Dim frm As Form = DirectCast(sender, Form)
            Dim sArq As String = If(mCaminhoAjuda <> "", mCaminhoAjuda, CR_f76SetCaminhoAjuda("CRRem77.chm"))
            If Not File.Exists(sArq) Then
                MsgBox6("Arquivo de ajuda não encontrado: " & sArq, MsgBoxStyle.Information, "Ajuda")
            Else
                Dim vf As VBLibrary.VB6Form = TryCast(frm, VBLibrary.VB6Form)
                Help.ShowHelp(frm, sArq, HelpNavigator.TopicId, CStr(If(vf IsNot Nothing, vf.HelpContextID, 0)))
            End If
            e.Handled = True
        End Sub

        ''' <summary>
        ''' Places a child form: on load (0) at the left position it had when last closed, or
        ''' centred across the MDI area the first time; on unload (1) remembers its position.
        ''' </summary>
        Public Sub CR_s77SetLeftPos(ByVal pForm As Object, ByVal pModo As Integer)
            Dim frm As Form = TryCast(pForm, Form)
            If frm Is Nothing Then Exit Sub
            Dim sChave As String = frm.GetType().Name
            If pModo = 1 Then
                mPosicoes(sChave) = frm.Left
                Exit Sub
            End If
            Dim iLeft As Integer
            If mPosicoes.TryGetValue(sChave, iLeft) Then
                frm.Left = iLeft
            Else
                Dim iLargura As Integer
                If frm.MdiParent IsNot Nothing Then
                    iLargura = frm.MdiParent.ClientSize.Width
                Else
                    iLargura = Screen.FromControl(frm).WorkingArea.Width
                End If
                frm.Left = Math.Max(0, (iLargura - frm.Width) \ 2)
            End If
        End Sub

        ''' <summary>
        ''' Sets the MDI background to the customer's image (Fundo_&lt;CustomID&gt;.jpg/.bmp/.png in
        ''' the program folder), else to Fundo.jpg/.bmp/.png, else to none.
        ''' </summary>
        Public Sub CR_s76SetaImgFundo(ByVal pCustomID As Object)
            Dim frm As Form = Nothing
            Try
                frm = TryCast(CR77LibView.FMDI, Form)
            Catch
                frm = Nothing
            End Try
            If frm Is Nothing Then Exit Sub
            Dim sArq As String = ""
            Dim sNomes As New List(Of String)
            If Trim("" & pCustomID) <> "" Then sNomes.Add("Fundo_" & Trim("" & pCustomID))
            sNomes.Add("Fundo")
            For Each sBase As String In sNomes
                For Each sExt As String In {".jpg", ".bmp", ".png"}
                    Dim s As String = Path.Combine(CRConsultaBD.PastaPrograma, sBase & sExt)
                    If sArq = "" AndAlso File.Exists(s) Then sArq = s
                Next
            Next
            Try
                If sArq = "" Then
                    frm.BackgroundImage = Nothing
                Else
                    Using img As Image = Image.FromFile(sArq)
                        frm.BackgroundImage = New Bitmap(img)
                    End Using
                    frm.BackgroundImageLayout = ImageLayout.Center
                End If
            Catch
                frm.BackgroundImage = Nothing
            End Try
        End Sub

        ''' <summary>Closes an open recordset (or disposes another object) and clears the reference.</summary>
        Public Sub CR_ReleaseObject(ByRef pObjeto As Object)
            Try
                Dim rs As ADODB.Recordset = TryCast(pObjeto, ADODB.Recordset)
                If rs IsNot Nothing Then
                    If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
                Else
                    Dim d As IDisposable = TryCast(pObjeto, IDisposable)
                    If d IsNot Nothing Then d.Dispose()
                End If
            Catch
            End Try
            pObjeto = Nothing
        End Sub

        '------------------------------------------------------------------------------------
        ' Customisations (custom menu)
        '------------------------------------------------------------------------------------

        ''' <summary>
        ''' Loads the customisations of this module and customer (SIS_CUSTOMIZACAO) as items of
        ''' the MDI form's Customização menu. Returns how many were loaded.
        ''' </summary>
        Public Function CR_f77CarregaCustomizacoes() As Short
            CR_s77FechaCustomizacoes()
            Dim mnu As ToolStripMenuItem = Nothing
            Try
                Dim fMDI As Object = CR77LibView.FMDI
                mnu = TryCast(fMDI.mnuCustom, ToolStripMenuItem)
            Catch
                mnu = Nothing
            End Try
            Dim n As Short = 0
            Try
                Dim nModulo As Integer = CInt(Val("" & CR77LibLogin.HSIS.NroModulo))
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT cusNroOpcao, cusDenominacao FROM SIS_CUSTOMIZACAO WHERE cusNroModulo = ? AND (cusCustomID = ? OR cusCustomID = '' OR cusCustomID IS NULL) ORDER BY cusNroOpcao", nModulo, Trim("" & CR77LibLogin.HSIS.CustomID))
                Do While Not rs.EOF
                    n += 1S
                    If mnu IsNot Nothing Then
                        Dim item As New ToolStripMenuItem(CRConsultaBD.Campo(rs, "cusDenominacao"))
                        item.Name = "mnuCustomOpc_Carregada" & n
                        item.Tag = CRConsultaBD.Campo(rs, "cusNroOpcao")
                        AddHandler item.Click, Sub(s As Object, e As EventArgs) CR_s77ExecutaCustomizacao(CR77LibLogin.HSIS.NroModulo, DirectCast(s, ToolStripItem).Tag)
                        mnu.DropDownItems.Add(item)
                        mItensCustom.Add(item)
                    End If
                    rs.MoveNext()
                Loop
                rs.Close()
            Catch
            End Try
            ' The designer's "<lista vazia>" item shows only while there is nothing to run.
            If mnu IsNot Nothing Then
                For Each it As ToolStripItem In mnu.DropDownItems
                    If Not mItensCustom.Contains(it) Then it.Visible = (n = 0)
                Next
            End If
            Return n
        End Function

        ''' <summary>Removes the customisation items from the menu (module exit).</summary>
        Public Sub CR_s77FechaCustomizacoes()
            For Each it As ToolStripItem In mItensCustom
                If it.Owner IsNot Nothing Then it.Owner.Items.Remove(it)
                it.Dispose()
            Next
            mItensCustom.Clear()
        End Sub

        ''' <summary>
        ''' Runs customisation pOpcao of module pModulo: the program in cusComando, found in the
        ''' installation folder (HSIS.DiretorioRoot) or the program folder.
        ''' </summary>
        Public Sub CR_s77ExecutaCustomizacao(ByVal pModulo As Object, ByVal pOpcao As Object)
            Dim sCmd As String = ""
            Dim sNome As String = ""
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT cusComando, cusDenominacao FROM SIS_CUSTOMIZACAO WHERE cusNroModulo = ? AND cusNroOpcao = ?", CInt(Val("" & pModulo)), CInt(Val("" & pOpcao)))
                If Not rs.EOF Then
                    sCmd = CRConsultaBD.Campo(rs, "cusComando")
                    sNome = CRConsultaBD.Campo(rs, "cusDenominacao")
                End If
                rs.Close()
            Catch ex As Exception
                MsgBox6("Erro ao ler a customização: " & ex.Message, MsgBoxStyle.Critical, "Customização")
                Exit Sub
            End Try
            If sCmd = "" Then
                MsgBox6("Customização " & pOpcao & " não cadastrada para o módulo " & pModulo & "!", MsgBoxStyle.Exclamation, "Customização")
                Exit Sub
            End If
            Dim sArq As String = sCmd, sArgs As String = ""
            If sCmd.StartsWith("""") Then
                Dim f As Integer = sCmd.IndexOf(""""c, 1)
                If f > 0 Then sArq = sCmd.Substring(1, f - 1) : sArgs = sCmd.Substring(f + 1).Trim()
            ElseIf sCmd.Contains(" ") Then
                sArq = sCmd.Substring(0, sCmd.IndexOf(" "c)) : sArgs = sCmd.Substring(sCmd.IndexOf(" "c) + 1).Trim()
            End If
            If Not Path.IsPathRooted(sArq) Then
                Dim sRaiz As String = Trim("" & CR77LibLogin.HSIS.DiretorioRoot)
                If sRaiz <> "" AndAlso File.Exists(Path.Combine(sRaiz, sArq)) Then
                    sArq = Path.Combine(sRaiz, sArq)
                Else
                    sArq = Path.Combine(CRConsultaBD.PastaPrograma, sArq)
                End If
            End If
            If Not File.Exists(sArq) Then
                MsgBox6("Programa da customização '" & sNome & "' não encontrado: " & sArq, MsgBoxStyle.Exclamation, "Customização")
                Exit Sub
            End If
            Try
                Process.Start(New ProcessStartInfo(sArq, sArgs) With {.UseShellExecute = False, .WorkingDirectory = Path.GetDirectoryName(sArq)})
            Catch ex As Exception
                MsgBox6("Não foi possível executar a customização '" & sNome & "': " & ex.Message, MsgBoxStyle.Critical, "Customização")
            End Try
        End Sub

        '------------------------------------------------------------------------------------
        ' Other module functions
        '------------------------------------------------------------------------------------

        ''' <summary>Asks to confirm closing the module; returns the Cancel flag (0 = close).</summary>
        Public Function CR_f76ConfirmaEncerramento() As Short
            Dim sNome As String = CR_vModulo(CR77LibLogin.HSIS.NroModulo).Nome
            If MsgBox6("Confirma o encerramento do módulo " & sNome & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Encerramento") = MsgBoxResult.Yes Then
                Return 0
            End If
            Return 1
        End Function

        ''' <summary>
        ''' Fills a TD_InfoCargo for a position of the position company (P_EmpCargo): name and CBO
        ''' (CES_CARGO), group and class (CES_CLASSE_CARGO), and the salary table in force for
        ''' the group (CES_TABSAL_VIGENCIA).
        ''' </summary>
        Friend Sub CR_f76GetInfoCargo(ByVal pCodCargo As String, ByRef pInfo As TD_InfoCargo)
            pInfo.Codigo = Trim("" & pCodCargo)
            pInfo.Nome = ""
            pInfo.Grupo = ""
            pInfo.Classe = ""
            pInfo.Nivel = 0
            pInfo.tabela = ""
            pInfo.Vigencia = ""
            pInfo.CodCBO = ""
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT Denominacao, CodCBO FROM CES_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", P_EmpCargo, pInfo.Codigo)
                If Not rs.EOF Then
                    pInfo.Nome = CRConsultaBD.Campo(rs, "Denominacao")
                    pInfo.CodCBO = CRConsultaBD.Campo(rs, "CodCBO")
                End If
                rs.Close()
                rs = CRConsultaBD.Abre("SELECT CodGrupo, CodClasse FROM CES_CLASSE_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", P_EmpCargo, pInfo.Codigo)
                If Not rs.EOF Then
                    pInfo.Grupo = CRConsultaBD.Campo(rs, "CodGrupo")
                    pInfo.Classe = CRConsultaBD.Campo(rs, "CodClasse")
                End If
                rs.Close()
                If pInfo.Grupo <> "" Then
                    Dim sTab As String = "", dVig As Object = Nothing
                    If oModObj.CR_fGetTabSalVigente(0, pInfo.Grupo, sTab, dVig, 0, "") Then
                        pInfo.tabela = sTab
                        pInfo.Vigencia = dVig
                    End If
                End If
            Catch
            End Try
        End Sub

        ''' <summary>True when the table exists in the database and, unless pColuna is "*", has that column.</summary>
        Public Function f77ExisteColunaTabela(ByVal pTabela As String, ByVal pColuna As String) As Boolean
            Return oModObj.CR_f77ExisteColunaTabela(pTabela, pColuna)
        End Function

        ''' <summary>
        ''' Closes the progress window that CR77LibView.CR_fSetProgresso opened and resets the
        ''' progress object, so the next process starts from zero.
        ''' </summary>
        Public Sub CR_sResetProgresso()
            CR77LibView.CR_fSetProgresso("", 0, "", "", 0)
            Try
                oProgresso.CR_Termina()
            Catch
            End Try
        End Sub

    End Module

    ''' <summary>
    ''' The class of CR77Lib.oModObj: lookups of names, codes, parameters and person data on
    ''' HSIS.BDConexao, with the company context they use (CR_CodEmpresa, CR_CodEmpTabela).
    ''' A lookup that finds nothing gives its "not found" value ("" / -1 / False / 0).
    ''' </summary>
    Public Class CR77ModObj

        Private mCodEmpresa As String = ""
        Private mCodEmpTabela As String = ""
        Private mTipoRestricao As Integer
        Private mNroWSAtual As String = ""
        Private mRetNomePessoa As String = ""
        Private mRetMatricula As String = ""
        Private mUltimoErro As String = ""

        Private Shared ReadOnly mDiasSemana() As String = {"Domingo", "Segunda-feira", "Terça-feira", "Quarta-feira", "Quinta-feira", "Sexta-feira", "Sábado"}

        '--------------------------------------------------------------------------------
        ' Context
        '--------------------------------------------------------------------------------

        ''' <summary>Restriction type (branch/department) of the user in the current company.</summary>
        Public Property CR_TipoRestricao As Integer
            Get
                Return mTipoRestricao
            End Get
            Set(ByVal value As Integer)
                mTipoRestricao = value
            End Set
        End Property

        ''' <summary>Company the lookups use when no company is passed (default: HSIS.CodEmpresa).</summary>
        Public Property CR_CodEmpresa As String
            Get
                Return Emp()
            End Get
            Set(ByVal value As String)
                mCodEmpresa = Trim("" & value)
            End Set
        End Property

        ''' <summary>Company of the pay-item tables for the next pay-item lookup (default: P_EmpRubrica).</summary>
        Public Property CR_CodEmpTabela As String
            Get
                If mCodEmpTabela <> "" Then Return mCodEmpTabela
                Return "" & P_EmpRubrica
            End Get
            Set(ByVal value As String)
                mCodEmpTabela = Trim("" & value)
            End Set
        End Property

        ''' <summary>Workstation number of the session.</summary>
        Public Property CR_NroWSAtual As String
            Get
                Return mNroWSAtual
            End Get
            Set(ByVal value As String)
                mNroWSAtual = Trim("" & value)
            End Set
        End Property

        ''' <summary>Name found by the last CR_fGetNomePessoa.</summary>
        Public ReadOnly Property CR_retNomePessoa As String
            Get
                Return mRetNomePessoa
            End Get
        End Property

        ''' <summary>Registration number found by the last CR_fGetNomePessoa.</summary>
        Public ReadOnly Property CR_retMatricula As String
            Get
                Return mRetMatricula
            End Get
        End Property

        Private Function Emp() As String
            If mCodEmpresa <> "" Then Return mCodEmpresa
            Return Trim("" & CR77LibLogin.HSIS.CodEmpresa)
        End Function

        Private Sub Erro(ByVal ex As Exception)
            mUltimoErro = ex.Message
            System.Diagnostics.Trace.WriteLine("CR77ModObj: " & ex.Message)
        End Sub

        ''' <summary>
        ''' The company whose tables (column dcrCodEmp... of EMPRESA_DESCRITOR) apply to pEmp; pEmp
        ''' itself when none is set.
        ''' </summary>
        Private Function EmpTabela(ByVal pEmp As Object, ByVal pColuna As String) As String
            Dim sEmp As String = Trim("" & pEmp)
            If sEmp = "" Then sEmp = Emp()
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT * FROM EMPRESA_DESCRITOR WHERE dcrCodEmpresa = ?", sEmp)
                Dim s As String = ""
                If Not rs.EOF Then
                    For i As Integer = 0 To rs.Fields.Count - 1
                        If String.Equals(rs.Fields(i).Name, pColuna, StringComparison.OrdinalIgnoreCase) Then s = CRConsultaBD.Campo(rs, rs.Fields(i).Name)
                    Next
                End If
                rs.Close()
                If s <> "" Then Return s
            Catch ex As Exception
                Erro(ex)
            End Try
            Return sEmp
        End Function

        Private Shared Function Data(ByVal v As Object) As Date?
            Return CRConsultaBD.ParaData(v)
        End Function

        Private Shared Function Cod(ByVal v As Object) As Integer
            Return CInt(Val("" & v))
        End Function

        ''' <summary>Overlap in days of [a1, a2] and [b1, b2] (an open end counts as far in the future).</summary>
        Private Shared Function DiasSobrepostos(ByVal a1 As Date, ByVal a2 As Date, ByVal b1 As Date, ByVal b2 As Date?) As Integer
            Dim fim As Date = If(b2.HasValue, b2.Value, Date.MaxValue.Date)
            Dim ini As Date = If(a1 > b1, a1, b1)
            Dim fimS As Date = If(a2 < fim, a2, fim)
            If fimS < ini Then Return 0
            Return CInt((fimS - ini).TotalDays) + 1
        End Function

        '--------------------------------------------------------------------------------
        ' Schedules and calendar
        '--------------------------------------------------------------------------------

        ''' <summary>
        ''' Occurrence of a day in the calendar of the person's schedule group
        ''' (RHL_HORARIO_CALENDARIO): 1 = weekly rest, 2 = holiday, 3 = compensated; 0 = working.
        ''' </summary>
        Private Function OcorrenciaDia(ByVal pEmpHorar As Object, ByVal pCodHorario As String, ByVal pData As Date) As Integer
            Dim sEmp As String = Trim("" & pEmpHorar)
            If sEmp = "" Then sEmp = "" & P_EmpHorar
            Dim v As Object = CRConsultaBD.Primeiro("SELECT HC.TipoOcorrencia FROM RGL_HORARIO H INNER JOIN RHL_HORARIO_CALENDARIO HC ON HC.CodEmpresa = H.CodEmpresa AND HC.CodGrupo = H.CodGrupo WHERE H.CodEmpresa = ? AND H.CodHorario = ? AND HC.Dia = ?", sEmp, pCodHorario, pData)
            If v Is Nothing Then Return 0
            Return CInt(v)
        End Function

        ''' <summary>Weekday name of a date, with the person's schedule occurrence (DSR, Feriado, Compensado).</summary>
        Public Function CR_f76GetDiaSemana(ByVal pEmpHorar As Object, ByVal pData As Object, ByVal pCodPessoa As Integer) As String
            Dim d As Date? = Data(pData)
            If Not d.HasValue Then Return ""
            Dim s As String = mDiasSemana(CInt(d.Value.DayOfWeek))
            Try
                Select Case OcorrenciaDia(pEmpHorar, CR_f76GetCodHorario(pCodPessoa), d.Value)
                    Case 1 : s &= " (DSR)"
                    Case 2 : s &= " (Feriado)"
                    Case 3 : s &= " (Compensado)"
                End Select
            Catch ex As Exception
                Erro(ex)
            End Try
            Return s
        End Function

        ''' <summary>True when the date is a rest day, holiday or compensated day of the person's schedule.</summary>
        Public Function CR_f77VerificaFeriado(ByVal pEmpHorar As Object, ByVal pData As Object, ByVal pCodPessoa As Integer) As Boolean
            Dim d As Date? = Data(pData)
            If Not d.HasValue Then Return False
            Try
                Return OcorrenciaDia(pEmpHorar, CR_f76GetCodHorario(pCodPessoa), d.Value) <> 0
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>True when the date is not a working day of the schedule pCodHorario.</summary>
        Public Function CR_f77VerifDiaNaoTrab(ByVal pCodEmpresa As Object, ByVal pNroFilial As Short, ByVal pData As Date, ByVal pCodHorario As Object, ByVal pCodPessoa As Object, ByVal pTipoPessoa As String) As Boolean
            Try
                Dim sHor As String = Trim("" & pCodHorario)
                If sHor = "" Then sHor = CR_f76GetCodHorario(Cod(pCodPessoa))
                Return OcorrenciaDia(P_EmpHorar, sHor, pData.Date) <> 0
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>The first working day of the person's schedule on or after the date.</summary>
        Public Function CR_fGetProxDiaUtil(ByVal pEmpHorar As Object, ByVal pData As Object, ByVal pCodPessoa As Object, ByRef pResultado As Object) As Boolean
            Dim d As Date? = Data(pData)
            If Not d.HasValue Then Return False
            Try
                Dim sHor As String = CR_f76GetCodHorario(Cod(pCodPessoa))
                Dim dia As Date = d.Value
                For i As Integer = 0 To 366
                    If OcorrenciaDia(pEmpHorar, sHor, dia) = 0 Then
                        pResultado = CRConsultaBD.TextoData(dia)
                        Return True
                    End If
                    dia = dia.AddDays(1)
                Next
            Catch ex As Exception
                Erro(ex)
            End Try
            Return False
        End Function

        ''' <summary>Holidays of the schedule between two dates (ILO rule); True when there is any.</summary>
        Public Function CR_f77RegraOITFeriados(ByVal pCodEmpresa As Object, ByVal pNroFilial As Short, ByVal pDtIni As Date, ByVal pDtFim As Date, ByVal pCodHorario As Object, ByVal pCodPessoa As Object, ByRef pQtdeDias As Short) As Boolean
            pQtdeDias = 0
            Try
                Dim v As Object = CRConsultaBD.Primeiro("SELECT COUNT(*) FROM RGL_HORARIO H INNER JOIN RHL_HORARIO_CALENDARIO HC ON HC.CodEmpresa = H.CodEmpresa AND HC.CodGrupo = H.CodGrupo WHERE H.CodEmpresa = ? AND H.CodHorario = ? AND HC.Dia BETWEEN ? AND ? AND HC.TipoOcorrencia = 2", "" & P_EmpHorar, Trim("" & pCodHorario), pDtIni.Date, pDtFim.Date)
                pQtdeDias = CShort(CRConsultaBD.Numero(v))
            Catch ex As Exception
                Erro(ex)
            End Try
            Return pQtdeDias > 0
        End Function

        ''' <summary>
        ''' Moves a due date off the non-working days of payment calendar pNomeCalend
        ''' (FIN_CALEND_DETALHE): after adding pDias, backwards when pAntecipa = 1, else forwards.
        ''' </summary>
        Public Function CR_f77AjustaVectoTitulo(ByVal pNomeCalend As String, ByVal pData As Object, ByVal pDias As Integer, ByVal pAntecipa As Integer, ByVal pReserva As Integer, ByRef pVencimento As Object) As Boolean
            Dim d As Date? = Data(pData)
            If Not d.HasValue Then Return False
            Dim dia As Date = d.Value.AddDays(pDias)
            Try
                For i As Integer = 0 To 366
                    Dim v As Object = CRConsultaBD.Primeiro("SELECT TipoOcorrencia FROM FIN_CALEND_DETALHE WHERE CodCalend = ? AND Dia = ?", Trim("" & pNomeCalend), dia)
                    If v Is Nothing OrElse CInt(v) = 0 Then Exit For
                    dia = dia.AddDays(If(pAntecipa = 1, -1, 1))
                Next
                pVencimento = CRConsultaBD.TextoData(dia)
                Return True
            Catch ex As Exception
                Erro(ex)
                pVencimento = CRConsultaBD.TextoData(d.Value)
                Return False
            End Try
        End Function

        ''' <summary>Schedule code of a person (PESSOA_FIS_FUNC.pffCodHorario).</summary>
        Public Function CR_f76GetCodHorario(ByVal pCodPessoa As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT pffCodHorario FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", pCodPessoa)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Description of a schedule (RGL_HORARIO).</summary>
        Public Function CR_f76GetDescHorario(ByVal pEmpHorar As Object, ByVal pCodHorario As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT Descricao FROM RGL_HORARIO WHERE CodEmpresa = ? AND CodHorario = ?", Trim("" & pEmpHorar), Trim("" & pCodHorario))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        '--------------------------------------------------------------------------------
        ' Characteristic tables, masks, parameters
        '--------------------------------------------------------------------------------

        ''' <summary>Description of a code in a characteristic table (cadCodDetAssunto / cadDenominacao).</summary>
        Public Function CR_fGetDescrCarac(ByVal pTabela As String, ByVal pCodigo As Object) As String
            Dim sTab As String = CRConsultaBD.Identificador(pTabela)
            If sTab = "" OrElse Trim("" & pCodigo) = "" Then Return ""
            Try
                Return CRConsultaBD.Texto("SELECT cadDenominacao FROM " & sTab & " WHERE cadCodDetAssunto = ?", Trim("" & pCodigo))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Part of a characteristic entry: pParte 0 = its description (e.g. the street type
        ''' "Rua" of TPLOGRAD), other = its code as registered.
        ''' </summary>
        Public Function CR_fGetCodPteCarac(ByVal pTabela As String, ByVal pCodigo As Object, Optional ByVal pParte As Integer = 0) As String
            Dim sTab As String = CRConsultaBD.Identificador(pTabela)
            If sTab = "" OrElse Trim("" & pCodigo) = "" Then Return ""
            Try
                Return CRConsultaBD.Texto("SELECT " & If(pParte = 0, "cadDenominacao", "cadCodDetAssunto") & " FROM " & sTab & " WHERE cadCodDetAssunto = ?", Trim("" & pCodigo))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Edit mask of field pNroCampo for key pChave ("global" or a bank code), from
        ''' SIS_MASCARA_EDICAO: 0 = found (mask and format filled), 1 = none for that key, 2 = error.
        ''' </summary>
        Public Function CR_fGetMascEdicao(ByVal pNroCampo As Integer, ByVal pChave As Object, ByRef pMascara As Object, ByRef pFormato As Object) As Short
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT mscMascara, mscFormato FROM SIS_MASCARA_EDICAO WHERE mscNroCampo = ? AND mscChave = ?", pNroCampo, Trim("" & pChave))
                If rs.EOF Then
                    rs.Close()
                    Return 1
                End If
                pMascara = "" & rs.Fields("mscMascara").Value
                pFormato = "" & rs.Fields("mscFormato").Value
                rs.Close()
                Return 0
            Catch ex As Exception
                Erro(ex)
                Return 2
            End Try
        End Function

        ''' <summary>Global (installation) parameter n.</summary>
        Public Function CR_fGetParamGlobal(ByVal pNroParametro As Integer) As String
            Dim s As String = ""
            oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.GLOBAL, "", 0, pNroParametro, s)
            Return s
        End Function

        ''' <summary>Branch parameter n of a branch of the current company.</summary>
        Public Function CR_fPesqPrFil(ByVal pNroFilial As Object, ByVal pNroParametro As Integer) As String
            Dim s As String = ""
            oFAD.CR_fGetParametrosSistema(CRLibFAD80.crEnumFAD_TipoGEF.FILIAL, Emp(), Cod(pNroFilial), pNroParametro, s)
            Return s
        End Function

        ''' <summary>eSocial global parameter n (ESO_PARAMETRO, level 0).</summary>
        Public Function CR_fGetParamGlobalESocial(ByVal pNroParametro As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT epaConteudo FROM ESO_PARAMETRO WHERE epaNivel = 0 AND epaNroParametro = ?", pNroParametro)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>eSocial company parameter n (ESO_PARAMETRO, level 1).</summary>
        Public Function CR_f77GetParamEmpESocial(ByVal pCodEmpresa As Object, ByVal pNroParametro As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT epaConteudo FROM ESO_PARAMETRO WHERE epaNivel = 1 AND epaCodEmpresa = ? AND epaNroParametro = ?", Trim("" & pCodEmpresa), pNroParametro)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>True when the table exists and, unless pColuna is "*", has that column.</summary>
        Public Function CR_f77ExisteColunaTabela(ByVal pTabela As String, ByVal pColuna As String) As Boolean
            Dim sTab As String = CRConsultaBD.Identificador(pTabela)
            If sTab = "" Then Return False
            Try
                If Trim("" & pColuna) = "*" OrElse Trim("" & pColuna) = "" Then
                    Return CRConsultaBD.Existe("SELECT table_name FROM information_schema.tables WHERE table_schema = DATABASE() AND LOWER(table_name) = LOWER(?)", sTab)
                End If
                Return CRConsultaBD.Existe("SELECT column_name FROM information_schema.columns WHERE table_schema = DATABASE() AND LOWER(table_name) = LOWER(?) AND LOWER(column_name) = LOWER(?)", sTab, Trim(pColuna))
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>Size of the n-th column (by position) of a table.</summary>
        Public Function CR_fGetSizeCampoSet(ByVal pTabela As String, ByVal pNroCampo As Integer) As Integer
            Try
                Dim v As Object = CRConsultaBD.Primeiro("SELECT COALESCE(character_maximum_length, numeric_precision) FROM information_schema.columns WHERE table_schema = DATABASE() AND LOWER(table_name) = LOWER(?) AND ordinal_position = ?", Trim(pTabela), pNroCampo)
                Return CInt(CRConsultaBD.Numero(v))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>Database version text: "&lt;program database version&gt; - &lt;server&gt; (SP&lt;n&gt;)" (SIS_VERSAO_BD).</summary>
        Public Function CR_f76GetDBVersao() As String
            Dim sServ As String = "", sVer As String = "", nPack As Integer = 0
            Try
                sServ = "" & CRConsultaBD.Primeiro("SELECT VERSION()")
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT vbdVersao, vbdServicePack FROM SIS_VERSAO_BD ORDER BY vbdServicePack DESC")
                If Not rs.EOF Then
                    sVer = CRConsultaBD.Campo(rs, "vbdVersao")
                    nPack = Cod(CRConsultaBD.Campo(rs, "vbdServicePack"))
                End If
                rs.Close()
            Catch ex As Exception
                Erro(ex)
            End Try
            Return Trim("Lantalia " & sVer) & " - MariaDB " & sServ & " (SP" & nPack & ")"
        End Function

        ''' <summary>Service pack installed in the database (SIS_VERSAO_BD).</summary>
        Public Function fGetNroPackAtual() As Integer
            Try
                Return CInt(CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT MAX(vbdServicePack) FROM SIS_VERSAO_BD")))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>True when the SELECT returns rows; a failing SELECT is shown with the title.</summary>
        Public Function CR_fExisteConteudo(ByVal pSQL As String, ByVal pTitulo As String) As Boolean
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Conexao.Execute(pSQL, , 0)
                Dim achou As Boolean = (rs.State = ADODB.ObjectStateEnum.adStateOpen AndAlso Not rs.EOF)
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
                Return achou
            Catch ex As Exception
                MsgBox6("Erro na consulta de " & pTitulo & ": " & ex.Message, MsgBoxStyle.Critical, pTitulo)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' True (with a message) when the SELECT finds rows that depend on the record, so it may
        ''' not be deleted; a failing SELECT also forbids the deletion.
        ''' </summary>
        Public Function CR_fNaoPodeExcluir(ByVal pSQL As String, ByVal pTitulo As String) As Boolean
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Conexao.Execute(pSQL, , 0)
                Dim achou As Boolean = (rs.State = ADODB.ObjectStateEnum.adStateOpen AndAlso Not rs.EOF)
                If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
                If achou Then MsgBox6("Exclusão não permitida: existem registros relacionados em " & pTitulo & "!", MsgBoxStyle.Critical, "Exclusão")
                Return achou
            Catch ex As Exception
                MsgBox6("Erro ao verificar " & pTitulo & ": " & ex.Message, MsgBoxStyle.Critical, "Exclusão")
                Return True
            End Try
        End Function

        ''' <summary>The text of a (masked) text box without its literals and prompt characters.</summary>
        Public Function GetTextBoxValue(ByVal pControle As Object) As String
            If pControle Is Nothing Then Return ""
            Dim m As MaskedTextBox = TryCast(pControle, MaskedTextBox)
            If m IsNot Nothing Then
                ' Read from the mask's provider: switching TextMaskFormat raises TextChanged again
                ' and, inside a Change handler under Mono, still gives the literals.
                If m.Mask = "" Then Return Trim(m.Text)
                Return Trim(m.MaskedTextProvider.ToString(False, False))
            End If
            Dim c As Control = TryCast(pControle, Control)
            If c IsNot Nothing Then Return Trim(c.Text)
            Return Trim("" & pControle)
        End Function

        ''' <summary>Rounds up to the next whole number.</summary>
        Public Function RoundUp(ByVal pValor As Double) As Short
            Return CShort(Math.Ceiling(pValor))
        End Function

        ''' <summary>Whole months ("avos": 15 days or more of a month count) between two dates.</summary>
        Public Function CR_f77GetAvosEntreDatas(ByVal pDtIni As Object, ByVal pDtFim As Object) As Short
            Dim d1 As Date? = Data(pDtIni), d2 As Date? = Data(pDtFim)
            If Not d1.HasValue OrElse Not d2.HasValue OrElse d2.Value < d1.Value Then Return 0
            Return CShort(AvosNoPeriodo(d1.Value, d2.Value, Function(dia As Date) True))
        End Function

        ''' <summary>Counts the months of [ini, fim] in which at least 15 days satisfy the test.</summary>
        Private Shared Function AvosNoPeriodo(ByVal ini As Date, ByVal fim As Date, ByVal conta As Func(Of Date, Boolean)) As Integer
            Dim n As Integer = 0
            Dim mes As New Date(ini.Year, ini.Month, 1)
            Do While mes <= fim
                Dim a As Date = If(mes < ini, ini, mes)
                Dim b As Date = mes.AddMonths(1).AddDays(-1)
                If b > fim Then b = fim
                Dim dias As Integer = 0
                Dim d As Date = a
                Do While d <= b
                    If conta(d) Then dias += 1
                    d = d.AddDays(1)
                Loop
                If dias >= 15 Then n += 1
                mes = mes.AddMonths(1)
            Loop
            Return n
        End Function

        '--------------------------------------------------------------------------------
        ' Companies, branches, departments, cost centres, positions, unions
        '--------------------------------------------------------------------------------

        ''' <summary>Company name (EMPRESA.empRazaoSocial).</summary>
        Public Function CR_fBuscaEmpNome(ByVal pCodEmpresa As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT empRazaoSocial FROM EMPRESA WHERE empCodEmpresa = ?", Trim("" & pCodEmpresa))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Company type (EMPRESA.empTipoEmpresa: 1 = CNPJ, 2 = CEI/CPF).</summary>
        Public Function CR_fGetTipoEmpresa(ByVal pCodEmpresa As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT empTipoEmpresa FROM EMPRESA WHERE empCodEmpresa = ?", Trim("" & pCodEmpresa))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Branch name of the lookup company (CR_CodEmpresa).</summary>
        Public Function CR_fGetNomeFilial(ByVal pNroFilial As Object) As String
            Return CR_f77GetNomeFilial(Emp(), Cod(pNroFilial))
        End Function

        ''' <summary>Branch name (FILIAL.filNomeFilial).</summary>
        Public Function CR_f77GetNomeFilial(ByVal pCodEmpresa As Object, ByVal pNroFilial As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT filNomeFilial FROM FILIAL WHERE filCodEmpresa = ? AND filNroFilial = ?", Trim("" & pCodEmpresa), Cod(pNroFilial))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>State (UF) of the branch in "company-branch" text.</summary>
        Public Function CR_fGetUFfilial(ByVal pEmpFilial As Object) As String
            Dim s As String = Trim("" & pEmpFilial)
            Dim p As Integer = InStr(s, "-")
            If p = 0 Then Return ""
            Try
                Return CRConsultaBD.Texto("SELECT filEndEstado FROM FILIAL WHERE filCodEmpresa = ? AND filNroFilial = ?", Trim(Left(s, p - 1)), Cod(Mid(s, p + 1)))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Full CNPJ/CPF of a branch of the current company (FILIAL.filCGCCompleto).</summary>
        Public Function CR_fGetCgcCpfCompleto(ByVal pTipoEmpresa As String, ByVal pNroFilial As Short) As String
            Try
                Dim s As String = CRConsultaBD.Texto("SELECT filCGCCompleto FROM FILIAL WHERE filCodEmpresa = ? AND filNroFilial = ?", Emp(), CInt(pNroFilial))
                If Trim(pTipoEmpresa) = "1" AndAlso s <> "" AndAlso IsNumeric(s) Then s = s.PadLeft(14, "0"c)
                Return s
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Fills a combo with the enabled branches of the lookup company (limited to the branches
        ''' of the user's profile when the profile lists any). pModo: 0 = number only;
        ''' 1, 2 = "nnnn - name"; 3 = "TODAS" first (ItemData 0) and then "nnnn - name".
        ''' ItemData holds the branch number; the first entry is left chosen.
        ''' </summary>
        Public Sub CR_sCarregaFiliais(ByVal pCombo As Object, Optional ByVal pModo As Integer = 2)
            If pCombo Is Nothing Then Exit Sub
            Try
                CRConsultaBD.ListaLimpa(pCombo)
                If pModo = 3 Then CRConsultaBD.ListaAdiciona(pCombo, "TODAS", 0)
                Dim sEmp As String = Emp()
                Dim sUsr As String = UCase(Trim("" & CR77LibLogin.HSIS.UsrNome))
                Dim fPerfil As Boolean = CRConsultaBD.Existe("SELECT PF.NroFilial FROM SIS_USUARIO_PERFIL UP INNER JOIN SIS_PERFIL_FILIAL PF ON PF.CodPerfil = UP.CodPerfil WHERE UP.CodUsuario = ? AND PF.CodEmpresa = ?", sUsr, sEmp)
                Dim sql As String = "SELECT filNroFilial, filNomeFilial FROM FILIAL WHERE filCodEmpresa = ? AND (filHabilitado = 0 OR filHabilitado IS NULL)"
                Dim rs As ADODB.Recordset
                If fPerfil AndAlso CInt(Val("" & CR77LibLogin.HSIS.UsrNivel)) <> 0 Then
                    sql &= " AND filNroFilial IN (SELECT PF.NroFilial FROM SIS_USUARIO_PERFIL UP INNER JOIN SIS_PERFIL_FILIAL PF ON PF.CodPerfil = UP.CodPerfil WHERE UP.CodUsuario = ? AND PF.CodEmpresa = ?) ORDER BY filNroFilial"
                    rs = CRConsultaBD.Abre(sql, sEmp, sUsr, sEmp)
                Else
                    rs = CRConsultaBD.Abre(sql & " ORDER BY filNroFilial", sEmp)
                End If
                Do While Not rs.EOF
                    Dim n As Integer = Cod(rs.Fields("filNroFilial").Value)
                    If pModo = 0 Then
                        CRConsultaBD.ListaAdiciona(pCombo, CStr(n), n)
                    Else
                        CRConsultaBD.ListaAdiciona(pCombo, n.ToString("0000") & " - " & CRConsultaBD.Campo(rs, "filNomeFilial"), n)
                    End If
                    rs.MoveNext()
                Loop
                rs.Close()
                If pCombo.ListCount > 0 Then pCombo.ListIndex = 0
            Catch ex As Exception
                Erro(ex)
            End Try
        End Sub

        ''' <summary>Department name (LOTACAO) in the department company pEmp.</summary>
        Public Function CR_fGetNomeLotacao(ByVal pEmp As Object, ByVal pCodLotacao As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT lotDenominacao FROM LOTACAO WHERE lotCodEmpresa = ? AND lotCodlotacao = ?", Trim("" & pEmp), Trim("" & pCodLotacao))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Department name for a company (its department company is looked up).</summary>
        Public Function CR_f77GetNomeLotacao(ByVal pCodEmpresa As Object, ByVal pCodLotacao As Object) As String
            Return CR_fGetNomeLotacao(EmpTabela(pCodEmpresa, "dcrCodEmpLotac"), pCodLotacao)
        End Function

        ''' <summary>GPS (social security payment group) name (GPRS).</summary>
        Public Function CR_fGetNomeGPS(ByVal pCodEmpresa As Object, ByVal pCodGPS As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT grpDenominacao FROM GPRS WHERE grpCodEmpresa = ? AND grpCodGRPS = ?", Trim("" & pCodEmpresa), Cod(pCodGPS))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>GRPS name of the lookup company.</summary>
        Public Function CR_fGetNomeGRPS(ByVal pCodGRPS As Object) As String
            Return CR_fGetNomeGPS(Emp(), pCodGRPS)
        End Function

        ''' <summary>Cost centre of a department (MAPA_CUSTO) in the department company.</summary>
        Public Function CR_fGetCodCCusto(ByVal pEmpLotac As Object, ByVal pCodLotacao As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT mapCodCentroCusto FROM MAPA_CUSTO WHERE mapCodEmpresa = ? AND mapCodlotacao = ?", Trim("" & pEmpLotac), Trim("" & pCodLotacao))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Cost centre of a department for a company (its department company is looked up).</summary>
        Public Function CR_f77GetCodCCusto(ByVal pCodEmpresa As Object, ByVal pCodLotacao As Object) As String
            Return CR_fGetCodCCusto(EmpTabela(pCodEmpresa, "dcrCodEmpLotac"), pCodLotacao)
        End Function

        ''' <summary>Cost-centre name (CENTRO_CUSTO) in the cost-centre company.</summary>
        Public Function CR_fGetNomeCCusto(ByVal pEmpCCusto As Object, ByVal pCodCCusto As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT ccuDenominacao FROM CENTRO_CUSTO WHERE ccuCodEmpresa = ? AND ccuCodCentroCusto = ?", Trim("" & pEmpCCusto), Trim("" & pCodCCusto))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Cost-centre name for a company (its cost-centre company is looked up).</summary>
        Public Function CR_f77GetNomeCCustoDescr(ByVal pCodEmpresa As Object, ByVal pCodCCusto As Object) As String
            Return CR_fGetNomeCCusto(EmpTabela(pCodEmpresa, "dcrCodEmpCCusto"), pCodCCusto)
        End Function

        ''' <summary>Project/team name (PROJETO_TIME).</summary>
        Public Function CR_fGetNomeProjetoTime(ByVal pCodTime As Object) As String
            If Trim("" & pCodTime) = "" Then Return ""
            Try
                Return CRConsultaBD.Texto("SELECT Denominacao FROM PROJETO_TIME WHERE CodTime = ?", Trim("" & pCodTime))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Positions (characters) of department structure levels 1..n (ESTRUTURA_LOTACAO); 17 when no structure is set.</summary>
        Public Function CR_f76LotacaoNroPosicoes(ByVal pNivel As Object) As Short
            Return NroPosicoes("SELECT SUM(eslLotacaoNroPosicoes), COUNT(*) FROM ESTRUTURA_LOTACAO WHERE eslLotacaoNroSeql <= ?", Cod(pNivel))
        End Function

        ''' <summary>Same as CR_f76LotacaoNroPosicoes.</summary>
        Public Function CR_fNroPosLot(ByVal pNivel As Object) As Short
            Return CR_f76LotacaoNroPosicoes(pNivel)
        End Function

        ''' <summary>Positions of cost-centre structure levels 1..n (ESTRUTURA_CENTRO_CUSTO); 17 when no structure is set.</summary>
        Public Function CR_fNroPosCCu(ByVal pNivel As Object) As Short
            Return NroPosicoes("SELECT SUM(escCentrCusNroPosicoes), COUNT(*) FROM ESTRUTURA_CENTRO_CUSTO WHERE escCentrCusNroSeql <= ?", Cod(pNivel))
        End Function

        Private Function NroPosicoes(ByVal sql As String, ByVal nivel As Integer) As Short
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre(sql, nivel)
                Dim n As Double = CRConsultaBD.Numero(rs.Fields(0).Value)
                Dim q As Double = CRConsultaBD.Numero(rs.Fields(1).Value)
                rs.Close()
                If q = 0 OrElse n <= 0 Then Return 17
                Return CShort(Math.Min(n, 17))
            Catch ex As Exception
                Erro(ex)
                Return 17
            End Try
        End Function

        ''' <summary>Start position and length of department structure level n.</summary>
        Public Sub CR_f76LotacaoPosInicQtde(ByVal pNivel As Object, ByRef pPosInicial As Object, ByRef pQtde As Object)
            Try
                Dim n As Integer = Cod(pNivel)
                Dim antes As Double = CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT SUM(eslLotacaoNroPosicoes) FROM ESTRUTURA_LOTACAO WHERE eslLotacaoNroSeql < ?", n))
                Dim qt As Double = CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT eslLotacaoNroPosicoes FROM ESTRUTURA_LOTACAO WHERE eslLotacaoNroSeql = ?", n))
                pPosInicial = CShort(antes + 1)
                pQtde = CShort(If(qt > 0, qt, 17 - antes))
            Catch ex As Exception
                Erro(ex)
                pPosInicial = 1S
                pQtde = 17S
            End Try
        End Sub

        ''' <summary>Position name (CES_CARGO) in the position company pEmp.</summary>
        Public Function CR_f76GetNomeCargo(ByVal pEmp As Object, ByVal pCodCargo As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT Denominacao FROM CES_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", Trim("" & pEmp), Trim("" & pCodCargo))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Position name for a company (its position company is looked up).</summary>
        Public Function CR_f77GetNomeCargo(ByVal pCodEmpresa As Object, ByVal pCodCargo As Object) As String
            Return CR_f76GetNomeCargo(EmpTabela(pCodEmpresa, "dcrCodEmpCargo"), pCodCargo)
        End Function

        ''' <summary>CBO occupation code of a position.</summary>
        Public Function CR_f76GetCodCBO(ByVal pCodEmpresa As String, ByVal pCodCargo As String, ByVal pReserva As String) As String
            Try
                Return CRConsultaBD.Texto("SELECT CodCBO FROM CES_CARGO WHERE CodEmpresa = ? AND CodCargo = ?", EmpTabela(pCodEmpresa, "dcrCodEmpCargo"), Trim("" & pCodCargo))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>True when every position code of the position company is a number.</summary>
        Public Function CR_f76CodCargoNumerico() As Boolean
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT COUNT(*), SUM(CASE WHEN TRIM(CodCargo) REGEXP '^[0-9]+$' THEN 0 ELSE 1 END) FROM CES_CARGO WHERE CodEmpresa = ?", "" & P_EmpCargo)
                Dim total As Double = CRConsultaBD.Numero(rs.Fields(0).Value)
                Dim nao As Double = CRConsultaBD.Numero(rs.Fields(1).Value)
                rs.Close()
                Return total > 0 AndAlso nao = 0
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' The salary table in force today for a position group (CES_TABSAL_VIGENCIA, active rows
        ''' of the position company). True when the search ran; pCodTabela is "" when none is in force.
        ''' </summary>
        Public Function CR_fGetTabSalVigente(ByVal pModo As Integer, ByVal pCodGrupo As String, ByRef pCodTabela As Object, ByRef pDataVigencia As Object, ByVal pReserva As Integer, ByVal pCodTabelaPref As String) As Boolean
            pCodTabela = ""
            Try
                Dim sql As String = "SELECT CodTabela, DataVigencia FROM CES_TABSAL_VIGENCIA WHERE CodEmpresa = ? AND CodGrupo = ? AND Ativa = 1 AND DataVigencia <= ?"
                Dim rs As ADODB.Recordset
                If Trim("" & pCodTabelaPref) <> "" Then
                    rs = CRConsultaBD.Abre(sql & " AND CodTabela = ? ORDER BY DataVigencia DESC", "" & P_EmpCargo, Trim(pCodGrupo), Date.Today, Trim(pCodTabelaPref))
                Else
                    rs = CRConsultaBD.Abre(sql & " ORDER BY DataVigencia DESC", "" & P_EmpCargo, Trim(pCodGrupo), Date.Today)
                End If
                If Not rs.EOF Then
                    pCodTabela = CRConsultaBD.Campo(rs, "CodTabela")
                    pDataVigencia = CRConsultaBD.Campo(rs, "DataVigencia")
                End If
                rs.Close()
                Return True
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>Union name (SINDICATO.sinNomeSindicato).</summary>
        Public Function CR_fGetNomeSindicato(ByVal pCodSindicato As Object) As String
            If Trim("" & pCodSindicato) = "" Then Return ""
            Try
                Return CRConsultaBD.Texto("SELECT sinNomeSindicato FROM SINDICATO WHERE sinCodSindicato = ?", Trim("" & pCodSindicato))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Same as CR_fGetNomeSindicato.</summary>
        Public Function CR_fGetNomeSind(ByVal pCodSindicato As Object) As String
            Return CR_fGetNomeSindicato(pCodSindicato)
        End Function

        ''' <summary>Bank type of a payment bank/agency (BANCO_AGENCIA.bcoTipoBancoAgencia); -1 when unknown.</summary>
        Public Function CR_f76GetTipoBanco(ByVal pCodBancoAgencia As Object) As Short
            Try
                Dim v As Object = CRConsultaBD.Primeiro("SELECT bcoTipoBancoAgencia FROM BANCO_AGENCIA WHERE bcoCodBancoAgencia = ?", Trim("" & pCodBancoAgencia))
                If v Is Nothing Then Return -1
                Return CShort(CRConsultaBD.Numero(v))
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>Bank number of a payment bank/agency.</summary>
        Public Function CR_f76GetNroBanco(ByVal pCodBancoAgencia As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT bcoCodBanco FROM BANCO_AGENCIA WHERE bcoCodBancoAgencia = ?", Trim("" & pCodBancoAgencia))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Agency number (with digit) of a payment bank/agency.</summary>
        Public Function CR_f76GetNroAgencia(ByVal pCodBancoAgencia As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT bcoNroAgenciaDigito FROM BANCO_AGENCIA WHERE bcoCodBancoAgencia = ?", Trim("" & pCodBancoAgencia))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        '--------------------------------------------------------------------------------
        ' Persons
        '--------------------------------------------------------------------------------

        ''' <summary>Person name (PESSOA_PESS); also leaves the name and registration in CR_retNomePessoa / CR_retMatricula.</summary>
        Public Function CR_fGetNomePessoa(ByVal pCodPessoa As Object) As String
            mRetNomePessoa = ""
            mRetMatricula = ""
            Dim n As Integer = Cod(pCodPessoa)
            If n <= 0 Then Return ""
            Try
                mRetNomePessoa = CRConsultaBD.Texto("SELECT pesNomeExtenso FROM PESSOA_PESS WHERE pesCodPessoa = ?", n)
                mRetMatricula = CRConsultaBD.Texto("SELECT mteNroMatrExterno FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ? ORDER BY mteCandidato", n)
                If mRetMatricula = "" Then mRetMatricula = CRConsultaBD.Texto("SELECT pesMatrExterna FROM PESSOA_PESS WHERE pesCodPessoa = ?", n)
            Catch ex As Exception
                Erro(ex)
            End Try
            Return mRetNomePessoa
        End Function

        ''' <summary>
        ''' Person code from a registration number (pDirecao 2), or registration number from a
        ''' person code (pDirecao 1), in company pEmp; the branch (0 = any) and the grouping
        ''' ("" = any) narrow it, and pSoAdmitidos = 1 leaves candidates out. -1 = not found.
        ''' </summary>
        Public Function CR_fGetMatrOuPessoa(ByVal pEmp As Object, ByVal pNroFilial As Object, ByVal pCodAgrup As String, ByVal pReserva As Object, ByVal pNumero As Object, ByVal pSoAdmitidos As Object, ByVal pDirecao As Integer) As Integer
            Try
                Dim sql As String
                Dim pars As New List(Of Object)
                If pDirecao = 1 Then
                    sql = "SELECT mteNroMatrExterno FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteCodPessoa = ?"
                Else
                    sql = "SELECT mteCodPessoa FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteNroMatrExterno = ?"
                End If
                pars.Add(Trim("" & pEmp))
                pars.Add(Cod(pNumero))
                If Cod(pNroFilial) <> 0 Then
                    sql &= " AND mteNroFilial = ?"
                    pars.Add(Cod(pNroFilial))
                End If
                If Trim("" & pCodAgrup) <> "" Then
                    sql &= " AND mteCodAgrupMatr = ?"
                    pars.Add(Trim(pCodAgrup))
                End If
                If Cod(pSoAdmitidos) = 1 Then sql &= " AND (mteCandidato = 0 OR mteCandidato IS NULL)"
                Dim v As Object = CRConsultaBD.PrimeiroEm(CRConsultaBD.Conexao, sql, pars.ToArray())
                If v Is Nothing Then Return -1
                Return CInt(v)
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>Person code of a registration number in a company: -2 = no such registration, -1 = error.</summary>
        Public Function CR_f76GetCodPessoa(ByVal pEmp As Object, ByVal pMatricula As Object) As Integer
            Try
                Dim v As Object = CRConsultaBD.Primeiro("SELECT mteCodPessoa FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteNroMatrExterno = ?", Trim("" & pEmp), Cod(pMatricula))
                If v Is Nothing Then Return -2
                Return CInt(v)
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>Registration number of a person (0 when none).</summary>
        Public Function CR_fGetMatrExterna(ByVal pCodPessoa As Integer) As Integer
            Try
                Return CInt(CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT mteNroMatrExterno FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ? ORDER BY mteCandidato", pCodPessoa)))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' The lowest registration number of a company (branch 0 = any) and grouping, to start a
        ''' pick list; pSoAdmitidos leaves candidates out. 0 when there is none.
        ''' </summary>
        Public Function CR_fGetMatrInicial(ByVal pEmp As Object, ByVal pNroFilial As Object, ByVal pNroFilialAtual As Object, ByVal pCodAgrup As String, ByVal pReserva As Integer, ByVal pSoAdmitidos As Boolean) As Integer
            Try
                Dim sql As String = "SELECT MIN(mteNroMatrExterno) FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ?"
                Dim pars As New List(Of Object) From {Trim("" & pEmp)}
                If Cod(pNroFilial) <> 0 Then
                    sql &= " AND mteNroFilial = ?"
                    pars.Add(Cod(pNroFilial))
                End If
                If Trim("" & pCodAgrup) <> "" Then
                    sql &= " AND mteCodAgrupMatr = ?"
                    pars.Add(Trim(pCodAgrup))
                End If
                If pSoAdmitidos Then sql &= " AND (mteCandidato = 0 OR mteCandidato IS NULL)"
                Return CInt(CRConsultaBD.Numero(CRConsultaBD.PrimeiroEm(CRConsultaBD.Conexao, sql, pars.ToArray())))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>The only registration grouping of the person types, or "" when there are several.</summary>
        Public Function CR_fUnicoAgrupMatr() As String
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT DISTINCT COALESCE(NULLIF(TRIM(tppCodAgrupMatr), ''), tppCodTipoPessoa) AS Agrup FROM TIPO_PESSOA")
                Dim s As String = "", n As Integer = 0
                Do While Not rs.EOF
                    s = CRConsultaBD.Campo(rs, "Agrup")
                    n += 1
                    rs.MoveNext()
                Loop
                rs.Close()
                If n = 1 Then Return s
            Catch ex As Exception
                Erro(ex)
            End Try
            Return ""
        End Function

        ''' <summary>Branch of a person (MATRICULA_EXTERNA, else PESSOA_PESS); -1 when unknown.</summary>
        Public Function CR_fGetFilialPessoa(ByVal pCodPessoa As Object) As Short
            Try
                Dim v As Object = CRConsultaBD.Primeiro("SELECT mteNroFilial FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ? ORDER BY mteCandidato", Cod(pCodPessoa))
                If v Is Nothing Then v = CRConsultaBD.Primeiro("SELECT pesNroFilial FROM PESSOA_PESS WHERE pesCodPessoa = ?", Cod(pCodPessoa))
                If v Is Nothing Then Return -1
                Return CShort(v)
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>Company of a person (MATRICULA_EXTERNA).</summary>
        Public Function CR_fGetEmpresaPessoa(ByVal pCodPessoa As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT mteCodEmpresa FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ? ORDER BY mteCandidato", pCodPessoa)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Person-type code of a person (PESSOA_PESS.pesTipoPessoa).</summary>
        Public Function CR_fGetTipoPessoa(ByVal pCodPessoa As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT pesTipoPessoa FROM PESSOA_PESS WHERE pesCodPessoa = ?", pCodPessoa)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Person-type name (TIPO_PESSOA).</summary>
        Public Function CR_fGetNomeTipoPessoa(ByVal pTipoPessoa As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT tppDenominacao FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ?", Trim("" & pTipoPessoa))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Normal/reduced registration form of a person type (TIPO_PESSOA.tppPesFisCadastro).</summary>
        Public Function CR_fGetCadNorRed(ByVal pTipoPessoa As String) As Short
            Try
                Return CShort(CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT tppPesFisCadastro FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ?", Trim("" & pTipoPessoa))))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Fills a combo with the person types as "code-name"; pModo 3 or 4 adds "TODOS" after them
        ''' (the forms that look a type up by its "code-" prefix meet every type before it). The
        ''' first entry is left chosen.
        ''' </summary>
        Public Sub CR_sCarregaTpPess(ByVal pCombo As Object, ByVal pModo As Integer)
            If pCombo Is Nothing Then Exit Sub
            Try
                CRConsultaBD.ListaLimpa(pCombo)
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT tppCodTipoPessoa, tppDenominacao FROM TIPO_PESSOA ORDER BY tppCodTipoPessoa")
                Do While Not rs.EOF
                    CRConsultaBD.ListaAdiciona(pCombo, CRConsultaBD.Campo(rs, "tppCodTipoPessoa") & "-" & CRConsultaBD.Campo(rs, "tppDenominacao"))
                    rs.MoveNext()
                Loop
                rs.Close()
                If pModo = 3 OrElse pModo = 4 Then CRConsultaBD.ListaAdiciona(pCombo, "TODOS")
                If pCombo.ListCount > 0 Then pCombo.ListIndex = 0
            Catch ex As Exception
                Erro(ex)
            End Try
        End Sub

        ''' <summary>Department code of a person (PESSOA_FUNC.pfuCodLotacao).</summary>
        Public Function CR_fGetCodLotPessoa(ByVal pCodPessoa As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT pfuCodLotacao FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", Cod(pCodPessoa))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Last situation of a person (MATRICULA_EXTERNA.mteUltSituacao, else the latest SITUACAO_PESSOA).</summary>
        Public Function CR_fGetUltSitPessoa(ByVal pCodPessoa As Integer) As String
            Try
                Dim s As String = CRConsultaBD.Texto("SELECT mteUltSituacao FROM MATRICULA_EXTERNA WHERE mteCodPessoa = ? ORDER BY mteCandidato", pCodPessoa)
                If s = "" Then s = CRConsultaBD.Texto("SELECT sitCodSituacao FROM SITUACAO_PESSOA WHERE sitCodPessoa = ? ORDER BY sitDataInicio DESC", pCodPessoa)
                Return s
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Situation of a person at the end of a period (SITUACAO_PESSOA): returns its code and
        ''' fills the code, its start and its end (end "" while open).
        ''' </summary>
        Public Function CR_f77GetSitPessoa(ByVal pCodPessoa As Integer, ByVal pDtIni As Object, ByVal pDtFim As Object, ByRef pCodSit As Object, ByRef pSitDtIni As Object, ByRef pSitDtFim As Object) As String
            pCodSit = "" : pSitDtIni = "" : pSitDtFim = ""
            Dim dFim As Date? = Data(pDtFim)
            If Not dFim.HasValue Then dFim = Date.Today
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT sitCodSituacao, sitDataInicio, sitDataFim FROM SITUACAO_PESSOA WHERE sitCodPessoa = ? AND sitDataInicio <= ? ORDER BY sitDataInicio DESC", pCodPessoa, dFim.Value)
                If Not rs.EOF Then
                    pCodSit = CRConsultaBD.Campo(rs, "sitCodSituacao")
                    pSitDtIni = CRConsultaBD.Campo(rs, "sitDataInicio")
                    pSitDtFim = CRConsultaBD.Campo(rs, "sitDataFim")
                End If
                rs.Close()
            Catch ex As Exception
                Erro(ex)
            End Try
            If "" & pCodSit = "" Then pCodSit = CR_fGetUltSitPessoa(pCodPessoa)
            Return "" & pCodSit
        End Function

        ''' <summary>Position code of a person (PESSOA_FIS_FUNC.pffCodCargo).</summary>
        Public Function CR_f76GetCodCargo(ByVal pCodPessoa As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT pffCodCargo FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", pCodPessoa)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Union code of a person (PESSOA_FIS_FUNC.pffCodSindicato).</summary>
        Public Function CR_f76GetCodSindicato(ByVal pCodPessoa As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT pffCodSindicato FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", pCodPessoa)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Professional-category union of a person (pffCodSindCategProf, else the person's union).</summary>
        Public Function CR_f76GetCodSindicatoCategProf(ByVal pCodPessoa As Integer) As String
            Try
                Dim s As String = CRConsultaBD.Texto("SELECT pffCodSindCategProf FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", pCodPessoa)
                If s = "" Then s = CR_f76GetCodSindicato(pCodPessoa)
                Return s
            Catch ex As Exception
                Erro(ex)
                Return CR_f76GetCodSindicato(pCodPessoa)
            End Try
        End Function

        ''' <summary>RAIS link type of a person (PESSOA_FUNC.pfuTipoVincRAIS).</summary>
        Public Function CR_f76GetTpVincRais(ByVal pCodPessoa As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT pfuTipoVincRAIS FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", pCodPessoa)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Contract type for the termination form (TPCTTRCT): 1 = open-ended contract, 3 = fixed
        ''' term (the person's contract has an end date); "" when the person is unknown.
        ''' </summary>
        Public Function CR_f77GetTipoContrTRCT(ByVal pCodPessoa As Integer) As String
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT pfuDtTerminoContrato, pfuDtTermProrrogContr FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", pCodPessoa)
                Dim s As String = ""
                If Not rs.EOF Then
                    s = If(Data(rs.Fields("pfuDtTerminoContrato").Value).HasValue OrElse Data(rs.Fields("pfuDtTermProrrogContr").Value).HasValue, "3", "1")
                End If
                rs.Close()
                Return s
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>CPF of a person (PESSOA_FISICA).</summary>
        Public Function CR_fBuscaCPF(ByVal pCodPessoa As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT pfiCPFNumeroDigito FROM PESSOA_FISICA WHERE pfiCodPessoa = ?", pCodPessoa)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>PIS number of a person (PESSOA_FISICA).</summary>
        Public Function CR_fBuscaPIS(ByVal pCodPessoa As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT pfiPISNumeroDigito FROM PESSOA_FISICA WHERE pfiCodPessoa = ?", pCodPessoa)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Birth date of a person as dd/mm/yyyy.</summary>
        Public Function CR_fGetDtNascim(ByVal pCodPessoa As Integer) As String
            Try
                Return CRConsultaBD.TextoData(Data(CRConsultaBD.Primeiro("SELECT pfiDataNascim FROM PESSOA_FISICA WHERE pfiCodPessoa = ?", pCodPessoa)))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Sex of a person: 0 = female, 1 = male, -1 = not informed.</summary>
        Public Function CR_fGetSexo(ByVal pCodPessoa As Object) As Short
            Try
                Dim s As String = UCase(CRConsultaBD.Texto("SELECT pfiSexo FROM PESSOA_FISICA WHERE pfiCodPessoa = ?", Cod(pCodPessoa)))
                Select Case s
                    Case "0", "F" : Return 0
                    Case "1", "M" : Return 1
                End Select
            Catch ex As Exception
                Erro(ex)
            End Try
            Return -1
        End Function

        ''' <summary>Work-card (CTPS) number, series, issue date and state of a person; True when the person has one.</summary>
        Public Function CR_f77BuscaCTPS(ByVal pCodPessoa As Object, ByRef pNumero As Object, ByRef pSerie As Object, ByRef pDtExpedicao As Object, ByRef pUF As Object) As Boolean
            pNumero = "" : pSerie = "" : pDtExpedicao = "" : pUF = ""
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT * FROM PESSOA_FISICA WHERE pfiCodPessoa = ?", Cod(pCodPessoa))
                Dim achou As Boolean = False
                If Not rs.EOF Then
                    pNumero = CRConsultaBD.Campo(rs, "pfiCTPSNumero")
                    pSerie = CRConsultaBD.Campo(rs, "pfiCTPSSerie")
                    pUF = CRConsultaBD.Campo(rs, "pfiCTPSEstado")
                    For i As Integer = 0 To rs.Fields.Count - 1
                        If String.Equals(rs.Fields(i).Name, "pfiCTPSDataExpedicao", StringComparison.OrdinalIgnoreCase) Then pDtExpedicao = CRConsultaBD.TextoData(Data(rs.Fields(i).Value))
                    Next
                    achou = ("" & pNumero) <> ""
                End If
                rs.Close()
                Return achou
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>User-defined field n of a person (CAMPO_USUARIO_PESSOA).</summary>
        Public Sub CR_fGetCampoUsuario(ByVal pCodPessoa As Integer, ByVal pNroCampo As Double, ByRef pValor As Object)
            pValor = ""
            Try
                pValor = CRConsultaBD.Texto("SELECT cupConteudo FROM CAMPO_USUARIO_PESSOA WHERE cupCodPessoa = ? AND cupNroSeql = ?", pCodPessoa, CInt(pNroCampo))
            Catch ex As Exception
                Erro(ex)
            End Try
        End Sub

        ''' <summary>
        ''' GFIP occurrence (pModo 0, PESSOA_FUNC.pfuOcorrencia) or worker category (pModo 1,
        ''' pfuCategTrab) of a person; True when set.
        ''' </summary>
        Public Function CR_fGetCodOcorrGFIP(ByVal pCodPessoa As Object, ByVal pDtIni As Object, ByVal pDtFim As Object, ByRef pCodigo As Object, ByVal pModo As Integer) As Boolean
            pCodigo = ""
            Try
                pCodigo = CRConsultaBD.Texto("SELECT " & If(pModo = 1, "pfuCategTrab", "pfuOcorrencia") & " FROM PESSOA_FUNC WHERE pfuCodPessoa = ?", Cod(pCodPessoa))
            Catch ex As Exception
                Erro(ex)
            End Try
            Return ("" & pCodigo) <> ""
        End Function

        ''' <summary>1 when the person supervises someone (PESSOA_FUNC.pfuCodPessoaSuperv); 0 when not; -1 on error.</summary>
        Public Function CR_fSePessChefe(ByVal pCodPessoa As Integer) As Short
            Try
                Return CShort(If(CRConsultaBD.Existe("SELECT pfuCodPessoa FROM PESSOA_FUNC WHERE pfuCodPessoaSuperv = ? AND pfuCodPessoa <> ?", pCodPessoa, pCodPessoa), 1, 0))
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>1 when the person is registered as disabled (PESSOA_FISICA.pfiDeficienteFisico); 0 when not; -1 on error.</summary>
        Public Function CR_fSePessDeficFisico(ByVal pCodPessoa As Integer) As Short
            Try
                Return CShort(If(CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT pfiDeficienteFisico FROM PESSOA_FISICA WHERE pfiCodPessoa = ?", pCodPessoa)) <> 0, 1, 0))
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>True (with the flow type) when the person follows the ILO vacation rule (PESSOA_FIS_FUNC.pffRegraOIT).</summary>
        Public Function CR_f77RegraOIT(ByVal pCodPessoa As Object, ByRef pFluxo As Short) As Boolean
            pFluxo = 0
            Try
                pFluxo = CShort(CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT pffRegraOIT FROM PESSOA_FIS_FUNC WHERE pffCodPessoa = ?", Cod(pCodPessoa))))
            Catch ex As Exception
                Erro(ex)
            End Try
            Return pFluxo > 0
        End Function

        ''' <summary>True when there are hirings with this status (MATRICULA_EXTERNA.mteCandidato: 2 = pending approval, 3 = rejected).</summary>
        Public Function CR_fGetAdmPendentes(ByVal pCodEmpresa As Object, ByVal pStatus As Integer) As Boolean
            Try
                Return CRConsultaBD.Existe("SELECT mteCodPessoa FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteCandidato = ?", Trim("" & pCodEmpresa), pStatus)
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        '--------------------------------------------------------------------------------
        ' Leaves, contract suspension, stability, vacations, absences
        '--------------------------------------------------------------------------------

        Private Class Afastamento
            Public Inicio As Date
            Public Retorno As Date?
            Public Tipo As String = ""
            Public Descricao As String = ""
            Public Estabilidade As Integer
            ''' <summary>Last day away (the day before the return), or Nothing while open.</summary>
            Public ReadOnly Property Fim As Date?
                Get
                    If Retorno.HasValue Then Return Retorno.Value.AddDays(-1)
                    Return Nothing
                End Get
            End Property
        End Class

        ''' <summary>
        ''' Leaves of a person (HIST_AFASTAMENTO with TIPO_AFASTAMENTO) overlapping [ini, fim];
        ''' sFiltro "SUSP" keeps contract suspensions, "PERDA" leaves that count for the loss of
        ''' vacation, "ESTAB" leaves that give stability, "" all.
        ''' </summary>
        Private Function Afastamentos(ByVal pCodPessoa As Integer, ByVal ini As Date, ByVal fim As Date, ByVal sFiltro As String) As List(Of Afastamento)
            Dim lista As New List(Of Afastamento)
            Dim sql As String = "SELECT A.hafDataInicioAfast, A.hafDataRetorno, A.hafTipoAfastamento, T.tafDenominacao, T.tafDiasEstabilidade" &
                " FROM HIST_AFASTAMENTO A LEFT JOIN TIPO_AFASTAMENTO T ON T.tafTipoAfastamento = A.hafTipoAfastamento" &
                " WHERE A.hafCodPessoa = ? AND A.hafDataInicioAfast <= ? AND (A.hafDataRetorno IS NULL OR A.hafDataRetorno > ?)"
            Select Case sFiltro
                Case "SUSP" : sql &= " AND T.tafSuspContrato = 1"
                Case "PERDA" : sql &= " AND T.tafPerdeFerias = 1"
                Case "ESTAB" : sql &= " AND T.tafDiasEstabilidade > 0"
            End Select
            sql &= " ORDER BY A.hafDataInicioAfast"
            Dim rs As ADODB.Recordset = CRConsultaBD.Abre(sql, pCodPessoa, fim, ini)
            Do While Not rs.EOF
                Dim a As New Afastamento
                a.Inicio = Data(rs.Fields("hafDataInicioAfast").Value).Value
                a.Retorno = Data(rs.Fields("hafDataRetorno").Value)
                a.Tipo = CRConsultaBD.Campo(rs, "hafTipoAfastamento")
                a.Descricao = CRConsultaBD.Campo(rs, "tafDenominacao")
                a.Estabilidade = CInt(CRConsultaBD.Numero(rs.Fields("tafDiasEstabilidade").Value))
                lista.Add(a)
                rs.MoveNext()
            Loop
            rs.Close()
            Return lista
        End Function

        ''' <summary>1 when the person has a leave in the period (its start and return date are filled); 0 when not; -1 on error.</summary>
        Public Function CR_f77SePessTemAfast(ByVal pCodPessoa As Integer, ByVal pDtIni As Object, ByVal pDtFim As Object, ByRef pDtInicio As Object, ByRef pDtRetorno As Object) As Short
            pDtInicio = "" : pDtRetorno = ""
            Dim d1 As Date? = Data(pDtIni), d2 As Date? = Data(pDtFim)
            If Not d1.HasValue Then Return 0
            If Not d2.HasValue Then d2 = d1
            Try
                Dim l As List(Of Afastamento) = Afastamentos(pCodPessoa, d1.Value, d2.Value, "")
                If l.Count = 0 Then Return 0
                pDtInicio = CRConsultaBD.TextoData(l(0).Inicio)
                pDtRetorno = CRConsultaBD.TextoData(l(0).Retorno)
                Return 1
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>1 when the person has a leave in the period; 0 when not; -1 on error.</summary>
        Public Function CR_fSePessTemAfast(ByVal pCodPessoa As Object, ByVal pDtIni As Object, ByVal pDtFim As Object) As Short
            Dim s1 As Object = Nothing, s2 As Object = Nothing
            Return CR_f77SePessTemAfast(Cod(pCodPessoa), pDtIni, pDtFim, s1, s2)
        End Function

        ''' <summary>
        ''' Days in the period (pModo 1; other modes: number of leaves) of the leaves that count
        ''' for the loss of vacation (TIPO_AFASTAMENTO.tafPerdeFerias, e.g. sickness or accident
        ''' benefit over 180 days).
        ''' </summary>
        Public Function CR_f760047(ByVal pCodPessoa As Integer, ByVal pDtIni As Object, ByVal pDtFim As Object, ByVal pModo As Integer) As Integer
            Dim d1 As Date? = Data(pDtIni), d2 As Date? = Data(pDtFim)
            If Not d1.HasValue OrElse Not d2.HasValue Then Return 0
            Try
                Dim l As List(Of Afastamento) = Afastamentos(pCodPessoa, d1.Value, d2.Value, "PERDA")
                If pModo <> 1 Then Return l.Count
                Dim n As Integer = 0
                For Each a As Afastamento In l
                    n += DiasSobrepostos(d1.Value, d2.Value, a.Inicio, a.Fim)
                Next
                Return n
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>Return date of the last vacation-losing leave in the period; True when there is one.</summary>
        Public Function CR_f76GetDtRetornoAfast(ByVal pCodPessoa As Integer, ByVal pDtIni As Object, ByVal pDtFim As Object, ByRef pDtRetorno As Object) As Boolean
            Dim d1 As Date? = Data(pDtIni), d2 As Date? = Data(pDtFim)
            If Not d1.HasValue OrElse Not d2.HasValue Then Return False
            Try
                Dim l As List(Of Afastamento) = Afastamentos(pCodPessoa, d1.Value, d2.Value, "PERDA")
                If l.Count = 0 Then Return False
                pDtRetorno = CRConsultaBD.TextoData(l(l.Count - 1).Retorno)
                Return True
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' 1 when a contract suspension (TIPO_AFASTAMENTO.tafSuspContrato) falls in the accrual
        ''' period from pDtIni to pDtFim; an empty pDtFim receives the end of that accrual period
        ''' (one year, extended by the suspended days). 0 when none; -1 on error.
        ''' </summary>
        Public Function CR_f77VerifSuspContr(ByVal pCodPessoa As Integer, ByVal pDtIni As Object, ByRef pDtFim As Object) As Short
            Dim d1 As Date? = Data(pDtIni)
            If Not d1.HasValue Then Return 0
            Try
                Dim d2 As Date? = Data(pDtFim)
                If Not d2.HasValue Then
                    Dim sFim As Object = ""
                    CR_f77DeterFimPerAqs(pCodPessoa, pDtIni, "", sFim)
                    pDtFim = sFim
                    d2 = Data(sFim)
                End If
                If Not d2.HasValue Then Return 0
                Return CShort(If(Afastamentos(pCodPessoa, d1.Value, d2.Value, "SUSP").Count > 0, 1, 0))
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' End of the accrual period that starts at pDtIni: pDtFim (or a year less a day) pushed
        ''' forward by the days of contract suspension inside it. 0 = done, -1 = invalid date or error.
        ''' </summary>
        Public Function CR_f77DeterFimPerAqs(ByVal pCodPessoa As Integer, ByVal pDtIni As Object, ByVal pDtFim As Object, ByRef pDtResultado As Object) As Short
            Dim d1 As Date? = Data(pDtIni)
            If Not d1.HasValue Then Return -1
            Dim fimBase As Date = If(Data(pDtFim).HasValue, Data(pDtFim).Value, d1.Value.AddYears(1).AddDays(-1))
            Try
                Dim fim As Date = fimBase
                For i As Integer = 1 To 20
                    Dim dias As Integer = 0
                    For Each a As Afastamento In Afastamentos(pCodPessoa, d1.Value, fim, "SUSP")
                        dias += DiasSobrepostos(d1.Value, fim, a.Inicio, a.Fim)
                    Next
                    Dim novo As Date = fimBase.AddDays(dias)
                    If novo = fim Then Exit For
                    fim = novo
                Next
                pDtResultado = CRConsultaBD.TextoData(fim)
                Return 0
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>Months ("avos") of the period lost to contract suspension (15 or more suspended days in a month).</summary>
        Public Function CR_f77NroAvosPerdSuspContr(ByVal pCodPessoa As Integer, ByVal pDtIni As Object, ByVal pDtFim As Object) As Short
            Dim d1 As Date? = Data(pDtIni), d2 As Date? = Data(pDtFim)
            If Not d1.HasValue OrElse Not d2.HasValue Then Return 0
            Try
                Dim l As List(Of Afastamento) = Afastamentos(pCodPessoa, d1.Value, d2.Value, "SUSP")
                If l.Count = 0 Then Return 0
                Return CShort(AvosNoPeriodo(d1.Value, d2.Value, Function(dia As Date) l.Exists(Function(a) dia >= a.Inicio AndAlso (Not a.Fim.HasValue OrElse dia <= a.Fim.Value))))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Job stability of a person at a date: 2 = CIPA member (up to a year after the mandate,
        ''' SAU_CIPA_MEMBRO), 3 = after a leave that gives stability (TIPO_AFASTAMENTO
        ''' .tafDiasEstabilidade days after the return; pTexto gets the leave); 0 = none; -1 = error.
        ''' </summary>
        Public Function CR_fSePessTemEstab(ByVal pCodPessoa As Integer, ByVal pData As Object, ByRef pTexto As Object) As Short
            pTexto = ""
            Dim d As Date? = Data(pData)
            If Not d.HasValue Then Return 0
            Try
                Dim vCipa As Date? = Data(CRConsultaBD.Primeiro("SELECT MAX(cipDataFimMandato) FROM SAU_CIPA_MEMBRO WHERE cipCodPessoa = ?", pCodPessoa))
                If vCipa.HasValue AndAlso d.Value <= vCipa.Value.AddYears(1) Then
                    pTexto = CRConsultaBD.TextoData(vCipa.Value.AddYears(1))
                    Return 2
                End If
                For Each a As Afastamento In Afastamentos(pCodPessoa, Date.MinValue, d.Value, "ESTAB")
                    If Not a.Retorno.HasValue OrElse d.Value <= a.Retorno.Value.AddDays(a.Estabilidade) Then
                        pTexto = a.Descricao
                        Return 3
                    End If
                Next
                Return 0
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Warns when, at the projected date, the person still has a stability after a leave that
        ''' the collective agreement grants (TIPO_AFASTAMENTO.tafDiasEstabilidade).
        ''' </summary>
        Public Sub CR_f77SePessTemEstabilidadeCCT(ByVal pCodPessoa As Integer, ByVal pData As Object, ByVal pAvisoIndenizado As Short)
            Dim d As Date? = Data(pData)
            If Not d.HasValue Then Exit Sub
            Try
                For Each a As Afastamento In Afastamentos(pCodPessoa, Date.MinValue, d.Value, "ESTAB")
                    If a.Retorno.HasValue AndAlso d.Value <= a.Retorno.Value.AddDays(a.Estabilidade) Then
                        MsgBox6("Colaborador com estabilidade prevista em convenção coletiva até " & CRConsultaBD.TextoData(a.Retorno.Value.AddDays(a.Estabilidade)) &
                                " (" & a.Descricao & ")" & If(pAvisoIndenizado <> 0, ", considerando a projeção do aviso indenizado", "") & "!", MsgBoxStyle.Exclamation, "Estabilidade")
                        Exit Sub
                    End If
                Next
            Catch ex As Exception
                Erro(ex)
            End Try
        End Sub

        ''' <summary>1 when the person is on vacation (not yet returned) at the date (HIST_FERIAS_GOZO); 0 when not; -1 on error.</summary>
        Public Function CR_fSePessTemFerias(ByVal pCodPessoa As Integer, ByVal pData As Object) As Short
            Dim d As Date? = Data(pData)
            If Not d.HasValue Then Return 0
            Try
                Return CShort(If(CRConsultaBD.Existe("SELECT hfgCodPessoa FROM HIST_FERIAS_GOZO WHERE hfgCodPessoa = ? AND hfgInicUsofruicao <= ? AND ((hfgDataRetorno IS NOT NULL AND hfgDataRetorno > ?) OR (hfgDataRetorno IS NULL AND hfgFimUsofruicao >= ?))", pCodPessoa, d.Value, d.Value, d.Value), 1, 0))
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Period of an accumulation: from the date after "@" in pDataIni, else the pNroMeses months
        ''' that end at pDataFim.
        ''' </summary>
        Friend Shared Function PeriodoAcumulo(ByVal pNroMeses As Object, ByVal pDataIni As Object, ByVal pDataFim As Object, ByRef ini As Date, ByRef fim As Date) As Boolean
            Dim d2 As Date? = CRConsultaBD.ParaData(pDataFim)
            If Not d2.HasValue Then Return False
            fim = d2.Value
            Dim s As String = Trim("" & pDataIni)
            Dim d1 As Date? = CRConsultaBD.ParaData(If(s.StartsWith("@"), s.Substring(1), s))
            If d1.HasValue Then
                ini = d1.Value
            Else
                Dim n As Integer = CInt(Val("" & pNroMeses))
                If n <= 0 Then n = 12
                ini = fim.AddMonths(-n).AddDays(1)
            End If
            Return True
        End Function

        ''' <summary>
        ''' Absences of a person: the sum of the reference (hours) of pay item pRubrica in the
        ''' financial record (FICHAFINANC_DETALHE) over the period, of payroll pTipoFolha ("" = all).
        ''' </summary>
        Public Function CR_fBuscaFaltas(ByVal pCodPessoa As Integer, ByVal pNroMeses As Object, ByVal pReserva As Integer, ByVal pRubrica As Short, ByVal pTipoFolha As String, ByVal pDataIni As String, ByRef pDataFim As Object) As Double
            Dim ini As Date, fim As Date
            If Not PeriodoAcumulo(pNroMeses, pDataIni, pDataFim, ini, fim) Then Return 0
            Try
                Dim sql As String = "SELECT SUM(finValorReferencia) FROM FICHAFINANC_DETALHE WHERE finCodPessoa = ? AND finCodigoRubrica = ? AND finDtInicVigencia BETWEEN ? AND ?"
                If Trim("" & pTipoFolha) <> "" Then
                    Return CRConsultaBD.Numero(CRConsultaBD.Primeiro(sql & " AND finTipoFolhaSecund = ?", pCodPessoa, CInt(pRubrica), ini, fim, Trim(pTipoFolha)))
                End If
                Return CRConsultaBD.Numero(CRConsultaBD.Primeiro(sql, pCodPessoa, CInt(pRubrica), ini, fim))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' True when the person has premium leave programmed for the accrual period starting at
        ''' pIniPerAqs (PROGRAMACAO_LIC_PREMIO); in inclusion (pModo 1, as both callers' screens number it)
        ''' every row counts, and when editing (any other mode) its own row is not counted.
        ''' </summary>
        Public Function CR_fPessoaComLicPremio(ByVal pModo As Short, ByVal pCodPessoa As Object, ByVal pIniPerAqs As Object, ByVal pReserva1 As String, ByVal pReserva2 As String) As Boolean
            Dim d As Date? = Data(pIniPerAqs)
            If Not d.HasValue Then Return False
            Try
                Dim n As Double = CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT COUNT(*) FROM PROGRAMACAO_LIC_PREMIO WHERE plpCodPessoa = ? AND plpInicPerAquisitivo = ?", Cod(pCodPessoa), d.Value))
                Return n > If(pModo = 1, 0, 1)
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Premium-leave checks (PROGRAMACAO_LIC_PREMIO), leaving out the accrual periods in
        ''' pListaPer (the ones being programmed): without pDtIniUsu, 1 when another premium leave
        ''' is paid in competence pCompetLP; with it, 2 when another premium leave ends or starts
        ''' less than 30 days from that date. 0 = none.
        ''' </summary>
        Public Function CR_fLicPremioInferior30Dias(ByVal pModo As Short, ByVal pCodPessoa As Object, ByVal pCompetLP As Integer, ByVal pListaPer As String, ByVal pDtIniUsu As String, ByVal pVerifCompet As Short) As Short
            Try
                Dim excluir As New List(Of Date)
                For Each s As String In Split("" & pListaPer, ",")
                    Dim d As Date? = Data(s)
                    If d.HasValue Then excluir.Add(d.Value)
                Next
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT plpInicPerAquisitivo, plpCompetLP, plpInicUsofruicao, plpFimUsofruicao FROM PROGRAMACAO_LIC_PREMIO WHERE plpCodPessoa = ?", Cod(pCodPessoa))
                Dim dIni As Date? = Data(pDtIniUsu)
                Dim ret As Short = 0
                Do While Not rs.EOF AndAlso ret = 0
                    Dim dPer As Date? = Data(rs.Fields("plpInicPerAquisitivo").Value)
                    If Not (dPer.HasValue AndAlso excluir.Contains(dPer.Value)) Then
                        If Not dIni.HasValue Then
                            If Cod(rs.Fields("plpCompetLP").Value) = pCompetLP Then ret = 1
                        Else
                            Dim u1 As Date? = Data(rs.Fields("plpInicUsofruicao").Value), u2 As Date? = Data(rs.Fields("plpFimUsofruicao").Value)
                            If u2.HasValue AndAlso Math.Abs((dIni.Value - u2.Value).TotalDays) < 30 Then ret = 2
                            If u1.HasValue AndAlso Math.Abs((u1.Value - dIni.Value).TotalDays) < 30 Then ret = 2
                        End If
                    End If
                    rs.MoveNext()
                Loop
                rs.Close()
                Return ret
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' True when, with this person, more than 20% of the active people of the branch would be
        ''' on premium leave (PROGRAMACAO_LIC_PREMIO) or on leave (HIST_AFASTAMENTO) in the period.
        ''' </summary>
        Public Function CR_fLimitePessoasComLPOuAfast(ByVal pCodPessoa As Integer, ByVal pCodEmpresa As Object, ByVal pNroFilial As Short, ByVal pReserva As Object, ByVal pDtIni As Object, ByVal pDtFim As Object) As Boolean
            Dim d1 As Date? = Data(pDtIni), d2 As Date? = Data(pDtFim)
            If Not d1.HasValue OrElse Not d2.HasValue Then Return False
            Try
                Dim sEmp As String = Trim("" & pCodEmpresa)
                Dim total As Double = CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT COUNT(*) FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND mteNroFilial = ? AND (mteCandidato = 0 OR mteCandidato IS NULL) AND (mteUltSituacao IS NULL OR mteUltSituacao <> '03')", sEmp, CInt(pNroFilial)))
                If total = 0 Then Return False
                Dim fora As Double = CRConsultaBD.Numero(CRConsultaBD.Primeiro(
                    "SELECT COUNT(DISTINCT M.mteCodPessoa) FROM MATRICULA_EXTERNA M WHERE M.mteCodEmpresa = ? AND M.mteNroFilial = ? AND M.mteCodPessoa <> ? AND (" &
                    " EXISTS (SELECT 1 FROM PROGRAMACAO_LIC_PREMIO L WHERE L.plpCodPessoa = M.mteCodPessoa AND L.plpInicUsofruicao <= ? AND L.plpFimUsofruicao >= ?)" &
                    " OR EXISTS (SELECT 1 FROM HIST_AFASTAMENTO A WHERE A.hafCodPessoa = M.mteCodPessoa AND A.hafDataInicioAfast <= ? AND (A.hafDataRetorno IS NULL OR A.hafDataRetorno > ?)))",
                    sEmp, CInt(pNroFilial), pCodPessoa, d2.Value, d1.Value, d2.Value, d1.Value))
                Return (fora + 1) > total * 0.2
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' 1 when people of the company have vacations whose concession period (12 months after
        ''' the accrual period, HIST_FERIAS_AQS with balance) ends within pDias days; person types
        ''' and situations are comma lists ("" = all). pModo 2 also shows the list. 0 = none.
        ''' </summary>
        Public Function CR_fVerifVctoFerias(ByVal pCodEmpresa As Object, ByVal pDias As Short, ByVal pTiposPessoa As String, ByVal pSituacoes As String, ByVal pModo As Integer) As Short
            If pDias <= 0 Then Return 0
            Try
                Dim tps As New List(Of String)(Split(UCase("" & pTiposPessoa), ",").Select(Function(x) Trim(x)).Where(Function(x) x <> ""))
                Dim sits As New List(Of String)(Split(UCase("" & pSituacoes), ",").Select(Function(x) Trim(x)).Where(Function(x) x <> ""))
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre(
                    "SELECT M.mteNroMatrExterno, P.pesNomeExtenso, P.pesTipoPessoa, M.mteUltSituacao, A.hfaFimPerAquisitivo" &
                    " FROM HIST_FERIAS_AQS A INNER JOIN MATRICULA_EXTERNA M ON M.mteCodPessoa = A.hfaCodPessoa" &
                    " INNER JOIN PESSOA_PESS P ON P.pesCodPessoa = A.hfaCodPessoa" &
                    " WHERE M.mteCodEmpresa = ? AND (M.mteCandidato = 0 OR M.mteCandidato IS NULL) AND A.hfaDiasSaldo > 0" &
                    " AND A.hfaFimPerAquisitivo BETWEEN ? AND ? ORDER BY A.hfaFimPerAquisitivo, M.mteNroMatrExterno",
                    Trim("" & pCodEmpresa), Date.Today.AddMonths(-12), Date.Today.AddDays(pDias).AddMonths(-12))
                Dim linhas As New List(Of String)
                Do While Not rs.EOF
                    Dim tp As String = UCase(CRConsultaBD.Campo(rs, "pesTipoPessoa"))
                    Dim st As String = UCase(CRConsultaBD.Campo(rs, "mteUltSituacao"))
                    If (tps.Count = 0 OrElse tps.Contains(tp)) AndAlso (sits.Count = 0 OrElse sits.Contains(st)) Then
                        Dim venc As Date = Data(rs.Fields("hfaFimPerAquisitivo").Value).Value.AddMonths(12)
                        linhas.Add(CRConsultaBD.Campo(rs, "mteNroMatrExterno") & " - " & CRConsultaBD.Campo(rs, "pesNomeExtenso") & " - vence em " & CRConsultaBD.TextoData(venc))
                    End If
                    rs.MoveNext()
                Loop
                rs.Close()
                If linhas.Count = 0 Then Return 0
                If pModo = 2 Then MsgBox6("Férias vencendo nos próximos " & pDias & " dias:" & vbCrLf & String.Join(vbCrLf, linhas), MsgBoxStyle.Information, "Controle de Vencimentos de Férias")
                Return 1
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        '--------------------------------------------------------------------------------
        ' Pay items and groupings
        '--------------------------------------------------------------------------------

        ''' <summary>Pay-item name (RUBRICA) in the pay-item company pEmp; "" = none.</summary>
        Public Function CR_fGetRubNome(ByVal pEmp As Object, ByVal pRubrica As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT rubDenominacao FROM RUBRICA WHERE rubCodEmpresa = ? AND rubCodigoRubrica = ?", Trim("" & pEmp), Cod(pRubrica))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Pay-item name in the table company CR_CodEmpTabela.</summary>
        Public Function CR_fGetNomeRub(ByVal pRubrica As Object) As String
            Return CR_fGetRubNome(CR_CodEmpTabela, pRubrica)
        End Function

        ''' <summary>True when the pay item exists in the pay-item company pEmp.</summary>
        Public Function CR_fExisteRubrica(ByVal pEmp As Object, ByVal pRubrica As Object) As Boolean
            If Trim("" & pRubrica) = "" Then Return False
            Try
                Return CRConsultaBD.Existe("SELECT rubCodigoRubrica FROM RUBRICA WHERE rubCodEmpresa = ? AND rubCodigoRubrica = ?", Trim("" & pEmp), Cod(pRubrica))
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>State of a pay item in CR_CodEmpTabela: 0 = usable, 1 = not registered, 2 = disabled.</summary>
        Public Function CR_fRubFixa(ByVal pRubrica As Object) As Integer
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT rubHabilitada FROM RUBRICA WHERE rubCodEmpresa = ? AND rubCodigoRubrica = ?", CR_CodEmpTabela, Cod(pRubrica))
                Dim r As Integer
                If rs.EOF Then
                    r = 1
                Else
                    r = If(CRConsultaBD.Numero(rs.Fields("rubHabilitada").Value) <> 0, crEnumTipoRubrica.crTP_REPOUSO, 0)
                End If
                rs.Close()
                Return r
            Catch ex As Exception
                Erro(ex)
                Return 1
            End Try
        End Function

        ''' <summary>
        ''' The pay item linked to a role (RUBRICA.rubVinculacao, e.g. "Liquido"), preferring one
        ''' attached to payroll pFolha (TIPOFOLHA_RUBRICA); -1 = none.
        ''' </summary>
        Public Function CR_fGetRubVinculo(ByVal pVinculo As String, ByVal pFolha As String) As Short
            Try
                Dim v As Object = Nothing
                If Trim("" & pFolha) <> "" Then
                    v = CRConsultaBD.Primeiro("SELECT R.rubCodigoRubrica FROM RUBRICA R INNER JOIN TIPOFOLHA_RUBRICA T ON T.ttrCodEmpresa = R.rubCodEmpresa AND T.ttrCodigoRubrica = R.rubCodigoRubrica WHERE R.rubCodEmpresa = ? AND UPPER(TRIM(R.rubVinculacao)) = UPPER(?) AND T.ttrTipoFolha = ? ORDER BY R.rubCodigoRubrica", "" & P_EmpRubrica, Trim(pVinculo), Trim(pFolha))
                End If
                If v Is Nothing Then v = CRConsultaBD.Primeiro("SELECT rubCodigoRubrica FROM RUBRICA WHERE rubCodEmpresa = ? AND UPPER(TRIM(rubVinculacao)) = UPPER(?) ORDER BY rubCodigoRubrica", "" & P_EmpRubrica, Trim(pVinculo))
                If v Is Nothing Then Return -1
                Return CShort(v)
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>True when pay item pRubrica is part of the base pBase (BASE).</summary>
        Public Function CR_f77VerifBase(ByVal pEmp As Object, ByVal pBase As Short, ByVal pRubrica As Short) As Boolean
            Try
                Return CRConsultaBD.Existe("SELECT basCodigoRubricaBase FROM BASE WHERE basCodEmpresa = ? AND basCodigoRubricaBase = ? AND basCodigoRubricaIncid = ?", Trim("" & pEmp), CInt(pBase), CInt(pRubrica))
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>Pay-item group name (GRUPO).</summary>
        Public Function CR_fGetNomeGrupo(ByVal pEmp As Object, ByVal pCodGrupo As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT grpDenominacao FROM GRUPO WHERE grpCodEmpresa = ? AND grpCodGrupo = ?", Trim("" & pEmp), Cod(pCodGrupo))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Name of sub-group pSubGrupo of group pGrupo (GRUPAMENTO).</summary>
        Public Function CR_fGetNomeSubGrupo(ByVal pEmp As Object, ByVal pGrupo As Object, ByVal pSubGrupo As Integer) As String
            Try
                Return CRConsultaBD.Texto("SELECT gsgDenomGrupamento FROM GRUPAMENTO WHERE gsgCodEmpresa = ? AND gsgCodGrupo = ? AND gsgCodSubGrupo = ?", Trim("" & pEmp), Cod(pGrupo), pSubGrupo)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Same as CR_fGetNomeSubGrupo (pay-item grouping name).</summary>
        Public Function CR_f77GetNomeGrupamento(ByVal pEmp As Object, ByVal pGrupo As Short, ByVal pSubGrupo As Integer) As String
            Return CR_fGetNomeSubGrupo(pEmp, pGrupo, pSubGrupo)
        End Function

        '--------------------------------------------------------------------------------
        ' Payrolls (TIPOFOLHA)
        '--------------------------------------------------------------------------------

        ''' <summary>Calculation type of a payroll (TIPOFOLHA.tflTipoFolha); 0 when unknown.</summary>
        Public Function CR_fGetTipoFolha(ByVal pEmp As Object, ByVal pFolha As Object) As Short
            Try
                Return CShort(CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT tflTipoFolha FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND tflCodFolha = ?", Trim("" & pEmp), Trim("" & pFolha))))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>Payroll name (TIPOFOLHA.tflDenominRotina).</summary>
        Public Function CR_fGetNomeFolha(ByVal pEmp As Object, ByVal pFolha As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT tflDenominRotina FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND tflCodFolha = ?", Trim("" & pEmp), Trim("" & pFolha))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>True when the payroll excludes zero net pay (TIPOFOLHA.tflLiqZero).</summary>
        Public Function CR_fGetLiqZeroFolha(ByVal pEmp As Object, ByVal pFolha As Object) As Boolean
            Try
                Return CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT tflLiqZero FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND tflCodFolha = ?", Trim("" & pEmp), Trim("" & pFolha))) <> 0
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>Social-security regime of a payroll (TIPOFOLHA.tflTipoRegPrev: 0..3).</summary>
        Public Function CR_f77GetTipoRegPrevFolha(ByVal pEmp As Object, ByVal pFolha As String) As Short
            Try
                Return CShort(CRConsultaBD.Numero(CRConsultaBD.Primeiro("SELECT tflTipoRegPrev FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND tflCodFolha = ?", Trim("" & pEmp), Trim("" & pFolha))))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Whether payroll pFolha is marked for process pProcesso (TIPOFOLHA.tflProcessos, a ";"
        ''' list; 3 = DARF): 1 = marked, 2 = not marked, 0 = payroll not found.
        ''' </summary>
        Public Function CR_f77GetFolhaProcesso(ByVal pProcesso As Integer, ByVal pEmp As String, ByRef pFolha As String) As Integer
            Try
                Dim sEmp As String = Trim("" & pEmp)
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT tflProcessos FROM TIPOFOLHA WHERE tflCodEmpresa IN (?, ?) AND tflCodFolha = ? ORDER BY CASE WHEN tflCodEmpresa = ? THEN 0 ELSE 1 END", sEmp, "" & P_EmpTpFolha, Trim("" & pFolha), sEmp)
                If rs.EOF Then
                    rs.Close()
                    Return 0
                End If
                Dim lista As String = ";" & CRConsultaBD.Campo(rs, "tflProcessos").Replace(",", ";").Replace(" ", "") & ";"
                rs.Close()
                Return If(lista.Contains(";" & pProcesso & ";"), 1, 2)
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' True when the user may use the payroll: administrators always; other users when their
        ''' profiles list it in SIS_PERFIL_FOLHA, or when their profiles list no payroll at all.
        ''' </summary>
        Public Function CR_f76VerifPerfilFolha(ByVal pFolha As String) As Boolean
            If CInt(Val("" & CR77LibLogin.HSIS.UsrNivel)) = 0 Then Return True
            Try
                Dim sUsr As String = UCase(Trim("" & CR77LibLogin.HSIS.UsrNome))
                Dim sPerfis As String = "SELECT CodPerfil FROM SIS_USUARIO_PERFIL WHERE CodUsuario = ?"
                If Not CRConsultaBD.Existe("SELECT CodFolha FROM SIS_PERFIL_FOLHA WHERE CodPerfil IN (" & sPerfis & ")", sUsr) Then Return True
                Return CRConsultaBD.Existe("SELECT CodFolha FROM SIS_PERFIL_FOLHA WHERE CodFolha = ? AND CodPerfil IN (" & sPerfis & ")", Trim("" & pFolha), sUsr)
            Catch ex As Exception
                Erro(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Whether the person's type may be on the payroll (TIPOFOLHA_TIPOPESSOA): 0 = the payroll
        ''' has no type list, 1 = allowed, -1 = not allowed.
        ''' </summary>
        Public Function CR_fVerifTpPessFolha(ByVal pCodPessoa As Integer, ByVal pEmp As Object, ByVal pFolha As Object) As Short
            Try
                Dim sEmp As String = Trim("" & pEmp), sFol As String = Trim("" & pFolha)
                If Not CRConsultaBD.Existe("SELECT ttpTipoPessoa FROM TIPOFOLHA_TIPOPESSOA WHERE ttpCodEmpresa = ? AND ttpTipoFolha = ?", sEmp, sFol) Then Return 0
                Dim sTp As String = CR_fGetTipoPessoa(pCodPessoa)
                Return CShort(If(CRConsultaBD.Existe("SELECT ttpTipoPessoa FROM TIPOFOLHA_TIPOPESSOA WHERE ttpCodEmpresa = ? AND ttpTipoFolha = ? AND ttpTipoPessoa = ?", sEmp, sFol, sTp), 1, -1))
            Catch ex As Exception
                Erro(ex)
                Return -1
            End Try
        End Function

        ''' <summary>Fills a list with the enabled payrolls of the payroll company as "00.00 - name".</summary>
        Public Sub CR_sCarregaTpFol(ByVal pLista As Object)
            CarregaFolhas(pLista, False)
        End Sub

        ''' <summary>Same as CR_sCarregaTpFol; with pVincUsr only the payrolls of the user's profiles (not for administrators).</summary>
        Public Sub CR_sCarregaTpFolPerfil(ByVal pLista As Object, ByVal pVincUsr As Boolean)
            CarregaFolhas(pLista, pVincUsr AndAlso CInt(Val("" & CR77LibLogin.HSIS.UsrNivel)) <> 0)
        End Sub

        Private Sub CarregaFolhas(ByVal pLista As Object, ByVal fPerfil As Boolean)
            If pLista Is Nothing Then Exit Sub
            Try
                CRConsultaBD.ListaLimpa(pLista)
                Dim sql As String = "SELECT tflCodFolha, tflDenominRotina FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND (tflHabilitado = 0 OR tflHabilitado IS NULL)"
                Dim rs As ADODB.Recordset
                If fPerfil Then
                    rs = CRConsultaBD.Abre(sql & " AND tflCodFolha IN (SELECT CodFolha FROM SIS_PERFIL_FOLHA WHERE CodPerfil IN (SELECT CodPerfil FROM SIS_USUARIO_PERFIL WHERE CodUsuario = ?)) ORDER BY tflCodFolha", "" & P_EmpTpFolha, UCase(Trim("" & CR77LibLogin.HSIS.UsrNome)))
                Else
                    rs = CRConsultaBD.Abre(sql & " ORDER BY tflCodFolha", "" & P_EmpTpFolha)
                End If
                Do While Not rs.EOF
                    Dim sCod As String = CRConsultaBD.Campo(rs, "tflCodFolha").PadLeft(4, "0"c)
                    CRConsultaBD.ListaAdiciona(pLista, sCod.Substring(0, 2) & "." & sCod.Substring(2) & " - " & CRConsultaBD.Campo(rs, "tflDenominRotina"))
                    rs.MoveNext()
                Loop
                rs.Close()
            Catch ex As Exception
                Erro(ex)
            End Try
        End Sub

        '--------------------------------------------------------------------------------
        ' GPS values for the summaries (work table REL_VALORES_GPS, per workstation)
        '--------------------------------------------------------------------------------

        ''' <summary>Clears this workstation's GPS values (of company pEmp, or all with "").</summary>
        Public Function CR_f76InicializaValoresGPS(ByVal pEmp As String, ByVal pCompetIni As Object, ByVal pCompetFim As Object) As Boolean
            Try
                If Trim("" & pEmp) = "" Then
                    CRConsultaBD.Executa("DELETE FROM REL_VALORES_GPS WHERE rvgNroEstacao = ?", Estacao())
                Else
                    CRConsultaBD.Executa("DELETE FROM REL_VALORES_GPS WHERE rvgNroEstacao = ? AND rvgCodEmpresa = ?", Estacao(), Trim(pEmp))
                End If
                Return True
            Catch ex As Exception
                Erro(ex)
                MsgBox6("Erro ao preparar os valores da GPS: " & ex.Message, MsgBoxStyle.Critical, "GPS")
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Fills this workstation's GPS values: per company, branch, GPS code and competence from
        ''' pCompetIni to pCompetFim (and competence p13, the 13th salary, when given), the number
        ''' of people and the total of the financial record.
        ''' </summary>
        Public Function CR_f76AtualizaValoresGPS(ByVal pEmp As String, ByVal pCompetIni As Object, ByVal pCompetFim As Object, ByVal p13 As Object) As Boolean
            If Not CR_f76InicializaValoresGPS(pEmp, pCompetIni, pCompetFim) Then Return False
            Try
                Dim ini As Integer = Cod(pCompetIni), fim As Integer = Cod(pCompetFim), c13 As Integer = Cod(p13)
                If fim < ini Then fim = ini
                CRConsultaBD.Executa(
                    "INSERT INTO REL_VALORES_GPS (rvgNroEstacao, rvgCodEmpresa, rvgNroFilial, rvgCodGRPS, rvgCompetencia, rvgQtdePessoas, rvgValor)" &
                    " SELECT ?, H.fihCodEmpresa, H.fihNroFilial, H.fihCodGRPS, H.fihDataCompet, COUNT(DISTINCT H.fihCodPessoa), SUM(D.finValorMonetario)" &
                    " FROM FICHAFINANC_HEADER H INNER JOIN FICHAFINANC_DETALHE D ON D.finCodPessoa = H.fihCodPessoa AND D.finDataCompet = H.fihDataCompet" &
                    " AND D.finTipoFolha = H.fihTipoFolha AND D.finTipoFolhaSecund = H.fihTipoFolhaSecund AND D.finDtInicVigencia = H.fihDtInicVigencia AND D.finCaracFolha = H.fihCaracFolha" &
                    " WHERE (H.fihCodEmpresa = ? OR ? = '') AND (H.fihDataCompet BETWEEN ? AND ? OR H.fihDataCompet = ?)" &
                    " GROUP BY H.fihCodEmpresa, H.fihNroFilial, H.fihCodGRPS, H.fihDataCompet",
                    Estacao(), Trim("" & pEmp), Trim("" & pEmp), ini, fim, c13)
                Return True
            Catch ex As Exception
                Erro(ex)
                MsgBox6("Erro ao atualizar os valores da GPS: " & ex.Message, MsgBoxStyle.Critical, "GPS")
                Return False
            End Try
        End Function

        Private Function Estacao() As String
            If mNroWSAtual <> "" Then Return mNroWSAtual
            Return Trim("" & CR77LibLogin.HSIS.NroEstacao)
        End Function

        '--------------------------------------------------------------------------------
        ' Activities, requests, access time
        '--------------------------------------------------------------------------------

        ''' <summary>
        ''' True when no activity of the company and competence (CAD_ATIV_EXEC, control type
        ''' pTipoControle) foreseen for an earlier day is still undone, apart from activity pCodAtiv
        ''' itself (CAD_ATIV_CTRL.CodAtivMitadex: 1 = movements, 4 = payroll calculation).
        ''' </summary>
        Public Function CR_f77VerifAtivExecutada(ByVal pEmp As Object, ByVal pCompetencia As Integer, ByVal pTipoControle As Integer, ByVal pCodAtiv As Integer) As Boolean
            Try
                Return Not CRConsultaBD.Existe(
                    "SELECT E.CodAtividade FROM CAD_ATIV_EXEC E LEFT JOIN CAD_ATIV_CTRL C ON C.CodAtividade = E.CodAtividade" &
                    " WHERE E.CodEmpresa = ? AND E.Competencia = ? AND E.TipoControle = ? AND E.DataPrevista < ?" &
                    " AND (E.AtivRealizada = 0 OR E.AtivRealizada IS NULL) AND (C.CodAtivMitadex IS NULL OR C.CodAtivMitadex <> ?)",
                    Trim("" & pEmp), pCompetencia, pTipoControle, Date.Today, pCodAtiv)
            Catch ex As Exception
                Erro(ex)
                Return True
            End Try
        End Function

        ''' <summary>True when the company has no activity (control type pTipoControle) foreseen for an earlier day still undone.</summary>
        Public Function CR_f77VerifAtivExecCompet(ByVal pEmp As Object, ByVal pTipoControle As Integer) As Boolean
            Try
                Return Not CRConsultaBD.Existe("SELECT CodAtividade FROM CAD_ATIV_EXEC WHERE CodEmpresa = ? AND TipoControle = ? AND DataPrevista < ? AND (AtivRealizada = 0 OR AtivRealizada IS NULL)", Trim("" & pEmp), pTipoControle, Date.Today)
            Catch ex As Exception
                Erro(ex)
                Return True
            End Try
        End Function

        ''' <summary>1 when the company has open (situation 0) termination requests; 0 when not.</summary>
        Public Function CR_fVerifSolicitacaoRescisoes(ByVal pEmp As Object, ByVal pModo As Integer) As Short
            Try
                Return CShort(If(CRConsultaBD.Existe("SELECT NroSolicitacao FROM REM_SOLICITACAO_RESCISAO WHERE CodEmpresa = ? AND (Situacao = 0 OR Situacao IS NULL)", Trim("" & pEmp)), 1, 0))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>1 when the company has open (status 0) 13th-salary advance requests; 0 when not.</summary>
        Public Function CR_fVerifSolicitacaoAdto13s(ByVal pEmp As Object, ByVal pModo As Integer) As Short
            Try
                Return CShort(If(CRConsultaBD.Existe("SELECT NroSolicitacao FROM REM_SOLICITACAO_ADTO13 WHERE CodEmpresa = ? AND (Status = 0 OR Status IS NULL)", Trim("" & pEmp)), 1, 0))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>1 when there are open (situation 0) salary-change requests (SOLIC_ALTERACAO_SALARIO); 0 when not.</summary>
        Public Function CR_fVerifSolicitacaoAltSalarial(ByVal pModo As Integer) As Short
            Try
                If Not CR_f77ExisteColunaTabela("SOLIC_ALTERACAO_SALARIO", "*") Then Return 0
                Return CShort(If(CRConsultaBD.Existe("SELECT * FROM SOLIC_ALTERACAO_SALARIO WHERE Situacao = 0 OR Situacao IS NULL"), 1, 0))
            Catch ex As Exception
                Erro(ex)
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' False when the user has access hours (SIS_USUARIO_HORARIO) and now is outside them
        ''' (while report generations are open the module is not blocked).
        ''' </summary>
        Public Function CR_f77VerificaRestrHorario(ByVal pUsuario As Object, ByVal pProcAtivos As Object) As Boolean
            If CInt(Val("" & pProcAtivos)) > 0 Then Return True
            Try
                Dim sUsr As String = UCase(Trim("" & pUsuario))
                If Not CRConsultaBD.Existe("SELECT uhrCodUsuario FROM SIS_USUARIO_HORARIO WHERE uhrCodUsuario = ?", sUsr) Then Return True
                Dim agora As String = Date.Now.ToString("HH:mm", CultureInfo.InvariantCulture)
                Dim dia As Integer = CInt(Date.Today.DayOfWeek) + 1
                Return CRConsultaBD.Existe("SELECT uhrCodUsuario FROM SIS_USUARIO_HORARIO WHERE uhrCodUsuario = ? AND (uhrDiaSemana = 0 OR uhrDiaSemana = ?) AND uhrHoraInicio <= ? AND uhrHoraFim >= ?", sUsr, dia, agora, agora)
            Catch ex As Exception
                Erro(ex)
                Return True
            End Try
        End Function

        '--------------------------------------------------------------------------------
        ' Termination causes
        '--------------------------------------------------------------------------------

        ''' <summary>FGTS, RAIS and CAGED codes of a termination cause (CAUSARES).</summary>
        Public Sub CR_fGetCodLegalResc(ByVal pCausa As String, ByRef pCodFGTS As Object, ByRef pCodRAIS As Object, ByRef pCodCAGED As Object)
            pCodFGTS = "" : pCodRAIS = "" : pCodCAGED = ""
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT cadCodFGTS, cadCodRAIS, cadCodCAGED FROM CAUSARES WHERE cadCodDetAssunto = ?", Trim("" & pCausa))
                If Not rs.EOF Then
                    pCodFGTS = CRConsultaBD.Campo(rs, "cadCodFGTS")
                    pCodRAIS = CRConsultaBD.Campo(rs, "cadCodRAIS")
                    pCodCAGED = CRConsultaBD.Campo(rs, "cadCodCAGED")
                End If
                rs.Close()
            Catch ex As Exception
                Erro(ex)
            End Try
        End Sub

        ''' <summary>HomologNet cause of a termination cause and its description (TPAFHNET).</summary>
        Public Sub CR_fGetCausaHomologNet(ByVal pCausa As Object, ByRef pCodigo As Object, ByRef pDescricao As Object)
            pCodigo = "" : pDescricao = ""
            Try
                pCodigo = CRConsultaBD.Texto("SELECT cadCodHomologNet FROM CAUSARES WHERE cadCodDetAssunto = ?", Trim("" & pCausa))
                pDescricao = CR_fGetDescrCarac("TPAFHNET", pCodigo)
            Catch ex As Exception
                Erro(ex)
            End Try
        End Sub

        ''' <summary>eSocial termination reason of a termination cause and its description (TPRSESOC).</summary>
        Public Sub CR_fGetCausaESocial(ByVal pCausa As Object, ByRef pCodigo As Object, ByRef pDescricao As Object)
            pCodigo = "" : pDescricao = ""
            Try
                pCodigo = CRConsultaBD.Texto("SELECT cadCodESocial FROM CAUSARES WHERE cadCodDetAssunto = ?", Trim("" & pCausa))
                pDescricao = CR_fGetDescrCarac("TPRSESOC", pCodigo)
            Catch ex As Exception
                Erro(ex)
            End Try
        End Sub

        '--------------------------------------------------------------------------------
        ' Configured report models (RELDOC_DETAL)
        '--------------------------------------------------------------------------------

        ''' <summary>
        ''' Full path of the report file of model pCodDetal of document pIdent ("CHQPAGTO",
        ''' "RECPAGTO"...): RELDOC_DETAL.rldNomeArquivo in the reports folder; "" when the model
        ''' is not registered.
        ''' </summary>
        Public Function CR_f76GetNomeExtRel(ByVal pIdent As String, ByVal pCodDetal As Object) As String
            Try
                Dim rs As ADODB.Recordset = CRConsultaBD.Abre("SELECT rldNomeArquivo FROM RELDOC_DETAL WHERE rldCodIdent = ? AND rldCodDetal = ?", Trim("" & pIdent), Trim("" & pCodDetal))
                If rs.EOF Then
                    rs.Close()
                    Return ""
                End If
                Dim sArq As String = CRConsultaBD.Campo(rs, "rldNomeArquivo")
                rs.Close()
                If sArq = "" Then sArq = LCase(Trim(pIdent)) & Trim("" & pCodDetal)
                Return CR_f76MontaNomeExterno(sArq, Path.GetExtension(sArq) <> "", 0)
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>The first registered model of document pIdent.</summary>
        Public Function CR_f77GetCodRel(ByVal pIdent As String) As String
            Try
                Return CRConsultaBD.Texto("SELECT MIN(rldCodDetal) FROM RELDOC_DETAL WHERE rldCodIdent = ?", Trim("" & pIdent))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

        ''' <summary>Title of model pCodDetal of document pIdent.</summary>
        Public Function CR_fGetTituloRel(ByVal pIdent As String, ByVal pCodDetal As Object) As String
            Try
                Return CRConsultaBD.Texto("SELECT rldDenominacao FROM RELDOC_DETAL WHERE rldCodIdent = ? AND rldCodDetal = ?", Trim("" & pIdent), Trim("" & pCodDetal))
            Catch ex As Exception
                Erro(ex)
                Return ""
            End Try
        End Function

    End Class

End Namespace

' Part 3: its two dialog objects, oProgresso (the
' progress window, a CRProg80.CRProgresso) and oCalend (the date-picking calendar dialog).
Namespace Global.CR77Lib

    Public Module CR77LibControles
        ''' <summary>The shared progress window.</summary>
        Public oProgresso As New CRProg80.CRProgresso
        ''' <summary>The shared calendar dialog.</summary>
        Public oCalend As New CRCalendario
    End Module

    ''' <summary>The calendar dialog behind oCalend (and the CRDater buttons).</summary>
    Public Class CRCalendario
        ''' <summary>
        ''' Tests choose without a person: given the start date text (dd/mm/yyyy or ""), returns
        ''' the chosen date text, or Nothing to cancel. Nothing (the default) shows the dialog.
        ''' </summary>
        Public Shared Property EscolhaHook As Func(Of String, String)

        ''' <summary>Opens the calendar at the date given (today when it is not a date) and returns the chosen dd/mm/yyyy; on cancel, the text given.</summary>
        Public Function CR_GetData(ByVal Data As Object) As String
            Dim inicial As String = If(Data Is Nothing OrElse IsDBNull(Data), "", CStr(Data)).Trim()
            Dim escolhida As String = Escolhe(inicial)
            Return If(escolhida, inicial)
        End Function

        ''' <summary>The date chosen from inicial, or Nothing when cancelled.</summary>
        Friend Shared Function Escolhe(inicial As String) As String
            Dim hook As Func(Of String, String) = EscolhaHook
            If hook IsNot Nothing Then Return hook(inicial)
            Return CRCldar80.FCalendario.Escolhe(inicial)
        End Function
    End Class

End Namespace
