' Maps rows of the REL_ADICIONAIS table onto a flat set of properties, one field per column, and
' moves them between the object and the database through an ADO connection supplied by the caller.
' A typical read sets BD, TipoBanco and the key properties, calls MontaSet, then calls LeProximo
' while Retorno stays 0. Both paths end in sMoveDados, which copies the current recordset row into
' the fields. Salva inserts the current field values as a new row, and Exclui deletes rows by
' company and person. Each public operation reports through Retorno: 0 success, 1 no row, 2 error.
Imports VBLibrary.VB6Methods

Friend Class oRelatAdicion
    Implements IDisposable
    ''' <summary>
    ''' Supplied through BD; nothing in this class opens or closes it.
    ''' </summary>
    Private mvarCn As ADODB.Connection 'copia local
    ''' <summary>
    ''' Recordset from the last MontaSet; LeProximo advances it and sMoveDados reads its current
    ''' row.
    ''' </summary>
    Private mvarDset As ADODB.Recordset 'copia local
    ''' <summary>
    ''' Result code read through Retorno: 0 means success, 1 means no (more) rows, 2 means an error
    ''' or missing setup.
    ''' </summary>
    Private mvarRetorno As Short 'copia local
    Private mvarTotalSet As Boolean 'copia local
    Private mvarOrdemSet As Short
    ''' <summary>
    ''' Starts at -1 in New, which MontaSet treats as "not set"; Salva also passes it when
    ''' formatting the date.
    ''' </summary>
    Private mvarTipoBanco As Short
    Private mradCodEmpresa As String
    Private mradCodPessoa As Integer
    Private mradTipoRel As Short
    Private mradTipoAdic As Short
    Private mradSecaoRel As Short
    Private mradTextoSecao As String
    Private mradCompet As Integer
    Private mradCodAcm As Short
    Private mradNomeAcm1 As String
    Private mradAcm1 As Double
    Private mradTpAcm1 As Short
    Private mradNomeAcm2 As String
    Private mradAcm2 As Double
    Private mradTpAcm2 As Short
    Private mradNomeAcm3 As String
    Private mradAcm3 As Double
    Private mradTpAcm3 As Short
    Private mradNomeAcm4 As String
    Private mradAcm4 As Double
    Private mradTpAcm4 As Short
    Private mradNomeAcm5 As String
    Private mradAcm5 As Double
    Private mradTpAcm5 As Short
    Private mradRubr As Short
    ''' <summary>
    ''' Object rather than Date, so it can hold either a database value or an empty string;
    ''' sMoveDados stores "" for a null column, and Salva turns a blank value back into NULL.
    ''' </summary>
    Private mradDataOcr As Object
    Private mradNroRegr As Short


    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mradCodEmpresa
        End Get
        Set(ByVal vNewValue As String)
            mradCodEmpresa = vNewValue
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mradCodPessoa
        End Get
        Set(ByVal vNewValue As Integer)
            mradCodPessoa = vNewValue
        End Set
    End Property

    Public Property TipoRel() As Short
        Get
            TipoRel = mradTipoRel
        End Get
        Set(ByVal vNewValue As Short)
            mradTipoRel = vNewValue
        End Set
    End Property

    Public Property TipoAdic() As Short
        Get
            TipoAdic = mradTipoAdic
        End Get
        Set(ByVal vNewValue As Short)
            mradTipoAdic = vNewValue
        End Set
    End Property

    Public Property SecaoRel() As Short
        Get
            SecaoRel = mradSecaoRel
        End Get
        Set(ByVal vNewValue As Short)
            mradSecaoRel = vNewValue
        End Set
    End Property

    Public Property TextoSecao() As String
        Get
            TextoSecao = mradTextoSecao
        End Get
        Set(ByVal vNewValue As String)
            mradTextoSecao = vNewValue
        End Set
    End Property

    Public Property Compet() As Integer
        Get
            Compet = mradCompet
        End Get
        Set(ByVal vNewValue As Integer)
            mradCompet = vNewValue
        End Set
    End Property

    Public Property CodAcm() As Short
        Get
            CodAcm = mradCodAcm
        End Get
        Set(ByVal vNewValue As Short)
            mradCodAcm = vNewValue
        End Set
    End Property

    Public Property NomeAcm1() As String
        Get
            NomeAcm1 = mradNomeAcm1
        End Get
        Set(ByVal vNewValue As String)
            mradNomeAcm1 = vNewValue
        End Set
    End Property

    Public Property Acm1() As Double
        Get
            Acm1 = mradAcm1
        End Get
        Set(ByVal vNewValue As Double)
            mradAcm1 = vNewValue
        End Set
    End Property

    Public Property TpAcm1() As Short
        Get
            TpAcm1 = mradTpAcm1
        End Get
        Set(ByVal vNewValue As Short)
            mradTpAcm1 = vNewValue
        End Set
    End Property

    Public Property NomeAcm2() As String
        Get
            NomeAcm2 = mradNomeAcm2
        End Get
        Set(ByVal vNewValue As String)
            mradNomeAcm2 = vNewValue
        End Set
    End Property

    Public Property Acm2() As Double
        Get
            Acm2 = mradAcm2
        End Get
        Set(ByVal vNewValue As Double)
            mradAcm2 = vNewValue
        End Set
    End Property

    Public Property TpAcm2() As Short
        Get
            TpAcm2 = mradTpAcm2
        End Get
        Set(ByVal vNewValue As Short)
            mradTpAcm2 = vNewValue
        End Set
    End Property

    Public Property NomeAcm3() As String
        Get
            NomeAcm3 = mradNomeAcm3
        End Get
        Set(ByVal vNewValue As String)
            mradNomeAcm3 = vNewValue
        End Set
    End Property

    Public Property Acm3() As Double
        Get
            Acm3 = mradAcm3
        End Get
        Set(ByVal vNewValue As Double)
            mradAcm3 = vNewValue
        End Set
    End Property

    Public Property TpAcm3() As Short
        Get
            TpAcm3 = mradTpAcm3
        End Get
        Set(ByVal vNewValue As Short)
            mradTpAcm3 = vNewValue
        End Set
    End Property

    Public Property NomeAcm4() As String
        Get
            NomeAcm4 = mradNomeAcm4
        End Get
        Set(ByVal vNewValue As String)
            mradNomeAcm4 = vNewValue
        End Set
    End Property

    Public Property Acm4() As Double
        Get
            Acm4 = mradAcm4
        End Get
        Set(ByVal vNewValue As Double)
            mradAcm4 = vNewValue
        End Set
    End Property

    Public Property TpAcm4() As Short
        Get
            TpAcm4 = mradTpAcm4
        End Get
        Set(ByVal vNewValue As Short)
            mradTpAcm4 = vNewValue
        End Set
    End Property

    Public Property NomeAcm5() As String
        Get
            NomeAcm5 = mradNomeAcm5
        End Get
        Set(ByVal vNewValue As String)
            mradNomeAcm5 = vNewValue
        End Set
    End Property

    Public Property Acm5() As Double
        Get
            Acm5 = mradAcm5
        End Get
        Set(ByVal vNewValue As Double)
            mradAcm5 = vNewValue
        End Set
    End Property

    Public Property TpAcm5() As Short
        Get
            TpAcm5 = mradTpAcm5
        End Get
        Set(ByVal vNewValue As Short)
            mradTpAcm5 = vNewValue
        End Set
    End Property

    Public Property Rubr() As Short
        Get
            Rubr = mradRubr
        End Get
        Set(ByVal vNewValue As Short)
            mradRubr = vNewValue
        End Set
    End Property

    Public Property DataOcr() As Object
        Get
            DataOcr = mradDataOcr
        End Get
        Set(ByVal vNewValue As Object)
            mradDataOcr = vNewValue
        End Set
    End Property

    Public Property NroRegr() As Short
        Get
            NroRegr = mradNroRegr
        End Get
        Set(ByVal vNewValue As Short)
            mradNroRegr = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' Setting the connection also sets mvarTotalSet to True, the same flag that TotalSet writes.
    ''' </summary>
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vNewValue As ADODB.Connection)
            mvarCn = vNewValue
            mvarTotalSet = True
        End Set
    End Property
    Public ReadOnly Property Retorno() As Short
        Get
            'Usada para ler o resultado das funções da classe
            Retorno = mvarRetorno
        End Get
    End Property
    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property
    ''' <summary>
    ''' Must be set to something other than -1 before MontaSet, or that call fails with Retorno 2.
    ''' </summary>
    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property
    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mvarOrdemSet = Value
        End Set
    End Property
    ''' <summary>
    ''' Loads the rows whose nine key columns match the current field values, then copies the first
    ''' row into the fields. The text fields and the five Acm/NomeAcm/TpAcm groups are not part of
    ''' the filter.
    ''' </summary>
    Public Sub MontaSet()
        On Error GoTo Trata_Erro

        Dim vSQL As String
        'Monta conjunto de dados a partir da tabela de REL_ADICIONAIS

        'testa existencia de banco de dados
        If mvarCn Is Nothing Then
            MsgBox6("oRelatAdicion:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        'testa existencia de tipo do banco de dados
        If mvarTipoBanco = -1 Then
            MsgBox6("oRelatAdicion:Tipo do Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
        ' Releases any recordset from an earlier call before replacing it, so repeated calls on
        ' the same instance do not keep the old one.
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing
        mvarDset = New ADODB.Recordset
        'Monta instrucao SQL básica
        vSQL = "SELECT * FROM REL_ADICIONAIS"

        vSQL = vSQL & " WHERE "
        ' Apostrophes are doubled to stay inside the literal; CodEmpresa = "AB'C" gives
        ' radCodEmpresa ='AB''C'. Numeric keys below are concatenated without quotes.
        vSQL = vSQL & " radCodEmpresa ='" & Replace(mradCodEmpresa, "'", "''") & "'"
        vSQL = vSQL & " AND radCodPessoa = " & mradCodPessoa
        vSQL = vSQL & " AND radTipoRel = " & mradTipoRel
        vSQL = vSQL & " AND radTipoAdic = " & mradTipoAdic
        vSQL = vSQL & " AND radSecaoRel = " & mradSecaoRel
        vSQL = vSQL & " AND radCompet = " & mradCompet

        vSQL = vSQL & " AND radCodAcm = " & mradCodAcm

        vSQL = vSQL & " AND radRubr = " & mradRubr

        vSQL = vSQL & " AND radNroRegr = " & mradNroRegr

        ' Execute returns a new recordset, replacing the empty one created above.
        mvarDset = mvarCn.Execute(vSQL)
        ' In a single-line If, both statements after Then run only on EOF, so an empty result
        ' gives Retorno 1 and leaves the fields unchanged. Otherwise sMoveDados sets Retorno to 0
        ' or 2.
        If mvarDset.EOF Then mvarRetorno = 1 : Exit Sub
        Call sMoveDados()

        Exit Sub
Trata_Erro:
        ' Errors are passed to the library handler with the method name, and then Retorno is set
        ' to 2.
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2
    End Sub
    ''' <summary>
    ''' Inserts the current field values as one new row of REL_ADICIONAIS. It does not read the
    ''' database or refresh the fields. The connection is not checked first, so a missing BD only
    ''' shows up as Retorno 2 through the error handler.
    ''' </summary>
    Public Sub Salva()
        On Error GoTo Trata_Erro

        Dim vSQL As String
        Dim vSratrib As Short

        ' Set to 1 just before the test, so the INSERT branch below is always built.
        vSratrib = 1
        'Inclui registro na tabela REL_ADICIONAIS

        If vSratrib = 1 Then
            'Instrução SQL de inclusão
            vSQL = "INSERT INTO REL_ADICIONAIS("
            ' The 26 column names here must stay in the same order as the 26 values appended after
            ' VALUES; adding or moving a column means changing both lists together.
            vSQL = vSQL & "radCodEmpresa,"
            vSQL = vSQL & "radCodPessoa,"
            vSQL = vSQL & "radTipoRel,"
            vSQL = vSQL & "radTipoAdic,"
            vSQL = vSQL & "radSecaoRel,"
            vSQL = vSQL & "radTextoSecao,"
            vSQL = vSQL & "radCompet,"
            vSQL = vSQL & "radCodAcm,"
            vSQL = vSQL & "radNomeAcm1,"
            vSQL = vSQL & "radAcm1,"
            vSQL = vSQL & "radTpAcm1,"
            vSQL = vSQL & "radNomeAcm2,"
            vSQL = vSQL & "radAcm2,"
            vSQL = vSQL & "radTpAcm2,"
            vSQL = vSQL & "radNomeAcm3,"
            vSQL = vSQL & "radAcm3,"
            vSQL = vSQL & "radTpAcm3,"
            vSQL = vSQL & "radNomeAcm4,"
            vSQL = vSQL & "radAcm4,"
            vSQL = vSQL & "radTpAcm4,"
            vSQL = vSQL & "radNomeAcm5,"
            vSQL = vSQL & "radAcm5,"
            vSQL = vSQL & "radTpAcm5,"
            vSQL = vSQL & "radRubr,"
            vSQL = vSQL & "radDataOcr,"
            vSQL = vSQL & "radNroRegr)"
            vSQL = vSQL & " VALUES ("
            ' The company code gets the same apostrophe doubling as in MontaSet, while the other
            ' text fields below go through CR_fCheckTexto before being quoted.
            vSQL = vSQL & "'" & Replace(mradCodEmpresa, "'", "''") & "',"
            vSQL = vSQL & mradCodPessoa & ","
            vSQL = vSQL & mradTipoRel & ","
            vSQL = vSQL & mradTipoAdic & ","
            vSQL = vSQL & mradSecaoRel & ","
            vSQL = vSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mradTextoSecao) & "',"
            vSQL = vSQL & mradCompet & ","
            vSQL = vSQL & mradCodAcm & ","
            vSQL = vSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mradNomeAcm1) & "',"
            ' Each Acm value is passed through CR_DesformatVlr before concatenation, the
            ' counterpart of the CR_fFormataValor call sMoveDados uses when reading.
            vSQL = vSQL & CR77Lib.oLib.CR_DesformatVlr(mradAcm1) & ","
            vSQL = vSQL & mradTpAcm1 & ","
            vSQL = vSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mradNomeAcm2) & "',"
            vSQL = vSQL & CR77Lib.oLib.CR_DesformatVlr(mradAcm2) & ","
            vSQL = vSQL & mradTpAcm2 & ","
            vSQL = vSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mradNomeAcm3) & "',"
            vSQL = vSQL & CR77Lib.oLib.CR_DesformatVlr(mradAcm3) & ","
            vSQL = vSQL & mradTpAcm3 & ","
            vSQL = vSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mradNomeAcm4) & "',"
            vSQL = vSQL & CR77Lib.oLib.CR_DesformatVlr(mradAcm4) & ","
            vSQL = vSQL & mradTpAcm4 & ","
            vSQL = vSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mradNomeAcm5) & "',"
            vSQL = vSQL & CR77Lib.oLib.CR_DesformatVlr(mradAcm5) & ","
            vSQL = vSQL & mradTpAcm5 & ","
            vSQL = vSQL & mradRubr & ","

            ' A blank or all-space date is stored as SQL NULL. This matches sMoveDados, which
            ' turns a null column into "", so a row read and then saved keeps its null date.
            If (Trim(mradDataOcr) = "") Then
                vSQL = vSQL & "NULL,"
            Else
                ' The database type is passed along with the date, so the date literal's form can
                ' depend on TipoBanco.
                vSQL = vSQL & CR77Lib.oLib.CR_FormatDataEdit(mradDataOcr, mvarTipoBanco, "") & ","
            End If

            vSQL = vSQL & mradNroRegr & ")"
        End If
        mvarCn.Execute(vSQL)

        mvarRetorno = 0
Sai:
        Exit Sub
' Unlike the other methods, this handler does not call CR_TrataErros. It only sets Retorno to 2
' and leaves through Sai.
Trata_Erro:
        mvarRetorno = 2
        Resume Sai
    End Sub
    ''' <summary>
    ''' Copies every column of the current row into its field, replacing a null with "" for text and
    ''' 0 for numbers. Callers check EOF first, and the repeated checks here also cover a missing
    ''' recordset.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo Trata_Erro

        If mvarDset Is Nothing Then mvarRetorno = 1 : Exit Sub
        If mvarDset.EOF Then mvarRetorno = 1 : Exit Sub
        ' Fields are assigned one by one in column order. If a conversion fails partway, the
        ' earlier fields already hold the new row's values while the later ones keep their old
        ' values, and Retorno becomes 2.
        If IsDBNull(mvarDset.Fields("radCodEmpresa").Value) = True Then
            mradCodEmpresa = ""
        Else
            mradCodEmpresa = mvarDset.Fields("radCodEmpresa").Value
        End If
        If IsDBNull(mvarDset.Fields("radCodPessoa").Value) = True Then
            mradCodPessoa = 0
        Else
            mradCodPessoa = mvarDset.Fields("radCodPessoa").Value
        End If
        If IsDBNull(mvarDset.Fields("radTipoRel").Value) = True Then
            mradTipoRel = 0
        Else
            mradTipoRel = mvarDset.Fields("radTipoRel").Value
        End If
        If IsDBNull(mvarDset.Fields("radTipoAdic").Value) = True Then
            mradTipoAdic = 0
        Else
            mradTipoAdic = mvarDset.Fields("radTipoAdic").Value
        End If
        If IsDBNull(mvarDset.Fields("radSecaoRel").Value) = True Then
            mradSecaoRel = 0
        Else
            mradSecaoRel = mvarDset.Fields("radSecaoRel").Value
        End If
        If IsDBNull(mvarDset.Fields("radTextoSecao").Value) = True Then
            mradTextoSecao = ""
        Else
            mradTextoSecao = mvarDset.Fields("radTextoSecao").Value
        End If
        If IsDBNull(mvarDset.Fields("radCompet").Value) = True Then
            mradCompet = 0
        Else
            mradCompet = mvarDset.Fields("radCompet").Value
        End If
        If IsDBNull(mvarDset.Fields("radCodAcm").Value) = True Then
            mradCodAcm = 0
        Else
            mradCodAcm = mvarDset.Fields("radCodAcm").Value
        End If
        If IsDBNull(mvarDset.Fields("radNomeAcm1").Value) = True Then
            mradNomeAcm1 = ""
        Else
            mradNomeAcm1 = mvarDset.Fields("radNomeAcm1").Value
        End If
        If IsDBNull(mvarDset.Fields("radAcm1").Value) = True Then
            mradAcm1 = 0#
        Else
            ' Acm values are not assigned directly but converted through CR_fFormataValor.
            mradAcm1 = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("radAcm1").Value)
        End If
        If IsDBNull(mvarDset.Fields("radTpAcm1").Value) = True Then
            mradTpAcm1 = 0
        Else
            mradTpAcm1 = mvarDset.Fields("radTpAcm1").Value
        End If
        If IsDBNull(mvarDset.Fields("radNomeAcm2").Value) = True Then
            mradNomeAcm2 = ""
        Else
            mradNomeAcm2 = mvarDset.Fields("radNomeAcm2").Value
        End If
        If IsDBNull(mvarDset.Fields("radAcm2").Value) = True Then
            mradAcm2 = 0#
        Else
            mradAcm2 = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("radAcm2").Value)
        End If
        If IsDBNull(mvarDset.Fields("radTpAcm2").Value) = True Then
            mradTpAcm2 = 0
        Else
            mradTpAcm2 = mvarDset.Fields("radTpAcm2").Value
        End If
        If IsDBNull(mvarDset.Fields("radNomeAcm3").Value) = True Then
            mradNomeAcm3 = ""
        Else
            mradNomeAcm3 = mvarDset.Fields("radNomeAcm3").Value
        End If
        If IsDBNull(mvarDset.Fields("radAcm3").Value) = True Then
            mradAcm3 = 0#
        Else
            mradAcm3 = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("radAcm3").Value)
        End If
        If IsDBNull(mvarDset.Fields("radTpAcm3").Value) = True Then
            mradTpAcm3 = 0
        Else
            mradTpAcm3 = mvarDset.Fields("radTpAcm3").Value
        End If
        If IsDBNull(mvarDset.Fields("radNomeAcm4").Value) = True Then
            mradNomeAcm4 = ""
        Else
            mradNomeAcm4 = mvarDset.Fields("radNomeAcm4").Value
        End If
        If IsDBNull(mvarDset.Fields("radAcm4").Value) = True Then
            mradAcm4 = 0#
        Else
            mradAcm4 = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("radAcm4").Value)
        End If
        If IsDBNull(mvarDset.Fields("radTpAcm4").Value) = True Then
            mradTpAcm4 = 0
        Else
            mradTpAcm4 = mvarDset.Fields("radTpAcm4").Value
        End If
        If IsDBNull(mvarDset.Fields("radNomeAcm5").Value) = True Then
            mradNomeAcm5 = ""
        Else
            mradNomeAcm5 = mvarDset.Fields("radNomeAcm5").Value
        End If
        If IsDBNull(mvarDset.Fields("radAcm5").Value) = True Then
            mradAcm5 = 0#
        Else
            mradAcm5 = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("radAcm5").Value)
        End If
        If IsDBNull(mvarDset.Fields("radTpAcm5").Value) = True Then
            mradTpAcm5 = 0
        Else
            mradTpAcm5 = mvarDset.Fields("radTpAcm5").Value
        End If
        If IsDBNull(mvarDset.Fields("radRubr").Value) = True Then
            mradRubr = 0
        Else
            mradRubr = mvarDset.Fields("radRubr").Value
        End If
        If IsDBNull(mvarDset.Fields("radDataOcr").Value) = True Then
            ' An empty string rather than Nothing, so that Salva's blank test sends NULL when this
            ' row is saved again.
            mradDataOcr = ""
        Else
            mradDataOcr = mvarDset.Fields("radDataOcr").Value
        End If
        If IsDBNull(mvarDset.Fields("radNroRegr").Value) = True Then
            mradNroRegr = 0
        Else
            mradNroRegr = mvarDset.Fields("radNroRegr").Value
        End If

        ' Reached only when every column was read, so 0 means the fields describe one complete
        ' row.
        mvarRetorno = 0

        Exit Sub
Trata_Erro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2
    End Sub
    ''' <summary>
    ''' Deletes every row for the current company and person, ignoring the other seven keys that
    ''' MontaSet filters on. One call can therefore remove many rows, and removing nothing still
    ''' gives Retorno 0.
    ''' </summary>
    Public Sub Exclui()
        Dim vSQL As String
        On Error GoTo Trata_Erro

        'Exclui dados referentes á empresa
        vSQL = "DELETE FROM REL_ADICIONAIS"
        vSQL = vSQL & " WHERE "
        vSQL = vSQL & " radCodEmpresa ='" & Replace(mradCodEmpresa, "'", "''") & "'"
        vSQL = vSQL & " AND radCodPessoa = " & mradCodPessoa
        mvarCn.Execute(vSQL)

        mvarRetorno = 0

        Exit Sub
Trata_Erro:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2
    End Sub
    ''' <summary>
    ''' Advances the recordset from MontaSet and loads the next row. Retorno is 1 when there is no
    ''' recordset or the end is reached, and otherwise comes from sMoveDados.
    ''' </summary>
    Public Sub LeProximo()
        ' Errors are skipped rather than reported, so a failure in MoveNext leaves Retorno with
        ' its earlier value.
        On Error Resume Next
        'le o próximo registro do Conjunto de dados
        If mvarDset Is Nothing Then mvarRetorno = 1 : Exit Sub
        mvarDset.MoveNext()
        If mvarDset.EOF Then mvarRetorno = 1 : Exit Sub
        Call sMoveDados()
    End Sub
    ''' <summary>
    ''' Starts with no connection or recordset and TipoBanco at -1, so MontaSet refuses to run until
    ''' both BD and TipoBanco are set. The text fields start as empty strings, so Replace and string
    ''' concatenation work before any value is assigned; numeric fields keep their default of 0.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.mvarCn = Nothing
        mvarDset = Nothing
        mvarTipoBanco = -1
        'inicializa variáveis baseados na estrutura da tabela de oRelatAdicion
        mradCodEmpresa = ""
        mradTextoSecao = ""
        mradNomeAcm1 = ""
        mradNomeAcm2 = ""
        mradNomeAcm3 = ""
        mradNomeAcm4 = ""
        mradNomeAcm5 = ""
        Class_Initialize_VB6()
    End Sub
    Private Sub Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Only drops the reference to the recordset; the call to CR_ReleaseObject happens in
    ''' Dispose(True).
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        mvarDset = Nothing
    End Sub
    ''' <summary>
    ''' On the finalizer path only the reference is cleared, because the recordset is released
    ''' through CR_ReleaseObject only from Dispose.
    ''' </summary>
    Protected Overrides Sub Finalize()
        Class_Terminate_VB6()
        MyBase.Finalize()
    End Sub
    ''' <summary>
    ''' Runs the full cleanup and then stops the finalizer, so Class_Terminate_VB6 does not run a
    ''' second time.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' Closes the recordset only when disposing is True. The rest of the cleanup runs either way.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If disposing Then CR77Lib.CR_ReleaseObject(mvarDset)
        Class_Terminate_VB6()
    End Sub

End Class
