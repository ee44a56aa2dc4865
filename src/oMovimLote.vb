Option Strict Off
Option Explicit On

''' <summary>
''' Lotes de movimento (MOVIM_LOTE): a batch of movement entries of one company, competência,
''' payroll and period, with the quantity and total typed for it (QtdeLancamento, TotalLote) and
''' the ones counted from its entries (QtdeCalc, TotalCalc). The entries of a batch carry its code
''' in MOVIMENTO.movIdentProces. Values go into the SQL as parameters.
''' </summary>
Friend Class oMovimLote
    Implements IDisposable
    '--------------------------------------------------------------------------
    ' DataSet dos dados da Classe
    '--------------------------------------------------------------------------
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Recordset of the last MontaSet. MontaSet copies the properties out of it right away, and no
    ''' other method reads it.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    '--------------------------------------------------------------------------
    ' Retorno: 0 - lido / gravado / excluído; 1 - lote não encontrado; 2 - falha;
    '          15 - inclusão de um lote que já existe; 45 - alteração de um lote que não existe
    '--------------------------------------------------------------------------
    Private mvarRetorno As Short
    Private mvarTipoBanco As Short
    '--------------------------------------------------------------------------
    ' Dados de Instancia
    '--------------------------------------------------------------------------
    Private mmvlCodEmpresa As String
    Private mmvlCodLote As String
    Private mmvlDenomLote As String
    ''' <summary>
    ''' The competência is an Integer, so it is bound as an adInteger parameter in every key match.
    ''' </summary>
    Private mmvlDataCompetencia As Integer
    ''' <summary>
    ''' Start of validity, part of the key. It is held as Object so it may be a Date or text; fData
    ''' turns either into a query value. The empty string set by the constructor reaches the query
    ''' as a null parameter.
    ''' </summary>
    Private mmvlDtInicVigencia As Object
    ''' <summary>
    ''' End of validity. Salva passes it through fData, so an empty value takes the null branch of
    ''' fComando.
    ''' </summary>
    Private mmvlDtFimVigencia As Object
    Private mmvlTipoFolha As String
    ''' <summary>
    ''' Secondary payroll type. This field, not TipoFolha, is part of the batch key; TipoFolha is
    ''' only data.
    ''' </summary>
    Private mmvlTipoFolhaSecund As String
    ''' <summary>
    ''' Quantity and total typed for the batch; QtdeCalc and TotalCalc hold the counted ones. This
    ''' class stores all four and compares none of them.
    ''' </summary>
    Private mmvlQtdeLancamento As Integer
    Private mmvlTotalLote As Double
    Private mmvlQtdeCalc As Integer
    Private mmvlTotalCalc As Double

#Region "Propriedades"

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mmvlCodEmpresa
        End Get
        Set(ByVal Value As String)
            mmvlCodEmpresa = Value
        End Set
    End Property

    Public Property CodLote() As String
        Get
            CodLote = mmvlCodLote
        End Get
        Set(ByVal Value As String)
            mmvlCodLote = Value
        End Set
    End Property

    Public Property DenomLote() As String
        Get
            DenomLote = mmvlDenomLote
        End Get
        Set(ByVal Value As String)
            mmvlDenomLote = Value
        End Set
    End Property

    Public Property DataCompetencia() As Integer
        Get
            DataCompetencia = mmvlDataCompetencia
        End Get
        Set(ByVal Value As Integer)
            mmvlDataCompetencia = Value
        End Set
    End Property

    Public Property DtInicVigencia() As Object
        Get
            DtInicVigencia = mmvlDtInicVigencia
        End Get
        Set(ByVal Value As Object)
            mmvlDtInicVigencia = Value
        End Set
    End Property

    Public Property DtFimVigencia() As Object
        Get
            DtFimVigencia = mmvlDtFimVigencia
        End Get
        Set(ByVal Value As Object)
            mmvlDtFimVigencia = Value
        End Set
    End Property

    Public Property TipoFolha() As String
        Get
            TipoFolha = mmvlTipoFolha
        End Get
        Set(ByVal Value As String)
            mmvlTipoFolha = Value
        End Set
    End Property

    Public Property TipoFolhaSecund() As String
        Get
            TipoFolhaSecund = mmvlTipoFolhaSecund
        End Get
        Set(ByVal Value As String)
            mmvlTipoFolhaSecund = Value
        End Set
    End Property

    Public Property QtdeLancamento() As Integer
        Get
            QtdeLancamento = mmvlQtdeLancamento
        End Get
        Set(ByVal Value As Integer)
            mmvlQtdeLancamento = Value
        End Set
    End Property

    Public Property TotalLote() As Double
        Get
            TotalLote = mmvlTotalLote
        End Get
        Set(ByVal Value As Double)
            mmvlTotalLote = Value
        End Set
    End Property

    Public Property QtdeCalc() As Integer
        Get
            QtdeCalc = mmvlQtdeCalc
        End Get
        Set(ByVal Value As Integer)
            mmvlQtdeCalc = Value
        End Set
    End Property

    Public Property TotalCalc() As Double
        Get
            TotalCalc = mmvlTotalCalc
        End Get
        Set(ByVal Value As Double)
            mmvlTotalCalc = Value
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
    ''' Reads the batch of the key (company, competência, payroll, start of validity, code) into
    ''' the properties. Retorno: 0 found, 1 not found, 2 failure.
    ''' </summary>
    Public Sub MontaSet()
        On Error GoTo Err_MontaSet
        Dim strSql As String

        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oMovimLote - Método: MontaSet", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If

        mvarDset = Nothing
        ' The key values passed next must follow the marker order of fChave: company, competência,
        ' secondary payroll, start of validity, code.
        strSql = "SELECT * FROM MOVIM_LOTE" & fChave()
        mvarDset = fComando(strSql, "" & mmvlCodEmpresa, mmvlDataCompetencia, "" & mmvlTipoFolhaSecund, _
                            fData(mmvlDtInicVigencia), "" & mmvlCodLote).Execute()
        ' When no batch matches, Retorno is 1 and every property stays as the caller set it.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        ' The row overwrites every property, key included, so the key read back is the database's
        ' own. Only the two payroll type columns are trimmed.
        With mvarDset
            mmvlCodEmpresa = "" & .Fields("mvlCodEmpresa").Value
            mmvlCodLote = "" & .Fields("mvlCodLote").Value
            mmvlDenomLote = "" & .Fields("mvlDenomLote").Value
            mmvlDataCompetencia = fInteiro(.Fields("mvlDataCompetencia").Value)
            mmvlDtInicVigencia = fLeDataValor(.Fields("mvlDtInicVigencia").Value)
            mmvlDtFimVigencia = fLeDataValor(.Fields("mvlDtFimVigencia").Value)
            mmvlTipoFolha = Trim("" & .Fields("mvlTipoFolha").Value)
            mmvlTipoFolhaSecund = Trim("" & .Fields("mvlTipoFolhaSecund").Value)
            mmvlQtdeLancamento = fInteiro(.Fields("mvlQtdeLancamento").Value)
            mmvlTotalLote = fDouble(.Fields("mvlTotalLote").Value)
            mmvlQtdeCalc = fInteiro(.Fields("mvlQtdeCalc").Value)
            mmvlTotalCalc = fDouble(.Fields("mvlTotalCalc").Value)
        End With
        mvarRetorno = 0
        Exit Sub

Err_MontaSet:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oMovimLote - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' pModo 1 inserts a new batch (Retorno 15 when the key exists); any other value updates the
    ''' batch of the key (Retorno 45 when it does not exist). The caller shows those messages.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        On Error GoTo Err_Salva
        Dim strSql As String
        Dim rs As ADODB.Recordset
        Dim bExiste As Boolean

        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oMovimLote - Método: Salva", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If

        ' Counting the rows with this key before any write decides the outcome, so the insert or
        ' update runs only once existence is known.
        rs = fComando("SELECT COUNT(*) AS C FROM MOVIM_LOTE" & fChave(), "" & mmvlCodEmpresa, mmvlDataCompetencia, _
                      "" & mmvlTipoFolhaSecund, fData(mmvlDtInicVigencia), "" & mmvlCodLote).Execute()
        bExiste = CInt(rs.Fields("C").Value) > 0
        rs.Close()

        ' Example: pModo 1 with a key already present returns 15 and writes nothing; pModo 2 with
        ' an absent key returns 45.
        If pModo = 1 Then
            If bExiste Then
                mvarRetorno = 15
                Exit Sub
            End If
            ' The INSERT lists the seven data columns first and the five key columns last, in
            ' fChave order. That lets one parameter list serve both the INSERT and the UPDATE.
            strSql = "INSERT INTO MOVIM_LOTE (mvlDenomLote, mvlDtFimVigencia, mvlTipoFolha, mvlQtdeLancamento,"
            strSql = strSql & " mvlTotalLote, mvlQtdeCalc, mvlTotalCalc, mvlCodEmpresa, mvlDataCompetencia,"
            strSql = strSql & " mvlTipoFolhaSecund, mvlDtInicVigencia, mvlCodLote) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
        Else
            If Not bExiste Then
                mvarRetorno = 45
                Exit Sub
            End If
            ' The UPDATE sets only the data columns and matches on fChave, so the key of a batch
            ' cannot be changed here.
            strSql = "UPDATE MOVIM_LOTE SET mvlDenomLote = ?, mvlDtFimVigencia = ?, mvlTipoFolha = ?, mvlQtdeLancamento = ?,"
            strSql = strSql & " mvlTotalLote = ?, mvlQtdeCalc = ?, mvlTotalCalc = ?" & fChave()
        End If

        ' Twelve values: seven data values matching the SET columns or the first INSERT columns,
        ' then five key values matching fChave or the last INSERT columns.
        fComando(strSql, "" & mmvlDenomLote, fData(mmvlDtFimVigencia), "" & mmvlTipoFolha, mmvlQtdeLancamento, _
                 mmvlTotalLote, mmvlQtdeCalc, mmvlTotalCalc, "" & mmvlCodEmpresa, mmvlDataCompetencia, _
                 "" & mmvlTipoFolhaSecund, fData(mmvlDtInicVigencia), "" & mmvlCodLote).Execute()
        mvarRetorno = 0
        Exit Sub

Err_Salva:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oMovimLote - Método: Salva")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes the batch of the key together with its entries (MOVIMENTO rows of the same
    ''' company, competência, payroll and period whose movIdentProces is the batch code), in one
    ''' transaction. Retorno: 0 deleted, 1 no such batch, 2 failure.
    ''' </summary>
    Public Sub Exclui()
        On Error GoTo Err_Exclui
        Dim strSql As String
        Dim vAfetados As Object = Nothing
        Dim bTrans As Boolean = False

        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oMovimLote - Método: Exclui", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If

        ' Both deletes run in one transaction, so entries and batch go together or, on failure,
        ' neither does.
        mvarCn.BeginTrans()
        bTrans = True

        ' Entries are deleted first. They are matched on the batch key fields, with the batch code
        ' compared to movIdentProces.
        strSql = "DELETE FROM MOVIMENTO WHERE movCodEmpresa = ? AND movDataCompetencia = ? AND movTipoFolhaSecund = ?"
        strSql = strSql & " AND movDtInicVigencial = ? AND movIdentProces = ?"
        fComando(strSql, "" & mmvlCodEmpresa, mmvlDataCompetencia, "" & mmvlTipoFolhaSecund, _
                 fData(mmvlDtInicVigencia), "" & mmvlCodLote).Execute()

        ' Execute fills vAfetados with the number of batch rows deleted, which decides Retorno
        ' below.
        fComando("DELETE FROM MOVIM_LOTE" & fChave(), "" & mmvlCodEmpresa, mmvlDataCompetencia, _
                 "" & mmvlTipoFolhaSecund, fData(mmvlDtInicVigencia), "" & mmvlCodLote).Execute(vAfetados)

        mvarCn.CommitTrans()
        bTrans = False
        ' Retorno 1 means no batch row matched. Entries matching the key are still deleted and
        ' committed in that case.
        mvarRetorno = If(CInt(vAfetados) > 0, 0S, 1S)
        Exit Sub

Err_Exclui:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oMovimLote - Método: Exclui")
        mvarRetorno = 2
        ' Rollback runs only when the transaction has begun and is not yet committed. bTrans is
        ' cleared right after CommitTrans, so a later error cannot roll back committed work.
        ' Errors during the rollback are ignored so the handler does not run again.
        If bTrans Then
            On Error Resume Next
            mvarCn.RollbackTrans()
        End If
    End Sub

    '------------------------------------------------------------------------------
    ' Chave do lote: empresa, competência, folha, início de vigência, código
    '------------------------------------------------------------------------------
    Private Function fChave() As String
        ' These five markers are shared by MontaSet, Salva and Exclui, and every caller passes the
        ' key values in this order.
        fChave = " WHERE mvlCodEmpresa = ? AND mvlDataCompetencia = ? AND mvlTipoFolhaSecund = ?" & _
                 " AND mvlDtInicVigencia = ? AND mvlCodLote = ?"
    End Function

    '------------------------------------------------------------------------------
    ' Comando com marcadores ? preenchidos, na ordem, pelos valores dados
    '------------------------------------------------------------------------------
    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim oCmd As New ADODB.Command
        Dim vValor As Object
        oCmd.ActiveConnection = mvarCn
        oCmd.CommandText = pSql
        For Each vValor In pValores
            ' Nothing or DBNull goes as a varchar of size 1 with no value.
            If vValor Is Nothing OrElse IsDBNull(vValor) Then
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, Nothing))
            ElseIf TypeOf vValor Is Short OrElse TypeOf vValor Is Integer OrElse TypeOf vValor Is Byte Then
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(vValor)))
            Else
                ' Any other value, including the Double totals and the Date from fData, goes as
                ' adVarChar sized to the length of its text form, at least 1.
                oCmd.Parameters.Append(oCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(vValor)), 1), vValor))
            End If
        Next
        fComando = oCmd
    End Function

    '------------------------------------------------------------------------------
    ' Data de uma propriedade (Date ou texto dd/mm/aaaa) para parâmetro; vazio = NULL
    '------------------------------------------------------------------------------
    Private Function fData(ByVal pValor As Object) As Object
        Dim dData As Date
        Dim sTexto As String
        ' Empty input returns Nothing, which fComando turns into a null parameter.
        fData = Nothing
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Exit Function
        ' A Date value loses its time part.
        If TypeOf pValor Is Date Then
            fData = CDate(pValor).Date
            Exit Function
        End If
        sTexto = Trim(CStr(pValor))
        ' Text with no digit, such as an empty string, counts as no date and returns Nothing
        ' instead of raising.
        If Not sTexto Like "*#*" Then Exit Function
        ' The exact formats are tried first with the invariant culture. Only if all of them fail
        ' is a general parse with the pt-BR culture attempted, so day-first text is read day
        ' first.
        If Date.TryParseExact(sTexto, New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}, _
                              Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dData) _
           OrElse Date.TryParse(sTexto, Globalization.CultureInfo.GetCultureInfo("pt-BR"), Globalization.DateTimeStyles.None, dData) Then
            fData = dData.Date
        Else
            ' Text with digits that no format accepts raises error 13. That sends the calling
            ' method to its error handler, which sets Retorno 2.
            Err.Raise(13, "oMovimLote", "Data inválida: " & sTexto)
        End If
    End Function

    ''' <summary>
    ''' Null columns read as zero totals.
    ''' </summary>
    Private Function fDouble(ByVal pValor As Object) As Double
        If IsDBNull(pValor) OrElse pValor Is Nothing Then
            fDouble = 0
        Else
            fDouble = CDbl(pValor)
        End If
    End Function

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mvarTipoBanco = -1
        mmvlCodEmpresa = ""
        mmvlCodLote = ""
        mmvlDenomLote = ""
        ' Both validity dates start as empty strings, which fData turns into null parameters.
        mmvlDtInicVigencia = ""
        mmvlDtFimVigencia = ""
        mmvlTipoFolha = ""
        mmvlTipoFolhaSecund = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mvarDset = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
