Option Strict Off
Option Explicit On

''' <summary>
''' Support library of the payroll module (F_Main.oREMObj): payroll-type names, whether a person
''' already has a calculation (FICHAFINANC_HEADER) of a payroll type, salary-table and fixed-rubric
''' lookups. The MDI gives it the connection (REM_Cnx), the database class and the company; forms
''' set REM_CodEmpTabela, the company whose tables are read. Values go into the SQL as parameters.
''' Calculation types are TIPOFOLHA.tflTipoFolha: 0 mensal, 1 férias, 2 rescisão, 4 13º salário.
''' </summary>
Friend Class oREMLib

    Private mCnx As ADODB.Connection
    Private mTpBanco As Short
    Private mCodEmpresa As String
    Private mCodEmpTabela As String

    Public Property REM_Cnx() As ADODB.Connection
        Get
            REM_Cnx = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    Public Property REM_TpBanco() As Short
        Get
            REM_TpBanco = mTpBanco
        End Get
        Set(ByVal Value As Short)
            mTpBanco = Value
        End Set
    End Property

    ''' <summary>Company of the calculations; while blank, the session's company (HSIS.CodEmpresa).</summary>
    Public Property REM_CodEmpresa() As String
        Get
            If Trim("" & mCodEmpresa) = "" Then
                REM_CodEmpresa = "" & CR77LibLogin.HSIS.CodEmpresa
            Else
                REM_CodEmpresa = mCodEmpresa
            End If
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    ''' <summary>Company whose payroll types and salary tables are read.</summary>
    Public Property REM_CodEmpTabela() As String
        Get
            REM_CodEmpTabela = mCodEmpTabela
        End Get
        Set(ByVal Value As String)
            mCodEmpTabela = Value
        End Set
    End Property

    ''' <summary>Name (tflDenominRotina) of payroll type pCodFolha of REM_CodEmpTabela; "" if none.</summary>
    Public Function REM_fGetNomeTpFolha(ByVal pCodFolha As String) As String
        On Error GoTo Err_Rotina
        Dim rs As ADODB.Recordset

        REM_fGetNomeTpFolha = ""
        If Not fConectado("REM_fGetNomeTpFolha") Then Exit Function
        rs = fComando("SELECT tflDenominRotina FROM TIPOFOLHA WHERE tflCodEmpresa = ? AND tflCodFolha = ?", _
                      "" & mCodEmpTabela, Trim("" & pCodFolha)).Execute()
        If Not rs.EOF Then REM_fGetNomeTpFolha = Trim("" & rs.Fields("tflDenominRotina").Value)
        rs.Close()
        Exit Function

Err_Rotina:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oREMLib - REM_fGetNomeTpFolha")
        REM_fGetNomeTpFolha = ""
    End Function

    ''' <summary>
    ''' True when person pCodPessoa has a calculation of payroll type pTipo (types of company
    ''' pEmpTpFolha): pModo 0 in competência pCompet, 1 from pCompet on, 2 from pCompet to
    ''' pCompetFim.
    ''' </summary>
    Public Function REM_fTemCalculo(ByVal pEmpTpFolha As String, ByVal pCodPessoa As Integer, ByVal pCompet As Integer, _
                                    ByVal pTipo As Short, Optional ByVal pModo As Short = 0, Optional ByVal pCompetFim As Integer = 0) As Boolean
        Dim lAchada As Integer
        REM_fTemCalculo = fTemCalculo("REM_fTemCalculo", pEmpTpFolha, pCodPessoa, pTipo, pModo, pCompet, pCompetFim, Nothing, lAchada)
    End Function

    ''' <summary>True when the person has a monthly-payroll calculation in competência pCompet.</summary>
    Public Function REM_fTemCalculoMensal(ByVal pEmpTpFolha As String, ByVal pCodPessoa As Integer, ByVal pCompet As Integer) As Boolean
        Dim lAchada As Integer
        REM_fTemCalculoMensal = fTemCalculo("REM_fTemCalculoMensal", pEmpTpFolha, pCodPessoa, 0, 0, pCompet, 0, Nothing, lAchada)
    End Function

    ''' <summary>
    ''' True when the person has a calculation of payroll type pTipo in competência pCompet whose
    ''' period holds pDtInicUsufruicao, the first day of the vacation.
    ''' </summary>
    Public Function REM_fTemCalculoFerias(ByVal pEmpTpFolha As String, ByVal pCodPessoa As Integer, ByVal pCompet As Integer, _
                                          ByVal pTipo As Short, ByVal pDtInicUsufruicao As Object) As Boolean
        Dim lAchada As Integer
        Dim vData As Object
        REM_fTemCalculoFerias = False
        vData = fData(pDtInicUsufruicao)
        If vData Is Nothing Then Exit Function
        REM_fTemCalculoFerias = fTemCalculo("REM_fTemCalculoFerias", pEmpTpFolha, pCodPessoa, pTipo, 0, pCompet, 0, vData, lAchada)
    End Function

    ''' <summary>
    ''' True when the person has any calculation of payroll type pTipo; pCompet receives the
    ''' latest competência (yyyymm) calculated.
    ''' </summary>
    Public Function REM_fTemCalculoRescisao(ByVal pEmpTpFolha As String, ByVal pCodPessoa As Integer, ByVal pTipo As Short, _
                                            ByRef pCompet As Integer) As Boolean
        REM_fTemCalculoRescisao = fTemCalculo("REM_fTemCalculoRescisao", pEmpTpFolha, pCodPessoa, pTipo, -1, 0, 0, Nothing, pCompet)
    End Function

    ''' <summary>True when the person has a calculation of any payroll type in competência pCompet.</summary>
    Public Function REM_fTemCalculoLicPremio(ByVal pEmpTpFolha As String, ByVal pCodPessoa As Integer, ByVal pCompet As Integer) As Boolean
        Dim lAchada As Integer
        REM_fTemCalculoLicPremio = fTemCalculo("REM_fTemCalculoLicPremio", pEmpTpFolha, pCodPessoa, -1, 0, pCompet, 0, Nothing, lAchada)
    End Function

    ''' <summary>
    ''' True while the acquisition period of the person starting at pDtIniAqs is not settled: it
    ''' is not in the history (HIST_FERIAS_AQS) or still has days of balance there.
    ''' </summary>
    Public Function REM_fPerAqsQuitado(ByVal pCodPessoa As Integer, ByVal pDtIniAqs As Object) As Boolean
        On Error GoTo Err_Rotina
        Dim rs As ADODB.Recordset

        REM_fPerAqsQuitado = False
        If Not fConectado("REM_fPerAqsQuitado") Then Exit Function
        rs = fComando("SELECT hfaDiasSaldo FROM HIST_FERIAS_AQS WHERE hfaCodPessoa = ? AND hfaInicPerAquisitivo = ?", _
                      pCodPessoa, fData(pDtIniAqs)).Execute()
        If rs.EOF Then
            REM_fPerAqsQuitado = True
        Else
            REM_fPerAqsQuitado = Not IsDBNull(rs.Fields("hfaDiasSaldo").Value) AndAlso CDbl(rs.Fields("hfaDiasSaldo").Value) > 0
        End If
        rs.Close()
        Exit Function

Err_Rotina:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oREMLib - REM_fPerAqsQuitado")
        REM_fPerAqsQuitado = False
    End Function

    ''' <summary>Name (tabDenominacao) of salary table pCodTabela of REM_CodEmpTabela; "" if it does not exist.</summary>
    Public Function REM_fExisteTabela(ByVal pCodTabela As String) As String
        On Error GoTo Err_Rotina
        Dim rs As ADODB.Recordset

        REM_fExisteTabela = ""
        If Not fConectado("REM_fExisteTabela") Then Exit Function
        rs = fComando("SELECT tabDenominacao FROM TABELA_HEADER WHERE tabCodEmpresa = ? AND tabCodTabela = ?", _
                      "" & mCodEmpTabela, Trim("" & pCodTabela)).Execute()
        If Not rs.EOF Then REM_fExisteTabela = Trim("" & rs.Fields("tabDenominacao").Value)
        rs.Close()
        Exit Function

Err_Rotina:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oREMLib - REM_fExisteTabela")
        REM_fExisteTabela = ""
    End Function

    ''' <summary>
    ''' Access matrix of the fixed rubrics of company pEmpresa, rubric pCodRubrica and order
    ''' pOrdem (RUBRICA_FIXA.rfxMatrizAcesso): "" when there is none, "*" when there are several.
    ''' </summary>
    Public Function REM_fExistePadraoRFix(ByVal pEmpresa As String, ByVal pCodRubrica As Short, ByVal pOrdem As Short) As String
        On Error GoTo Err_Rotina
        Dim rs As ADODB.Recordset
        Dim sMatriz As String = ""
        Dim iQtde As Short = 0

        REM_fExistePadraoRFix = ""
        If Not fConectado("REM_fExistePadraoRFix") Then Exit Function
        rs = fComando("SELECT DISTINCT rfxMatrizAcesso FROM RUBRICA_FIXA WHERE rfxCodEmpresa = ? AND rfxCodigoRubrica = ? AND rfxNroRubSequencial = ?", _
                      "" & pEmpresa, pCodRubrica, pOrdem).Execute()
        Do While Not rs.EOF
            iQtde = iQtde + 1
            sMatriz = Trim("" & rs.Fields("rfxMatrizAcesso").Value)
            rs.MoveNext()
        Loop
        rs.Close()
        If iQtde = 1 Then
            REM_fExistePadraoRFix = sMatriz
        ElseIf iQtde > 1 Then
            REM_fExistePadraoRFix = "*"
        End If
        Exit Function

Err_Rotina:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oREMLib - REM_fExistePadraoRFix")
        REM_fExistePadraoRFix = ""
    End Function

    '------------------------------------------------------------------------------
    ' Cálculo do colaborador na ficha financeira: tipo -1 = qualquer tipo de folha;
    ' modo -1 = qualquer competência, 0 = igual, 1 = a partir de, 2 = intervalo;
    ' pData (se dada) dentro da vigência do cálculo; pCompetAchada = última competência achada
    '------------------------------------------------------------------------------
    Private Function fTemCalculo(ByVal pRotina As String, ByVal pEmpTpFolha As String, ByVal pCodPessoa As Integer, _
                                 ByVal pTipo As Short, ByVal pModo As Short, ByVal pCompet As Integer, ByVal pCompetFim As Integer, _
                                 ByVal pData As Object, ByRef pCompetAchada As Integer) As Boolean
        On Error GoTo Err_Rotina
        Dim strSql As String
        Dim oCmd As ADODB.Command
        Dim rs As ADODB.Recordset

        fTemCalculo = False
        If Not fConectado(pRotina) Then Exit Function

        strSql = "SELECT H.fihDataCompet FROM FICHAFINANC_HEADER H"
        strSql = strSql & " INNER JOIN TIPOFOLHA T ON T.tflCodEmpresa = ? AND T.tflCodFolha = H.fihTipoFolhaSecund"
        strSql = strSql & " WHERE H.fihCodEmpresa = ? AND H.fihCodPessoa = ?"
        oCmd = fComando("", "" & pEmpTpFolha, "" & REM_CodEmpresa, pCodPessoa)
        If pTipo >= 0 Then
            strSql = strSql & " AND T.tflTipoFolha = ?"
            sParametro(oCmd, pTipo)
        End If
        Select Case pModo
            Case 0
                strSql = strSql & " AND H.fihDataCompet = ?"
                sParametro(oCmd, pCompet)
            Case 1
                strSql = strSql & " AND H.fihDataCompet >= ?"
                sParametro(oCmd, pCompet)
            Case 2
                strSql = strSql & " AND H.fihDataCompet >= ? AND H.fihDataCompet <= ?"
                sParametro(oCmd, pCompet)
                sParametro(oCmd, pCompetFim)
        End Select
        If Not pData Is Nothing Then
            strSql = strSql & " AND H.fihDtInicVigencia <= ? AND (H.fihDtFimVigencia >= ? OR H.fihDtFimVigencia IS NULL)"
            sParametro(oCmd, pData)
            sParametro(oCmd, pData)
        End If
        strSql = strSql & " ORDER BY H.fihDataCompet DESC"
        oCmd.CommandText = strSql

        rs = oCmd.Execute()
        If Not rs.EOF Then
            fTemCalculo = True
            If Not IsDBNull(rs.Fields("fihDataCompet").Value) Then pCompetAchada = CInt(rs.Fields("fihDataCompet").Value)
        End If
        rs.Close()
        Exit Function

Err_Rotina:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oREMLib - " & pRotina)
        fTemCalculo = False
    End Function

    Private Function fConectado(ByVal pRotina As String) As Boolean
        If mCnx Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oREMLib - " & pRotina, smtSilenciosa)
            fConectado = False
        Else
            fConectado = True
        End If
    End Function

    '------------------------------------------------------------------------------
    ' Comando com marcadores ? preenchidos, na ordem, pelos valores dados
    '------------------------------------------------------------------------------
    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim oCmd As New ADODB.Command
        Dim vValor As Object
        oCmd.ActiveConnection = mCnx
        oCmd.CommandText = pSql
        For Each vValor In pValores
            sParametro(oCmd, vValor)
        Next
        fComando = oCmd
    End Function

    Private Sub sParametro(ByVal pCmd As ADODB.Command, ByVal pValor As Object)
        If pValor Is Nothing OrElse IsDBNull(pValor) Then
            pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, Nothing))
        ElseIf TypeOf pValor Is Short OrElse TypeOf pValor Is Integer Then
            pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(pValor)))
        Else
            pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(pValor)), 1), pValor))
        End If
    End Sub

    '------------------------------------------------------------------------------
    ' Data (Date ou texto dd/mm/aaaa) para parâmetro; vazio = Nothing
    '------------------------------------------------------------------------------
    Private Function fData(ByVal pValor As Object) As Object
        Dim dData As Date
        Dim sTexto As String
        fData = Nothing
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Exit Function
        If TypeOf pValor Is Date Then
            fData = CDate(pValor).Date
            Exit Function
        End If
        sTexto = Trim(CStr(pValor))
        If Not sTexto Like "*#*" Then Exit Function
        If Date.TryParseExact(sTexto, New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}, _
                              Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dData) _
           OrElse Date.TryParse(sTexto, Globalization.CultureInfo.GetCultureInfo("pt-BR"), Globalization.DateTimeStyles.None, dData) Then
            fData = dData.Date
        Else
            Err.Raise(13, "oREMLib", "Data inválida: " & sTexto)
        End If
    End Function

    Public Sub New()
        MyBase.New()
        mCnx = Nothing
        mTpBanco = -1
        mCodEmpresa = ""
        mCodEmpTabela = ""
    End Sub

End Class
