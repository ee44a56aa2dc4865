Option Strict Off
Option Explicit On

''' <summary>
''' Rotinas comuns das classes de dados: comando com parâmetros posicionais (?), leitura de
''' campos nulos e os filtros da seleção coletiva.
''' </summary>
Friend Module BDParametros

    '--------------------------------------------------------------------------
    ' Comando com parâmetros posicionais (?) na conexão pCn
    '--------------------------------------------------------------------------
    Friend Function fComandoBD(ByVal pCn As ADODB.Connection, ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        ' Binds the command to pCn as plain text. Each value in pValores becomes one unnamed input
        ' parameter, in order, so the values must line up with the ? marks of pSql from left to
        ' right.
        Dim cmd As New ADODB.Command
        Dim v As Object
        Dim s As String
        cmd.ActiveConnection = pCn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = pSql
        For Each v In pValores
            ' Nothing and DBNull both send Null as a one-character varchar parameter.
            If v Is Nothing OrElse IsDBNull(v) Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, DBNull.Value))
            ElseIf TypeOf v Is Short OrElse TypeOf v Is Integer OrElse TypeOf v Is Byte Then
                ' Byte, Short and Integer go as 4-byte integers. Long is not in this test and goes
                ' through the text branch below.
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(v)))
            Else
                If TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then
                    ' Double, Single and Decimal values are written with the invariant culture, so
                    ' 1234.5 becomes "1234.5" whatever the regional decimal separator is. Decimal
                    ' passes through CDbl first.
                    s = CDbl(v).ToString(System.Globalization.CultureInfo.InvariantCulture)
                Else
                    s = CStr(v)
                End If
                ' The size is the text length, with a floor of 1 so an empty string still gets a
                ' nonzero size.
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(s)), s))
            End If
        Next
        Return cmd
    End Function

    '--------------------------------------------------------------------------
    ' Acrescenta ao comando um parâmetro inteiro (Short/Integer) ou texto
    '--------------------------------------------------------------------------
    Friend Sub sParametro(ByVal pCmd As ADODB.Command, ByVal pValor As Object)
        ' Only Short and Integer go as integers here. A Byte goes as text, unlike in fComandoBD.
        If TypeOf pValor Is Short OrElse TypeOf pValor Is Integer Then
            pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(pValor)))
        Else
            pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(pValor)), 1), CStr(pValor)))
        End If
    End Sub

    '--------------------------------------------------------------------------
    ' Data dd/mm/aaaa (ou Date) para o parâmetro aaaa-mm-dd; vazia ou inválida -> Null
    '--------------------------------------------------------------------------
    Friend Function fDataSql(ByVal pData As Object) As Object
        Dim d As Date
        Dim s As String
        If pData Is Nothing OrElse IsDBNull(pData) Then Return DBNull.Value
        ' A Date value skips parsing and is formatted straight to the yyyy-MM-dd text.
        If TypeOf pData Is Date Then Return CDate(pData).ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        s = Trim(CStr(pData))
        If s = "" Then Return DBNull.Value
        ' The exact formats are tried first under the invariant culture. The slash formats are
        ' day-first, and "ddMMyyyy" accepts eight digits with no separators. The looser pt-BR
        ' parse, also day-first, runs only when none of them match.
        If Date.TryParseExact(s, New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "d/M/yyyy H:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "ddMMyyyy"}, _
                              System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, d) _
           OrElse Date.TryParse(s, New System.Globalization.CultureInfo("pt-BR"), System.Globalization.DateTimeStyles.None, d) Then
            ' Every accepted input leaves as yyyy-MM-dd text, so the parameter carries a fixed
            ' date string rather than a Date.
            Return d.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
        End If
        ' Text that no format accepts gives Null, the same as empty input.
        Return DBNull.Value
    End Function

    '--------------------------------------------------------------------------
    ' Leitura de campos: Null vira "", 0 ou a data dd/mm/aaaa
    '--------------------------------------------------------------------------
    Friend Function fLeData(ByVal pValor As Object) As String
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Return ""
        ' Dates come back as dd/MM/yyyy, the reverse of fDataSql. Other values pass through CStr
        ' unchanged.
        If TypeOf pValor Is Date Then Return CDate(pValor).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Return CStr(pValor)
    End Function

    Friend Function fLeTexto(ByVal pValor As Object) As String
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Return ""
        Return CStr(pValor)
    End Function

    Friend Function fLeNumero(ByVal pValor As Object) As Double
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Return 0
        ' Null reads as 0, so callers cannot tell a missing number from a stored zero.
        Return CDbl(pValor)
    End Function

    ''' <summary>Campo de data: Null vira "", senão o Date do campo.</summary>
    Friend Function fLeDataValor(ByVal pValor As Object) As Object
        If IsDBNull(pValor) OrElse pValor Is Nothing Then
            ' The result is either "" or a Date, so callers must test the type before using it as
            ' a date.
            fLeDataValor = ""
        Else
            fLeDataValor = CDate(pValor)
        End If
    End Function

    Friend Function fInteiro(ByVal pValor As Object) As Integer
        If IsDBNull(pValor) OrElse pValor Is Nothing Then
            fInteiro = 0
        Else
            ' CInt rounds fractions to the nearest even integer, so 2.5 gives 2 and 3.5 gives 4.
            fInteiro = CInt(pValor)
        End If
    End Function

    '--------------------------------------------------------------------------
    ' Filtros da seleção coletiva
    '--------------------------------------------------------------------------
    Friend Function fOperador(ByVal pCondicao As Short) As String
        ' Codes 1 to 5 map to comparison operators. Zero and any other code give "=".
        Select Case pCondicao
            Case 1 : Return ">"
            Case 2 : Return "<"
            Case 3 : Return ">="
            Case 4 : Return "<="
            Case 5 : Return "<>"
            Case Else : Return "="
        End Select
    End Function

    ''' <summary>
    ''' Faixa de lotação e faixa de cargos (uma ponta vazia toma o valor da outra); códigos de
    ''' cargo numéricos comparam como número ("10" depois de "9"). Os valores vão para pPar.
    ''' </summary>
    Friend Function fFiltroLotacaoCargo(ByVal pPar As System.Collections.Generic.List(Of Object), ByVal pLotacI As String, ByVal pLotacF As String, _
                                        ByVal pCargoI As String, ByVal pCargoF As String) As String
        Dim sSql As String = ""
        Dim sI As String = Trim(pCargoI)
        Dim sF As String = Trim(pCargoF)
        ' When one end of the lotação range is empty, the filled end is used for both. For
        ' example, only "A" gives BETWEEN 'A' AND 'A'. Two values are added for each BETWEEN so
        ' the ? order matches.
        If Trim(pLotacI) <> "" Or Trim(pLotacF) <> "" Then
            sSql = " AND pfuCodLotacao BETWEEN ? AND ?"
            pPar.Add(If(Trim(pLotacI) <> "", Trim(pLotacI), Trim(pLotacF)))
            pPar.Add(If(Trim(pLotacF) <> "", Trim(pLotacF), Trim(pLotacI)))
        End If
        ' With both cargo ends empty, only the lotação part, if any, is returned.
        If sI = "" And sF = "" Then Return sSql
        If sI = "" Then sI = sF
        If sF = "" Then sF = sI
        ' When both ends are numeric, the codes are compared as integers through CAST, so "9" to
        ' "12" adds 9 and 12 and includes "10". Val stops at the first non-digit, so "12.0" counts
        ' as 12.
        If IsNumeric(sI) And IsNumeric(sF) Then
            ' A numeric range of 0 to 0 is treated as no cargo filter at all.
            If Val(sI) = 0 And Val(sF) = 0 Then Return sSql
            pPar.Add(CInt(Val(sI)))
            pPar.Add(CInt(Val(sF)))
            Return sSql & " AND CAST(pffCodCargo AS INT) BETWEEN ? AND ?"
        End If
        ' Non-numeric ends fall back to a text comparison, where "10" sorts before "9".
        pPar.Add(sI)
        pPar.Add(sF)
        Return sSql & " AND pffCodCargo BETWEEN ? AND ?"
    End Function

    ''' <summary>
    ''' Filtro de área (lotações da área pCodArea) e a restrição de acesso do usuário por filial
    ''' e lotação. Os valores vão para pPar.
    ''' </summary>
    Friend Function fFiltroAreaRestricao(ByVal pPar As System.Collections.Generic.List(Of Object), ByVal pCodArea As String) As String
        Dim sSql As String = ""
        If Trim(pCodArea) <> "" Then
            ' The subquery takes two parameters: the company P_EmpLotac and then the trimmed area
            ' code. They are added in that order to match its ? marks.
            sSql = " AND pfuCodLotacao IN (SELECT CodLotacao FROM CAD_AREA_LOTACAO WHERE CodEmpresa = ? AND CodArea = ?)"
            pPar.Add(CR77Lib.P_EmpLotac)
            pPar.Add(Trim(pCodArea))
        End If
        ' The access restriction is appended whether or not an area was given. It uses
        ' mteNroFilial as the branch column and pfuCodLotacao as the lotação column.
        Return sSql & CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "mteNroFilial", "pfuCodLotacao", CR77Lib.oModObj.CR_TipoRestricao)
    End Function

End Module
