' Stand-in for the maker's data-access library CRLibFAD80: the class CRFncAccessoDados (the type of
' CR77Lib.oFAD) that reads system parameters at installation, company and branch level
' (PARAMETRO_INSTALACAO, PARAMETRO_EMPRESA, PARAMETRO_FILIAL), module options (SIS_OPCAO_MODULO),
' the registration grouping of a person type, the payrolls a pay item is restricted to, the
' accumulated reference of a pay item in the financial record and the months lost to leave; and
' its enum of parameter levels. It works on HSIS.BDConexao, or on its own connection when
' CR_StrConexao is set.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic

Namespace Global.CRLibFAD80

    ''' <summary>
    ''' Level of a system parameter. The code spells the levels several ways: GLOBAL and
    ''' GEF_TPGEF_GLOBAL (installation), EMPRESA and GEF_TPGEF_EMPRESA (company), FILIAL (branch);
    ''' crFADTipoFolha and crGEFModulos are only used with no company for parameter 1501, a
    ''' global parameter.
    ''' </summary>
    Public Enum crEnumFAD_TipoGEF
        [GLOBAL] = 0
        GEF_TPGEF_GLOBAL = 0
        crFADTipoFolha = 0
        crGEFModulos = 0
        EMPRESA = 1
        GEF_TPGEF_EMPRESA = 1
        FILIAL = 2
        GEF_TPGEF_FILIAL = 2
    End Enum

    ''' <summary>Data-access functions of the maker (CR77Lib.oFAD).</summary>
    Public Class CRFncAccessoDados

        Private mClasseBD As Integer = -1
        Private mStrConexao As String = ""
        Private mCn As ADODB.Connection
        Private mCodErro As Integer
        Private mMsgErro As String = ""
        Private mTipoErro As Integer

        ''' <summary>Database class (3 = MariaDB here).</summary>
        Public Property CR_ClasseBD As Integer
            Get
                If mClasseBD < 0 Then Return CR77LibLogin.HSIS.BDClasse
                Return mClasseBD
            End Get
            Set(ByVal value As Integer)
                mClasseBD = value
            End Set
        End Property

        ''' <summary>Connection string of an own connection; empty = the session connection HSIS.BDConexao.</summary>
        Public Property CR_StrConexao As String
            Get
                Return mStrConexao
            End Get
            Set(ByVal value As String)
                If mCn IsNot Nothing Then
                    Try
                        mCn.Close()
                    Catch
                    End Try
                    mCn = Nothing
                End If
                mStrConexao = Trim("" & value)
            End Set
        End Property

        ''' <summary>Code of the last error (0 = none).</summary>
        Public ReadOnly Property CR_CodErro As Integer
            Get
                Return mCodErro
            End Get
        End Property

        ''' <summary>Text of the last error.</summary>
        Public ReadOnly Property CR_MsgErro As String
            Get
                Return mMsgErro
            End Get
        End Property

        ''' <summary>Kind of the last error: 1 = data not found, 2 = database error.</summary>
        Public ReadOnly Property CR_TipoErro As Integer
            Get
                Return mTipoErro
            End Get
        End Property

        Private Function Conexao() As ADODB.Connection
            If mStrConexao = "" Then Return CR77LibLogin.HSIS.BDConexao
            If mCn Is Nothing OrElse mCn.State <> ADODB.ObjectStateEnum.adStateOpen Then
                mCn = New ADODB.Connection
                mCn.Open(mStrConexao)
            End If
            Return mCn
        End Function

        Private Sub LimpaErro()
            mCodErro = 0
            mMsgErro = ""
            mTipoErro = 0
        End Sub

        Private Sub SemDados(ByVal pMsg As String)
            mCodErro = 1
            mMsgErro = pMsg
            mTipoErro = 1
        End Sub

        Private Sub ErroBD(ByVal ex As Exception)
            mCodErro = If(ex.HResult <> 0, ex.HResult, 2)
            mMsgErro = ex.Message
            mTipoErro = 2
        End Sub

        ''' <summary>
        ''' Reads system parameter pNroParametro at level pNivel (0 = installation, 1 = company
        ''' pCodEmpresa, 2 = branch pNroFilial of company pCodEmpresa) into pValor (trimmed).
        ''' False, with pValor "" and CR_CodErro/CR_MsgErro set, when it is not registered.
        ''' </summary>
        Public Function CR_fGetParametrosSistema(ByVal pNivel As Object, ByVal pCodEmpresa As String, ByVal pNroFilial As Integer, ByVal pNroParametro As Integer, ByRef pValor As String) As Boolean
            LimpaErro()
            pValor = ""
            Dim nNivel As Integer = CInt(Val("" & If(pNivel Is Nothing, 0, pNivel)))
            Dim sEmp As String = Trim("" & pCodEmpresa)
            Try
                Dim rs As ADODB.Recordset
                Dim cn As ADODB.Connection = Conexao()
                Select Case nNivel
                    Case crEnumFAD_TipoGEF.EMPRESA
                        rs = CR77Lib.CRConsultaBD.AbreEm(cn, "SELECT parEmpConteudoParam FROM PARAMETRO_EMPRESA WHERE parEmpCodEmpresa = ? AND parEmpNroSequencial = ?", sEmp, pNroParametro)
                    Case crEnumFAD_TipoGEF.FILIAL
                        rs = CR77Lib.CRConsultaBD.AbreEm(cn, "SELECT parFilConteudoParam FROM PARAMETRO_FILIAL WHERE parFilCodEmpresa = ? AND parFilNroFilial = ? AND parFilNroSequencial = ?", sEmp, pNroFilial, pNroParametro)
                    Case Else
                        rs = CR77Lib.CRConsultaBD.AbreEm(cn, "SELECT parInsConteudoParam FROM PARAMETRO_INSTALACAO WHERE parInsNroSequencial = ?", pNroParametro)
                End Select
                Dim achou As Boolean = Not rs.EOF
                If achou Then
                    Dim v As Object = rs.Fields(0).Value
                    pValor = If(v Is Nothing OrElse IsDBNull(v), "", Trim(CStr(v)))
                End If
                rs.Close()
                If Not achou Then
                    Select Case nNivel
                        Case crEnumFAD_TipoGEF.EMPRESA : SemDados("Parâmetro de empresa " & pNroParametro & " não cadastrado para a empresa " & sEmp & ".")
                        Case crEnumFAD_TipoGEF.FILIAL : SemDados("Parâmetro de filial " & pNroParametro & " não cadastrado para a filial " & pNroFilial & " da empresa " & sEmp & ".")
                        Case Else : SemDados("Parâmetro global " & pNroParametro & " não cadastrado.")
                    End Select
                End If
                Return achou
            Catch ex As Exception
                ErroBD(ex)
                Return False
            End Try
        End Function

        ''' <summary>Same as CR_fGetParametrosSistema (the parameter reader of the GEF general registers).</summary>
        Public Function CR_fGetParamGEF(ByVal pNivel As Object, ByVal pCodEmpresa As String, ByVal pNroFilial As Integer, ByVal pNroParametro As Integer, ByRef pValor As String) As Boolean
            Return CR_fGetParametrosSistema(pNivel, pCodEmpresa, pNroFilial, pNroParametro, pValor)
        End Function

        ''' <summary>
        ''' Reads option pNroOpcao of module pNroModulo (SIS_OPCAO_MODULO) into pValor; False with
        ''' pValor "" when the option is not registered.
        ''' </summary>
        Public Function CR_fGetOpcaoModulo(ByVal pNroModulo As Integer, ByVal pNroOpcao As Integer, ByRef pValor As String) As Boolean
            LimpaErro()
            pValor = ""
            Try
                Dim rs As ADODB.Recordset = CR77Lib.CRConsultaBD.AbreEm(Conexao(), "SELECT opmValor FROM SIS_OPCAO_MODULO WHERE opmNroModulo = ? AND opmNroOpcao = ?", pNroModulo, pNroOpcao)
                Dim achou As Boolean = Not rs.EOF
                If achou Then
                    Dim v As Object = rs.Fields(0).Value
                    pValor = If(v Is Nothing OrElse IsDBNull(v), "", Trim(CStr(v)))
                End If
                rs.Close()
                If Not achou Then SemDados("Opção " & pNroOpcao & " do módulo " & pNroModulo & " não cadastrada.")
                Return achou
            Catch ex As Exception
                ErroBD(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Registration grouping of a person type (TIPO_PESSOA.tppCodAgrupMatr; a type without
        ''' one is its own grouping). False with pAgrup "" when the type is not registered.
        ''' </summary>
        Public Function CR_fGetAgrupMatricula(ByVal pTipoPessoa As String, ByRef pAgrup As String) As Boolean
            LimpaErro()
            pAgrup = ""
            Dim sTipo As String = Trim("" & pTipoPessoa)
            If InStr(sTipo, "-") > 0 Then sTipo = Trim(Left(sTipo, InStr(sTipo, "-") - 1))
            If sTipo = "" Then Return False
            Try
                Dim rs As ADODB.Recordset = CR77Lib.CRConsultaBD.AbreEm(Conexao(), "SELECT tppCodTipoPessoa, tppCodAgrupMatr FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ?", sTipo)
                Dim achou As Boolean = Not rs.EOF
                If achou Then
                    pAgrup = CR77Lib.CRConsultaBD.Campo(rs, "tppCodAgrupMatr")
                    If pAgrup = "" Then pAgrup = CR77Lib.CRConsultaBD.Campo(rs, "tppCodTipoPessoa")
                End If
                rs.Close()
                If Not achou Then SemDados("Tipo de pessoa " & sTipo & " não cadastrado.")
                Return achou
            Catch ex As Exception
                ErroBD(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' True when pay item pRubrica is restricted to some payrolls (TIPOFOLHA_RUBRICA of the
        ''' pay-item company); pRet is then pFolha when the item may be used on it ("" when not),
        ''' or, with no pFolha, the list of its payrolls separated by ";". False = no restriction.
        ''' </summary>
        Public Function CR_fGetFolhaRubDef(ByVal pRubrica As Short, ByVal pFolha As String, ByRef pRet As String) As Boolean
            LimpaErro()
            pRet = ""
            Try
                Dim rs As ADODB.Recordset = CR77Lib.CRConsultaBD.AbreEm(Conexao(), "SELECT ttrTipoFolha FROM TIPOFOLHA_RUBRICA WHERE ttrCodEmpresa = ? AND ttrCodigoRubrica = ? ORDER BY ttrTipoFolha", "" & CR77Lib.P_EmpRubrica, CInt(pRubrica))
                Dim folhas As New List(Of String)
                Do While Not rs.EOF
                    folhas.Add(CR77Lib.CRConsultaBD.Campo(rs, "ttrTipoFolha"))
                    rs.MoveNext()
                Loop
                rs.Close()
                If folhas.Count = 0 Then Return False
                Dim sFolha As String = Trim("" & pFolha)
                If sFolha = "" Then
                    pRet = String.Join(";", folhas) & ";"
                ElseIf folhas.Contains(sFolha) Then
                    pRet = sFolha
                End If
                Return True
            Catch ex As Exception
                ErroBD(ex)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Accumulated reference of pay item pRubrica for a person in the financial record
        ''' (FICHAFINANC_DETALHE) over the pNroMeses months that end at pDataFim, or from the date
        ''' after "@" in pDataIni. pModo 1 turns hours into days with the monthly hours given in
        ''' pValor (pValor / 30 hours a day); otherwise pValor gets the sum itself.
        ''' 0 = found, 1 = nothing in the period, -1 = error.
        ''' </summary>
        Public Function CR_fBuscaRubAcum(ByVal pCodPessoa As Integer, ByVal pNroMeses As Object, ByVal pReserva As Integer, ByVal pRubrica As Short, ByVal pModo As Integer, ByVal pDataIni As String, ByVal pDataFim As Object, ByRef pValor As Double) As Short
            LimpaErro()
            Dim ini As Date, fim As Date
            If Not CR77Lib.CR77ModObj.PeriodoAcumulo(pNroMeses, pDataIni, pDataFim, ini, fim) Then
                SemDados("Data final inválida.")
                pValor = 0
                Return -1
            End If
            Try
                Dim rs As ADODB.Recordset = CR77Lib.CRConsultaBD.AbreEm(Conexao(), "SELECT COUNT(*) AS Qtd, SUM(finValorReferencia) AS Total FROM FICHAFINANC_DETALHE WHERE finCodPessoa = ? AND finCodigoRubrica = ? AND finDtInicVigencia BETWEEN ? AND ?", pCodPessoa, CInt(pRubrica), ini, fim)
                Dim qtd As Double = CR77Lib.CRConsultaBD.Numero(rs.Fields("Qtd").Value)
                Dim total As Double = CR77Lib.CRConsultaBD.Numero(rs.Fields("Total").Value)
                rs.Close()
                Dim horasMes As Double = pValor
                If pModo = 1 AndAlso horasMes > 0 Then
                    pValor = total / (horasMes / 30)
                Else
                    pValor = total
                End If
                If qtd = 0 Then
                    SemDados("Rubrica " & pRubrica & " sem valores no período.")
                    Return 1
                End If
                Return 0
            Catch ex As Exception
                ErroBD(ex)
                pValor = 0
                Return -1
            End Try
        End Function

        ''' <summary>
        ''' Months ("avos": 15 days or more of the month) of the period the person spent on leave
        ''' (HIST_AFASTAMENTO) into pAvos, and the type of the longest leave into pTipo. True when
        ''' they could be read (no leave in the period: 0 and 0).
        ''' </summary>
        Public Function CR_fAvosAfastamento(ByVal pCodPessoa As Integer, ByVal pDtIni As Object, ByVal pDtFim As Object, ByRef pAvos As Object, ByRef pTipo As Object) As Boolean
            LimpaErro()
            pAvos = 0
            pTipo = 0
            Dim d1 As Date? = CR77Lib.CRConsultaBD.ParaData(pDtIni), d2 As Date? = CR77Lib.CRConsultaBD.ParaData(pDtFim)
            If Not d1.HasValue OrElse Not d2.HasValue OrElse d2.Value < d1.Value Then Return False
            Try
                Dim rs As ADODB.Recordset = CR77Lib.CRConsultaBD.AbreEm(Conexao(), "SELECT hafDataInicioAfast, hafDataRetorno, hafTipoAfastamento FROM HIST_AFASTAMENTO WHERE hafCodPessoa = ? AND hafDataInicioAfast <= ? AND (hafDataRetorno IS NULL OR hafDataRetorno > ?) ORDER BY hafDataInicioAfast", pCodPessoa, d2.Value, d1.Value)
                Dim periodos As New List(Of KeyValuePair(Of Date, Date))
                Dim maior As Integer = -1
                Do While Not rs.EOF
                    Dim a As Date = CR77Lib.CRConsultaBD.ParaData(rs.Fields("hafDataInicioAfast").Value).Value
                    Dim r As Date? = CR77Lib.CRConsultaBD.ParaData(rs.Fields("hafDataRetorno").Value)
                    Dim b As Date = If(r.HasValue, r.Value.AddDays(-1), d2.Value)
                    If a < d1.Value Then a = d1.Value
                    If b > d2.Value Then b = d2.Value
                    periodos.Add(New KeyValuePair(Of Date, Date)(a, b))
                    Dim dias As Integer = CInt((b - a).TotalDays) + 1
                    If dias > maior Then
                        maior = dias
                        pTipo = CInt(Val(CR77Lib.CRConsultaBD.Campo(rs, "hafTipoAfastamento")))
                    End If
                    rs.MoveNext()
                Loop
                rs.Close()
                If periodos.Count = 0 Then Return True
                Dim n As Integer = 0
                Dim mes As New Date(d1.Value.Year, d1.Value.Month, 1)
                Do While mes <= d2.Value
                    Dim ini As Date = If(mes < d1.Value, d1.Value, mes)
                    Dim fim As Date = mes.AddMonths(1).AddDays(-1)
                    If fim > d2.Value Then fim = d2.Value
                    Dim dias As Integer = 0
                    Dim d As Date = ini
                    Do While d <= fim
                        Dim dia As Date = d
                        If periodos.Exists(Function(p) dia >= p.Key AndAlso dia <= p.Value) Then dias += 1
                        d = d.AddDays(1)
                    Loop
                    If dias >= 15 Then n += 1
                    mes = mes.AddMonths(1)
                Loop
                pAvos = n
                Return True
            Catch ex As Exception
                ErroBD(ex)
                Return False
            End Try
        End Function

    End Class

End Namespace
