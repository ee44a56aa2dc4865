' Stand-in for the maker's main library CR77Lib, part 1 (CR77Lib.2.vb and CR77Lib.3.vb hold the
' rest): the session-wide state of the payroll module (the company tables P_Emp*, the selected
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

        ''' <summary>True when pTexto is a registration number: digits only, 1 to 2147483647.</summary>
        Public Function CR_fValidaMatricula(ByVal pTexto As Object) As Boolean
            Dim s As String = Trim(CStr(pTexto & ""))
            If s = "" OrElse s.Length > 10 Then Return False
            For Each c As Char In s
                If Not Char.IsDigit(c) Then Return False
            Next
            Dim n As Long = CLng(s)
            Return n > 0 AndAlso n <= Integer.MaxValue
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
