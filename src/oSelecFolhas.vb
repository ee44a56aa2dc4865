Option Strict Off
Option Explicit On

''' <summary>
''' Seleções de folha (PARAMCALC): one row per company, payroll code, competência, start of
''' validity, characteristic (normal, complementar…) and validity, with its end and payment dates,
''' the appropriated payroll, the closed flag (first character of pclReserva = "1") and the
''' eSocial data of up to three consolidated payrolls. Values go into the SQL as parameters.
''' </summary>
Friend Class oSelecFolhas
    Implements IDisposable
    '--------------------------------------------------------------------------
    ' DataSet dos dados da Classe
    '--------------------------------------------------------------------------
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Cursor opened by MontaSet and walked by LeProximo; sMoveDados copies its current row into
    ''' the fields below, and FechaSet closes it before each new query and on Dispose.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    '--------------------------------------------------------------------------
    ' Retorno: 0 - registro lido / gravado; 1 - nenhum registro (ou fim do set);
    '          2 - falha; 15 - Salva2 de uma seleção que já existe
    '--------------------------------------------------------------------------
    Private mvarRetorno As Short
    ''' <summary>
    ''' Chooses the query shape in MontaSet: False filters by the full key for one selection, True
    ''' lists by company, payroll, validity and competência. It starts True in New.
    ''' </summary>
    Private mvarTotalSet As Boolean
    Private mvarTipoBanco As Short
    '--------------------------------------------------------------------------
    ' Dados de Instancia
    '--------------------------------------------------------------------------
    Private mpclCodEmpresa As String
    ''' <summary>
    ''' Fallback company for Salva2 only, used when CodEmpresa trims to empty; MontaSet and Exclui
    ''' always bind CodEmpresa.
    ''' </summary>
    Private mvarCodEmpresaLocal As String
    Private mpclCodFolha As String
    Private mpclCodFolhaAprop As String
    ''' <summary>
    ''' Filled by sMoveDados from the joined TIPOFOLHA row minus one. Because the join is a LEFT
    ''' JOIN, a selection whose payroll code has no TIPOFOLHA row reads NULL, fCurto turns that into
    ''' 0 and the property gives -1.
    ''' </summary>
    Private mtflTipoFolha As Short
    Private mpclDataCompetencia As Integer
    ''' <summary>
    ''' The date fields are Object so they can hold a Date read from the database, a typed text or
    ''' the "" set in New; fData turns each form into a Date or into Nothing, which goes to the
    ''' database as NULL.
    ''' </summary>
    Private mpclDataCompetComplem As Object
    Private mpclDtInicVigencia As Object
    Private mpclDtFimVigencia As Object
    Private mpclDataPagto As Object
    Private mpclCaracFolha As Short
    Private mpclValidFolha As Short
    ''' <summary>
    ''' Raw pclReserva text; only its first character has a meaning in this class, and Salva2
    ''' carries the rest through unchanged.
    ''' </summary>
    Private mpclReserva As String
    ''' <summary>
    ''' Mirror of that first character: sMoveDados sets it from Reserva, and Salva2 writes it back
    ''' into Reserva before the insert.
    ''' </summary>
    Private mvarFolhaFechada As Boolean
    ''' <summary>
    ''' Read only by Exclui: when True the MOVIMENTO delete is skipped and only the PARAMCALC row
    ''' goes. It stays False unless set.
    ''' </summary>
    Private mvarNaoPodeExclMovim As Boolean
    ''' <summary>
    ''' Only the value 1 narrows the list to one competência; 0 or any other value gives the "&gt;="
    ''' listing.
    ''' </summary>
    Private mvarSetParcial As Short
    '--------------------------------------------------------------------------
    ' eSocial: dados de cada folha consolidada (0 = sem sufixo, 1, 2)
    '--------------------------------------------------------------------------
    Private Structure TD_ESFolhaCons
        Dim CodFolhaCons As String
        Dim DataCompetenciaCons As Integer
        Dim InicVigenciaCons As String
        Dim CaracFolhaCons As Short
        Dim ValidFolhaCons As Short
        Dim TpAcordo As Short
        Dim DtAcordo As String
        Dim compAcConv As String
        Dim DtEfAcConv As String
        Dim DscAcConv As String
        Dim remunSuc As Short
        Dim SindAcordo As String
        Dim NrLei As String
        Dim DtLei As String
        Dim DtEfLei As String
    End Structure
    ''' <summary>
    ''' Three elements, index 0 to 2, matched to the column suffixes "", "1" and "2" in both Salva2
    ''' and sMoveDados.
    ''' </summary>
    Private mES(2) As TD_ESFolhaCons

#Region "Propriedades"

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mpclCodEmpresa
        End Get
        Set(ByVal Value As String)
            mpclCodEmpresa = Value
        End Set
    End Property

    ''' <summary>Company written by Salva2 when CodEmpresa is blank.</summary>
    Public Property CodEmpresaLocal() As String
        Get
            CodEmpresaLocal = mvarCodEmpresaLocal
        End Get
        Set(ByVal Value As String)
            mvarCodEmpresaLocal = Value
        End Set
    End Property

    ''' <summary>
    ''' Part of the selection key; also the value matched against movTipoFolhaSecund by Exclui and
    ''' joined to tflCodFolha in MontaSet.
    ''' </summary>
    Public Property CodFolha() As String
        Get
            CodFolha = mpclCodFolha
        End Get
        Set(ByVal Value As String)
            mpclCodFolha = Value
        End Set
    End Property

    ''' <summary>
    ''' sMoveDados trims this value on read, while CodEmpresa and CodFolha are kept as stored.
    ''' </summary>
    Public Property CodFolhaAprop() As String
        Get
            CodFolhaAprop = mpclCodFolhaAprop
        End Get
        Set(ByVal Value As String)
            mpclCodFolhaAprop = Value
        End Set
    End Property

    ''' <summary>
    ''' The payroll's type counted from 0 (tflTipoFolha - 1: 0 = normal), as the forms add 1 to
    ''' it to get the type CR_fGetTipoFolha gives.
    ''' </summary>
    Public ReadOnly Property TipoFolha() As Short
        Get
            TipoFolha = mtflTipoFolha
        End Get
    End Property

    ''' <summary>
    ''' Competência of the selection: an exact key value when TotalSet is False, and the
    ''' equal-or-lower bound of the listing when it is True.
    ''' </summary>
    Public Property DataCompetencia() As Integer
        Get
            DataCompetencia = mpclDataCompetencia
        End Get
        Set(ByVal Value As Integer)
            mpclDataCompetencia = Value
        End Set
    End Property

    ''' <summary>Start of validity of the normal payroll that a complementary one completes.</summary>
    Public Property DataCompetComplem() As Object
        Get
            DataCompetComplem = mpclDataCompetComplem
        End Get
        Set(ByVal Value As Object)
            mpclDataCompetComplem = Value
        End Set
    End Property

    ''' <summary>
    ''' Part of the key. Accepts a Date or text such as dd/MM/yyyy; blank or digit-free text becomes
    ''' NULL in the query, and text with digits that no format accepts raises error 13 and ends the
    ''' calling method with Retorno 2.
    ''' </summary>
    Public Property DtInicVigencia() As Object
        Get
            DtInicVigencia = mpclDtInicVigencia
        End Get
        Set(ByVal Value As Object)
            mpclDtInicVigencia = Value
        End Set
    End Property

    ''' <summary>
    ''' Written by Salva2 and used by Exclui as the upper bound on movDtFimVigencia; when it
    ''' converts to Nothing that bound is left out of the delete.
    ''' </summary>
    Public Property DtFimVigencia() As Object
        Get
            DtFimVigencia = mpclDtFimVigencia
        End Get
        Set(ByVal Value As Object)
            mpclDtFimVigencia = Value
        End Set
    End Property

    Public Property DataPagto() As Object
        Get
            DataPagto = mpclDataPagto
        End Get
        Set(ByVal Value As Object)
            mpclDataPagto = Value
        End Set
    End Property

    ''' <summary>
    ''' Key part together with ValidFolha; ValidFolha also filters the listing when TotalSet is
    ''' True, CaracFolha only orders it.
    ''' </summary>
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

    ''' <summary>
    ''' pclReserva. Its first character is the closed flag. After a MontaSet that finds nothing it
    ''' holds the query and its values, which the callers show in their message.
    ''' </summary>
    Public Property Reserva() As String
        Get
            Reserva = mpclReserva
        End Get
        Set(ByVal Value As String)
            mpclReserva = Value
        End Set
    End Property

    ''' <summary>
    ''' Only Salva2 reads this: True writes "1" as the first character of pclReserva, False turns a
    ''' leading "1" into "0".
    ''' </summary>
    Public Property FolhaFechada() As Boolean
        Get
            FolhaFechada = mvarFolhaFechada
        End Get
        Set(ByVal Value As Boolean)
            mvarFolhaFechada = Value
        End Set
    End Property

    ''' <summary>True keeps the movement entries of the payroll when Exclui removes it.</summary>
    Public WriteOnly Property NaoPodeExclMovim() As Boolean
        Set(ByVal Value As Boolean)
            mvarNaoPodeExclMovim = Value
        End Set
    End Property

    ''' <summary>With TotalSet: 1 lists only DataCompetencia, 0 also every later competência.</summary>
    Public WriteOnly Property SetParcial() As Short
        Set(ByVal Value As Short)
            mvarSetParcial = Value
        End Set
    End Property

    ''' <summary>
    ''' The unsuffixed ES properties address mES(0), those ending in 1 address mES(1) and those
    ''' ending in 2 address mES(2); each Get and Set pair reaches one member of one element.
    ''' </summary>
    Public Property ESCodFolhaCons() As String
        Get
            Return mES(0).CodFolhaCons
        End Get
        Set(ByVal Value As String)
            mES(0).CodFolhaCons = Value
        End Set
    End Property
    Public Property ESCodFolhaCons1() As String
        Get
            Return mES(1).CodFolhaCons
        End Get
        Set(ByVal Value As String)
            mES(1).CodFolhaCons = Value
        End Set
    End Property
    Public Property ESCodFolhaCons2() As String
        Get
            Return mES(2).CodFolhaCons
        End Get
        Set(ByVal Value As String)
            mES(2).CodFolhaCons = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored and sent as an integer parameter; it reads 0 when the column is NULL.
    ''' </summary>
    Public Property ESDataCompetenciaCons() As Integer
        Get
            Return mES(0).DataCompetenciaCons
        End Get
        Set(ByVal Value As Integer)
            mES(0).DataCompetenciaCons = Value
        End Set
    End Property
    Public Property ESDataCompetenciaCons1() As Integer
        Get
            Return mES(1).DataCompetenciaCons
        End Get
        Set(ByVal Value As Integer)
            mES(1).DataCompetenciaCons = Value
        End Set
    End Property
    Public Property ESDataCompetenciaCons2() As Integer
        Get
            Return mES(2).DataCompetenciaCons
        End Get
        Set(ByVal Value As Integer)
            mES(2).DataCompetenciaCons = Value
        End Set
    End Property

    ''' <summary>
    ''' Text date; Salva2 passes it through fData, so a value with digits must parse as a date or
    ''' the insert stops with Retorno 2.
    ''' </summary>
    Public Property ESInicVigenciaCons() As String
        Get
            Return mES(0).InicVigenciaCons
        End Get
        Set(ByVal Value As String)
            mES(0).InicVigenciaCons = Value
        End Set
    End Property
    Public Property ESInicVigenciaCons1() As String
        Get
            Return mES(1).InicVigenciaCons
        End Get
        Set(ByVal Value As String)
            mES(1).InicVigenciaCons = Value
        End Set
    End Property
    Public Property ESInicVigenciaCons2() As String
        Get
            Return mES(2).InicVigenciaCons
        End Get
        Set(ByVal Value As String)
            mES(2).InicVigenciaCons = Value
        End Set
    End Property

    Public Property ESCaracFolhaCons() As Short
        Get
            Return mES(0).CaracFolhaCons
        End Get
        Set(ByVal Value As Short)
            mES(0).CaracFolhaCons = Value
        End Set
    End Property
    Public Property ESCaracFolhaCons1() As Short
        Get
            Return mES(1).CaracFolhaCons
        End Get
        Set(ByVal Value As Short)
            mES(1).CaracFolhaCons = Value
        End Set
    End Property
    Public Property ESCaracFolhaCons2() As Short
        Get
            Return mES(2).CaracFolhaCons
        End Get
        Set(ByVal Value As Short)
            mES(2).CaracFolhaCons = Value
        End Set
    End Property

    Public Property ESValidFolhaCons() As Short
        Get
            Return mES(0).ValidFolhaCons
        End Get
        Set(ByVal Value As Short)
            mES(0).ValidFolhaCons = Value
        End Set
    End Property
    Public Property ESValidFolhaCons1() As Short
        Get
            Return mES(1).ValidFolhaCons
        End Get
        Set(ByVal Value As Short)
            mES(1).ValidFolhaCons = Value
        End Set
    End Property
    Public Property ESValidFolhaCons2() As Short
        Get
            Return mES(2).ValidFolhaCons
        End Get
        Set(ByVal Value As Short)
            mES(2).ValidFolhaCons = Value
        End Set
    End Property

    Public Property ESTpAcordo() As Short
        Get
            Return mES(0).TpAcordo
        End Get
        Set(ByVal Value As Short)
            mES(0).TpAcordo = Value
        End Set
    End Property
    Public Property ESTpAcordo1() As Short
        Get
            Return mES(1).TpAcordo
        End Get
        Set(ByVal Value As Short)
            mES(1).TpAcordo = Value
        End Set
    End Property
    Public Property ESTpAcordo2() As Short
        Get
            Return mES(2).TpAcordo
        End Get
        Set(ByVal Value As Short)
            mES(2).TpAcordo = Value
        End Set
    End Property

    Public Property ESDtAcordo() As String
        Get
            Return mES(0).DtAcordo
        End Get
        Set(ByVal Value As String)
            mES(0).DtAcordo = Value
        End Set
    End Property
    Public Property ESDtAcordo1() As String
        Get
            Return mES(1).DtAcordo
        End Get
        Set(ByVal Value As String)
            mES(1).DtAcordo = Value
        End Set
    End Property
    Public Property ESDtAcordo2() As String
        Get
            Return mES(2).DtAcordo
        End Get
        Set(ByVal Value As String)
            mES(2).DtAcordo = Value
        End Set
    End Property

    Public Property EScompAcConv() As String
        Get
            Return mES(0).compAcConv
        End Get
        Set(ByVal Value As String)
            mES(0).compAcConv = Value
        End Set
    End Property
    Public Property EScompAcConv1() As String
        Get
            Return mES(1).compAcConv
        End Get
        Set(ByVal Value As String)
            mES(1).compAcConv = Value
        End Set
    End Property
    Public Property EScompAcConv2() As String
        Get
            Return mES(2).compAcConv
        End Get
        Set(ByVal Value As String)
            mES(2).compAcConv = Value
        End Set
    End Property

    Public Property ESDtEfAcConv() As String
        Get
            Return mES(0).DtEfAcConv
        End Get
        Set(ByVal Value As String)
            mES(0).DtEfAcConv = Value
        End Set
    End Property
    Public Property ESDtEfAcConv1() As String
        Get
            Return mES(1).DtEfAcConv
        End Get
        Set(ByVal Value As String)
            mES(1).DtEfAcConv = Value
        End Set
    End Property
    Public Property ESDtEfAcConv2() As String
        Get
            Return mES(2).DtEfAcConv
        End Get
        Set(ByVal Value As String)
            mES(2).DtEfAcConv = Value
        End Set
    End Property

    Public Property ESDscAcConv() As String
        Get
            Return mES(0).DscAcConv
        End Get
        Set(ByVal Value As String)
            mES(0).DscAcConv = Value
        End Set
    End Property
    Public Property ESDscAcConv1() As String
        Get
            Return mES(1).DscAcConv
        End Get
        Set(ByVal Value As String)
            mES(1).DscAcConv = Value
        End Set
    End Property
    Public Property ESDscAcConv2() As String
        Get
            Return mES(2).DscAcConv
        End Get
        Set(ByVal Value As String)
            mES(2).DscAcConv = Value
        End Set
    End Property

    Public Property ESremunSuc() As Short
        Get
            Return mES(0).remunSuc
        End Get
        Set(ByVal Value As Short)
            mES(0).remunSuc = Value
        End Set
    End Property
    Public Property ESremunSuc1() As Short
        Get
            Return mES(1).remunSuc
        End Get
        Set(ByVal Value As Short)
            mES(1).remunSuc = Value
        End Set
    End Property
    Public Property ESremunSuc2() As Short
        Get
            Return mES(2).remunSuc
        End Get
        Set(ByVal Value As Short)
            mES(2).remunSuc = Value
        End Set
    End Property

    Public Property ESSindAcordo() As String
        Get
            Return mES(0).SindAcordo
        End Get
        Set(ByVal Value As String)
            mES(0).SindAcordo = Value
        End Set
    End Property
    Public Property ESSindAcordo1() As String
        Get
            Return mES(1).SindAcordo
        End Get
        Set(ByVal Value As String)
            mES(1).SindAcordo = Value
        End Set
    End Property
    Public Property ESSindAcordo2() As String
        Get
            Return mES(2).SindAcordo
        End Get
        Set(ByVal Value As String)
            mES(2).SindAcordo = Value
        End Set
    End Property

    Public Property ESNrLei() As String
        Get
            Return mES(0).NrLei
        End Get
        Set(ByVal Value As String)
            mES(0).NrLei = Value
        End Set
    End Property
    Public Property ESNrLei1() As String
        Get
            Return mES(1).NrLei
        End Get
        Set(ByVal Value As String)
            mES(1).NrLei = Value
        End Set
    End Property
    Public Property ESNrLei2() As String
        Get
            Return mES(2).NrLei
        End Get
        Set(ByVal Value As String)
            mES(2).NrLei = Value
        End Set
    End Property

    Public Property ESDtLei() As String
        Get
            Return mES(0).DtLei
        End Get
        Set(ByVal Value As String)
            mES(0).DtLei = Value
        End Set
    End Property
    Public Property ESDtLei1() As String
        Get
            Return mES(1).DtLei
        End Get
        Set(ByVal Value As String)
            mES(1).DtLei = Value
        End Set
    End Property
    Public Property ESDtLei2() As String
        Get
            Return mES(2).DtLei
        End Get
        Set(ByVal Value As String)
            mES(2).DtLei = Value
        End Set
    End Property

    Public Property ESDtEfLei() As String
        Get
            Return mES(0).DtEfLei
        End Get
        Set(ByVal Value As String)
            mES(0).DtEfLei = Value
        End Set
    End Property
    Public Property ESDtEfLei1() As String
        Get
            Return mES(1).DtEfLei
        End Get
        Set(ByVal Value As String)
            mES(1).DtEfLei = Value
        End Set
    End Property
    Public Property ESDtEfLei2() As String
        Get
            Return mES(2).DtEfLei
        End Get
        Set(ByVal Value As String)
            mES(2).DtEfLei = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vnData As ADODB.Connection)
            mvarCn = vnData
            ' As in the other o-classes, giving the connection turns TotalSet on; a caller that
            ' wants one selection sets TotalSet = False afterwards.
            mvarTotalSet = True
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>True lists the selections of a payroll code; False reads one selection.</summary>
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

#End Region

    ''' <summary>
    ''' Opens the selections and loads the first one. pEmpTpFolha is the company whose TIPOFOLHA
    ''' gives TipoFolha. With TotalSet False the key (company, payroll, competência, start,
    ''' characteristic, validity) reads one selection; with TotalSet True every selection of the
    ''' company and payroll with that validity is listed, of DataCompetencia only (SetParcial 1) or
    ''' from it on (SetParcial 0). Retorno: 0 row loaded, 1 nothing found, 2 failure.
    ''' </summary>
    Public Sub MontaSet(ByVal pEmpTpFolha As String)
        On Error GoTo Err_MontaSet
        Dim strSql As String = ""
        Dim oCmd As ADODB.Command

        ' Without a connection the error is reported through CR_ExibeErros and the method ends
        ' before any query is built.
        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oSelecFolhas - Método: MontaSet", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If

        ' Closing the previous cursor first means a failed query leaves no earlier set for
        ' LeProximo to walk.
        Call FechaSet()

        strSql = "SELECT P.*, T.tflTipoFolha FROM PARAMCALC P"
        ' The TIPOFOLHA company comes from pEmpTpFolha, not CodEmpresa, so one company's payroll
        ' types can describe another company's selections; this ? is the first in the text and so
        ' takes the first value.
        strSql = strSql & " LEFT JOIN TIPOFOLHA T ON T.tflCodEmpresa = ? AND T.tflCodFolha = P.pclCodFolha"
        strSql = strSql & " WHERE P.pclCodEmpresa = ? AND P.pclCodFolha = ? AND P.pclValidFolha = ?"
        ' Values are bound by position, so the order given to fComando follows the order of the ?
        ' marks: join company, then company, payroll and validity, then the extra filters.
        If Not mvarTotalSet Then
            strSql = strSql & " AND P.pclDataCompetencia = ?"
            strSql = strSql & " AND P.pclDtInicVigencia = ?"
            strSql = strSql & " AND P.pclCaracFolha = ?"
            ' Seven values for seven marks; a blank DtInicVigencia is sent as NULL through fData.
            oCmd = fComando(strSql, "" & pEmpTpFolha, "" & mpclCodEmpresa, "" & mpclCodFolha, mpclValidFolha, _
                            mpclDataCompetencia, fData(mpclDtInicVigencia), mpclCaracFolha)
        Else
            ' With SetParcial 1 only rows equal to DataCompetencia come back; otherwise every row
            ' with that competência or a later one, sorted by competência, start and
            ' characteristic.
            If mvarSetParcial = 1 Then
                strSql = strSql & " AND P.pclDataCompetencia = ?"
            Else
                strSql = strSql & " AND P.pclDataCompetencia >= ?"
            End If
            strSql = strSql & " ORDER BY P.pclDataCompetencia, P.pclDtInicVigencia, P.pclCaracFolha"
            ' Five values here: the start date and characteristic filters of the single-read mode
            ' are not part of the listing.
            oCmd = fComando(strSql, "" & pEmpTpFolha, "" & mpclCodEmpresa, "" & mpclCodFolha, mpclValidFolha, mpclDataCompetencia)
        End If

        mvarDset = oCmd.Execute()

        ' Reserva is overwritten with the query text plus the values in brackets, in the same
        ' order the single-read mode binds them; FolhaFechada keeps its previous value.
        If mvarDset.EOF Then
            ' The callers print Reserva after "Sql:" when the payroll is not found.
            mpclReserva = strSql & " [" & pEmpTpFolha & "; " & mpclCodEmpresa & "; " & mpclCodFolha & "; " & _
                          mpclValidFolha & "; " & mpclDataCompetencia & "; " & CStr(mpclDtInicVigencia) & "; " & mpclCaracFolha & "]"
            mvarRetorno = 1
            Exit Sub
        End If

        ' On success the first row is copied into the properties, and sMoveDados sets Retorno to
        ' 0.
        sMoveDados()
        Exit Sub

Err_MontaSet:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecFolhas - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>Loads the next selection; Retorno 1 at the end.</summary>
    Public Sub LeProximo()
        ' Errors are ignored here: a call after the end makes MoveNext fail, the cursor still
        ' reports EOF, and Retorno comes out 1.
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            ' sMoveDados overwrites every property, key values included, so after walking a list
            ' the properties describe the last row read.
            sMoveDados()
        End If
    End Sub

    ''' <summary>Closes the set opened by MontaSet.</summary>
    Public Sub FechaSet()
        ' Works with no set open or an already closed one: the State check skips Close, and any
        ' error is ignored.
        On Error Resume Next
        If Not mvarDset Is Nothing Then
            If mvarDset.State <> ADODB.ObjectStateEnum.adStateClosed Then mvarDset.Close()
        End If
        ' Dropping the reference makes LeProximo return 1 until the next MontaSet.
        mvarDset = Nothing
    End Sub

    ''' <summary>
    ''' Writes a new selection with every property (the company is CodEmpresa, or CodEmpresaLocal
    ''' when CodEmpresa is blank). The closed flag goes into the first character of pclReserva.
    ''' A selection with the same key is not written again: Retorno 15.
    ''' </summary>
    Public Sub Salva2()
        On Error GoTo Err_Salva
        Dim strSql As String = ""
        Dim sEmpresa As String
        Dim sReserva As String
        Dim rs As ADODB.Recordset
        Dim i As Short
        Dim sSufixo As String
        Dim sColunas As String = ""
        Dim sMarcas As String = ""
        Dim oCmd As ADODB.Command

        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oSelecFolhas - Método: Salva2", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If

        ' The company written and checked is CodEmpresa trimmed, or CodEmpresaLocal trimmed when
        ' that is empty.
        sEmpresa = Trim("" & mpclCodEmpresa)
        If sEmpresa = "" Then sEmpresa = Trim("" & mvarCodEmpresaLocal)

        ' Duplicate check on the same six key columns the insert writes; a hit ends with Retorno
        ' 15 and writes nothing.
        strSql = "SELECT COUNT(*) AS C FROM PARAMCALC WHERE pclCodEmpresa = ? AND pclCodFolha = ?"
        strSql = strSql & " AND pclDataCompetencia = ? AND pclDtInicVigencia = ? AND pclCaracFolha = ? AND pclValidFolha = ?"
        ' The start date goes through fData, so Date and text inputs reach the query in the same
        ' form; a blank start is sent as NULL.
        rs = fComando(strSql, sEmpresa, "" & mpclCodFolha, mpclDataCompetencia, fData(mpclDtInicVigencia), mpclCaracFolha, mpclValidFolha).Execute()
        If CInt(rs.Fields("C").Value) > 0 Then
            mvarRetorno = 15
            Exit Sub
        End If

        ' First character: closed flag; the rest of Reserva is kept.
        sReserva = "" & mpclReserva
        ' Examples: Reserva "0AB" with FolhaFechada True becomes "1AB"; "1AB" with False becomes
        ' "0AB"; "" with True becomes "1"; "" with False stays "".
        If mvarFolhaFechada Then
            sReserva = "1" & Mid(sReserva, 2)
        ElseIf Left(sReserva, 1) = "1" Then
            sReserva = "0" & Mid(sReserva, 2)
        End If

        ' The column list, the marks and the values are built side by side; each sAcrescenta call
        ' must stay in step with its column, since the marks are positional.
        sColunas = "pclCodEmpresa, pclCodFolha, pclDataCompetencia, pclDtInicVigencia, pclDtFimVigencia, pclDataPagto,"
        sColunas = sColunas & " pclCaracFolha, pclValidFolha, pclReserva, pclCodFolhaAprop, pclDataCompetComplem"
        sMarcas = "?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
        ' An empty command text is given here; the INSERT text is set only after the loop, once
        ' all 56 parameters are added (11 fixed plus 15 per consolidated payroll).
        oCmd = fComando("")
        sAcrescenta(oCmd, sEmpresa)
        sAcrescenta(oCmd, "" & mpclCodFolha)
        sAcrescenta(oCmd, mpclDataCompetencia)
        sAcrescenta(oCmd, fData(mpclDtInicVigencia))
        sAcrescenta(oCmd, fData(mpclDtFimVigencia))
        sAcrescenta(oCmd, fData(mpclDataPagto))
        sAcrescenta(oCmd, mpclCaracFolha)
        sAcrescenta(oCmd, mpclValidFolha)
        sAcrescenta(oCmd, sReserva)
        sAcrescenta(oCmd, "" & mpclCodFolhaAprop)
        sAcrescenta(oCmd, fData(mpclDataCompetComplem))

        ' Suffix "" for index 0, then "1" and "2", giving columns such as pclESCodFolhaCons,
        ' pclESCodFolhaCons1 and pclESCodFolhaCons2.
        For i = 0 To 2
            sSufixo = If(i = 0, "", CStr(i))
            sColunas = sColunas & ", pclESCodFolhaCons" & sSufixo & ", pclESDataCompetenciaCons" & sSufixo
            sColunas = sColunas & ", pclESInicVigenciaCons" & sSufixo & ", pclESCaracFolhaCons" & sSufixo
            sColunas = sColunas & ", pclESValidFolhaCons" & sSufixo & ", pclESTpAcordo" & sSufixo
            sColunas = sColunas & ", pclESDtAcordo" & sSufixo & ", pclEScompAcConv" & sSufixo
            sColunas = sColunas & ", pclESDtEfAcConv" & sSufixo & ", pclESDscAcConv" & sSufixo
            sColunas = sColunas & ", pclESremunSuc" & sSufixo & ", pclESSindAcordo" & sSufixo
            sColunas = sColunas & ", pclESNrLei" & sSufixo & ", pclESDtLei" & sSufixo & ", pclESDtEfLei" & sSufixo
            sMarcas = sMarcas & ", ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?"
            With mES(i)
                sAcrescenta(oCmd, "" & .CodFolhaCons)
                sAcrescenta(oCmd, .DataCompetenciaCons)
                ' Text dates go through fData, so "" becomes NULL and unparsable text raises error
                ' 13, handled at Err_Salva.
                sAcrescenta(oCmd, fData(.InicVigenciaCons))
                sAcrescenta(oCmd, .CaracFolhaCons)
                sAcrescenta(oCmd, .ValidFolhaCons)
                sAcrescenta(oCmd, .TpAcordo)
                sAcrescenta(oCmd, fData(.DtAcordo))
                sAcrescenta(oCmd, "" & .compAcConv)
                sAcrescenta(oCmd, fData(.DtEfAcConv))
                sAcrescenta(oCmd, "" & .DscAcConv)
                sAcrescenta(oCmd, .remunSuc)
                sAcrescenta(oCmd, "" & .SindAcordo)
                sAcrescenta(oCmd, "" & .NrLei)
                sAcrescenta(oCmd, fData(.DtLei))
                sAcrescenta(oCmd, fData(.DtEfLei))
            End With
        Next

        strSql = "INSERT INTO PARAMCALC (" & sColunas & ") VALUES (" & sMarcas & ")"
        oCmd.CommandText = strSql
        oCmd.Execute()
        ' Reserva takes the written value only after the insert succeeds; on failure it keeps what
        ' the caller set.
        mpclReserva = sReserva
        mvarRetorno = 0
        Exit Sub

Err_Salva:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecFolhas - Método: Salva2")
        mvarRetorno = 2
    End Sub

    ''' <summary>
    ''' Deletes the selection with the current key. Unless NaoPodeExclMovim is set, the movement
    ''' entries of the payroll in that competência and period go with it, in the same
    ''' transaction. Retorno: 0 deleted, 1 no such selection, 2 failure.
    ''' </summary>
    Public Sub Exclui()
        On Error GoTo Err_Exclui
        Dim strSql As String
        Dim vAfetados As Object = Nothing
        Dim bTrans As Boolean = False

        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oSelecFolhas - Método: Exclui", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If

        ' Both deletes run in one transaction on the class connection; bTrans tells the error
        ' handler whether a rollback is due.
        mvarCn.BeginTrans()
        bTrans = True

        ' Movement filter: same company, competência and payroll code, start on or after
        ' DtInicVigencia and, when DtFimVigencia is set, end on or before it.
        If Not mvarNaoPodeExclMovim Then
            strSql = "DELETE FROM MOVIMENTO WHERE movCodEmpresa = ? AND movDataCompetencia = ?"
            strSql = strSql & " AND movTipoFolhaSecund = ? AND movDtInicVigencial >= ?"
            ' DtFimVigencia is converted here inside the transaction, so unparsable text raises at
            ' this point and the handler rolls back.
            If fData(mpclDtFimVigencia) Is Nothing Then
                fComando(strSql, "" & mpclCodEmpresa, mpclDataCompetencia, "" & mpclCodFolha, fData(mpclDtInicVigencia)).Execute()
            Else
                strSql = strSql & " AND movDtFimVigencia <= ?"
                fComando(strSql, "" & mpclCodEmpresa, mpclDataCompetencia, "" & mpclCodFolha, fData(mpclDtInicVigencia), fData(mpclDtFimVigencia)).Execute()
            End If
        End If

        strSql = "DELETE FROM PARAMCALC WHERE pclCodEmpresa = ? AND pclCodFolha = ? AND pclDataCompetencia = ?"
        strSql = strSql & " AND pclDtInicVigencia = ? AND pclCaracFolha = ? AND pclValidFolha = ?"
        ' The PARAMCALC key uses CodEmpresa as it stands, with no CodEmpresaLocal fallback as in
        ' Salva2; vAfetados receives the number of rows this DELETE removed.
        fComando(strSql, "" & mpclCodEmpresa, "" & mpclCodFolha, mpclDataCompetencia, fData(mpclDtInicVigencia), _
                 mpclCaracFolha, mpclValidFolha).Execute(vAfetados)

        ' The commit happens whatever the count, so with NaoPodeExclMovim False the movement rows
        ' are removed even when Retorno ends at 1.
        mvarCn.CommitTrans()
        bTrans = False
        ' Zero affected rows gives Retorno 1; one or more gives 0.
        mvarRetorno = If(CInt(vAfetados) > 0, 0S, 1S)
        Exit Sub

Err_Exclui:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecFolhas - Método: Exclui")
        mvarRetorno = 2
        ' On Error Resume Next before the rollback keeps a failing rollback from re-entering this
        ' handler; Retorno is already 2.
        If bTrans Then
            On Error Resume Next
            mvarCn.RollbackTrans()
        End If
    End Sub

    ''' <summary>
    ''' Fills the combo with the enabled payroll types of pEmpTpFolha as "code - name", except the
    ''' payroll types of self-employed workers (tflIdFolha4 = 1), which CarregaFolhas2 lists.
    ''' </summary>
    Public Sub CarregaFolhas(ByVal pEmpTpFolha As String, ByVal pCombo As VBLibrary.VB6ComboBox)
        Call sCarregaCombo(pEmpTpFolha, pCombo, False)
    End Sub

    ''' <summary>Fills the combo with the enabled payroll types of self-employed workers.</summary>
    Public Sub CarregaFolhas2(ByVal pEmpTpFolha As String, ByVal pCombo As VBLibrary.VB6ComboBox)
        Call sCarregaCombo(pEmpTpFolha, pCombo, True)
    End Sub

    ''' <summary>
    ''' Shared by CarregaFolhas and CarregaFolhas2; pAutonomos picks which side of tflIdFolha4 = 1
    ''' is listed.
    ''' </summary>
    Private Sub sCarregaCombo(ByVal pEmpTpFolha As String, ByVal pCombo As VBLibrary.VB6ComboBox, ByVal pAutonomos As Boolean)
        On Error GoTo Err_Carrega
        Dim strSql As String
        Dim rs As ADODB.Recordset

        ' The combo is cleared before the connection check, so a missing connection leaves it
        ' empty.
        pCombo.Clear()
        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oSelecFolhas - Método: CarregaFolhas", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If

        strSql = "SELECT tflCodFolha, tflDenominRotina FROM TIPOFOLHA WHERE tflCodEmpresa = ?"
        ' A NULL tflHabilitado counts like 0.
        strSql = strSql & " AND (tflHabilitado = 0 OR tflHabilitado IS NULL)"
        If pAutonomos Then
            strSql = strSql & " AND tflIdFolha4 = 1"
        Else
            ' The NULL test keeps rows whose tflIdFolha4 is NULL in the ordinary list, since in
            ' SQL a NULL fails the "<> 1" comparison on its own.
            strSql = strSql & " AND (tflIdFolha4 <> 1 OR tflIdFolha4 IS NULL)"
        End If
        strSql = strSql & " ORDER BY tflCodFolha"
        rs = fComando(strSql, "" & pEmpTpFolha).Execute()
        ' Retorno starts at 1 and turns 0 with the first item, so an empty result reads as nothing
        ' found.
        mvarRetorno = 1
        Do While Not rs.EOF
            ' Example: code " 12" and name "ABC " give the item "12 - ABC".
            pCombo.AddItem(Trim("" & rs.Fields("tflCodFolha").Value) & " - " & Trim("" & rs.Fields("tflDenominRotina").Value))
            mvarRetorno = 0
            rs.MoveNext()
        Loop
        rs.Close()
        Exit Sub

Err_Carrega:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecFolhas - Método: CarregaFolhas")
        mvarRetorno = 2
    End Sub

    '------------------------------------------------------------------------------
    'Move Dados do Recordset para Variaveis
    '------------------------------------------------------------------------------
    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados
        Dim i As Short
        Dim sSufixo As String

        ' MontaSet and LeProximo check EOF before calling; these checks repeat that guard for any
        ' other caller.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        With mvarDset
            ' Codes are kept untrimmed, as the database returns them, so they go back unchanged as
            ' key values in Exclui and in the next MontaSet.
            mpclCodEmpresa = "" & .Fields("pclCodEmpresa").Value
            mpclCodFolha = "" & .Fields("pclCodFolha").Value
            mpclCodFolhaAprop = Trim("" & .Fields("pclCodFolhaAprop").Value)
            ' fCurto maps NULL to 0, so a selection without a matching TIPOFOLHA row gives -1, and
            ' a type 1 row gives 0.
            mtflTipoFolha = fCurto(.Fields("tflTipoFolha").Value) - 1S
            mpclDataCompetencia = fInteiro(.Fields("pclDataCompetencia").Value)
            mpclDataCompetComplem = fLeDataValor(.Fields("pclDataCompetComplem").Value)
            mpclDtInicVigencia = fLeDataValor(.Fields("pclDtInicVigencia").Value)
            mpclDtFimVigencia = fLeDataValor(.Fields("pclDtFimVigencia").Value)
            mpclDataPagto = fLeDataValor(.Fields("pclDataPagto").Value)
            mpclCaracFolha = fCurto(.Fields("pclCaracFolha").Value)
            mpclValidFolha = fCurto(.Fields("pclValidFolha").Value)
            mpclReserva = "" & .Fields("pclReserva").Value
            ' Any Reserva not starting with "1", including "", reads as open.
            mvarFolhaFechada = (Left(mpclReserva, 1) = "1")

            ' Same suffix scheme as Salva2; a column missing from PARAMCALC raises here and
            ' Retorno becomes 2.
            For i = 0 To 2
                sSufixo = If(i = 0, "", CStr(i))
                mES(i).CodFolhaCons = Trim("" & .Fields("pclESCodFolhaCons" & sSufixo).Value)
                mES(i).DataCompetenciaCons = fInteiro(.Fields("pclESDataCompetenciaCons" & sSufixo).Value)
                ' Dates come back as dd/MM/yyyy text in the invariant culture, the first format
                ' fData tries when Salva2 writes them.
                mES(i).InicVigenciaCons = fLeDataTexto(.Fields("pclESInicVigenciaCons" & sSufixo).Value)
                mES(i).CaracFolhaCons = fCurto(.Fields("pclESCaracFolhaCons" & sSufixo).Value)
                mES(i).ValidFolhaCons = fCurto(.Fields("pclESValidFolhaCons" & sSufixo).Value)
                mES(i).TpAcordo = fCurto(.Fields("pclESTpAcordo" & sSufixo).Value)
                mES(i).DtAcordo = fLeDataTexto(.Fields("pclESDtAcordo" & sSufixo).Value)
                mES(i).compAcConv = "" & .Fields("pclEScompAcConv" & sSufixo).Value
                mES(i).DtEfAcConv = fLeDataTexto(.Fields("pclESDtEfAcConv" & sSufixo).Value)
                mES(i).DscAcConv = "" & .Fields("pclESDscAcConv" & sSufixo).Value
                mES(i).remunSuc = fCurto(.Fields("pclESremunSuc" & sSufixo).Value)
                mES(i).SindAcordo = "" & .Fields("pclESSindAcordo" & sSufixo).Value
                mES(i).NrLei = "" & .Fields("pclESNrLei" & sSufixo).Value
                mES(i).DtLei = fLeDataTexto(.Fields("pclESDtLei" & sSufixo).Value)
                mES(i).DtEfLei = fLeDataTexto(.Fields("pclESDtEfLei" & sSufixo).Value)
            Next
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oSelecFolhas - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    '------------------------------------------------------------------------------
    ' Comando com marcadores ? preenchidos, na ordem, pelos valores dados
    '------------------------------------------------------------------------------
    Private Function fComando(ByVal pSql As String, ByVal ParamArray pValores() As Object) As ADODB.Command
        Dim oCmd As New ADODB.Command
        Dim vValor As Object
        ' The command uses the class connection, so it runs inside any transaction open on it, as
        ' in Exclui.
        oCmd.ActiveConnection = mvarCn
        oCmd.CommandText = pSql
        ' Each value becomes one parameter in the given order, which must match the ? marks from
        ' left to right.
        For Each vValor In pValores
            sAcrescenta(oCmd, vValor)
        Next
        fComando = oCmd
    End Function

    Private Sub sAcrescenta(ByVal pCmd As ADODB.Command, ByVal pValor As Object)
        ' Nothing and DBNull become a one-character text parameter with no value.
        If pValor Is Nothing OrElse IsDBNull(pValor) Then
            pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 1, Nothing))
        ElseIf TypeOf pValor Is Boolean Then
            ' A Boolean goes as the integer 1 or 0.
            pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, If(CBool(pValor), 1, 0)))
        ElseIf TypeOf pValor Is Short OrElse TypeOf pValor Is Integer OrElse TypeOf pValor Is Byte Then
            ' Short, Integer and Byte become four-byte integers.
            pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, CInt(pValor)))
        Else
            ' Everything else, a Date from fData included, is a text parameter sized to the length
            ' of its CStr form, at least 1; for example "0003" gets size 4 and "" size 1.
            pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(pValor)), 1), pValor))
        End If
    End Sub

    '------------------------------------------------------------------------------
    ' Data de uma propriedade (Date ou texto dd/mm/aaaa) para parâmetro; vazio = NULL
    '------------------------------------------------------------------------------
    Private Function fData(ByVal pValor As Object) As Object
        Dim dData As Date
        Dim sTexto As String
        fData = Nothing
        ' Nothing and DBNull give Nothing; a Date keeps only its date part.
        If pValor Is Nothing OrElse IsDBNull(pValor) Then Exit Function
        If TypeOf pValor Is Date Then
            fData = CDate(pValor).Date
            Exit Function
        End If
        sTexto = Trim(CStr(pValor))
        ' Text with no digit, such as "" or a masked blank "  /  /    ", is treated as no date.
        If Not sTexto Like "*#*" Then Exit Function
        ' Fixed formats are tried first in the invariant culture, then a general pt-BR parse; any
        ' time part is dropped by .Date.
        If Date.TryParseExact(sTexto, New String() {"dd/MM/yyyy", "d/M/yyyy", "dd/MM/yyyy HH:mm:ss", "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}, _
                              Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dData) _
           OrElse Date.TryParse(sTexto, Globalization.CultureInfo.GetCultureInfo("pt-BR"), Globalization.DateTimeStyles.None, dData) Then
            fData = dData.Date
        Else
            ' Error 13 goes to the caller's On Error handler, which sets Retorno 2 and, in Exclui,
            ' rolls back.
            Err.Raise(13, "oSelecFolhas", "Data inválida: " & sTexto)
        End If
    End Function

    Private Function fCurto(ByVal pValor As Object) As Short
        ' NULL or Nothing gives 0.
        If IsDBNull(pValor) OrElse pValor Is Nothing Then
            fCurto = 0
        Else
            ' A value outside the Short range makes CShort fail, which lands in the caller's
            ' handler with Retorno 2.
            fCurto = CShort(pValor)
        End If
    End Function

    Private Function fLeDataTexto(ByVal pValor As Object) As String
        ' NULL gives ""; any other value must convert with CDate or the caller's handler takes
        ' over.
        If IsDBNull(pValor) OrElse pValor Is Nothing Then
            fLeDataTexto = ""
        Else
            fLeDataTexto = CDate(pValor).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
        End If
    End Function

    Public Sub New()
        MyBase.New()
        Dim i As Short
        mvarCn = Nothing
        mvarDset = Nothing
        mvarTipoBanco = -1
        ' TotalSet starts True, the listing mode, the same as after BD is set.
        mvarTotalSet = True
        mpclCodEmpresa = ""
        mvarCodEmpresaLocal = ""
        mpclCodFolha = ""
        mpclCodFolhaAprop = ""
        ' The date properties start as "", which fData turns into NULL.
        mpclDataCompetComplem = ""
        mpclDtInicVigencia = ""
        mpclDtFimVigencia = ""
        mpclDataPagto = ""
        mpclReserva = ""
        ' Gives each text member of the three consolidated payrolls a known empty value; the
        ' numeric members stay 0.
        For i = 0 To 2
            With mES(i)
                .CodFolhaCons = ""
                .InicVigenciaCons = ""
                .DtAcordo = ""
                .compAcConv = ""
                .DtEfAcConv = ""
                .DscAcConv = ""
                .SindAcordo = ""
                .NrLei = ""
                .DtLei = ""
                .DtEfLei = ""
            End With
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes the cursor through FechaSet; the connection given in BD is left as it is.
        Call FechaSet()
        GC.SuppressFinalize(Me)
    End Sub
End Class
