''' <summary>
''' Reads and maintains salary-table headers in CES_TABSAL_HEADER, their effective dates in
''' CES_TABSAL_VIGENCIA and their levels in CES_TABSAL_NIVEL, over an ADODB connection the caller
''' supplies through BD. The caller sets the key properties (company, group, table) and any data
''' properties first, and every method builds its SQL from those fields. Outcomes are reported
''' through Retorno rather than exceptions: usually 0 for success, 1 when nothing was found and 2 on
''' error. MontaSet opens a recordset and copies its current row into the fields through sMoveDados,
''' and LeProximo walks the later rows the same way. Salva needs a successful BuscaChave beforehand
''' to decide between insert and update.
''' </summary>
Class o76TabelaSalarial
    Implements IDisposable

    'Variaveis usadas nas propriedades
    Private mvarChaveExiste As Boolean = False
    ''' <summary>
    ''' True only after BuscaChave has finished without error; Salva refuses to write while it is
    ''' False, and a failed lookup resets it.
    ''' </summary>
    Private mvarBuscaChave As Boolean = False
    ''' <summary>
    ''' Connection owned by the caller and assigned through BD; this class never opens or closes it.
    ''' </summary>
    Private mvarCn As ADODB.Connection = Nothing
    ''' <summary>
    ''' Recordset opened by MontaSet and advanced by LeProximo; the next MontaSet and Dispose
    ''' release it.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing
    Private mvarRetorno As Short
    ''' <summary>
    ''' When True, MontaSet lists every table of the company and group ordered by CodTabela; when
    ''' False, it filters on mCodTabela.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarOrdemSet As Short
    ''' <summary>
    ''' -1 means not set, and MontaSet and BuscaChave stop while it stays -1. It is passed to
    ''' CR_FormatData for date literals, and the value 2 makes SetaVigencia and Exclui run without a
    ''' transaction.
    ''' </summary>
    Private mvarTipoBanco As Short = -1

    'Variaveis de leitura da tabela CES_TABSAL_HEADER
    Private mCodEmpresa As String = ""
    Private mCodGrupo As String = ""
    Private mCodTabela As String = ""
    Private mDenominacao As String = ""
    Private mCodSindicato As String = ""
    Private mBaseValor As Short
    ''' <summary>
    ''' Text date passed to CR_FormatData in the date-filtered statements; MontaSet in dated mode
    ''' places it after an @ marker.
    ''' </summary>
    Private mDataVigencia As String
    Private mAtiva As Short
    ''' <summary>
    ''' Chooses how widely SetaVigencia clears the Ativa flag before activating the current date.
    ''' </summary>
    Private mTabVincSind As Short

    'Metodos e Properties Publicas da classe
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get

        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public Property CodGrupo() As String
        Get
            CodGrupo = mCodGrupo
        End Get

        Set(ByVal Value As String)
            ' Stored upper-cased, so the key used in later SQL is always the upper-case form;
            ' CodEmpresa is stored as given.
            mCodGrupo = UCase(Value)
        End Set
    End Property

    Public Property CodTabela() As String
        Get
            CodTabela = mCodTabela
        End Get
        Set(ByVal Value As String)
            mCodTabela = UCase(Value)
        End Set
    End Property

    Public Property Denominacao() As String
        Get
            Denominacao = mDenominacao
        End Get
        Set(ByVal Value As String)
            mDenominacao = Value
        End Set
    End Property


    Public Property CodSindicato() As String
        Get
            CodSindicato = mCodSindicato
        End Get
        Set(ByVal Value As String)
            mCodSindicato = Value
        End Set
    End Property


    Public Property BaseValor() As Short
        Get
            BaseValor = mBaseValor
        End Get
        Set(ByVal Value As Short)
            mBaseValor = Value
        End Set
    End Property


    ''' <summary>
    ''' Filled only by sMoveDados in e1tbsComDatas mode; in other modes it keeps its previous value.
    ''' </summary>
    Public ReadOnly Property Ativa() As Short
        Get
            Ativa = mAtiva
        End Get

    End Property

    Public Property DataVigencia() As String
        Get
            DataVigencia = mDataVigencia
        End Get

        Set(ByVal Value As String)
            mDataVigencia = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            ' Assigning the connection also turns on TotalSet. A caller that wants a single-table
            ' MontaSet must set TotalSet to False after setting BD, not before.
            mvarCn = Value
            mvarTotalSet = True 'se vai passar a conexao...
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    Public WriteOnly Property TotalSet() As Boolean
        Set(ByVal Value As Boolean)
            mvarTotalSet = Value
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    Public WriteOnly Property TabVincSind() As Short
        Set(ByVal Value As Short)
            mTabVincSind = Value
        End Set
    End Property


    Public WriteOnly Property OrdemSet() As Short
        Set(ByVal Value As Short)
            mvarOrdemSet = Value
        End Set
    End Property

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, e.g. O'Brien
    ''' becomes O''Brien.
    ''' </summary>
    Private Function fSQLTexto(ByVal pValor As String) As String
        fSQLTexto = Replace(pValor, "'", "''")
    End Function

    ''' <summary>
    ''' Opens mvarDset for the current key and loads the first row into the fields. The SQL uses $[
    ''' ] and @ markers and is run only in the form CR_Traduz produces (CR_SQLGerado).
    ''' </summary>
    Sub MontaSet(ByVal pModo As crEnumTBSModoMontaSet)
        On Error GoTo TrataErro

        Dim lSQL As String = ""

        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        If mvarTipoBanco = -1 Then
            Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: MontaSet", 1)
            mvarRetorno = 2
            Exit Sub
        End If

        ' Releases any recordset left by an earlier call before a new one replaces it.
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing
        mvarDset = New ADODB.Recordset

        If pModo = crEnumTBSModoMontaSet.e0tbsSemDatas Then

            ' Header-only query; DataVigencia and Ativa are not selected, so sMoveDados must be
            ' called with the same mode.
            lSQL = "SELECT TH.* FROM CES_TABSAL_HEADER TH"

            lSQL = lSQL & " WHERE TH.CodEmpresa =$[" & mCodEmpresa
            lSQL = lSQL & "] AND TH.CodGrupo =$[" & mCodGrupo & "]"

            If Not mvarTotalSet Then
                lSQL = lSQL & " AND TH.CodTabela =$[" & mCodTabela & "]"
            Else
                lSQL = lSQL & " ORDER BY TH.CodTabela ASC"
            End If

        Else
            'Modo eComDatas
            lSQL = "SELECT TH.*, TV.DataVigencia, TV.Ativa "
            lSQL = lSQL & " FROM (CES_TABSAL_HEADER TH LEFT JOIN CES_TABSAL_VIGENCIA TV"
            lSQL = lSQL & " ON (TH.CodEmpresa=TV.CodEmpresa NULL"
            lSQL = lSQL & " AND TH.CodGrupo=TV.CodGrupo NULL"
            lSQL = lSQL & " AND TH.CodTabela=TV.CodTabela NULL))"

            lSQL = lSQL & " WHERE TH.CodEmpresa =$[" & mCodEmpresa
            lSQL = lSQL & "] AND TH.CodGrupo =$[" & mCodGrupo & "]"

            If Not mvarTotalSet Then
                lSQL = lSQL & " AND TH.CodTabela =$[" & mCodTabela & "]"
                ' In single-table mode a row matches when the table has no vigencia or one on
                ' mDataVigencia.
                lSQL = lSQL & " AND (TV.DataVigencia Is NULL OR TV.DataVigencia=@" & mDataVigencia & ")"
            Else
                ' Dates descend inside each table, so the first row of each table carries its
                ' latest vigencia.
                lSQL = lSQL & " ORDER BY TH.CodTabela ASC, TV.DataVigencia DESC"
            End If
        End If

        With CR77Lib.oSQL
            If .CR_Traduz(lSQL, False) Then
                mvarDset = mvarCn.Execute(.CR_SQLGerado, , 0)
            Else
                ' On a translation failure, the translator's message and the generated SQL are
                ' shown together before the method stops with Retorno 2.
                Call CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & Chr(13) & Chr(10) & .CR_SQLGerado, 16, "Método: MontaSet", 0)
                mvarRetorno = 2
                Exit Sub
            End If
        End With

        ' An empty result leaves Retorno 1 and does not touch the fields, so they keep whatever
        ' they held before the call.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        Call sMoveDados(pModo)

        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0)
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' Returns True when a header row exists for the current company, group and table, and records
    ''' that result for Salva.
    ''' </summary>
    Function BuscaChave() As Boolean
        On Error GoTo TrataErro

        Dim sSQL As String = ""

        If mvarCn Is Nothing Then
            Call CR77Lib.oErr.CR_ExibeErros(1002, "", 16, "Método: BuscaChave", 1)
            mvarRetorno = 2
            Exit Function
        End If

        ' This guard shows the error and returns False without changing Retorno or mvarBuscaChave.
        If mvarTipoBanco = -1 Then
            Call CR77Lib.oErr.CR_ExibeErros(1020, "", 16, "Método: BuscaChave", 1)
            Exit Function
        End If

        sSQL = "SELECT * FROM CES_TABSAL_HEADER"
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & " CodEmpresa ='" & fSQLTexto(mCodEmpresa) & "'"
        sSQL = sSQL & " AND CodGrupo ='" & fSQLTexto(mCodGrupo) & "'"
        sSQL = sSQL & " AND CodTabela ='" & fSQLTexto(mCodTabela) & "'"

        Dim rs As ADODB.Recordset = mvarCn.Execute(sSQL, , 0)
        If rs.EOF Then
            mvarChaveExiste = False
            BuscaChave = False
        Else
            mvarChaveExiste = True
            BuscaChave = True
        End If
        rs.Close()

        mvarBuscaChave = True

TrataSaida:
        Exit Function

' A failed lookup clears mvarBuscaChave, so Salva stays blocked until a later BuscaChave succeeds.
TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaChave", 0)
        mvarBuscaChave = False
        BuscaChave = False

        Resume TrataSaida
    End Function

    ''' <summary>
    ''' Adds a vigencia row for mDataVigencia holding only the key columns and the date; Ativa is
    ''' not written here, and SetaVigencia is what changes it.
    ''' </summary>
    Sub IncluiVigencia()
        Dim lSQL As String = ""
        On Error GoTo TrataErro

        Dim rs As ADODB.Recordset

        lSQL = "SELECT * FROM CES_TABSAL_VIGENCIA"
        lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "'"
        lSQL = lSQL & " AND CodGrupo='" & fSQLTexto(mCodGrupo) & "'"
        lSQL = lSQL & " AND CodTabela='" & fSQLTexto(mCodTabela) & "'"
        lSQL = lSQL & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)

        rs = mvarCn.Execute(lSQL, , 0)

        ' If the date already exists, a message is shown and nothing is inserted; Retorno becomes
        ' 2.
        If Not rs.EOF Then
            Call CR77Lib.oErr.CR_Msg(452, 64, "Método: IncluiVigencia")
            mvarRetorno = 2
        Else

            lSQL = "INSERT INTO CES_TABSAL_VIGENCIA (CodEmpresa,CodGrupo,CodTabela,DataVigencia)"
            lSQL = lSQL & " VALUES("
            lSQL = lSQL & "'" & fSQLTexto(mCodEmpresa) & "',"
            lSQL = lSQL & "'" & fSQLTexto(mCodGrupo) & "',"
            lSQL = lSQL & "'" & fSQLTexto(mCodTabela) & "',"
            lSQL = lSQL & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco) & ")"

            mvarCn.Execute(lSQL)

            mvarRetorno = 0

        End If

TrataSaida:

        ' Closes the lookup recordset on both the normal and the error path.
        If Not rs Is Nothing Then
            rs.Close()
        End If

        rs = Nothing

        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: IncluiVigencia", 0)

        mvarRetorno = 2

        Resume TrataSaida

    End Sub
    ''' <summary>
    ''' Makes mDataVigencia the active vigencia. It first checks that the row exists, then sets
    ''' Ativa to 0 on a group of rows, then sets it to 1 on the target row. Both updates share one
    ''' transaction unless TipoBanco is 2.
    ''' </summary>
    Sub SetaVigencia()
        On Error GoTo TrataErro

        Dim lSQL As String = "SELECT * FROM CES_TABSAL_VIGENCIA"

        lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "'"
        lSQL = lSQL & " AND CodGrupo='" & fSQLTexto(mCodGrupo) & "'"
        lSQL = lSQL & " AND CodTabela='" & fSQLTexto(mCodTabela) & "'"
        lSQL = lSQL & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)

        Dim rsVig As ADODB.Recordset = mvarCn.Execute(lSQL, , 0)
        ' EOF is read before Close because a closed recordset can no longer be queried.
        Dim bVazio As Boolean = rsVig.EOF
        rsVig.Close()
        If bVazio Then
            Call CR77Lib.oErr.CR_Msg(45, 16, "Método: SetaVigencia")
            mvarRetorno = 2
            Exit Sub
        End If

        ' With TabVincSind 0, every vigencia of the company and group is deactivated. Otherwise
        ' only tables whose header CodSindicato equals this object's mCodSindicato are affected.
        ' Example: with tables A (union S) and B (union T) and mCodSindicato S, B's Ativa flags
        ' are left as they were.
        If mTabVincSind = 0 Then
            lSQL = "UPDATE CES_TABSAL_VIGENCIA"
            lSQL = lSQL & " SET Ativa=0"
            lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "' "
            lSQL = lSQL & " AND CodGrupo='" & fSQLTexto(mCodGrupo) & "'"
        Else
            lSQL = "UPDATE CES_TABSAL_VIGENCIA"
            lSQL = lSQL & " SET Ativa=0"
            lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "' "
            lSQL = lSQL & " AND CodGrupo='" & fSQLTexto(mCodGrupo) & "'"
            lSQL = lSQL & " AND CodTabela in (SELECT CodTabela FROM CES_TABSAL_HEADER "
            lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "' "
            lSQL = lSQL & " AND CodGrupo='" & fSQLTexto(mCodGrupo) & "'"
            lSQL = lSQL & " AND CodSindicato='" & fSQLTexto(mCodSindicato) & "')"
        End If

        Dim bTrans As Boolean = False
        If mvarTipoBanco <> 2 Then
            mvarCn.BeginTrans()
            bTrans = True
        End If

        ' The clearing update must run before the activating one; in the reverse order the target
        ' row would end up with Ativa 0.
        mvarCn.Execute(lSQL)

        lSQL = "UPDATE CES_TABSAL_VIGENCIA"
        lSQL = lSQL & " SET Ativa=1"
        lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "' "
        lSQL = lSQL & " AND CodGrupo='" & fSQLTexto(mCodGrupo) & "'"
        lSQL = lSQL & " AND CodTabela='" & fSQLTexto(mCodTabela) & "'"
        lSQL = lSQL & " AND DataVigencia=" & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)

        mvarCn.Execute(lSQL)

        If bTrans Then
            mvarCn.CommitTrans()
            bTrans = False
        End If

        mvarRetorno = 0

TrataSaida:
        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: SetaVigencia", 0)
        ' Rolls back only when this call began a transaction, so with TipoBanco 2 any update that
        ' already ran stays applied.
        If bTrans Then
            bTrans = False
            mvarCn.RollbackTrans()
        End If
        mvarRetorno = 2
        Resume TrataSaida

    End Sub


    ''' <summary>
    ''' Fills the combo with the levels of the current table, date and PCodClasse, ordered by
    ''' NroNivel, after a "&lt;Selecione&gt;" placeholder. When no levels are found, only the
    ''' placeholder remains and Retorno is 1; an error gives Retorno -1.
    ''' </summary>
    Sub CarregaNiveis(ByRef pLista As VBLibrary.VB6ComboBox, ByVal PCodClasse As String)
        On Error GoTo TrataErro

        Dim lSQL As String = "SELECT * FROM CES_TABSAL_NIVEL"
        Dim sConteudo As String = ""
        Dim hb As Integer
        Dim rs As ADODB.Recordset

        pLista.Clear()
        pLista.AddItem("<Selecione>", -1)

        lSQL = lSQL & " WHERE CodEmpresa ='" & fSQLTexto(mCodEmpresa) & "'"
        lSQL = lSQL & " AND CodGrupo ='" & fSQLTexto(mCodGrupo) & "'"
        lSQL = lSQL & " AND CodTabela ='" & fSQLTexto(mCodTabela) & "'"
        lSQL = lSQL & " AND DataVigencia = " & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)
        lSQL = lSQL & " AND CodClasse ='" & fSQLTexto(PCodClasse) & "'"
        lSQL = lSQL & " ORDER BY NroNivel ASC"

        rs = mvarCn.Execute(lSQL, , 0)

        If rs.EOF Then
            mvarRetorno = 1
        Else
            hb = 0
            While Not rs.EOF
                hb = hb + 1
                sConteudo = VBLibrary.VB6Methods.Format6(rs.Fields("ValorNivel").Value, "#,##0.00", 0, 0)

                ' Builds the item text as NroNivel right-aligned in 10 characters, then " - ",
                ' then ValorNivel formatted with #,##0.00 and passed to CR_fAjustaDireita with
                ' width 12. For example, level 3 starts with nine spaces and "3 - ".
                pLista.AddItem(Right(Space(10) & rs.Fields("NroNivel").Value, 10) & " - " & CR77Lib.oLib.CR_fAjustaDireita(sConteudo, 12, ""), -1)
                ' ItemData keeps NroNivel so the caller can read the level number from the
                ' selected entry without parsing the text.
                pLista.set_ItemData(pLista.NewIndex, rs.Fields("NroNivel").Value)
                rs.MoveNext()
                ' Lets pending UI events run between rows so a long list does not freeze the form.
                VBLibrary.VB6Methods.DoEvents6()
            End While

            mvarRetorno = 0
        End If

TrataSaida:
        CR77Lib.CR_ReleaseObject(rs)
        rs = Nothing

        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CarregaNiveis", 0)

        mvarRetorno = -1

        Resume TrataSaida

    End Sub

    ''' <summary>
    ''' Lists the table's vigencia dates, newest first, as dd/mm/yyyy text. Unlike CarregaNiveis,
    ''' the list is not cleared first, so items are added after whatever it already holds.
    ''' </summary>
    Sub CarregaDatas(ByRef pLista As VBLibrary.VB6ComboBox)
        On Error GoTo TrataErro

        Dim lSQL As String = "SELECT DataVigencia,Ativa FROM CES_TABSAL_VIGENCIA"
        Dim rs As ADODB.Recordset

        lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "' "
        lSQL = lSQL & " AND CodGrupo='" & fSQLTexto(mCodGrupo) & "'"
        lSQL = lSQL & " AND CodTabela='" & fSQLTexto(mCodTabela) & "'"
        lSQL = lSQL & " ORDER BY DataVigencia DESC"

        rs = mvarCn.Execute(lSQL, , 0)

        If rs.EOF Then
            mvarRetorno = 1
        Else
            While Not rs.EOF
                pLista.AddItem(VBLibrary.VB6Methods.Format6(rs.Fields("DataVigencia").Value, "dd/mm/yyyy", 0, 0), -1)
                ' Prefixing "0" turns a null Ativa into "0" and a 1 into "01", which both convert
                ' to a number (0 and 1).
                pLista.set_ItemData(pLista.NewIndex, 0 & rs.Fields("Ativa").Value)
                rs.MoveNext()
                VBLibrary.VB6Methods.DoEvents6()
            End While

            mvarRetorno = 0

        End If

TrataSaida:
        CR77Lib.CR_ReleaseObject(rs)
        rs = Nothing

        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: CarregaDatas", 0)

        mvarRetorno = -1

        Resume TrataSaida
    End Sub

    ''' <summary>
    ''' pModo 1 asks for an insert and any other value for an update. With no existing key, mode 1
    ''' inserts and other modes set Retorno 45. With an existing key, mode 1 sets Retorno 15 and
    ''' other modes update. Nothing is written in the 45 and 15 cases.
    ''' </summary>
    Sub Salva(ByVal pModo As Short)
        On Error GoTo TrataErro

        Dim sSQL As String = ""
        Dim sModoGrava As Short

        If Not mvarBuscaChave Then
            Call CR77Lib.oErr.CR_ExibeErros(1024, "", 16, "Método: Salva", 1)
            mvarRetorno = 2
            Exit Sub
        Else

            If Not mvarChaveExiste Then
                If pModo = 1 Then
                    sModoGrava = 1 'Inclusao
                Else
                    mvarRetorno = 45
                    Exit Sub
                End If
            Else
                If pModo = 1 Then
                    mvarRetorno = 15
                    Exit Sub
                Else
                    sModoGrava = 0 'Alteracao
                End If
            End If

GravaDados:
            If sModoGrava = 1 Then
                sSQL = "INSERT INTO CES_TABSAL_HEADER("
                sSQL = sSQL & "CodEmpresa,"
                sSQL = sSQL & "CodGrupo,"
                sSQL = sSQL & "CodTabela,"
                sSQL = sSQL & "Denominacao,"
                sSQL = sSQL & "CodSindicato,"
                sSQL = sSQL & "BaseValor)"
                sSQL = sSQL & " VALUES ("
                sSQL = sSQL & "'" & fSQLTexto(mCodEmpresa) & "',"
                sSQL = sSQL & "'" & fSQLTexto(mCodGrupo) & "',"
                sSQL = sSQL & "'" & fSQLTexto(mCodTabela) & "',"
                ' Denominacao goes through CR_fCheckTexto, while the key and union codes go
                ' through fSQLTexto.
                sSQL = sSQL & "'" & CR77Lib.oLib.CR_fCheckTexto(mDenominacao) & "',"
                sSQL = sSQL & "'" & fSQLTexto(mCodSindicato) & "',"
                ' BaseValor is numeric and is concatenated without quotes.
                sSQL = sSQL & mBaseValor & ")"

            Else
                sSQL = "UPDATE CES_TABSAL_HEADER SET "
                sSQL = sSQL & "Denominacao ='" & CR77Lib.oLib.CR_fCheckTexto(mDenominacao)
                sSQL = sSQL & "',CodSindicato = '" & fSQLTexto(mCodSindicato)
                sSQL = sSQL & "',BaseValor=" & mBaseValor
                sSQL = sSQL & " WHERE "
                sSQL = sSQL & " CodEmpresa ='" & fSQLTexto(mCodEmpresa) & "'"
                sSQL = sSQL & " AND CodGrupo ='" & fSQLTexto(mCodGrupo) & "'"
                sSQL = sSQL & " AND CodTabela ='" & fSQLTexto(mCodTabela) & "'"

            End If

            mvarCn.Execute(sSQL)

            mvarRetorno = 0

        End If

TrataSaida:
        Exit Sub

TrataErro:
        ' When CR_ExibeErros returns 4, execution resumes at GravaDados, and the same statement
        ' kind is rebuilt from the current fields and run again. Any other return value ends the
        ' call with Retorno 2.
        If CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Salva", 0) = 4 Then Resume GravaDados
        mvarRetorno = 2

        Resume TrataSaida

    End Sub

    ''' <summary>
    ''' Copies the current row of mvarDset into the fields, turning null text columns into empty
    ''' strings. pModo must match the mode MontaSet used, because only dated mode selects
    ''' DataVigencia and Ativa.
    ''' </summary>
    Private Sub sMoveDados(ByVal pModo As crEnumTBSModoMontaSet)
        On Error GoTo TrataErro

        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        If IsDBNull(mvarDset.Fields("CodEmpresa").Value) Then
            mCodEmpresa = ""
        Else
            mCodEmpresa = CStr(mvarDset.Fields("CodEmpresa").Value)
        End If

        If IsDBNull(mvarDset.Fields("CodGrupo").Value) Then
            mCodGrupo = ""
        Else
            mCodGrupo = CStr(mvarDset.Fields("CodGrupo").Value)
        End If

        If IsDBNull(mvarDset.Fields("CodTabela").Value) Then
            mCodTabela = ""
        Else
            mCodTabela = CStr(mvarDset.Fields("CodTabela").Value)
        End If

        If IsDBNull(mvarDset.Fields("Denominacao").Value) Then
            mDenominacao = ""
        Else
            mDenominacao = CStr(mvarDset.Fields("Denominacao").Value)
        End If

        If IsDBNull(mvarDset.Fields("CodSindicato").Value) Then
            mCodSindicato = ""
        Else
            mCodSindicato = CStr(mvarDset.Fields("CodSindicato").Value)
        End If

        If pModo = crEnumTBSModoMontaSet.e1tbsComDatas Then
            mDataVigencia = "" & mvarDset.Fields("DataVigencia").Value
            ' "0" & value maps null to 0 and 1 to "01", which converts to 1; BaseValor below is
            ' read the same way.
            mAtiva = 0 & mvarDset.Fields("Ativa").Value

        End If

        mBaseValor = 0 & mvarDset.Fields("BaseValor").Value

        mvarRetorno = 0

TrataSaida:
        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MoveDados", 0)
        mvarRetorno = 2

    End Sub

    ''' <summary>
    ''' pModo 0 deletes the header and all of the table's vigencias and levels. pModo 1 keeps the
    ''' header and deletes only the vigencia and levels dated mDataVigencia. Any other value keeps
    ''' the header but deletes every vigencia and level. The deletes share one transaction unless
    ''' TipoBanco is 2.
    ''' </summary>
    Sub Exclui(ByVal pModo As Short)
        Dim lSQL As String = ""
        On Error GoTo TrataErro

        If mvarTipoBanco <> 2 Then
            mvarCn.BeginTrans()
        End If

        If pModo = 0 Then
            lSQL = "DELETE FROM CES_TABSAL_HEADER "
            lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "'"
            lSQL = lSQL & " AND CodGrupo = '" & fSQLTexto(mCodGrupo) & "'"
            lSQL = lSQL & " AND  CodTabela = '" & fSQLTexto(mCodTabela) & "'"

            mvarCn.Execute(lSQL)
        End If

        lSQL = "DELETE FROM CES_TABSAL_VIGENCIA"
        lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "'"
        lSQL = lSQL & " AND CodGrupo = '" & fSQLTexto(mCodGrupo) & "'"
        lSQL = lSQL & " AND  CodTabela = '" & fSQLTexto(mCodTabela) & "'"

        If pModo = 1 Then
            lSQL = lSQL & " AND  DataVigencia =" & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)
        End If

        mvarCn.Execute(lSQL)

        lSQL = "DELETE FROM CES_TABSAL_NIVEL "
        lSQL = lSQL & " WHERE CodEmpresa = '" & fSQLTexto(mCodEmpresa) & "' "
        lSQL = lSQL & " AND CodGrupo = '" & fSQLTexto(mCodGrupo) & "'"
        lSQL = lSQL & " AND  CodTabela = '" & fSQLTexto(mCodTabela) & "'"

        If pModo = 1 Then
            lSQL = lSQL & " AND  DataVigencia =" & CR77Lib.oLib.CR_FormatData(mDataVigencia, mvarTipoBanco)
        End If

        mvarCn.Execute(lSQL)

        If mvarTipoBanco <> 2 Then
            mvarCn.CommitTrans()
        End If

        mvarRetorno = 0
TrataSaida:
        Exit Sub

TrataErro:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Exclui", 0)

        ' Undoes every delete made so far in this call; with TipoBanco 2 there is no transaction,
        ' so earlier deletes stay applied.
        If mvarTipoBanco <> 2 Then
            mvarCn.RollbackTrans()
        End If

        mvarRetorno = 2
        GoTo TrataSaida

    End Sub

    ''' <summary>
    ''' Advances mvarDset and loads the new row with sMoveDados. Retorno is 1 at the end of the set
    ''' or when no set is open, and 2 when MoveNext raises an error, which is checked through Err
    ''' because errors resume inline here.
    ''' </summary>
    Sub LeProximo(ByVal pModo As crEnumTBSModoMontaSet)
        On Error Resume Next

        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            mvarDset.MoveNext()
            If Err.Number <> 0 Then
                Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: LeProximo", 0)
                mvarRetorno = 2
            ElseIf mvarDset.EOF Then
                mvarRetorno = 1
            Else
                sMoveDados(pModo)
            End If
        End If
    End Sub

    Private Sub Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Releases only the recordset; the connection belongs to the caller and is left open.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing
    End Sub

#Region " VB2008 OBJECT "
    Public Sub New()
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Runs the same cleanup as the VB6 terminate routine and stops finalization, since all release
    ''' work is already done here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
#End Region


End Class
