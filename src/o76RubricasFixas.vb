' Reads and writes fixed payroll entries in the RUBRICA_FIXA table over an ADODB connection that
' the caller supplies through BD, and pages through query results one row at a time. Each query
' method (MontaSet, MontaSetGuia, MontaSetRubFix, BuscaRFixExistentes, BuscaRFixDifExistentes)
' opens the shared recordset mvarDset and copies its first row into the private fields through a
' matching mover. The matching LeProximo variant then advances the recordset and copies the next
' row. Salva, Exclui and AlteraPrioridade build their WHERE clause from the same fields, so the
' key properties must be set, or loaded by a query, first. Results are reported through Retorno: 0
' means success, 1 means no row or end of data, 2 means an error, and Salva can also return 15 or
' 45.
Imports ADODB
Imports VBLibrary

Class o76RubricasFixas
    Implements IDisposable

    ''' <summary>
    ''' Neither field is created here. mvarCn is the caller's connection, assigned through BD, and
    ''' every public method except Salva, Exclui, AlteraPrioridade and CorrigeOrdem checks it for
    ''' Nothing. mvarDset holds the cursor that a query method opens and that LeProximo,
    ''' LeProximoRFix and LeProximoRFixDif advance.
    ''' </summary>
    Private mvarCn As Connection = Nothing
    Private mvarDset As Recordset = Nothing

    ''' <summary>
    ''' Status of the last call. 0 comes from a mover that filled the fields, 1 from an empty result
    ''' or end of data, 2 from a failure, and 15 or 45 from Salva's existence check. The query
    ''' methods never reset it to 0 before querying, so 0 is only set again by a mover or by a
    ''' successful Salva or Exclui.
    ''' </summary>
    Private mvarRetorno As Short
    ''' <summary>
    ''' When False, MontaSet adds the six criterion columns to its filter. Setting BD makes it True,
    ''' so a caller that wants that narrower filter must set TotalSet = False after BD.
    ''' </summary>
    Private mvarTotalSet As Boolean
    ''' <summary>
    ''' Passed to oLib.CR_FormatData and CR_FormatDataEdit so that date literals are written for the
    ''' kind of database in use.
    ''' </summary>
    Private mvarTipoBanco As Short

    Private mrfxCodEmpresa As String = ""
    Private mrfxCodigoRubrica As Short
    Private mrfxNroRubSequencial As Short
    ''' <summary>
    ''' Declared as Object because the movers store either the database value or "" for a NULL
    ''' column. Salva and the query methods turn it back into a literal through oLib.
    ''' </summary>
    Private mrfxDtInicioVigencia As Object
    Private mrfxDtFimVigencia As Object
    Private mrfxCriCodEmpresa As String = ""
    Private mrfxCriNroFilial As Short
    Private mrfxCriCodLotacao As String = ""
    Private mrfxCriCodSindicato As String = ""
    Private mrfxCriCodCargo As String = ""
    Private mrfxCriCodPessoa As Integer
    Private mrfxNroSequencial As Short
    Private mrfxNroVezes As Short
    Private mrfxContDesc As Short
    Private mrfxReferencia As Double
    Private mrfxValor As Double
    Private mrfxHabilitado As String = ""
    Private mrfxMatrizAcesso As String = ""
    Private mrfxPrioridade As Short
    Private mrfxDataDesconto As Object
    Private mrfxDataPagamento As Object
    Private mmteNroMatricula As Integer
    ''' <summary>
    ''' The Psq* fields are filters read only by MontaSetRubFix. A value of 0 or "" leaves that
    ''' filter out.
    ''' </summary>
    Private mvarPsqNroOrdem As String = ""
    Private mvarPsqDtIniVig As Object
    Private mvarPsqDtFimVIg As Object
    Private mvarPsqHabilitada As Short
    Private mvarPsqNaoHabilitada As Short
    Private mvarPsqCodPessoa As Integer
    Private mrubDenomRubrica As String = ""

    ''' <summary>
    ''' Filled only by sMoveDados, and only when IGeraNao is 0, that is, after a query that joins
    ''' MATRICULA_EXTERNA.
    ''' </summary>
    Private mmteMatrPessoa As Integer
    Private mmteNomePessoa As String = ""
    Private mmteSituPessoa As String = ""

    ''' <summary>
    ''' Tells sMoveDados whether the current recordset carries the MATRICULA_EXTERNA columns. 1
    ''' makes it stop before reading mteNroMatrExterno, mteNomeExtenso and mteUltSituacao, which do
    ''' not exist in the queries without that join.
    ''' </summary>
    Private IGeraNao As Short

    ''' <summary>
    ''' MontaSetRubFix converts this text with CShort, so a non-numeric value raises an error there
    ''' and sets Retorno to 2.
    ''' </summary>
    WriteOnly Property PsqNroOrdem() As String
        Set(ByVal Value As String)
            mvarPsqNroOrdem = Value
        End Set
    End Property

    WriteOnly Property PsqCodPessoa() As Integer
        Set(ByVal Value As Integer)
            mvarPsqCodPessoa = Value
        End Set
    End Property

    Property CodEmpresa() As String
        Get
            Return (mrfxCodEmpresa)
        End Get
        Set(ByVal Value As String)
            mrfxCodEmpresa = Value
        End Set
    End Property

    ReadOnly Property NomePessoa() As String
        Get
            Return (mmteNomePessoa)
        End Get
    End Property

    ReadOnly Property SituPessoa() As String
        Get
            Return (mmteSituPessoa)
        End Get
    End Property

    ''' <summary>
    ''' Converts the stored number to text, so a row with a NULL registration number reads as "0".
    ''' </summary>
    ReadOnly Property MatrPessoa() As String
        Get
            Return (CStr(mmteMatrPessoa))
        End Get
    End Property

    ReadOnly Property DenomRubrica() As String
        Get
            Return (mrubDenomRubrica)
        End Get
    End Property

    ''' <summary>
    ''' Any nonzero value adds rfxHabilitado = value to the MontaSetRubFix filter.
    ''' </summary>
    WriteOnly Property PsqHabilitada() As Short
        Set(ByVal Value As Short)
            mvarPsqHabilitada = Value
        End Set
    End Property

    ''' <summary>
    ''' Any nonzero value adds rfxHabilitado = 0 to the MontaSetRubFix filter. If PsqHabilitada is
    ''' also set to a different nonzero value, both conditions are added and can match nothing.
    ''' </summary>
    WriteOnly Property PsqNaoHabilitada() As Short
        Set(ByVal Value As Short)
            mvarPsqNaoHabilitada = Value
        End Set
    End Property

    Property CodigoRubrica() As Short
        Get
            Return (mrfxCodigoRubrica)
        End Get
        Set(ByVal Value As Short)
            mrfxCodigoRubrica = Value
        End Set
    End Property

    Property NroRubSequencial() As Short
        Get
            Return (mrfxNroRubSequencial)
        End Get
        Set(ByVal Value As Short)
            mrfxNroRubSequencial = Value
        End Set
    End Property

    Property DtInicioVigencia() As Object
        Get
            Return (mrfxDtInicioVigencia)
        End Get
        Set(ByVal Value As Object)
            mrfxDtInicioVigencia = Value
        End Set
    End Property

    WriteOnly Property PsqDtFimVig() As Object
        Set(ByVal Value As Object)
            mvarPsqDtFimVIg = Value
        End Set
    End Property

    WriteOnly Property PsqDtIniVig() As Object
        Set(ByVal Value As Object)
            mvarPsqDtIniVig = Value
        End Set
    End Property

    Property DtFimVigencia() As Object
        Get
            Return (mrfxDtFimVigencia)
        End Get
        Set(ByVal Value As Object)
            mrfxDtFimVigencia = Value
        End Set
    End Property

    Property CriCodEmpresa() As String
        Get
            Return (mrfxCriCodEmpresa)
        End Get
        Set(ByVal Value As String)
            mrfxCriCodEmpresa = Value
        End Set
    End Property

    Property CriNroFilial() As Short
        Get
            Return (mrfxCriNroFilial)
        End Get
        Set(ByVal Value As Short)
            mrfxCriNroFilial = Value
        End Set
    End Property

    Property CriCodLotacao() As String
        Get
            Return (mrfxCriCodLotacao)
        End Get
        Set(ByVal Value As String)
            mrfxCriCodLotacao = Value
        End Set
    End Property

    Property CriCodSindicato() As String
        Get
            Return (mrfxCriCodSindicato)
        End Get
        Set(ByVal Value As String)
            mrfxCriCodSindicato = Value
        End Set
    End Property

    Property CriCodCargo() As String
        Get
            Return (mrfxCriCodCargo)
        End Get
        Set(ByVal Value As String)
            mrfxCriCodCargo = Value
        End Set
    End Property

    Property CriCodPessoa() As Integer
        Get
            Return (mrfxCriCodPessoa)
        End Get
        Set(ByVal Value As Integer)
            mrfxCriCodPessoa = Value
        End Set
    End Property

    Property NroSequencial() As Short
        Get
            Return (mrfxNroSequencial)
        End Get
        Set(ByVal Value As Short)
            mrfxNroSequencial = Value
        End Set
    End Property

    Property NroVezes() As Short
        Get
            Return (mrfxNroVezes)
        End Get
        Set(ByVal Value As Short)
            mrfxNroVezes = Value
        End Set
    End Property

    Property ContDesc() As Short
        Get
            Return (mrfxContDesc)
        End Get
        Set(ByVal Value As Short)
            mrfxContDesc = Value
        End Set
    End Property

    Property Referencia() As Double
        Get
            Return (mrfxReferencia)
        End Get
        Set(ByVal Value As Double)
            mrfxReferencia = Value
        End Set
    End Property

    Property Valor() As Double
        Get
            Return (mrfxValor)
        End Get
        Set(ByVal Value As Double)
            mrfxValor = Value
        End Set
    End Property

    Property Habilitado() As String
        Get
            Return (mrfxHabilitado)
        End Get
        Set(ByVal Value As String)
            mrfxHabilitado = Value
        End Set
    End Property

    Property MatrizAcesso() As String
        Get
            Return (mrfxMatrizAcesso)
        End Get
        Set(ByVal Value As String)
            mrfxMatrizAcesso = Value
        End Set
    End Property

    Property Prioridade() As Short
        Get
            Return (mrfxPrioridade)
        End Get
        Set(ByVal Value As Short)
            mrfxPrioridade = Value
        End Set
    End Property

    Property DataDesconto() As Object
        Get
            Return (mrfxDataDesconto)
        End Get
        Set(ByVal Value As Object)
            mrfxDataDesconto = Value
        End Set
    End Property

    Property DataPagamento() As Object
        Get
            Return (mrfxDataPagamento)
        End Get
        Set(ByVal Value As Object)
            mrfxDataPagamento = Value
        End Set
    End Property

    Property Matricula() As Integer
        Get
            Return (mmteNroMatricula)
        End Get
        Set(ByVal Value As Integer)
            mmteNroMatricula = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter also forces TotalSet to True, which makes a following MontaSet ignore the
    ''' criterion columns unless TotalSet is set back to False.
    ''' </summary>
    Property BD() As Connection
        Get
            Return (mvarCn)
        End Get
        Set(ByVal Value As Connection)
            mvarCn = Value
            mvarTotalSet = True
        End Set
    End Property

    ReadOnly Property Retorno() As Short
        Get
            Return (mvarRetorno)
        End Get
    End Property

    WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before any method that writes a date literal, because it selects the date format
    ''' used in the SQL text.
    ''' </summary>
    WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    ''' <summary>
    ''' Doubles each single quote so that a value can sit inside a '...' literal. For example,
    ''' d'Agua becomes d''Agua. Every string taken from the fields passes through here before
    ''' concatenation.
    ''' </summary>
    Private Function fSqlTexto(ByVal pTexto As String) As String
        Return Replace(pTexto, "'", "''")
    End Function

    ''' <summary>
    ''' Sets rfxPrioridade on the rows that match the full key and all criterion fields currently
    ''' held. The function value is set to True on entry, and failures are reported only through
    ''' oErr.CR_TrataErros; Retorno is not changed.
    ''' </summary>
    Public Function AlteraPrioridade(ByVal pNovaPrior As Short) As Boolean
        Dim mSql As String = ""

        On Error GoTo L0

        AlteraPrioridade = True

        '-> Preenche consulta
        mSql = "UPDATE RUBRICA_FIXA "
        mSql = mSql & " SET rfxPrioridade=" & CInt(pNovaPrior)
        mSql = mSql & " WHERE rfxCodEmpresa ='" & fSqlTexto(mrfxCodEmpresa) & "'"
        ' Matches either the generic company code '000' or the held criterion company, so a row
        ' stored under either code is updated.
        mSql = mSql & " AND (rfxCriCodEmpresa='000' OR rfxCriCodEmpresa='" & fSqlTexto(mrfxCriCodEmpresa) & "')"
        mSql = mSql & " AND rfxCodigoRubrica = " & mrfxCodigoRubrica
        mSql = mSql & " AND rfxNroRubSequencial = " & mrfxNroRubSequencial
        mSql = mSql & " AND rfxDtInicioVigencia =" & oLib.CR_FormatData(mrfxDtInicioVigencia, mvarTipoBanco)
        mSql = mSql & " AND rfxCriNroFilial=" & mrfxCriNroFilial
        mSql = mSql & " AND rfxCriCodPessoa=" & mrfxCriCodPessoa
        mSql = mSql & " AND rfxCriCodCargo='" & fSqlTexto(mrfxCriCodCargo) & "'"
        mSql = mSql & " AND rfxCriCodSindicato='" & fSqlTexto(mrfxCriCodSindicato) & "'"
        mSql = mSql & " AND rfxCriCodLotacao='" & fSqlTexto(mrfxCriCodLotacao) & "'"


        mvarCn.Execute(mSql)

        Exit Function
L0:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: AlteraPrioridade")
    End Function

    ''' <summary>
    ''' Renumbers rfxNroRubSequencial for one rubric code, giving each distinct rfxMatrizAcesso a
    ''' consecutive number in ascending order. For example, the matrices 000001, 100000 and 110000
    ''' get 0, 1 and 2, and all rows sharing a matrix get the same number. Returns 0 on success and
    ''' 1 if any statement fails.
    ''' </summary>
    Public Function CorrigeOrdem(ByVal pEmp As String, ByVal pcdRub As Short) As Short
        On Error GoTo L1

        Dim mSql As String
        Dim mDset As Recordset
        Dim iOrdem As Short

        mSql = "SELECT DISTINCT rfxMatrizAcesso FROM RUBRICA_FIXA"
        iOrdem = 0

        mSql = mSql & " WHERE rfxCodEmpresa='" & fSqlTexto(pEmp) & "'"
        mSql = mSql & " AND rfxCodigoRubrica=" & pcdRub
        mSql = mSql & " ORDER BY rfxMatrizAcesso ASC"

        ' Opens a separate local recordset, so mvarDset and any read that is in progress stay
        ' untouched.
        mDset = mvarCn.Execute(mSql, , 0)

        CorrigeOrdem = 0

        While Not mDset.EOF

            mSql = "UPDATE RUBRICA_FIXA"
            mSql = mSql & " SET rfxNroRubSequencial=" & iOrdem
            mSql = mSql & " WHERE rfxCodEmpresa='" & fSqlTexto(pEmp) & "'"
            mSql = mSql & " AND rfxCodigoRubrica=" & pcdRub
            mSql = mSql & " AND rfxMatrizAcesso='" & mDset.Fields("rfxMatrizAcesso").Value & "'"

            ' Each UPDATE runs on its own, without a transaction. A failure midway leaves the
            ' earlier matrices already renumbered.
            mvarCn.Execute(mSql)
            iOrdem = iOrdem + 1
            mDset.MoveNext()
            ' Yields to pending window messages between updates, so the interface stays responsive
            ' during long renumbering runs.
            VB6Methods.DoEvents6()
        End While

' Reached both after the loop and through Resume from the error handler, so the local recordset is
' released on every path.
L0:
        CR77Lib.CR_ReleaseObject(mDset)
        mDset = Nothing

        Exit Function

L1:
        CorrigeOrdem = 1
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: CorrigeOrdem")
        Resume L0
    End Function

    ''' <summary>
    ''' Lists the distinct combinations of sequence, rubric code, start date and access matrix for a
    ''' company. It is read with LeProximoRFix, which fills only those four fields.
    ''' </summary>
    Public Sub BuscaRFixExistentes(ByVal pEmp As String)
        Dim mSql As String = ""

        On Error GoTo L0

        If mvarCn Is Nothing Then
            Call oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaRFixExistentes", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        ' Closes a recordset left open by an earlier query before the variable is replaced by the
        ' new Execute result.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
        End If

        mSql = "SELECT  DISTINCT rfxNroRubSequencial, rfxCodigoRubrica, rfxDtInicioVigencia,rfxMatrizAcesso "
        mSql = mSql & " FROM RUBRICA_FIXA"
        mSql = mSql & " WHERE rfxCodEmpresa='" & fSqlTexto(pEmp) & "'"
        ' A nonzero CodigoRubrica narrows the list to that rubric, while 0 lists every rubric.
        If mrfxCodigoRubrica Then
            mSql = mSql & " AND rfxCodigoRubrica=" & mrfxCodigoRubrica
        End If
        mSql = mSql & " AND (rfxCriCodEmpresa='000' OR rfxCriCodEmpresa='" & fSqlTexto(mrfxCriCodEmpresa) & "')"
        ' Within each rubric, the newest start date comes first, so the first row read for a code
        ' is its latest validity.
        mSql = mSql & " ORDER BY  rfxCodigoRubrica ASC, rfxDtInicioVigencia DESC,rfxNroRubSequencial ASC "

        mvarDset = mvarCn.Execute(mSql, , 0)

        ' On an empty result, Retorno becomes 1 and the fields keep their previous values.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        Call sMoveDadosRFix()

        Exit Sub

L0:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaRFixExistentes", 0)
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Lists RUBRICA entries whose rubComposicao is 'F'. Only the rubric code is copied, by
    ''' sMoveDadosRFixDif, and the list is read with LeProximoRFixDif.
    ''' </summary>
    Public Sub BuscaRFixDifExistentes(ByVal pEmp As String)
        Dim mSql As String = ""

        On Error GoTo L0

        If mvarCn Is Nothing Then
            Call oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaRFixExistentes", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        If Not mvarDset Is Nothing Then
            mvarDset.Close()
        End If

        mSql = "SELECT  * FROM RUBRICA WHERE rubCodEmpresa='" & fSqlTexto(pEmp) & "'"
        mSql = mSql & " AND rubComposicao = 'F'"
        mSql = mSql & " ORDER BY  rubCodigoRubrica ASC"

        mvarDset = mvarCn.Execute(mSql, , 0)

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        Call sMoveDadosRFixDif()

        Exit Sub

L0:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaRFixExistentes", 0)
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Opens a recordset in one of three modes chosen by pCriterio and copies its first row. pBloco
    ''' caps the row count, and pModo chooses between an exact registration number and a start from
    ''' that number.
    ''' </summary>
    Public Sub MontaSetGuia(ByVal pEmp As String, ByVal pCriterio As Short, ByVal pBloco As Short, ByVal pModo As Boolean)
        Dim mSql As String = ""
        ' Indexes 1 to 6 follow the character positions of the access matrix, and index 0 is left
        ' unused.
        Dim iOperador(6) As String
        Dim iOperand As Short

        On Error GoTo L0

        If mvarCn Is Nothing Then
            Call oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSetGuia", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        ' A fresh Recordset is needed because this method uses Open with MaxRecords, which must be
        ' set before opening, instead of Execute.
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing
        mvarDset = New ADODB.Recordset

        ' Mode 0 loads a single rubric version by company, code, sequence and start date, with no
        ' person join. IGeraNao = 1 therefore keeps sMoveDados away from the mte columns.
        If pCriterio = 0 Then

            IGeraNao = 1

            mSql = "SELECT * FROM RUBRICA_FIXA, RUBRICA"
            mSql = mSql & " WHERE rfxCodEmpresa ='" & fSqlTexto(pEmp) & "'"
            mSql = mSql & " AND (rfxCriCodEmpresa='000' OR rfxCriCodEmpresa='" & fSqlTexto(mrfxCriCodEmpresa) & "')"
            mSql = mSql & " AND rfxCodigoRubrica = " & mrfxCodigoRubrica
            mSql = mSql & " AND rfxNroRubSequencial = " & mrfxNroRubSequencial
            mSql = mSql & " AND rfxDtInicioVigencia =" & oLib.CR_FormatData(mrfxDtInicioVigencia, mvarTipoBanco)
            mSql = mSql & " AND rfxCodigoRubrica = rubCodigoRubrica"

        ElseIf pCriterio = 1 Then

            'TRATAMENTO DO PESSOA-----------------------------------------------------------
            IGeraNao = 0

            ' Mode 1 joins each entry to the MATRICULA_EXTERNA row of its person within the
            ' criterion company. This lets the caller page through people by external registration
            ' number.
            mSql = "SELECT * FROM RUBRICA_FIXA,MATRICULA_EXTERNA, RUBRICA"
            mSql = mSql & " WHERE rfxCodEmpresa ='" & fSqlTexto(pEmp) & "'"
            mSql = mSql & " AND (rfxCriCodEmpresa='000' OR rfxCriCodEmpresa='" & fSqlTexto(mrfxCriCodEmpresa) & "')"
            mSql = mSql & " AND rfxCodigoRubrica = " & mrfxCodigoRubrica
            mSql = mSql & " AND rfxNroRubSequencial = " & mrfxNroRubSequencial
            mSql = mSql & " AND rfxDtInicioVigencia =" & oLib.CR_FormatData(mrfxDtInicioVigencia, mvarTipoBanco)

            mSql = mSql & " AND rfxCriNroFilial = " & mrfxCriNroFilial
            mSql = mSql & " AND mteCodEmpresa='" & fSqlTexto(mrfxCriCodEmpresa) & "'"
            mSql = mSql & " AND rfxCriCodPessoa=mteCodPessoa"

            mSql = mSql & " AND rfxCodigoRubrica = rubCodigoRubrica"

            ' True asks for exactly the registration number in Matricula. False returns that
            ' number and the ones after it in ascending order, so a caller can fetch the next
            ' block by passing the last number seen.
            If pModo Then
                mSql = mSql & " AND mteNroMatrExterno = " & mmteNroMatricula
            Else
                mSql = mSql & " AND mteNroMatrExterno >= " & mmteNroMatricula
            End If
            mSql = mSql & " ORDER BY mteNroMatrExterno ASC"

        Else

            IGeraNao = 1

            '-> Identifica o criterio de acesso adotado
            For iOperand = 1 To 6
                ' Each position that holds "1" means the matching criterion must be filled (<> 0),
                ' and any other character means it must be 0. For example, 101000 gives filial <>
                ' 0, person = 0, cargo <> '0', sindicato = '0' and lotação = '0'. A matrix shorter
                ' than six characters yields "=" for the missing positions.
                If Mid(mrfxMatrizAcesso, iOperand, 1) = "1" Then
                    iOperador(iOperand) = "<>"
                Else
                    iOperador(iOperand) = "="
                End If
            Next

            '-> Preenche consulta
            mSql = "SELECT * FROM RUBRICA_FIXA, RUBRICA"

            '-> Preenche os campos a comparar   
            mSql = mSql & " WHERE rfxCodEmpresa ='" & fSqlTexto(pEmp) & "'"
            mSql = mSql & " AND rfxCodigoRubrica = " & mrfxCodigoRubrica
            mSql = mSql & " AND rfxNroRubSequencial = " & mrfxNroRubSequencial
            mSql = mSql & " AND rfxDtInicioVigencia =" & oLib.CR_FormatData(mrfxDtInicioVigencia, mvarTipoBanco)

            mSql = mSql & " AND rfxCodigoRubrica = rubCodigoRubrica"
            ' Only operators 1 to 5 are used below. Position 6 is handled separately to choose
            ' between the held company and '000'.
            mSql = mSql & " AND rfxCriNroFilial" & iOperador(1) & "0"
            mSql = mSql & " AND rfxCriCodPessoa" & iOperador(2) & "0"
            mSql = mSql & " AND rfxCriCodCargo" & iOperador(3) & "'0'"
            mSql = mSql & " AND rfxCriCodSindicato" & iOperador(4) & "'0'"
            mSql = mSql & " AND rfxCriCodLotacao" & iOperador(5) & "'0'"

            '-> Trata a empresa que tem que ser '000' ou o cod. da empresa com 
            If Mid(mrfxMatrizAcesso, 6, 1) = "1" Then
                mSql = mSql & " AND rfxCriCodEmpresa = '" & fSqlTexto(mrfxCriCodEmpresa) & "'"
            Else
                mSql = mSql & " AND rfxCriCodEmpresa = '000'"
            End If

            mSql = mSql & " ORDER BY rfxCriNroFilial ASC"

        End If

        With mvarDset
            ' ADO reads MaxRecords only before Open. A value of 0 places no limit on the row
            ' count.
            .MaxRecords = pBloco        '- Limita o retorno da query

            ' The forward-only cursor matches the MoveNext-only traversal done by LeProximo.
            .Open(mSql, mvarCn, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockUnspecified)

            If .EOF Then
                mvarRetorno = 1
                Exit Sub
            End If

            Call sMoveDados()
        End With

        Exit Sub

L0:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Loads a rubric version by its key. When TotalSet is False, it also requires an exact match
    ''' on every criterion column, so it returns the single row that Salva would address.
    ''' </summary>
    Public Sub MontaSet(ByVal pEmp As String)

        Dim mSql As String = ""

        On Error GoTo L0

        If mvarCn Is Nothing Then
            Call oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing


        IGeraNao = 1

        mSql = "SELECT * FROM RUBRICA_FIXA, RUBRICA WHERE rfxCodEmpresa ='" & fSqlTexto(pEmp) & "'"
        mSql = mSql & " AND rfxCodigoRubrica = " & mrfxCodigoRubrica
        mSql = mSql & " AND rfxNroRubSequencial = " & mrfxNroRubSequencial
        mSql = mSql & " AND rfxDtInicioVigencia =" & oLib.CR_FormatData(mrfxDtInicioVigencia, mvarTipoBanco)
        mSql = mSql & " AND rfxCodigoRubrica = RubCodigoRubrica"

        ' Uses TotalSet, which setting BD makes True, to decide whether the criterion filters
        ' below are added at all.
        If Not mvarTotalSet Then
            mSql = mSql & " AND rfxCriNroFilial=" & mrfxCriNroFilial
            mSql = mSql & " AND rfxCriCodPessoa=" & mrfxCriCodPessoa
            mSql = mSql & " AND rfxCriCodCargo='" & fSqlTexto(mrfxCriCodCargo) & "'"
            mSql = mSql & " AND rfxCriCodSindicato='" & fSqlTexto(mrfxCriCodSindicato) & "'"
            mSql = mSql & " AND rfxCriCodLotacao='" & fSqlTexto(mrfxCriCodLotacao) & "'"
            ' The choice between '000' and the held company is taken from the sixth character of
            ' F_REM.RF_sMatriz, not from MatrizAcesso.
            If Mid(F_REM.RF_sMatriz, 6, 1) = "0" Then
                mSql = mSql & " AND rfxCriCodEmpresa='000'"
            Else
                mSql = mSql & " AND rfxCriCodEmpresa='" & fSqlTexto(mrfxCriCodEmpresa) & "'"
            End If

        End If

        mvarDset = mvarCn.Execute(mSql, , 0)

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        Call sMoveDados()

        Exit Sub

L0:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2
    End Sub


    ''' <summary>
    ''' Searches fixed entries with the optional Psq* filters, left-joining MATRICULA_EXTERNA so
    ''' that entries with no person still appear. The SQL is written with markers such as %, @ and
    ''' $[...] and goes through oSQL.CR_Traduz, and only the text that routine generates is
    ''' executed.
    ''' </summary>
    Public Sub MontaSetRubFix(ByVal pEmp As String)

        Dim mSql As String = ""

        On Error GoTo L0

        If mvarCn Is Nothing Then
            Call oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSetRubFix", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing

        ' The join supplies the mte columns, so sMoveDados also fills MatrPessoa, NomePessoa and
        ' SituPessoa.
        IGeraNao = 0

        mSql = "SELECT  * FROM ((RUBRICA_FIXA RF LEFT JOIN MATRICULA_EXTERNA ME "
        mSql = mSql & " ON RF.rfxCriCodPessoa = ME.mteCodPessoa NULL)"
        mSql = mSql & " INNER JOIN RUBRICA RU ON RF.rfxCodigoRubrica = RU.rubCodigoRubrica)"

        mSql = mSql & " WHERE RF.rfxCodEmpresa='" & fSqlTexto(pEmp) & "'"

        If mrfxCodigoRubrica <> 0 Then
            mSql = mSql & " AND RF.rfxCodigoRubrica= %" & mrfxCodigoRubrica
        End If

        If mvarPsqNroOrdem <> "" Then
            mSql = mSql & " AND rfxNroRubSequencial = %" & CShort(mvarPsqNroOrdem)
        End If

        ' A start or end bound that is not a date raises error 13, which the handler turns into
        ' Retorno 2. Both bounds compare rfxDtInicioVigencia.
        If mvarPsqDtIniVig <> "" Then
            If Not VB6Methods.IsDate6(mvarPsqDtIniVig) Then Err.Raise(13)
            mSql = mSql & " AND rfxDtInicioVigencia >= @" & mvarPsqDtIniVig
        End If

        If mvarPsqDtFimVIg <> "" Then
            If Not VB6Methods.IsDate6(mvarPsqDtFimVIg) Then Err.Raise(13)
            mSql = mSql & " AND rfxDtInicioVigencia <= @" & mvarPsqDtFimVIg
        End If

        If mvarPsqHabilitada <> 0 Then
            mSql = mSql & " AND rfxHabilitado = $[" & mvarPsqHabilitada & "]"
        End If

        If mvarPsqNaoHabilitada <> 0 Then
            mSql = mSql & " AND rfxHabilitado = $[0]"
        End If

        ' Keeps entries for the given person plus entries with person 0, so generic entries show
        ' alongside that person's own.
        If mvarPsqCodPessoa <> 0 Then
            mSql = mSql & " AND (rfxCriCodPessoa = %" & mvarPsqCodPessoa & " OR rfxCriCodPessoa = %0)"
        End If

        mSql = mSql & " AND (RF.rfxCriCodEmpresa=$[000] OR RF.rfxCriCodEmpresa='" & fSqlTexto(mrfxCriCodEmpresa) & "')"

        mSql = mSql & " ORDER BY  RF.rfxCodigoRubrica ASC, RF.rfxDtInicioVigencia DESC,RF.rfxNroRubSequencial ASC, "
        mSql = mSql & " RF.rfxMatrizAcesso ASC, RF.rfxCriCodEmpresa ASC, RF.rfxCriNroFilial ASC, RF.rfxCriCodLotacao ASC,"
        mSql = mSql & " RF.rfxCriCodSindicato ASC, RF.rfxCriCodCargo ASC, ME.mteNroMatrExterno ASC"

        ' If translation fails, the translator's message and the generated text are shown, and
        ' nothing is executed.
        If oSQL.CR_Traduz(mSql, False) Then
            mvarDset = mvarCn.Execute(oSQL.CR_SQLGerado, , 0)

        Else
            Call oErr.CR_ExibeErros(1019, oSQL.CR_MsgErro & vbCrLf & oSQL.CR_SQLGerado, 16, "Método: MontaSet", 0)
            mvarRetorno = 2
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        Call sMoveDados()

        Exit Sub

L0:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSetRubFix", 0)
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' pModo 1 inserts a new row, and any other value updates an existing one. The row is first
    ''' looked up by the full key plus every criterion column. Inserting a row that already exists
    ''' gives Retorno 15, and updating one that is absent gives Retorno 45; in both cases nothing is
    ''' written.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)

        Dim mSql As String = ""
        Dim mDset As Recordset
        Dim iModo As Short
        Dim bTrans As Boolean = False


        On Error GoTo L2

        mSql = "SELECT * FROM RUBRICA_FIXA"
        mSql = mSql & " WHERE "

        mSql = mSql & " rfxCodEmpresa ='" & fSqlTexto(mrfxCodEmpresa) & "'"
        mSql = mSql & " AND rfxCodigoRubrica = " & mrfxCodigoRubrica
        mSql = mSql & " AND rfxNroRubSequencial = " & mrfxNroRubSequencial
        mSql = mSql & " AND rfxDtInicioVigencia = " & oLib.CR_FormatData(mrfxDtInicioVigencia, mvarTipoBanco)

        ' Unlike Exclui and AlteraPrioridade, this lookup requires the exact criterion company,
        ' with no '000' alternative.
        mSql = mSql & " AND rfxCriCodEmpresa ='" & fSqlTexto(mrfxCriCodEmpresa) & "'"
        mSql = mSql & " AND rfxCriNroFilial = " & mrfxCriNroFilial
        mSql = mSql & " AND rfxCriCodLotacao ='" & fSqlTexto(mrfxCriCodLotacao) & "'"
        mSql = mSql & " AND rfxCriCodSindicato ='" & fSqlTexto(mrfxCriCodSindicato) & "'"
        mSql = mSql & " AND rfxCriCodCargo = '" & fSqlTexto(mrfxCriCodCargo) & "'"
        mSql = mSql & " AND rfxCriCodPessoa = " & mrfxCriCodPessoa

        mDset = mvarCn.Execute(mSql, , 0)

        If mDset.EOF Then
            If pModo = 1 Then
                iModo = 1
            Else
                mvarRetorno = 45
                Call oErr.CR_ExibeErros(45, "", 16, "Salva", 1)
                GoTo L1
            End If
        Else
            If pModo <> 1 Then
                iModo = 0
            Else
                mvarRetorno = 15
                Call oErr.CR_ExibeErros(15, "", 16, "Salva", 1)
                GoTo L1
            End If
        End If

        ' A transaction is opened only when HSIS.BDClasse is not 2. bTrans records whether one was
        ' opened, so the handler rolls back only then.
        If HSIS.BDClasse <> 2 Then
            mvarCn.BeginTrans()
            bTrans = True
        End If

        If iModo = 1 Then

            mSql = "INSERT INTO RUBRICA_FIXA"
            mSql = mSql & "("
            mSql = mSql & "rfxCodEmpresa"
            mSql = mSql & ",rfxCodigoRubrica"
            mSql = mSql & ",rfxNroRubSequencial"
            mSql = mSql & ",rfxDtInicioVigencia"
            mSql = mSql & ",rfxDtFimVigencia"
            mSql = mSql & ",rfxCriCodEmpresa"
            mSql = mSql & ",rfxCriNroFilial"
            mSql = mSql & ",rfxCriCodLotacao"
            mSql = mSql & ",rfxCriCodSindicato"
            mSql = mSql & ",rfxCriCodCargo"
            mSql = mSql & ",rfxCriCodPessoa"
            mSql = mSql & ",rfxNroSequencial"
            mSql = mSql & ",rfxNroVezes"
            mSql = mSql & ",rfxContDesc"
            mSql = mSql & ",rfxReferencia"
            mSql = mSql & ",rfxValor"
            mSql = mSql & ",rfxHabilitado"
            mSql = mSql & ",rfxMatrizAcesso"
            mSql = mSql & ",rfxPrioridade"
            mSql = mSql & ",rfxDataDesconto"
            mSql = mSql & ",rfxDataPagamento"
            mSql = mSql & ")"
            mSql = mSql & " VALUES ("

            mSql = mSql & "'" & fSqlTexto(mrfxCodEmpresa) & "'"
            mSql = mSql & "," & mrfxCodigoRubrica
            mSql = mSql & "," & mrfxNroRubSequencial
            ' A blank start or end date is written as NULL. The descontos and pagamento dates
            ' become NULL whenever IsDate6 rejects them.
            If Trim(mrfxDtInicioVigencia) = "" Then
                mSql = mSql & ",NULL"
            Else
                mSql = mSql & "," & oLib.CR_FormatDataEdit(mrfxDtInicioVigencia, mvarTipoBanco, "")
            End If
            If Trim(mrfxDtFimVigencia) = "" Then
                mSql = mSql & ",NULL"
            Else
                mSql = mSql & "," & oLib.CR_FormatDataEdit(mrfxDtFimVigencia, mvarTipoBanco, "")
            End If
            mSql = mSql & ",'" & fSqlTexto(mrfxCriCodEmpresa) & "'"
            mSql = mSql & "," & mrfxCriNroFilial
            mSql = mSql & ",'" & oLib.CR_fCheckTexto(mrfxCriCodLotacao) & "'"
            mSql = mSql & ",'" & fSqlTexto(mrfxCriCodSindicato) & "'"
            mSql = mSql & ",'" & fSqlTexto(mrfxCriCodCargo) & "'"
            mSql = mSql & "," & mrfxCriCodPessoa
            mSql = mSql & "," & mrfxNroSequencial
            mSql = mSql & "," & mrfxNroVezes
            mSql = mSql & "," & mrfxContDesc
            mSql = mSql & "," & oLib.CR_DesformatVlr(mrfxReferencia)
            mSql = mSql & "," & oLib.CR_DesformatVlr(mrfxValor)
            mSql = mSql & ",'" & fSqlTexto(mrfxHabilitado) & "'"
            mSql = mSql & ",'" & fSqlTexto(mrfxMatrizAcesso) & "'"
            mSql = mSql & "," & mrfxPrioridade
            If Not VB6Methods.IsDate6(mrfxDataDesconto) Then
                mSql = mSql & ",NULL"
            Else
                mSql = mSql & "," & oLib.CR_FormatDataEdit(mrfxDataDesconto, mvarTipoBanco, "")
            End If
            If Not VB6Methods.IsDate6(mrfxDataPagamento) Then
                mSql = mSql & ",NULL"
            Else
                mSql = mSql & "," & oLib.CR_FormatDataEdit(mrfxDataPagamento, mvarTipoBanco, "")
            End If
            mSql = mSql & ")"

        Else

            ' Only the non-key columns are changed, so the key and criterion values identify the
            ' row and cannot be altered through Salva.
            mSql = "UPDATE RUBRICA_FIXA SET "
            If Not VB6Methods.IsDate6(mrfxDtFimVigencia) Then
                mSql = mSql & "rfxDtFimVigencia = NULL"
            Else
                mSql = mSql & "rfxDtFimVigencia = " & oLib.CR_FormatDataEdit(mrfxDtFimVigencia, mvarTipoBanco, "")
            End If
            mSql = mSql & ",rfxNroSequencial = " & mrfxNroSequencial
            mSql = mSql & ",rfxNroVezes = " & mrfxNroVezes
            mSql = mSql & ",rfxContDesc = " & mrfxContDesc
            mSql = mSql & ",rfxReferencia = " & oLib.CR_DesformatVlr(mrfxReferencia)
            mSql = mSql & ",rfxValor = " & oLib.CR_DesformatVlr(mrfxValor)
            mSql = mSql & ",rfxHabilitado ='" & fSqlTexto(mrfxHabilitado) & "'"
            mSql = mSql & ",rfxMatrizAcesso ='" & fSqlTexto(mrfxMatrizAcesso) & "'"
            mSql = mSql & ",rfxPrioridade = " & mrfxPrioridade
            If Not VB6Methods.IsDate6(mrfxDataDesconto) Then
                mSql = mSql & ",rfxDataDesconto = NULL"
            Else
                mSql = mSql & ",rfxDataDesconto = " & oLib.CR_FormatDataEdit(mrfxDataDesconto, mvarTipoBanco, "")
            End If
            If Not VB6Methods.IsDate6(mrfxDataPagamento) Then
                mSql = mSql & ",rfxDataPagamento = NULL"
            Else
                mSql = mSql & ",rfxDataPagamento = " & oLib.CR_FormatDataEdit(mrfxDataPagamento, mvarTipoBanco, "")
            End If
            mSql = mSql & " WHERE "

            mSql = mSql & " rfxCodEmpresa ='" & fSqlTexto(mrfxCodEmpresa) & "'"
            mSql = mSql & " AND rfxCodigoRubrica = " & mrfxCodigoRubrica
            mSql = mSql & " AND rfxNroRubSequencial = " & mrfxNroRubSequencial
            mSql = mSql & " AND rfxDtInicioVigencia = " & oLib.CR_FormatData(mrfxDtInicioVigencia, mvarTipoBanco)

            mSql = mSql & " AND rfxCriCodEmpresa ='" & fSqlTexto(mrfxCriCodEmpresa) & "'"
            mSql = mSql & " AND rfxCriNroFilial = " & mrfxCriNroFilial
            mSql = mSql & " AND rfxCriCodLotacao ='" & fSqlTexto(mrfxCriCodLotacao) & "'"
            mSql = mSql & " AND rfxCriCodSindicato ='" & fSqlTexto(mrfxCriCodSindicato) & "'"
            mSql = mSql & " AND rfxCriCodCargo = '" & fSqlTexto(mrfxCriCodCargo) & "'"
            mSql = mSql & " AND rfxCriCodPessoa = " & mrfxCriCodPessoa

        End If

        mvarCn.Execute(mSql)

        'EXCLUI QUALQUER REGISTRO AGENDADO PARA A RUBRICA INFORMADA
        mSql = "DELETE FROM LOG_RUBFIXA"
        ' Scheduled LOG_RUBFIXA entries with a start date on or after this version's start are
        ' removed for the same criteria. The removal runs in the same transaction, so it is undone
        ' together with the write if it fails. Sindicato and lotação are trimmed here but not in
        ' the RUBRICA_FIXA statements.
        mSql = mSql & " WHERE lrfCodEmpresa='" & fSqlTexto(mrfxCodEmpresa) & "'"
        mSql = mSql & " AND lrfDtInicioVigencia>=" & oLib.CR_FormatData(mrfxDtInicioVigencia, mvarTipoBanco)
        mSql = mSql & " AND lrfCodRubrica=" & mrfxCodigoRubrica
        mSql = mSql & " AND lrfCriCodPessoa=" & mrfxCriCodPessoa
        mSql = mSql & " AND lrfCriCodEmpresa='" & fSqlTexto(mrfxCriCodEmpresa) & "'"
        mSql = mSql & " AND lrfCriNroFilial=" & mrfxCriNroFilial
        mSql = mSql & " AND lrfCriCodCargo='" & fSqlTexto(mrfxCriCodCargo) & "'"
        mSql = mSql & " AND lrfCriCodSindicato='" & fSqlTexto(Trim(mrfxCriCodSindicato)) & "'"
        mSql = mSql & " AND lrfCriCodLotacao='" & fSqlTexto(Trim(mrfxCriCodLotacao)) & "'"

        mvarCn.Execute(mSql)


        If HSIS.BDClasse <> 2 Then mvarCn.CommitTrans()

        mvarRetorno = 0

' Reached after success, after a rejected existence check and, through Resume, after an error, so
' the lookup recordset is closed on every path.
L1:
        If Not mDset Is Nothing Then mDset.Close()
        mDset = Nothing
        Exit Sub

L2:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
        If bTrans Then mvarCn.RollbackTrans()
        mvarRetorno = 2
        Resume L1

    End Sub

    ''' <summary>
    ''' Copies the four columns selected by BuscaRFixExistentes. A NULL becomes 0 or "". Calling
    ''' sMoveDados on that recordset would fail, because the other columns are not selected.
    ''' </summary>
    Private Sub sMoveDadosRFix()

        On Error GoTo L0

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        If IsDBNull(mvarDset.Fields("rfxCodigoRubrica").Value) Then
            mrfxCodigoRubrica = 0
        Else
            mrfxCodigoRubrica = mvarDset.Fields("rfxCodigoRubrica").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxNroRubSequencial").Value) Then
            mrfxNroRubSequencial = 0
        Else
            mrfxNroRubSequencial = mvarDset.Fields("rfxNroRubSequencial").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxDtInicioVigencia").Value) Then
            mrfxDtInicioVigencia = ""
        Else
            mrfxDtInicioVigencia = mvarDset.Fields("rfxDtInicioVigencia").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxMatrizAcesso").Value) Then
            mrfxMatrizAcesso = ""
        Else
            mrfxMatrizAcesso = mvarDset.Fields("rfxMatrizAcesso").Value
        End If

        mvarRetorno = 0

        Exit Sub

L0:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados(Rfix)")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Copies only rubCodigoRubrica into CodigoRubrica, so the other fields keep whatever an
    ''' earlier call left in them.
    ''' </summary>
    Private Sub sMoveDadosRFixDif()

        On Error GoTo L0

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        If IsDBNull(mvarDset.Fields("rubCodigoRubrica").Value) Then
            mrfxCodigoRubrica = 0
        Else
            mrfxCodigoRubrica = mvarDset.Fields("rubCodigoRubrica").Value
        End If

        mvarRetorno = 0

        Exit Sub

L0:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados(RfixDif)")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Copies the current row into every field and sets Retorno to 0 once the RUBRICA_FIXA columns
    ''' are read. It needs rubDenominacao, which is why every query that uses it joins RUBRICA. If a
    ''' column is missing, the handler sets Retorno to 2.
    ''' </summary>
    Private Sub sMoveDados()

        On Error GoTo L0

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        If IsDBNull(mvarDset.Fields("rfxCodEmpresa").Value) Then
            mrfxCodEmpresa = ""
        Else
            mrfxCodEmpresa = mvarDset.Fields("rfxCodEmpresa").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxCodigoRubrica").Value) Then
            mrfxCodigoRubrica = 0
        Else
            mrfxCodigoRubrica = mvarDset.Fields("rfxCodigoRubrica").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxNroRubSequencial").Value) Then
            mrfxNroRubSequencial = 0
        Else
            mrfxNroRubSequencial = mvarDset.Fields("rfxNroRubSequencial").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxDtInicioVigencia").Value) Then
            mrfxDtInicioVigencia = ""
        Else
            mrfxDtInicioVigencia = mvarDset.Fields("rfxDtInicioVigencia").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxDtFimVigencia").Value) Then
            mrfxDtFimVigencia = ""
        Else
            mrfxDtFimVigencia = mvarDset.Fields("rfxDtFimVigencia").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxCriCodEmpresa").Value) Then
            mrfxCriCodEmpresa = ""
        Else
            mrfxCriCodEmpresa = mvarDset.Fields("rfxCriCodEmpresa").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxCriNroFilial").Value) Then
            mrfxCriNroFilial = 0
        Else
            mrfxCriNroFilial = mvarDset.Fields("rfxCriNroFilial").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxCriCodLotacao").Value) Then
            mrfxCriCodLotacao = ""
        Else
            mrfxCriCodLotacao = mvarDset.Fields("rfxCriCodLotacao").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxCriCodSindicato").Value) Then
            mrfxCriCodSindicato = ""
        Else
            mrfxCriCodSindicato = mvarDset.Fields("rfxCriCodSindicato").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxCriCodCargo").Value) Then
            mrfxCriCodCargo = ""
        Else
            mrfxCriCodCargo = mvarDset.Fields("rfxCriCodCargo").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxCriCodPessoa").Value) Then
            mrfxCriCodPessoa = 0
        Else
            mrfxCriCodPessoa = mvarDset.Fields("rfxCriCodPessoa").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxNroSequencial").Value) Then
            mrfxNroSequencial = 0
        Else
            mrfxNroSequencial = mvarDset.Fields("rfxNroSequencial").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxNroVezes").Value) Then
            mrfxNroVezes = 0
        Else
            mrfxNroVezes = mvarDset.Fields("rfxNroVezes").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxContDesc").Value) Then
            mrfxContDesc = 0
        Else
            mrfxContDesc = mvarDset.Fields("rfxContDesc").Value
        End If

        ' Referencia and Valor pass through oLib.CR_fFormataValor on the way in, and Salva passes
        ' them through oLib.CR_DesformatVlr on the way out.
        If IsDBNull(mvarDset.Fields("rfxReferencia").Value) Then
            mrfxReferencia = 0
        Else
            mrfxReferencia = oLib.CR_fFormataValor(mvarDset.Fields("rfxReferencia").Value)
        End If

        If IsDBNull(mvarDset.Fields("rfxValor").Value) Then
            mrfxValor = 0
        Else
            mrfxValor = oLib.CR_fFormataValor(mvarDset.Fields("rfxValor").Value)
        End If

        If IsDBNull(mvarDset.Fields("rfxHabilitado").Value) Then
            mrfxHabilitado = ""
        Else
            mrfxHabilitado = mvarDset.Fields("rfxHabilitado").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxMatrizAcesso").Value) Then
            mrfxMatrizAcesso = ""
        Else
            mrfxMatrizAcesso = mvarDset.Fields("rfxMatrizAcesso").Value
        End If

        If IsDBNull(mvarDset.Fields("rfxPrioridade").Value) Then
            mrfxPrioridade = 0
        Else
            mrfxPrioridade = mvarDset.Fields("rfxPrioridade").Value
        End If

        mvarRetorno = 0

        ' The two payment-related dates are kept as text by concatenating with "", and a NULL
        ' becomes "". Salva writes NULL for any text that IsDate6 rejects.
        If Not IsDBNull(mvarDset.Fields("rfxDataDesconto").Value) Then
            mrfxDataDesconto = "" & mvarDset.Fields("rfxDataDesconto").Value
        Else
            mrfxDataDesconto = ""
        End If

        If Not IsDBNull(mvarDset.Fields("rfxDataPagamento").Value) Then
            mrfxDataPagamento = "" & mvarDset.Fields("rfxDataPagamento").Value
        Else
            mrfxDataPagamento = ""
        End If


        If IsDBNull(mvarDset.Fields("rubDenominacao").Value) Then
            mrubDenomRubrica = ""
        Else
            mrubDenomRubrica = mvarDset.Fields("rubDenominacao").Value
        End If


        ' Stops here for queries without the MATRICULA_EXTERNA join. In that case the person
        ' fields keep the values from an earlier row or query.
        If IGeraNao = 1 Then
            Exit Sub
        End If

        If IsDBNull(mvarDset.Fields("mteNroMatrExterno").Value) Then
            mmteMatrPessoa = 0
        Else
            mmteMatrPessoa = mvarDset.Fields("mteNroMatrExterno").Value
        End If

        If IsDBNull(mvarDset.Fields("mteNomeExtenso").Value) Then
            mmteNomePessoa = ""
        Else
            mmteNomePessoa = mvarDset.Fields("mteNomeExtenso").Value
        End If

        If IsDBNull(mvarDset.Fields("mteUltSituacao").Value) Then
            mmteSituPessoa = ""
        Else
            mmteSituPessoa = mvarDset.Fields("mteUltSituacao").Value
        End If
        Exit Sub

L0:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes the rows matching the key and every criterion field. The criterion company may be
    ''' either the held code or '000', as in AlteraPrioridade.
    ''' </summary>
    Public Sub Exclui()
        Dim mSql As String = ""

        On Error GoTo L0

        mSql = "DELETE FROM RUBRICA_FIXA WHERE rfxCodEmpresa ='" & fSqlTexto(mrfxCodEmpresa) & "'"
        mSql = mSql & " AND (rfxCriCodEmpresa='000' OR rfxCriCodEmpresa='" & fSqlTexto(mrfxCriCodEmpresa) & "')"
        mSql = mSql & " AND rfxCodigoRubrica = " & mrfxCodigoRubrica
        mSql = mSql & " AND rfxNroRubSequencial = " & mrfxNroRubSequencial
        mSql = mSql & " AND rfxDtInicioVigencia =" & oLib.CR_FormatData(mrfxDtInicioVigencia, mvarTipoBanco)
        mSql = mSql & " AND rfxCriNroFilial=" & mrfxCriNroFilial
        mSql = mSql & " AND rfxCriCodPessoa=" & mrfxCriCodPessoa
        mSql = mSql & " AND rfxCriCodCargo='" & fSqlTexto(mrfxCriCodCargo) & "'"
        mSql = mSql & " AND rfxCriCodSindicato='" & fSqlTexto(mrfxCriCodSindicato) & "'"
        mSql = mSql & " AND rfxCriCodLotacao='" & fSqlTexto(mrfxCriCodLotacao) & "'"

        mvarCn.Execute(mSql)
        mvarRetorno = 0

        Exit Sub

L0:
        Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2
    End Sub


    ''' <summary>
    ''' Advances the recordset opened by MontaSet, MontaSetGuia or MontaSetRubFix and copies the new
    ''' row. Because of On Error Resume Next, a failure in MoveNext is not reported here, and only
    ''' sMoveDados can set Retorno to 2.
    ''' </summary>
    Public Sub LeProximo()
        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        Call sMoveDados()
    End Sub

    ''' <summary>
    ''' Use after BuscaRFixExistentes, whose recordset carries only the columns that sMoveDadosRFix
    ''' reads.
    ''' </summary>
    Public Sub LeProximoRFix()
        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        Call sMoveDadosRFix()
    End Sub

    ''' <summary>
    ''' Use after BuscaRFixDifExistentes, whose recordset comes from RUBRICA and is read by
    ''' sMoveDadosRFixDif.
    ''' </summary>
    Public Sub LeProximoRFixDif()
        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        Call sMoveDadosRFixDif()
    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Closes and drops only the shared recordset. The connection assigned through BD is left open
    ''' for its owner.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
        End If
        mvarDset = Nothing
    End Sub

    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Runs the cleanup once and suppresses finalization. The class declares no finalizer, so
    ''' cleanup happens only through Dispose.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

End Class
