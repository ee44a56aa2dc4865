' Maps rows of HIST_LIC_PREMIO_GOZO for one person onto a set of fields, and reads, writes and
' deletes them with SQL built from those fields. A caller assigns a connection through BD and
' fills CodPessoa and the other keys. MontaSet or Busca then loads the first matching row into the
' fields, and LeProximo steps through the rest of the same recordset. Salva inserts or updates
' from the fields, Exclui deletes, and SincronizaHistorico removes rows that the
' programacao_lic_premio join cannot pair. Two helpers read and write pffPerAquisitivoLP in
' PESSOA_FIS_FUNC. Results come back through Retorno, where the code uses 0 for success, 1 when no
' row was found and 2 on error or a missing connection.
Option Strict Off
Option Explicit On

Imports VBLibrary.VB6Methods

''' <summary>
''' Holds one row at a time, and the open recordset in mvarDset is the state that the load, step and
''' cleanup methods share.
''' </summary>
Friend Class oHistLicPremioGozo
    Implements IDisposable
    '%Tabela
    Private mvarCn As ADODB.Connection = Nothing
    ''' <summary>
    ''' Opened by MontaSet, Busca or fBuscaInicioPerAqsLP; LeProximo and sMoveDados read whatever
    ''' set is held here, and MontaSet, Busca and SincronizaHistorico close the previous set before
    ''' replacing it.
    ''' </summary>
    Private mvarDset As ADODB.Recordset = Nothing
    ''' <summary>
    ''' Read through Retorno: 0 success, 1 no row, 2 error or no connection.
    ''' </summary>
    Private mvarRetorno As Short
    ''' <summary>
    ''' Read only by Exclui, where it decides whether the delete is limited to one acquisition
    ''' period.
    ''' </summary>
    Private mvarTotalSet As Boolean
    ''' <summary>
    ''' Passed to CR_FormatData for every date literal built with it, and stays 0 unless TipoBanco
    ''' is set.
    ''' </summary>
    Private mvarTipoBanco As Short
    
    '%CampoVariavel
    Private mhlgCodPessoa As Integer
    ''' <summary>
    ''' Kept as text: sMoveDados stores CStr of the column, and on insert Salva writes NULL when
    ''' this is blank.
    ''' </summary>
    Private mhlgInicPerAquisitivo As String
    Private mhlgFimPerAquisitivo As String
    Private mhlgNroSeq As Short
    ''' <summary>
    ''' These three date fields are Object so they can hold either the column value or the "" that
    ''' sMoveDados writes for NULL; Salva sends NULL whenever IsDate6 rejects the value.
    ''' </summary>
    Private mhlgInicUsofruicao As Object
    Private mhlgFimUsofruicao As Object
    Private mhlgDataPagamento As Object
    Private mhlgAbonoPecuniario As Short
    Private mhlgTipoLicenca As Short
    Private mhlgCompetPagamento As Integer
    Private mhlgNroDias As Short
    Private mhlgCompetLP As Integer
    Private mhlgAlteracaoManual As Short
    Private mhlgStatus As Short
    Private mhlgSituacao As Short
    Private mhlgObservacao As String = ""
    
    '%Properties
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mhlgCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mhlgCodPessoa = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Exposed as Object but stored in a String field, so under Option Strict Off an assigned value
    ''' is converted to text on Set.
    ''' </summary>
    Public Property InicPerAquisitivo() As Object
        Get
            InicPerAquisitivo = mhlgInicPerAquisitivo
        End Get
        Set(ByVal Value As Object)
            mhlgInicPerAquisitivo = Value
        End Set
    End Property
    
    Public Property FimPerAquisitivo() As Object
        Get
            FimPerAquisitivo = mhlgFimPerAquisitivo
        End Get
        Set(ByVal Value As Object)
            mhlgFimPerAquisitivo = Value
        End Set
    End Property
    
    Public Property NroSeq() As Short
        Get
            NroSeq = mhlgNroSeq
        End Get
        Set(ByVal Value As Short)
            mhlgNroSeq = Value
        End Set
    End Property
    
    Public Property InicUsofruicao() As Object
        Get
            InicUsofruicao = mhlgInicUsofruicao
        End Get
        Set(ByVal Value As Object)
            mhlgInicUsofruicao = Value
        End Set
    End Property
    
    Public Property FimUsofruicao() As Object
        Get
            FimUsofruicao = mhlgFimUsofruicao
        End Get
        Set(ByVal Value As Object)
            mhlgFimUsofruicao = Value
        End Set
    End Property
    
    Public Property DataPagamento() As Object
        Get
            DataPagamento = mhlgDataPagamento
        End Get
        Set(ByVal Value As Object)
            mhlgDataPagamento = Value
        End Set
    End Property
    
    Public Property AbonoPecuniario() As Short
        Get
            AbonoPecuniario = mhlgAbonoPecuniario
        End Get
        Set(ByVal Value As Short)
            mhlgAbonoPecuniario = Value
        End Set
    End Property
    
    Public Property TipoLicenca() As Short
        Get
            TipoLicenca = mhlgTipoLicenca
        End Get
        Set(ByVal Value As Short)
            mhlgTipoLicenca = Value
        End Set
    End Property
    
    Public Property CompetPagamento() As Integer
        Get
            CompetPagamento = mhlgCompetPagamento
        End Get
        Set(ByVal Value As Integer)
            mhlgCompetPagamento = Value
        End Set
    End Property
    
    Public Property NroDias() As Short
        Get
            NroDias = mhlgNroDias
        End Get
        Set(ByVal Value As Short)
            mhlgNroDias = Value
        End Set
    End Property
    
    Public Property AlteracaoManual() As Short
        Get
            AlteracaoManual = mhlgAlteracaoManual
        End Get
        Set(ByVal Value As Short)
            mhlgAlteracaoManual = Value
        End Set
    End Property
    
    Public Property Status() As Short
        Get
            Status = mhlgStatus
        End Get
        Set(ByVal Value As Short)
            mhlgStatus = Value
        End Set
    End Property
    
    Public Property Situacao() As Short
        Get
            Situacao = mhlgSituacao
        End Get
        Set(ByVal Value As Short)
            mhlgSituacao = Value
        End Set
    End Property
    
    Public Property Observacao() As String
        Get
            Observacao = mhlgObservacao
        End Get
        Set(ByVal Value As String)
            mhlgObservacao = Value
        End Set
    End Property
    
    ''' <summary>
    ''' Setting a connection also turns mvarTotalSet on, which narrows what Exclui deletes.
    ''' </summary>
    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
            mvarTotalSet = True
        End Set
    End Property
    
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
    
    ''' <summary>
    ''' False here, set after BD, makes Exclui delete every history row of CodPessoa.
    ''' </summary>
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
    
    '%MontaSet
    Public Sub MontaSet()
    
        ' Loads every history row of CodPessoa ordered by period start and copies the first into
        ' the fields; with no rows Retorno becomes 1 and the fields keep their previous values.
        Dim vSQL As Object

        If mvarCn Is Nothing Then
            MsgBox6("oHistLicPremioGozo:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
    
        On Error GoTo MontaSet_error
        ' Closing the previous set first lets one object run several loads in turn.
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

        vSQL = "SELECT * FROM HIST_LIC_PREMIO_GOZO WHERE"
        vSQL = vSQL & (" hlgCodPessoa = " & CStr(mhlgCodPessoa))
        vSQL = vSQL & " ORDER BY hlgInicPerAquisitivo ASC"

        ' Sent straight to the connection, not through CR_Traduz as in SincronizaHistorico.
        mvarDset = mvarCn.Execute(vSQL, , 0)

        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados()
        End If

        Exit Sub
    
MontaSet_error: 
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, CShort(0), "Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes history rows that the left join to programacao_lic_premio leaves unpaired, for
    ''' CodPessoa when it is above 0 or for every person otherwise. Both the select and each delete
    ''' pass through CR_Traduz before running, and Retorno is set only on error.
    ''' </summary>
    Public Sub SincronizaHistorico()

        Dim vSQL As String
        Dim vErro As Short
        Dim rs As ADODB.Recordset
        vSQL = ""

        If mvarCn Is Nothing Then
            MsgBox6("oHistLicPremioGozo:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: SincronizaHistorico")
            mvarRetorno = 2
            Exit Sub
        End If

        On Error GoTo SincronizaHistorico_error
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing
        
        vSQL = "SELECT hlgInicPerAquisitivo, hlgCodPessoa, hlgnroseq, plpInicPerAquisitivo "
        vSQL = vSQL & " from ("
        vSQL = vSQL & " hist_lic_premio_gozo left join programacao_lic_premio on"
        vSQL = vSQL & " (hlgCodPessoa = plpCodPessoa null"
        vSQL = vSQL & " AND hlgInicPerAquisitivo = plpInicPerAquisitivo null"
        vSQL = vSQL & " AND hlgNroSeq = plpNroSeq null)"
        vSQL = vSQL & ") "
        ' Is Null on the joined column keeps just the history rows the left join could not pair.
        vSQL = vSQL & " WHERE plpInicPerAquisitivo Is Null"

        ' With CodPessoa 0 no person filter is added, so the loop covers the whole table.
        If mhlgCodPessoa > 0 Then
            vSQL = vSQL & " AND hlgCodPessoa = %" & mhlgCodPessoa
        End If

        vSQL = vSQL & " order by hlgCodPessoa ASC, hlgInicPerAquisitivo ASC"

        With CR77Lib.oSQL
            ' When CR_Traduz returns False, error 1019 is shown with the generated text and the
            ' method returns before rs is assigned.
            If .CR_Traduz(vSQL, False) Then
                rs = mvarCn.Execute(.CR_SQLGerado, , 0)
            Else
                vErro = CShort(CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CShort(16), "Método: SincronizaHistorico", CShort(0)))
                Exit Sub
            End If
        End With

        ' Each unpaired row is deleted by its own statement keyed on the three columns read by the
        ' select.
        While Not rs.EOF

            vSQL = "DELETE FROM HIST_LIC_PREMIO_GOZO "
            ' The @ and % prefixes are part of the text handed to CR_Traduz, as in the select
            ' above.
            vSQL = vSQL & " WHERE hlgInicPerAquisitivo = @" & CR77Lib.oLib.CR_FormatData(rs.Fields("hlgInicPerAquisitivo").Value, mvarTipoBanco)
            vSQL = vSQL & " AND  hlgCodPessoa = %" & rs.Fields("hlgCodPessoa").Value
            vSQL = vSQL & " AND hlgNroSeq = %" & rs.Fields("hlgNroSeq").Value

            With CR77Lib.oSQL
                If .CR_Traduz(vSQL, False) Then
                    mvarCn.Execute(.CR_SQLGerado)
                Else
                    vErro = CShort(CR77Lib.oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, CShort(16), "Método: SincronizaHistorico", CShort(0)))
                    ' A failed translation stops the loop, but rows already deleted stay deleted,
                    ' and rs is still released at the end label.
                    GoTo SincronizaHistorico_end
                End If
            End With

            rs.MoveNext()

        End While

SincronizaHistorico_end:
        ' Reached on normal completion and through Resume from the handler, so rs is released on
        ' every path after the select ran.
        CR77Lib.CR_ReleaseObject(rs)
        Exit Sub

SincronizaHistorico_error:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, CShort(0), "Método: SincronizaHistorico")
        mvarRetorno = 2
        Resume SincronizaHistorico_end
    End Sub
    
    ''' <summary>
    ''' Loads the row of CodPessoa whose acquisition period contains InicPerAquisitivo (start at or
    ''' before it, end at or after it) and copies it into the fields; Retorno is 1 when none does.
    ''' </summary>
    Public Sub Busca()
    
        Dim vSQL As Object
        
        If mvarCn Is Nothing Then
            MsgBox6("oHistLicPremioGozo:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If
    
        On Error GoTo Busca_error
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing

        vSQL = "SELECT * FROM HIST_LIC_PREMIO_GOZO WHERE"
        vSQL = vSQL & (" hlgCodPessoa = " & CStr(mhlgCodPessoa))
        ' Both bounds compare against InicPerAquisitivo, so a value equal to a period's first or
        ' last day still matches that period.
        vSQL = vSQL & (" AND hlgInicPerAquisitivo <= " & CR77Lib.oLib.CR_FormatData(mhlgInicPerAquisitivo, mvarTipoBanco))
        vSQL = vSQL & (" AND hlgFimPerAquisitivo >= " & CR77Lib.oLib.CR_FormatData(mhlgInicPerAquisitivo, mvarTipoBanco))

        mvarDset = mvarCn.Execute(vSQL, , 0)

        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados()
        End If

        Exit Sub
    
Busca_error: 
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, CShort(0), "Método: MontaSet")
        mvarRetorno = 2
    End Sub


    ''' <summary>
    ''' Returns pffPerAquisitivoLP of CodPessoa as text, or "" when the person has no row or the
    ''' query fails; with no connection it exits before assigning, so the result is Nothing and
    ''' Retorno is 2.
    ''' </summary>
    Public Function fBuscaInicioPerAqsLP() As String
        Dim vSQL As String
        Dim rs As ADODB.Recordset
        Dim vFim As String
        vSQL = ""
        vFim = ""

        If mvarCn Is Nothing Then
            MsgBox6("oHistLicPremioGozo:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: fBuscaInicioPerAqsLP")
            mvarRetorno = 2
            Exit Function
        End If

        On Error GoTo fBuscaInicioPerAqsLP_error

        vSQL = "SELECT pffPerAquisitivoLP FROM PESSOA_FIS_FUNC WHERE"
        vSQL = vSQL & " pffCodPessoa = " & CStr(mhlgCodPessoa)

        ' The one-column result is kept in mvarDset, so MontaSet or Busca must run again before
        ' LeProximo steps through history rows.
        mvarDset = mvarCn.Execute(vSQL, , 0)

        vFim = ""

        If Not mvarDset.EOF Then
            ' Prefixing "" makes the value text, so the function returns a String whatever the
            ' column type.
            vFim = "" & mvarDset.Fields("pffPerAquisitivoLP").Value
        End If

fBuscaInicioPerAqsLP_end:
        fBuscaInicioPerAqsLP = vFim
        Exit Function

fBuscaInicioPerAqsLP_error:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, CShort(0), "Método: fBuscaInicioPerAqsLP")
        mvarRetorno = 2
        Resume fBuscaInicioPerAqsLP_end
    End Function

    ''' <summary>
    ''' Writes pDataFim into pffPerAquisitivoLP of CodPessoa, converting it with CDate6 and
    ''' formatting it with the login's BDClasse and the dd/mm/yyyy pattern instead of TipoBanco.
    ''' Retorno is never set here, so a failure shows only through CR_TrataErros.
    ''' </summary>
    Public Sub fAlteraInicioPerAqsLP(pDataFim As String)
        Dim vSQL As String
        Dim vFim As String

        vSQL = ""
        vFim = ""

        If mvarCn Is Nothing Then
            MsgBox6("oHistLicPremioGozo:Banco de Dados não informado!", MsgBoxStyle.Critical, "Método: fAlteraInicioPerAqsLP")
            Exit Sub
        End If

        On Error GoTo fAlteraInicioPerAqsLP_error

        vFim = pDataFim & ""
        vFim = pDataFim & ""

        vSQL = "UPDATE PESSOA_FIS_FUNC SET "
        vSQL = vSQL & " pffPerAquisitivoLP = " & CR77Lib.oLib.CR_fFormatDataEdit(CDate6(vFim), CR77LibLogin.HSIS.BDClasse, "dd/mm/yyyy")
        vSQL = vSQL & " WHERE pffCodPessoa = " & CStr(mhlgCodPessoa)

        mvarCn.Execute(vSQL)

fAlteraInicioPerAqsLP_end:
        Exit Sub
fAlteraInicioPerAqsLP_error:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, CShort(0), "Método: fAlteraInicioPerAqsLP")
        Resume fAlteraInicioPerAqsLP_end
    End Sub


    ''' <summary>
    ''' Inserts the fields as a new row when no row exists for CodPessoa and InicPerAquisitivo,
    ''' otherwise updates the existing row; the existence lookup does not look at NroSeq.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
    
        Dim vSQL As Object
        Dim Rst As ADODB.Recordset
        Dim pExiste As Short
        
        On Error GoTo Salva_error
        
        vSQL = "SELECT * FROM HIST_LIC_PREMIO_GOZO"
        vSQL = vSQL & " WHERE "
        vSQL = vSQL & (" hlgCodPessoa = " & CStr(mhlgCodPessoa))
        vSQL = vSQL & (" AND hlgInicPerAquisitivo = " & CR77Lib.oLib.CR_FormatData(mhlgInicPerAquisitivo, mvarTipoBanco))
        
        Rst = mvarCn.Execute(vSQL, , 0)
        
        ' pExiste is 1 only when the lookup finds nothing, so 1 leads to the INSERT branch.
        If Rst.EOF Then pExiste = 1

        If pExiste = 1 Then

            vSQL = "INSERT INTO HIST_LIC_PREMIO_GOZO("
            vSQL = vSQL & " hlgCodPessoa,"
            vSQL = vSQL & " hlgInicPerAquisitivo,"
            vSQL = vSQL & " hlgFimPerAquisitivo,"
            vSQL = vSQL & " hlgNroSeq, "
            vSQL = vSQL & " hlgInicUsofruicao,"
            vSQL = vSQL & " hlgFimUsofruicao,"
            vSQL = vSQL & " hlgAbonoPecuniario,"
            vSQL = vSQL & " hlgTipoLicenca,"
            vSQL = vSQL & " hlgCompetPagamento,"
            vSQL = vSQL & " hlgNroDias,"
            vSQL = vSQL & " hlgAlteracaoManual,"
            vSQL = vSQL & " hlgStatus,"
            vSQL = vSQL & " hlgSituacao,"
            vSQL = vSQL & " hlgObservacao,"
            vSQL = vSQL & " hlgDataPagamento "
            vSQL = vSQL & ")"
            vSQL = vSQL & " VALUES ("
            vSQL = vSQL & (CStr(mhlgCodPessoa) & ",")
            ' The period bounds use a blank-text test, while the other dates below use IsDate6;
            ' any non-blank text is passed to CR_FormatData as it is.
            If Trim(mhlgInicPerAquisitivo) = "" Then
                vSQL = vSQL & ("NULL,")
            Else
                vSQL = vSQL & CR77Lib.oLib.CR_FormatData(mhlgInicPerAquisitivo, mvarTipoBanco) & ","
            End If
            If Trim(mhlgFimPerAquisitivo) = "" Then
                vSQL = vSQL & "NULL,"
            Else
                vSQL = vSQL & CR77Lib.oLib.CR_FormatData(mhlgFimPerAquisitivo, mvarTipoBanco) & ","
            End If
            vSQL = vSQL & (CStr(mhlgNroSeq) & ",")
            If Not IsDate6(mhlgInicUsofruicao) Then
                vSQL = vSQL & ("NULL,")
            Else
                vSQL = vSQL & CR77Lib.oLib.CR_FormatData(mhlgInicUsofruicao, mvarTipoBanco) & ","
            End If
            If Not IsDate6(mhlgFimUsofruicao) Then
                vSQL = vSQL & "NULL,"
            Else
                vSQL = vSQL & CR77Lib.oLib.CR_FormatData(mhlgFimUsofruicao, mvarTipoBanco) & ","
            End If
            vSQL = vSQL & (CStr(mhlgAbonoPecuniario) & ",")
            vSQL = vSQL & (CStr(mhlgTipoLicenca) & ",")
            vSQL = vSQL & (CStr(mhlgCompetPagamento) & ",")
            vSQL = vSQL & (CStr(mhlgNroDias) & ",")
            vSQL = vSQL & (CStr(mhlgAlteracaoManual) & ",")
            vSQL = vSQL & (CStr(mhlgStatus) & ",")
            vSQL = vSQL & (CStr(mhlgSituacao) & ",")
            ' Single quotes are doubled so the text stays inside one literal, e.g. d'x is written
            ' as 'd''x'.
            vSQL = vSQL & ("'" & Replace(mhlgObservacao, "'", "''") & "',")

            If Not IsDate6(mhlgDataPagamento) Then
                vSQL = vSQL & "NULL"
            Else
                vSQL = vSQL & CR77Lib.oLib.CR_FormatData(CStr(mhlgDataPagamento), mvarTipoBanco)
            End If

            vSQL = vSQL & ")"

        Else

            ' CodPessoa, InicPerAquisitivo and NroSeq are not in the SET list, since they select
            ' the row in the WHERE clause.
            vSQL = "UPDATE HIST_LIC_PREMIO_GOZO SET "

            ' Unlike the insert, FimPerAquisitivo is tested with IsDate6 here, so a value that is
            ' not a date is written as NULL.
            If Not IsDate6(mhlgFimPerAquisitivo) Then
                vSQL = vSQL & ("hlgFimPerAquisitivo = NULL,")
            Else
                vSQL = vSQL & ("hlgFimPerAquisitivo = ") & (CR77Lib.oLib.CR_FormatData(mhlgFimPerAquisitivo, mvarTipoBanco) & ",")
            End If

            If Not IsDate6(mhlgInicUsofruicao) Then
                vSQL = vSQL & ("hlgInicUsofruicao = NULL,")
            Else
                vSQL = vSQL & ("hlgInicUsofruicao = ") & (CR77Lib.oLib.CR_FormatData(CStr(mhlgInicUsofruicao), mvarTipoBanco) & ",")
            End If

            If Not IsDate6(mhlgFimUsofruicao) Then
                vSQL = vSQL & ("hlgFimUsofruicao = NULL,")
            Else
                vSQL = vSQL & ("hlgFimUsofruicao = ") & (CR77Lib.oLib.CR_FormatData(CStr(mhlgFimUsofruicao), mvarTipoBanco) & ",")
            End If

            vSQL = vSQL & ("hlgAbonoPecuniario = ") & (CStr(mhlgAbonoPecuniario) & ",")
            vSQL = vSQL & ("hlgTipoLicenca = ") & (CStr(mhlgTipoLicenca) & ",")
            vSQL = vSQL & ("hlgCompetPagamento = ") & (CStr(mhlgCompetPagamento) & ",")
            vSQL = vSQL & ("hlgNroDias = ") & (CStr(mhlgNroDias) & ",")
            vSQL = vSQL & ("hlgAlteracaoManual = ") & (CStr(mhlgAlteracaoManual) & ",")
            vSQL = vSQL & ("hlgStatus = ") & (CStr(mhlgStatus) & ",")
            vSQL = vSQL & ("hlgSituacao = ") & (CStr(mhlgSituacao) & ",")
            vSQL = vSQL & ("hlgObservacao = '") & (Replace(mhlgObservacao, "'", "''") & "',")
            If Not IsDate6(mhlgDataPagamento) Then
                vSQL = vSQL & "hlgDataPagamento = NULL"
            Else
                vSQL = vSQL & ("hlgDataPagamento = " & CR77Lib.oLib.CR_FormatData(CStr(mhlgDataPagamento), mvarTipoBanco))
            End If
            
            vSQL = vSQL & " WHERE "
            vSQL = vSQL & (" hlgCodPessoa = " & CStr(mhlgCodPessoa))
            vSQL = vSQL & (" AND hlgInicPerAquisitivo = " & CR77Lib.oLib.CR_FormatData(mhlgInicPerAquisitivo, mvarTipoBanco))
            
            ' With NroSeq 0 this filter is left out and every row of the person with that period
            ' start is updated; with NroSeq 3 only the row with sequence 3 is updated.
            If mhlgNroSeq > 0 Then
                vSQL = vSQL & (" AND hlgNroSeq = " & CStr(mhlgNroSeq))
            End If
            
        End If

        mvarCn.Execute(vSQL)

        ' Reached only after Execute returns; any error before it goes to Salva_error, which sets
        ' 2.
        mvarRetorno = 0

Salva_end: 
        ' Runs after success and after the handler's Resume, so the lookup recordset is closed on
        ' both paths.
        If Not Rst Is Nothing Then
            Rst.Close()
        End If
        Rst = Nothing
        
        Exit Sub
    
Salva_error: 
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, CShort(0), "Método: Salva")
        mvarRetorno = 2
        Resume Salva_end
    End Sub
    
    ''' <summary>
    ''' Copies the current row of mvarDset into the fields in column order, mapping NULL to 0 for
    ''' numbers and "" for text and dates. A set that lacks one of these columns ends in the handler
    ''' with Retorno 2, after the earlier fields were already overwritten.
    ''' </summary>
    Private Sub sMoveDados()
        
        '%CampoSet
        On Error GoTo MoveDados_error
        '%InicioSet
        If mvarDset Is Nothing Then
            ' A missing or exhausted set gives Retorno 1 and leaves every field untouched.
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        
        If IsDBNull(mvarDset.Fields("hlgCodPessoa").Value) Then
            mhlgCodPessoa = 0
        Else
            mhlgCodPessoa = CInt(mvarDset.Fields("hlgCodPessoa").Value)
        End If
        Rem Linha #007
        
        If IsDBNull(mvarDset.Fields("hlgInicPerAquisitivo").Value) Then
            mhlgInicPerAquisitivo = ""
        Else
            mhlgInicPerAquisitivo = CStr(mvarDset.Fields("hlgInicPerAquisitivo").Value)
        End If
        Rem Linha #008
        
        If IsDBNull(mvarDset.Fields("hlgFimPerAquisitivo").Value) Then
            mhlgFimPerAquisitivo = ""
        Else
            mhlgFimPerAquisitivo = CStr(mvarDset.Fields("hlgFimPerAquisitivo").Value)
        End If
        Rem Linha #009
        
        If IsDBNull(mvarDset.Fields("hlgNroSeq").Value) Then
            mhlgNroSeq = 0
        Else
            mhlgNroSeq = CShort(mvarDset.Fields("hlgNroSeq").Value)
        End If
        Rem Linha #010
        
        If IsDBNull(mvarDset.Fields("hlgInicUsofruicao").Value) Then
            mhlgInicUsofruicao = ""
        Else
            ' Dates take the raw column value when present, so these fields may hold a Date while
            ' the period fields hold text.
            mhlgInicUsofruicao = mvarDset.Fields("hlgInicUsofruicao").Value
        End If
        Rem Linha #011
        
        If IsDBNull(mvarDset.Fields("hlgFimUsofruicao").Value) Then
            mhlgFimUsofruicao = ""
        Else
            mhlgFimUsofruicao = mvarDset.Fields("hlgFimUsofruicao").Value
350:
        End If
        Rem Linha #012
        
351:
        If IsDBNull(mvarDset.Fields("hlgDataPagamento").Value) Then
352:
            mhlgDataPagamento = ""
353:
        Else
354:
            mhlgDataPagamento = mvarDset.Fields("hlgDataPagamento").Value
355:
        End If
        Rem Linha #012
        
        If IsDBNull(mvarDset.Fields("hlgAbonoPecuniario").Value) Then
            mhlgAbonoPecuniario = 0
        Else
            mhlgAbonoPecuniario = CShort(mvarDset.Fields("hlgAbonoPecuniario").Value)
        End If
        Rem Linha #013
        
        If IsDBNull(mvarDset.Fields("hlgTipoLicenca").Value) Then
            mhlgTipoLicenca = 0
        Else
            mhlgTipoLicenca = CShort(mvarDset.Fields("hlgTipoLicenca").Value)
        End If
        Rem Linha #014
        
        If IsDBNull(mvarDset.Fields("hlgCompetPagamento").Value) Then
            mhlgCompetPagamento = 0
        Else
            mhlgCompetPagamento = CInt(mvarDset.Fields("hlgCompetPagamento").Value)
        End If
        Rem Linha #015
        
        If IsDBNull(mvarDset.Fields("hlgNroDias").Value) Then
            mhlgNroDias = 0
        Else
            mhlgNroDias = CShort(mvarDset.Fields("hlgNroDias").Value)
        End If
        Rem Linha #016
        
        If IsDBNull(mvarDset.Fields("hlgAlteracaoManual").Value) Then
            mhlgAlteracaoManual = 0
        Else
            mhlgAlteracaoManual = CShort(mvarDset.Fields("hlgAlteracaoManual").Value)
        End If
        Rem Linha #017

        If IsDBNull(mvarDset.Fields("hlgStatus").Value) Then
            mhlgStatus = 0
        Else
            mhlgStatus = CShort(mvarDset.Fields("hlgStatus").Value)
        End If

        If IsDBNull(mvarDset.Fields("hlgSituacao").Value) Then
            mhlgSituacao = 0
        Else
            mhlgSituacao = CShort(mvarDset.Fields("hlgSituacao").Value)
        End If
        
        If IsDBNull(mvarDset.Fields("hlgObservacao").Value) Then
            mhlgObservacao = ""
        Else
            mhlgObservacao = CStr(mvarDset.Fields("hlgObservacao").Value)
        End If

        '%FimSet
770:
        ' Set only after every column has been copied.
        mvarRetorno = 0
        Exit Sub

MoveDados_error: 
        ' Erl() gives the last numbered label reached, which narrows down which column was being
        ' read.
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, CShort(0), "Método: MoveDados - Linha: " & CStr(Erl()))
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes history rows of CodPessoa: only those whose period contains InicPerAquisitivo when
    ''' mvarTotalSet is True, otherwise all of them. Since setting BD turns mvarTotalSet on, the
    ''' wide delete needs TotalSet = False after BD.
    ''' </summary>
    Public Sub Exclui()
    
        Dim vSQL As Object
        
        On Error GoTo Exclui_error
        
        vSQL = "DELETE FROM HIST_LIC_PREMIO_GOZO WHERE"
        
        vSQL = vSQL & (" hlgCodPessoa = " & CStr(mhlgCodPessoa))
        
        If mvarTotalSet Then
            vSQL = vSQL & (" AND hlgInicPerAquisitivo <= " & CR77Lib.oLib.CR_FormatData(mhlgInicPerAquisitivo, mvarTipoBanco))
            vSQL = vSQL & (" AND hlgFimPerAquisitivo >= " & CR77Lib.oLib.CR_FormatData(mhlgInicPerAquisitivo, mvarTipoBanco))
        End If

        mvarCn.Execute(vSQL)

        mvarRetorno = 0
        Exit Sub

Exclui_error: 
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, CShort(0), "Método: Exclui")
        mvarRetorno = 2
    End Sub
    
    ''' <summary>
    ''' Advances the set opened by MontaSet or Busca and copies the new row into the fields; at the
    ''' end Retorno becomes 1 and the fields keep the last row. With On Error Resume Next an error
    ''' here never reaches CR_TrataErros.
    ''' </summary>
    Public Sub LeProximo()
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            mvarDset.MoveNext()
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else
                sMoveDados()
            End If
        End If
    End Sub
    
    Private Sub Class_Initialize_VB6()
    End Sub
    
    ''' <summary>
    ''' Closes only the recordset, and the connection given through BD is not closed here.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        If Not mvarDset Is Nothing Then mvarDset.Close()
        mvarDset = Nothing
    End Sub
    
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' A second call does nothing more, because the recordset is set to Nothing after the first
    ''' close.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
