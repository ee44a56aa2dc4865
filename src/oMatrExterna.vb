Option Strict Off
Option Explicit On

''' <summary>
''' Matrículas externas (MATRICULA_EXTERNA): the person behind a registration number of a company,
''' branch and registration group, optionally limited by candidate flag and last situation.
''' Read-only; values go into the SQL as parameters.
''' </summary>
Friend Class oMatrExterna
    Implements IDisposable
    '--------------------------------------------------------------------------
    ' DataSet dos dados da Classe
    '--------------------------------------------------------------------------
    Private mvarCn As ADODB.Connection
    Private mvarDset As ADODB.Recordset
    '--------------------------------------------------------------------------
    ' Retorno: 0 - registro lido; 1 - nenhum registro (ou fim do set); 2 - falha
    '--------------------------------------------------------------------------
    Private mvarRetorno As Short
    Private mvarTotalSet As Boolean
    Private mvarTipoBanco As Short
    '--------------------------------------------------------------------------
    ' Filtro de situação: 0 - nenhum; 1 - igual a UltSituacao; 2 - até UltSituacao (máximo)
    '--------------------------------------------------------------------------
    Private mvarSetUltSit As Short
    '--------------------------------------------------------------------------
    ' Dados de Instancia
    '--------------------------------------------------------------------------
    Private mmteCodEmpresa As String
    Private mmteNroFilial As Short
    Private mmteNroMatrExterno As Integer
    Private mmteCodAgrupMatr As String
    Private mmteCodPessoa As Integer
    Private mmteCandidato As Short
    Private mmteUltSituacao As String

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mmteCodEmpresa
        End Get
        Set(ByVal Value As String)
            mmteCodEmpresa = Value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mmteNroFilial
        End Get
        Set(ByVal Value As Short)
            mmteNroFilial = Value
        End Set
    End Property

    Public Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mmteNroMatrExterno
        End Get
        Set(ByVal Value As Integer)
            mmteNroMatrExterno = Value
        End Set
    End Property

    Public Property CodAgrupMatr() As String
        Get
            CodAgrupMatr = mmteCodAgrupMatr
        End Get
        Set(ByVal Value As String)
            mmteCodAgrupMatr = Value
        End Set
    End Property

    Public ReadOnly Property CodPessoa() As Integer
        Get
            CodPessoa = mmteCodPessoa
        End Get
    End Property

    ''' <summary>mteCandidato wanted: 0 (False) registrations only, 1 candidates only.</summary>
    Public Property Candidato() As Short
        Get
            Candidato = mmteCandidato
        End Get
        Set(ByVal Value As Short)
            ' True arrives as -1: any nonzero value means candidates.
            mmteCandidato = If(Value <> 0, 1S, 0S)
        End Set
    End Property

    Public Property UltSituacao() As String
        Get
            UltSituacao = mmteUltSituacao
        End Get
        Set(ByVal Value As String)
            mmteUltSituacao = Value
        End Set
    End Property

    Public WriteOnly Property SetUltSit() As Short
        Set(ByVal Value As Short)
            mvarSetUltSit = Value
        End Set
    End Property

    ''' <summary>True lists every registration of the branch and group; False reads NroMatrExterno.</summary>
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vnData As ADODB.Connection)
            mvarCn = vnData
            mvarTotalSet = True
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

    ''' <summary>
    ''' Opens the registrations of the company, branch and group with the candidate flag wanted
    ''' (the one NroMatrExterno unless TotalSet), limited by UltSituacao as SetUltSit says, and
    ''' loads the first: CodPessoa is then the person. Retorno: 0 found, 1 not found, 2 failure.
    ''' </summary>
    Public Sub MontaSet()
        On Error GoTo Err_MontaSet
        Dim strSql As String
        Dim oCmd As ADODB.Command

        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oMatrExterna - Método: MontaSet", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If
        mvarDset = Nothing

        oCmd = New ADODB.Command
        oCmd.ActiveConnection = mvarCn
        ' Branch 0 and a blank group take every branch and group (the collective vacation schedule
        ' passes them for "all").
        strSql = "SELECT * FROM MATRICULA_EXTERNA WHERE mteCodEmpresa = ? AND (mteNroFilial = ? OR ? = 0)"
        strSql = strSql & " AND (COALESCE(mteCodAgrupMatr, '') = ? OR ? = '')"
        strSql = strSql & " AND COALESCE(mteCandidato, 0) = ?"
        sParametro(oCmd, "" & mmteCodEmpresa)
        sParametro(oCmd, mmteNroFilial)
        sParametro(oCmd, mmteNroFilial)
        sParametro(oCmd, Trim("" & mmteCodAgrupMatr))
        sParametro(oCmd, Trim("" & mmteCodAgrupMatr))
        sParametro(oCmd, mmteCandidato)
        If Not mvarTotalSet Then
            strSql = strSql & " AND mteNroMatrExterno = ?"
            sParametro(oCmd, mmteNroMatrExterno)
        End If
        Select Case mvarSetUltSit
            Case 1
                strSql = strSql & " AND mteUltSituacao = ?"
                sParametro(oCmd, Trim("" & mmteUltSituacao))
            Case 2
                strSql = strSql & " AND (mteUltSituacao <= ? OR mteUltSituacao IS NULL)"
                sParametro(oCmd, Trim("" & mmteUltSituacao))
        End Select
        strSql = strSql & " ORDER BY mteNroMatrExterno"
        oCmd.CommandText = strSql
        mvarDset = oCmd.Execute()

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        sMoveDados()
        Exit Sub

Err_MontaSet:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oMatrExterna - Método: MontaSet")
        mvarRetorno = 2
    End Sub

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
            mmteCodEmpresa = "" & .Fields("mteCodEmpresa").Value
            mmteNroFilial = If(IsDBNull(.Fields("mteNroFilial").Value), 0S, CShort(.Fields("mteNroFilial").Value))
            mmteNroMatrExterno = If(IsDBNull(.Fields("mteNroMatrExterno").Value), 0, CInt(.Fields("mteNroMatrExterno").Value))
            mmteCodAgrupMatr = "" & .Fields("mteCodAgrupMatr").Value
            mmteCodPessoa = If(IsDBNull(.Fields("mteCodPessoa").Value), 0, CInt(.Fields("mteCodPessoa").Value))
            mmteCandidato = If(IsDBNull(.Fields("mteCandidato").Value), 0S, CShort(.Fields("mteCandidato").Value))
            mmteUltSituacao = Trim("" & .Fields("mteUltSituacao").Value)
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oMatrExterna - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarTipoBanco = -1
        mvarTotalSet = True
        mmteCodEmpresa = ""
        mmteCodAgrupMatr = ""
        mmteUltSituacao = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mvarDset = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
