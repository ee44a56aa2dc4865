Option Strict Off
Option Explicit On

''' <summary>
''' Cadastro de folhas: the payroll types of a company (TIPOFOLHA) and the rubrics linked to a
''' payroll type (TIPOFOLHA_RUBRICA). Values go into the SQL as parameters.
''' </summary>
Friend Class o76CadFolhas
    Implements IDisposable
    '--------------------------------------------------------------------------
    ' DataSets: tipos de folha (MontaSet) e rubricas com vínculo (MontaSetTfr)
    '--------------------------------------------------------------------------
    Private mCnx As ADODB.Connection
    ''' <summary>
    ''' mDset holds the payroll types of MontaSet, walked by LeProximo; mDsetRub holds the rubrics
    ''' of MontaSetTfr, walked by LeProximoRub. Both report through the one mRetorno, so a call on
    ''' one set overwrites the status left by the other.
    ''' </summary>
    Private mDset As ADODB.Recordset
    Private mDsetRub As ADODB.Recordset
    '--------------------------------------------------------------------------
    ' Retorno: 0 - registro lido / gravado; 1 - nenhum registro (ou fim do set); 2 - falha
    '--------------------------------------------------------------------------
    Private mRetorno As Short
    ''' <summary>
    ''' Starts True and is set back to True whenever BDConexao is assigned, so writing TotalSet
    ''' False only takes effect after the connection has been set.
    ''' </summary>
    Private mTotalSet As Boolean
    Private mTipoBanco As Short
    '--------------------------------------------------------------------------
    ' Dados de Instancia
    '--------------------------------------------------------------------------
    Private mtflCodEmpresa As String
    ''' <summary>
    ''' Both filter and result: MontaSet (with TotalSet False), MontaSetTfr, LimpaTfr and GravaTfr
    ''' read it, while sMoveDados and sMoveDadosRub overwrite it. After walking rubrics it can hold
    ''' "" for an unlinked rubric, so it must be set again before LimpaTfr or GravaTfr.
    ''' </summary>
    Private mtflCodFolha As String
    Private mtflDenominFolha As String
    Private mtflDenominRotina As String
    ''' <summary>
    ''' Declared Short; fComando sends it as a 4-byte adInteger parameter.
    ''' </summary>
    Private mrubCodigoRubrica As Short
    Private mrubDenominacao As String

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mtflCodEmpresa
        End Get
        Set(ByVal Value As String)
            mtflCodEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Payroll code. After LeProximoRub it is the payroll the rubric is linked to, or "" when the
    ''' rubric is not linked to the payroll asked for.
    ''' </summary>
    Public Property CodFolha() As String
        Get
            CodFolha = mtflCodFolha
        End Get
        Set(ByVal Value As String)
            mtflCodFolha = Value
        End Set
    End Property

    Public ReadOnly Property DenominFolha() As String
        Get
            DenominFolha = mtflDenominFolha
        End Get
    End Property

    Public ReadOnly Property DenominRotina() As String
        Get
            DenominRotina = mtflDenominRotina
        End Get
    End Property

    Public Property RCodRubrica() As Short
        Get
            RCodRubrica = mrubCodigoRubrica
        End Get
        Set(ByVal Value As Short)
            mrubCodigoRubrica = Value
        End Set
    End Property

    Public ReadOnly Property RDenominacao() As String
        Get
            RDenominacao = mrubDenominacao
        End Get
    End Property

    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
            mTotalSet = True
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mRetorno
        End Get
    End Property

    ''' <summary>True lists every payroll type of the company; False reads CodFolha.</summary>
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mTotalSet = Value
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens the payroll types of CodEmpresa (only CodFolha unless TotalSet) in code order and
    ''' loads the first. Retorno: 0 row loaded, 1 nothing found, 2 failure.
    ''' </summary>
    Public Sub MontaSet()
        On Error GoTo ErrorHandler
        Dim sSQL As String

        If mCnx Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o76CadFolhas - Método: MontaSet", smtSilenciosa)
            mRetorno = 2
            Exit Sub
        End If
        ' The previous set is dropped first; if Execute then fails, mDset stays Nothing and a
        ' later LeProximo returns 1 at once.
        mDset = Nothing

        sSQL = "SELECT * FROM TIPOFOLHA WHERE tflCodEmpresa = ?"
        If mTotalSet Then
            sSQL = sSQL & " ORDER BY tflCodFolha"
            ' Prefixing "" turns a Nothing code into "" and makes every key a String, so fComando
            ' binds it as adVarChar.
            mDset = fComando(sSQL, "" & mtflCodEmpresa).Execute()
        Else
            sSQL = sSQL & " AND tflCodFolha = ? ORDER BY tflCodFolha"
            ' Values follow the order of the ? markers: company first, then payroll code.
            mDset = fComando(sSQL, "" & mtflCodEmpresa, "" & mtflCodFolha).Execute()
        End If

        ' With no row, Retorno is 1 and CodFolha, DenominFolha and the other instance fields keep
        ' the values of the last row read.
        If mDset.EOF Then
            mRetorno = 1
            Exit Sub
        End If
        ' sMoveDados sets Retorno to 0 once the first row is copied.
        sMoveDados()
        Exit Sub

ErrorHandler:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76CadFolhas - Método: MontaSet")
        mRetorno = 2
    End Sub

    ''' <summary>Loads the next payroll type; Retorno 1 at the end.</summary>
    Public Sub LeProximo()
        ' Errors here are not reported; a set that was never opened, or failed to open, reads as
        ' the end with Retorno 1.
        On Error Resume Next
        If mDset Is Nothing Then
            mRetorno = 1
            Exit Sub
        End If
        mDset.MoveNext()
        If mDset.EOF Then
            mRetorno = 1
        Else
            sMoveDados()
        End If
    End Sub

    ''' <summary>
    ''' Opens every rubric of company CodEmpresa in code order, each with the payroll CodFolha when
    ''' it is linked to it (TIPOFOLHA_RUBRICA), and loads the first. Retorno as MontaSet.
    ''' </summary>
    Public Sub MontaSetTfr()
        On Error GoTo ErrorHandler
        Dim sSQL As String

        If mCnx Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o76CadFolhas - Método: MontaSetTfr", smtSilenciosa)
            mRetorno = 2
            Exit Sub
        End If
        mDsetRub = Nothing

        ' For each rubric of the company the subquery returns the payroll code when a link to the
        ' asked payroll exists and NULL otherwise, since MAX over no rows is NULL, so every rubric
        ' appears once. Example: asking for "FM" with rubric 10 linked and 11 not gives rows (10,
        ' "FM") and (11, NULL).
        sSQL = "SELECT R.rubCodigoRubrica, R.rubDenominacao,"
        sSQL = sSQL & " (SELECT MAX(TR.ttrTipoFolha) FROM TIPOFOLHA_RUBRICA TR"
        sSQL = sSQL & " WHERE TR.ttrCodigoRubrica = R.rubCodigoRubrica AND TR.ttrTipoFolha = ?) AS ttrTipoFolha"
        sSQL = sSQL & " FROM RUBRICA R WHERE R.rubCodEmpresa = ? ORDER BY R.rubCodigoRubrica"
        ' The payroll code is passed first because its marker sits in the subquery, ahead of the
        ' company marker in the text.
        mDsetRub = fComando(sSQL, "" & mtflCodFolha, "" & mtflCodEmpresa).Execute()

        ' Retorno 1 here means the company has no rubrics at all; unlinked rubrics still come back
        ' as rows.
        If mDsetRub.EOF Then
            mRetorno = 1
            Exit Sub
        End If
        sMoveDadosRub()
        Exit Sub

ErrorHandler:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76CadFolhas - Método: MontaSetTfr")
        mRetorno = 2
    End Sub

    ''' <summary>Loads the next rubric of MontaSetTfr; Retorno 1 at the end.</summary>
    Public Sub LeProximoRub()
        On Error Resume Next
        If mDsetRub Is Nothing Then
            mRetorno = 1
            Exit Sub
        End If
        mDsetRub.MoveNext()
        If mDsetRub.EOF Then
            mRetorno = 1
        Else
            sMoveDadosRub()
        End If
    End Sub

    ''' <summary>Removes every rubric link of payroll CodFolha in company CodEmpresa.</summary>
    Public Sub LimpaTfr()
        On Error GoTo ErrorHandler

        If mCnx Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o76CadFolhas - Método: LimpaTfr", smtSilenciosa)
            mRetorno = 2
            Exit Sub
        End If
        ' Only link rows are deleted; TIPOFOLHA and RUBRICA rows are untouched. When no link
        ' exists the delete affects nothing and Retorno is still 0.
        fComando("DELETE FROM TIPOFOLHA_RUBRICA WHERE ttrCodEmpresa = ? AND ttrTipoFolha = ?", _
                 "" & mtflCodEmpresa, "" & mtflCodFolha).Execute()
        mRetorno = 0
        Exit Sub

ErrorHandler:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76CadFolhas - Método: LimpaTfr")
        mRetorno = 2
    End Sub

    ''' <summary>Links rubric RCodRubrica to payroll CodFolha in company CodEmpresa (once).</summary>
    Public Sub GravaTfr()
        On Error GoTo ErrorHandler
        Dim rs As ADODB.Recordset

        If mCnx Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "o76CadFolhas - Método: GravaTfr", smtSilenciosa)
            mRetorno = 2
            Exit Sub
        End If
        ' Counting first keeps one link per rubric: calling GravaTfr again for the same rubric
        ' inserts nothing. The count and the insert run as separate statements.
        rs = fComando("SELECT COUNT(*) AS C FROM TIPOFOLHA_RUBRICA WHERE ttrCodEmpresa = ? AND ttrTipoFolha = ? AND ttrCodigoRubrica = ?", _
                      "" & mtflCodEmpresa, "" & mtflCodFolha, mrubCodigoRubrica).Execute()
        ' COUNT(*) without GROUP BY always returns one row, so the field is read without an EOF
        ' test.
        If CInt(rs.Fields("C").Value) = 0 Then
            fComando("INSERT INTO TIPOFOLHA_RUBRICA (ttrCodEmpresa, ttrTipoFolha, ttrCodigoRubrica) VALUES (?, ?, ?)", _
                     "" & mtflCodEmpresa, "" & mtflCodFolha, mrubCodigoRubrica).Execute()
        End If
        rs.Close()
        mRetorno = 0
        Exit Sub

ErrorHandler:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76CadFolhas - Método: GravaTfr")
        mRetorno = 2
    End Sub

    ''' <summary>
    ''' Copies the current row into the instance fields; the denominations are filled only here,
    ''' since their properties are read-only.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo ErrorHandler
        If mDset Is Nothing Then
            mRetorno = 1
            Exit Sub
        End If
        If mDset.EOF Then
            mRetorno = 1
            Exit Sub
        End If
        mtflCodEmpresa = "" & mDset.Fields("tflCodEmpresa").Value
        ' Trim drops the blanks a fixed-width column may pad, so the code compares with values
        ' typed without them; the company code is copied untrimmed.
        mtflCodFolha = Trim("" & mDset.Fields("tflCodFolha").Value)
        mtflDenominFolha = "" & mDset.Fields("tflDenominFolha").Value
        mtflDenominRotina = "" & mDset.Fields("tflDenominRotina").Value
        mRetorno = 0
        Exit Sub

ErrorHandler:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76CadFolhas - Método: MoveDados")
        mRetorno = 2
    End Sub

    Private Sub sMoveDadosRub()
        On Error GoTo ErrorHandler
        If mDsetRub Is Nothing Then
            mRetorno = 1
            Exit Sub
        End If
        If mDsetRub.EOF Then
            mRetorno = 1
            Exit Sub
        End If
        ' A NULL code becomes 0; a code outside the Short range makes CShort fail, which lands in
        ' the handler with Retorno 2.
        mrubCodigoRubrica = If(IsDBNull(mDsetRub.Fields("rubCodigoRubrica").Value), 0S, CShort(mDsetRub.Fields("rubCodigoRubrica").Value))
        mrubDenominacao = "" & mDsetRub.Fields("rubDenominacao").Value
        ' The NULL of an unlinked rubric becomes "" through the concatenation; in the example
        ' above rubric 11 leaves CodFolha as "", replacing the "FM" that was asked for.
        mtflCodFolha = Trim("" & mDsetRub.Fields("ttrTipoFolha").Value)
        mRetorno = 0
        Exit Sub

ErrorHandler:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76CadFolhas - Método: MoveDadosRub")
        mRetorno = 2
    End Sub

    '------------------------------------------------------------------------------
    ' Comando com marcadores ? preenchidos, na ordem, pelos valores dados
    '------------------------------------------------------------------------------
    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim oCmd As New ADODB.Command
        Dim vValor As Object
        oCmd.ActiveConnection = mCnx
        oCmd.CommandText = pSql
        ' Binding is by position: each value fills the next ? marker, and parameter names are left
        ' empty.
        For Each vValor In pValores
            ' Short and Integer go as 4-byte adInteger, so rubric 10S binds as integer 10; every
            ' other value, Double or Boolean included, is turned to text by CStr.
            If TypeOf vValor Is Short OrElse TypeOf vValor Is Integer Then
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(vValor)))
            Else
                ' The varchar size is the text length with a minimum of 1, so "FM" gets size 2 and
                ' "" gets size 1.
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(vValor)), 1), CStr(vValor)))
            End If
        Next
        fComando = oCmd
    End Function

    Public Sub New()
        MyBase.New()
        mCnx = Nothing
        mDset = Nothing
        mDsetRub = Nothing
        mTipoBanco = -1
        ' New instances list every payroll type of the company until TotalSet is written.
        mTotalSet = True
        mtflCodEmpresa = ""
        mtflCodFolha = ""
        mtflDenominFolha = ""
        mtflDenominRotina = ""
        mrubDenominacao = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Both recordsets are dropped without Close, and the connection reference is left in
        ' place.
        mDset = Nothing
        mDsetRub = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
