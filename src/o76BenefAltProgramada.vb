Option Strict Off
Option Explicit On

''' <summary>
''' Alterações programadas de benefício (BNF_BENEFICIO_ALTPROG), the benefit counterpart of
''' o76SalAltProgramada: changes of plan or range scheduled for a person from a competência on,
''' marked Executado once applied. The payroll run counts the ones still pending. Values go into
''' the SQL as parameters.
''' </summary>
Friend Class o76BenefAltProgramada
    Implements IDisposable

    Private mvarCn As ADODB.Connection
    Private mvarTotalSet As Boolean
    Private mvarTipoBanco As Short
    Private mvarCompetVigencia As Integer

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vnData As ADODB.Connection)
            mvarCn = vnData
            mvarTotalSet = True
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    ''' <summary>Competência (yyyymm) from which the changes take effect.</summary>
    Public Property CompetVigencia() As Integer
        Get
            CompetVigencia = mvarCompetVigencia
        End Get
        Set(ByVal Value As Integer)
            mvarCompetVigencia = Value
        End Set
    End Property

    ''' <summary>True counts the changes due up to CompetVigencia; False those of CompetVigencia only.</summary>
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    ''' <summary>
    ''' Number of scheduled benefit changes of the competência (see TotalSet): pModo 0 counts the
    ''' ones not executed yet, any other value all of them. 0 on failure, which is reported.
    ''' </summary>
    Public Function CalcNroRegistros(ByVal pModo As Short) As Integer
        On Error GoTo Err_CalcNroRegistros
        Dim strSql As String
        Dim oCmd As ADODB.Command
        Dim rs As ADODB.Recordset

        CalcNroRegistros = 0
        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o76BenefAltProgramada - Método: CalcNroRegistros", smtSilenciosa)
            Exit Function
        End If

        strSql = "SELECT COUNT(*) AS C FROM BNF_BENEFICIO_ALTPROG"
        If mvarTotalSet Then
            strSql = strSql & " WHERE CompetVigencia <= ?"
        Else
            strSql = strSql & " WHERE CompetVigencia = ?"
        End If
        If pModo = 0 Then
            strSql = strSql & " AND (Executado = 0 OR Executado IS NULL)"
        End If

        oCmd = New ADODB.Command
        oCmd.ActiveConnection = mvarCn
        oCmd.CommandText = strSql
        oCmd.Parameters.Append(oCmd.CreateParameter("CompetVigencia", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, mvarCompetVigencia))
        rs = oCmd.Execute()
        If Not rs.EOF Then
            If Not IsDBNull(rs.Fields("C").Value) Then CalcNroRegistros = CInt(rs.Fields("C").Value)
        End If
        rs.Close()
        Exit Function

Err_CalcNroRegistros:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76BenefAltProgramada - Método: CalcNroRegistros")
        CalcNroRegistros = 0
    End Function

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarTipoBanco = -1
        mvarTotalSet = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mvarCn = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
