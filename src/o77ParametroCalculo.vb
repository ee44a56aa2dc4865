Option Strict Off
Option Explicit On

''' <summary>
''' Folhas com parâmetros de cálculo (PARAMCALC) for the "Busca Folhas" grids: the payroll
''' selections of a company in one competência or a range of them, read-only. Values go into the
''' SQL as parameters.
''' </summary>
Friend Class o77ParametroCalculo
    Implements IDisposable
    '--------------------------------------------------------------------------
    ' DataSet dos dados da Classe
    '--------------------------------------------------------------------------
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Holds the set opened by MontaSet and walked by LeProximo. Each MontaSet releases the
    ''' previous set before opening a new one, and Dispose releases it.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    '--------------------------------------------------------------------------
    ' Retorno: 0 - registro lido; 1 - nenhum registro (ou fim do set); 2 - falha
    '--------------------------------------------------------------------------
    Private mvarRetorno As Short
    Private mvarTipoBanco As Short
    '--------------------------------------------------------------------------
    ' Filtros
    '--------------------------------------------------------------------------
    Private mvarCompetInicial As Integer
    Private mvarCompetFinal As Integer
    Private mvarIntervCompet As Short
    Private mvarIdEspecif As Short
    '--------------------------------------------------------------------------
    ' Dados de Instancia
    '--------------------------------------------------------------------------
    Private mpclCodEmpresa As String
    Private mpclCodFolha As String
    Private mpclDataCompetencia As Integer
    ''' <summary>
    ''' Typed Object so it can hold either the column's date value or "" when the column is null;
    ''' the constructor also starts it at "". Callers must test for "" before treating it as a date.
    ''' The same applies to DtFimVigencia.
    ''' </summary>
    Private mpclDtInicVigencia As Object
    Private mpclDtFimVigencia As Object
    Private mpclCaracFolha As Short
    Private mpclValidFolha As Short

#Region "Propriedades"

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mpclCodEmpresa
        End Get
        Set(ByVal Value As String)
            mpclCodEmpresa = Value
        End Set
    End Property

    Public Property CodFolha() As String
        Get
            CodFolha = mpclCodFolha
        End Get
        Set(ByVal Value As String)
            mpclCodFolha = Value
        End Set
    End Property

    Public Property DataCompetencia() As Integer
        Get
            DataCompetencia = mpclDataCompetencia
        End Get
        Set(ByVal Value As Integer)
            mpclDataCompetencia = Value
        End Set
    End Property

    Public Property DtInicVigencia() As Object
        Get
            DtInicVigencia = mpclDtInicVigencia
        End Get
        Set(ByVal Value As Object)
            mpclDtInicVigencia = Value
        End Set
    End Property

    Public Property DtFimVigencia() As Object
        Get
            DtFimVigencia = mpclDtFimVigencia
        End Get
        Set(ByVal Value As Object)
            mpclDtFimVigencia = Value
        End Set
    End Property

    Public Property CaracFolha() As Short
        Get
            CaracFolha = mpclCaracFolha
        End Get
        Set(ByVal Value As Short)
            mpclCaracFolha = Value
        End Set
    End Property

    Public Property ValidFolha() As Short
        Get
            ValidFolha = mpclValidFolha
        End Get
        Set(ByVal Value As Short)
            mpclValidFolha = Value
        End Set
    End Property

    ''' <summary>First competência of the range read when IntervCompet is set.</summary>
    Public WriteOnly Property CompetInicial() As Integer
        Set(ByVal Value As Integer)
            mvarCompetInicial = Value
        End Set
    End Property

    ''' <summary>Last competência of the range read when IntervCompet is set.</summary>
    Public WriteOnly Property CompetFinal() As Integer
        Set(ByVal Value As Integer)
            mvarCompetFinal = Value
        End Set
    End Property

    ''' <summary>0: DataCompetencia only; 1: CompetInicial to CompetFinal, both included; 2: both excluded.</summary>
    Public WriteOnly Property IntervCompet() As Short
        Set(ByVal Value As Short)
            mvarIntervCompet = Value
        End Set
    End Property

    ''' <summary>1: only the payroll CodFolha with characteristic CaracFolha.</summary>
    Public WriteOnly Property IdEspecif() As Short
        Set(ByVal Value As Short)
            mvarIdEspecif = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vnData As ADODB.Connection)
            mvarCn = vnData
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Opens the selections of CodEmpresa with validity ValidFolha, in competência DataCompetencia
    ''' or in the range of IntervCompet, only of payroll CodFolha / CaracFolha when IdEspecif is 1,
    ''' and loads the first. Retorno: 0 row loaded, 1 nothing found, 2 failure.
    ''' </summary>
    Public Sub MontaSet()
        On Error GoTo Err_MontaSet
        Dim strSql As String
        Dim oCmd As ADODB.Command

        ' Nothing can run without a connection, so the error is reported silently and Retorno
        ' becomes 2. Any set from an earlier call stays open, because the release below is never
        ' reached.
        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o77ParametroCalculo - Método: MontaSet", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If
        ' Drops the set from a previous call, so repeated MontaSet calls keep only one open
        ' recordset.
        CR77Lib.CR_ReleaseObject(mvarDset)

        oCmd = New ADODB.Command
        oCmd.ActiveConnection = mvarCn
        strSql = "SELECT pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia,"
        strSql = strSql & " pclCaracFolha, pclValidFolha FROM PARAMCALC WHERE pclCodEmpresa = ? AND pclValidFolha = ?"
        ' The parameters are positional, so each sParametro call must follow the order of the ?
        ' markers in strSql: empresa and validity first, then the competência value(s), then folha
        ' and characteristic. Prefixing "" turns a Nothing code into an empty string.
        sParametro(oCmd, "" & mpclCodEmpresa)
        sParametro(oCmd, mpclValidFolha)
        ' Case Else takes 2 and any other value. Only 0 and 1 give the single-month and inclusive
        ' forms. Example with CompetInicial 202401 and CompetFinal 202404: IntervCompet 1 reads
        ' 202401 to 202404, while IntervCompet 2 reads only 202402 and 202403.
        Select Case mvarIntervCompet
            Case 0
                strSql = strSql & " AND pclDataCompetencia = ?"
                sParametro(oCmd, mpclDataCompetencia)
            Case 1
                strSql = strSql & " AND pclDataCompetencia >= ? AND pclDataCompetencia <= ?"
                sParametro(oCmd, mvarCompetInicial)
                sParametro(oCmd, mvarCompetFinal)
            Case Else
                strSql = strSql & " AND pclDataCompetencia > ? AND pclDataCompetencia < ?"
                sParametro(oCmd, mvarCompetInicial)
                sParametro(oCmd, mvarCompetFinal)
        End Select
        ' Any IdEspecif other than 1 leaves folha and characteristic unfiltered, so every payroll
        ' of the competência(s) is returned.
        If mvarIdEspecif = 1 Then
            strSql = strSql & " AND pclCodFolha = ? AND pclCaracFolha = ?"
            sParametro(oCmd, "" & mpclCodFolha)
            sParametro(oCmd, mpclCaracFolha)
        End If
        ' Rows come out by competência, then folha, start of validity and characteristic, and
        ' LeProximo hands them out in that order.
        strSql = strSql & " ORDER BY pclDataCompetencia, pclCodFolha, pclDtInicVigencia, pclCaracFolha"
        oCmd.CommandText = strSql

        mvarDset = oCmd.Execute()
        ' An empty result gives Retorno 1 and leaves the instance fields as they were. The open
        ' but empty set also makes a later LeProximo return 1.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        sMoveDados()
        Exit Sub

Err_MontaSet:
        ' Any error while building or executing the query ends here, with Retorno 2.
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77ParametroCalculo - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>Loads the next selection; Retorno 1 at the end.</summary>
    Public Sub LeProximo()
        ' Errors are ignored here, so MoveNext past the end fails quietly while EOF stays true.
        ' Calls after the last row therefore keep returning 1.
        On Error Resume Next
        ' Nothing when MontaSet was never called, or when it stopped before executing the query.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados()
        End If
    End Sub

    ''' <summary>
    ''' Shared by MontaSet and LeProximo. It overwrites CodEmpresa, CodFolha, DataCompetencia,
    ''' CaracFolha and ValidFolha, which MontaSet also uses as filters. Before a new MontaSet, set
    ''' them again or it filters by the last row read.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        With mvarDset
            mpclCodEmpresa = "" & .Fields("pclCodEmpresa").Value
            ' Trim removes padding around the folha code, so the value can be compared with other
            ' codes without trailing spaces.
            mpclCodFolha = Trim("" & .Fields("pclCodFolha").Value)
            ' A null competência, characteristic or validity becomes 0 instead of raising a
            ' conversion error.
            mpclDataCompetencia = If(IsDBNull(.Fields("pclDataCompetencia").Value), 0, CInt(.Fields("pclDataCompetencia").Value))
            mpclDtInicVigencia = If(IsDBNull(.Fields("pclDtInicVigencia").Value), "", .Fields("pclDtInicVigencia").Value)
            mpclDtFimVigencia = If(IsDBNull(.Fields("pclDtFimVigencia").Value), "", .Fields("pclDtFimVigencia").Value)
            mpclCaracFolha = If(IsDBNull(.Fields("pclCaracFolha").Value), 0S, CShort(.Fields("pclCaracFolha").Value))
            mpclValidFolha = If(IsDBNull(.Fields("pclValidFolha").Value), 0S, CShort(.Fields("pclValidFolha").Value))
        End With
        ' Retorno 0 is set only after all seven columns are copied. An error partway through
        ' leaves a mix of old and new fields with Retorno 2.
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o77ParametroCalculo - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        ' TipoBanco stays -1 until the caller sets it.
        mvarTipoBanco = -1
        mpclCodEmpresa = ""
        mpclCodFolha = ""
        mpclDtInicVigencia = ""
        mpclDtFimVigencia = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the recordset is released here. The connection given through BD belongs to the
        ' caller.
        CR77Lib.CR_ReleaseObject(mvarDset)
        GC.SuppressFinalize(Me)
    End Sub
End Class
