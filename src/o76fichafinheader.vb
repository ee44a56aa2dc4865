' Loads, lists, saves and deletes rows of the FICHAFINANC_HEADER table for one person, through an
' ADODB connection that the caller supplies in BDConexao. One row's columns are kept in private
' fields and exposed as properties. MontaSet queries the rows matching the key properties and
' copies the first into the fields through sMoveDados. It keeps the recordset open so LeProximo
' can step through the rest in start-date order. BuscaDadosCadastro instead fills the fields from
' the person's registration tables and clears the payroll-specific ones, ready for Salva, which
' inserts or updates depending on its mode argument and on whether the keyed row exists; Exclui
' deletes by a similar key, and each method reports its outcome in Retorno.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices.Marshal
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic

''' <summary>
''' Holds one FICHAFINANC_HEADER row in memory. The m-prefixed fields are what every SQL builder and
''' sMoveDados read or write, so a property set between calls changes what the next query filters on
''' or saves.
''' </summary>
Friend Class o76FichaFinHeader
    Implements System.IDisposable
    '
    Private mvarCn As ADODB.Connection 'local variable to hold connection
    ''' <summary>
    ''' Holds the recordset opened by MontaSet. It stays open so LeProximo can walk the remaining
    ''' rows, and it is closed when MontaSet runs again or by Class_Terminate_VB6.
    ''' </summary>
    Private mvarDset As ADODB.Recordset 'local variable to hold data
    ''' <summary>
    ''' Status of the last operation, read through Retorno. It is 0 after a successful load and
    ''' MSG_OK after a successful write or delete. It is MSG_REGISTRO_NAO_CONST when no row is
    ''' found, MSG_ERRO_DE_SISTEMA after a failure, and 15 or 45 when Salva rejects the requested
    ''' mode.
    ''' </summary>
    Private mvarRetorno As Short
    ''' <summary>
    ''' Database class code passed to every CR_FormatData and CR_FormatDataEdit call, so it has to
    ''' be set before MontaSet, Salva or Exclui build their date literals.
    ''' </summary>
    Private mvarBDClasse As Short
    '
    '
    Dim mfihCodPessoa As Integer
    ''' <summary>
    ''' Primary payroll type. It is part of the key Salva uses to find, update and insert a row, but
    ''' MontaSet and Exclui do not filter on it.
    ''' </summary>
    Dim mfihTipoFolha As String
    ''' <summary>
    ''' Secondary payroll type, quoted into the WHERE clause of MontaSet, Salva and Exclui alike.
    ''' </summary>
    Dim mfihTipoFolhaSecund As String
    Dim mfihDataCompet As Integer 'Formato AAAAMM
    ''' <summary>
    ''' Start of the validity period as date text. MontaSet and Exclui use it either as an exact
    ''' match or as a lower bound, and Salva writes blank text as NULL on insert.
    ''' </summary>
    Dim mfihDtInicVigencia As String
    ''' <summary>
    ''' End of the validity period. MontaSet and Exclui use it as an upper bound on fihDtFimVigencia
    ''' unless mvarTipoInterno is 2, and Salva writes blank text as NULL.
    ''' </summary>
    Dim mfihDtFimVigencia As String
    ''' <summary>
    ''' Sheet characteristic code. A value of 4 makes MontaSet match the start date exactly, and any
    ''' nonzero value does the same in Exclui.
    ''' </summary>
    Dim mfihCaracFolha As Short
    Dim mfihCodEmpresa As String
    Dim mfihNroFilial As Short
    Dim mfihNroMatrExterno As Integer
    Dim mfihNroRegistro As Integer
    Dim mfihCodLotacao As String
    Dim mfihTipoPessoa As String
    Dim mfihCodAgrupMatr As String
    Dim mfihCodCargo As String
    Dim mfihCodClasse As String
    Dim mfihCodTabSal As String
    Dim mfihDtVigTabSal As String
    Dim mfihHorasFisicas As Single
    Dim mfihHorasDia As Single
    Dim mfihDepSalFamilia As Short
    Dim mfihDepIRRF As Short
    Dim mfihCodHorario As String
    ''' <summary>
    ''' Zero means a single contract, in which case BuscaDadosCadastro forces mfihNroMltContr to 0
    ''' whatever the database holds.
    ''' </summary>
    Dim mfihMultiContrato As Short
    Dim mfihNroMltContr As Integer
    Dim mfihNivel As Short
    ''' <summary>
    ''' Read through CR_fFormataValor and written through CR_DesformatVlr, so the two conversions
    ''' have to stay paired if either side changes.
    ''' </summary>
    Dim mfihSalario As Double
    Dim mfihTipoSalario As String
    Dim mfihCodRecebimento As String
    Dim mfihCodMaoObra As String
    Dim mfihCodGRPS As Short
    Dim mfihCodSindicato As String
    Dim mfihNomeExtenso As String
    Dim mfihDataInicioATS As String
    Dim mfihTipoBeneficiario As String
    Dim mfihDataPagto As String
    Dim mfihCodTime As String
    ''' <summary>
    ''' When non-zero, the team column is included: BuscaDadosCadastro selects pfuCodTime, Salva
    ''' writes fihCodTime and sMoveDados reads it. When zero, mfihCodTime is forced to empty on
    ''' every load.
    ''' </summary>
    Dim mTipoRateioProjeto As Short
    Dim mfihUltSituacao As String

    'Variavel de Origem Enquadramento
    Dim mfihESIndMV As Short
    Dim mfihESIndSimples As Short
    Dim mfihESGrauExp As Short
    Dim mfihESCodCateg As String
    '
    Dim mfihCodEmpresaOrig As String
    Dim mfihNroFilialOrig As Short
    Dim mfihCodLotacaoOrig As String
    Dim mfihCodGPSOrig As Short
    Dim mfihESCodCategOrig As String
    Dim mfihCodCargoOrig As String
    Dim mfihNroMatrExternoOrig As Integer
    Dim mfihESIndMVOrig As Short
    Dim mfihESIndSimplesOrig As Short
    Dim mfihESGrauExpOrig As Short
    Dim mfihCodSindCategProf As String

    'Variavel de Origem Enquadramento
    Dim mvarTipoInterno As Short
    Dim mfihESremunSuc As Short
    ''' <summary>
    ''' Stored by Salva only when IsDate6 accepts it; any other text is written as NULL.
    ''' </summary>
    Dim mfihDtInicVigenciaOrig As String


    ''' <summary>
    ''' Person code, the first filter column in every FICHAFINANC_HEADER query this class builds. It
    ''' is concatenated into the SQL as a bare number.
    ''' </summary>
    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mfihCodPessoa
        End Get
        Set(ByVal value As Integer)
            mfihCodPessoa = value
        End Set
    End Property
    Public Property TipoFolha() As String
        Get
            TipoFolha = mfihTipoFolha
        End Get
        Set(ByVal value As String)
            mfihTipoFolha = value
        End Set
    End Property
    Public Property TipoFolhaSecund() As String
        Get
            TipoFolhaSecund = mfihTipoFolhaSecund
        End Get
        Set(ByVal value As String)
            mfihTipoFolhaSecund = value
        End Set
    End Property
    ''' <summary>
    ''' Compared for equality with fihDataCompet in MontaSet, Salva and Exclui, so it has to be in
    ''' the same integer form as the stored column.
    ''' </summary>
    Public Property DataCompet() As Integer
        Get
            DataCompet = mfihDataCompet
        End Get
        Set(ByVal value As Integer)
            mfihDataCompet = value
        End Set
    End Property
    Public Property DtInicVigencia() As String
        Get
            DtInicVigencia = mfihDtInicVigencia
        End Get
        Set(ByVal value As String)
            mfihDtInicVigencia = value
        End Set
    End Property
    Public Property DtFimVigencia() As String
        Get
            DtFimVigencia = mfihDtFimVigencia
        End Get
        Set(ByVal value As String)
            mfihDtFimVigencia = value
        End Set
    End Property

    ''' <summary>
    ''' Write-only flag. Set it before BuscaDadosCadastro, MontaSet or Salva, because it decides
    ''' whether the team column appears in their SQL and at what position.
    ''' </summary>
    Public WriteOnly Property TipoRateioProjeto() As Short
        Set(ByVal value As Short)
            mTipoRateioProjeto = value
        End Set
    End Property

    Public Property CaracFolha() As Short
        Get
            CaracFolha = mfihCaracFolha
        End Get
        Set(ByVal value As Short)
            mfihCaracFolha = value
        End Set
    End Property

    Public Property ESIndMV() As Short
        Get
            ESIndMV = mfihESIndMV
        End Get
        Set(ByVal value As Short)
            mfihESIndMV = value
        End Set
    End Property
    Public Property ESIndMVOrig() As Short
        Get
            ESIndMVOrig = mfihESIndMVOrig
        End Get
        Set(ByVal value As Short)
            mfihESIndMVOrig = value
        End Set
    End Property
    Public Property ESIndSimples() As Short
        Get
            ESIndSimples = mfihESIndSimples
        End Get
        Set(ByVal value As Short)
            mfihESIndSimples = value
        End Set
    End Property

    Public Property ESIndSimplesOrig() As Short
        Get
            ESIndSimplesOrig = mfihESIndSimplesOrig
        End Get
        Set(ByVal value As Short)
            mfihESIndSimplesOrig = value
        End Set
    End Property

    Public Property ESGrauExp() As Short
        Get
            ESGrauExp = mfihESGrauExp
        End Get
        Set(ByVal value As Short)
            mfihESGrauExp = value
        End Set
    End Property
    Public Property ESGrauExpOrig() As Short
        Get
            ESGrauExpOrig = mfihESGrauExpOrig
        End Get
        Set(ByVal value As Short)
            mfihESGrauExpOrig = value
        End Set
    End Property

    Public Property ESremunSuc() As Short
        Get
            ESremunSuc = mfihESremunSuc
        End Get
        Set(ByVal value As Short)
            mfihESremunSuc = value
        End Set
    End Property
    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mfihCodEmpresa
        End Get
        Set(ByVal value As String)
            mfihCodEmpresa = value
        End Set
    End Property
    ''' <summary>
    ''' Saved as-is by Salva into the matching *Orig column. BuscaDadosCadastro clears it, so a
    ''' value that is needed has to be set after that call.
    ''' </summary>
    Public Property CodEmpresaOrig() As String
        Get
            CodEmpresaOrig = mfihCodEmpresaOrig
        End Get
        Set(ByVal value As String)
            mfihCodEmpresaOrig = value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mfihNroFilial
        End Get
        Set(ByVal value As Short)
            mfihNroFilial = value
        End Set
    End Property
    Public Property NroFilialOrig() As Short
        Get
            NroFilialOrig = mfihNroFilialOrig
        End Get
        Set(ByVal value As Short)
            mfihNroFilialOrig = value
        End Set
    End Property

    Public Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mfihNroMatrExterno
        End Get
        Set(ByVal value As Integer)
            mfihNroMatrExterno = value
        End Set
    End Property
    Public Property NroMatrExternoOrig() As Integer
        Get
            NroMatrExternoOrig = mfihNroMatrExternoOrig
        End Get
        Set(ByVal value As Integer)
            mfihNroMatrExternoOrig = value
        End Set
    End Property
    Public Property NroRegistro() As Integer
        Get
            NroRegistro = mfihNroRegistro
        End Get
        Set(ByVal value As Integer)
            mfihNroRegistro = value
        End Set
    End Property
    Public Property CodLotacao() As String
        Get
            CodLotacao = mfihCodLotacao
        End Get
        Set(ByVal value As String)
            mfihCodLotacao = value
        End Set
    End Property

    Public Property CodLotacaoOrig() As String
        Get
            CodLotacaoOrig = mfihCodLotacaoOrig
        End Get
        Set(ByVal value As String)
            mfihCodLotacaoOrig = value
        End Set
    End Property
    ''' <summary>
    ''' Only stored or loaded when TipoRateioProjeto is non-zero. Otherwise loads clear it and the
    ''' UPDATE leaves the stored column untouched.
    ''' </summary>
    Public Property CodTime() As String
        Get
            CodTime = mfihCodTime
        End Get
        Set(ByVal value As String)
            mfihCodTime = value
        End Set
    End Property
    Public Property TipoPessoa() As String
        Get
            TipoPessoa = mfihTipoPessoa
        End Get
        Set(ByVal value As String)
            mfihTipoPessoa = value
        End Set
    End Property
    Public Property CodAgrupMatr() As String
        Get
            CodAgrupMatr = mfihCodAgrupMatr
        End Get
        Set(ByVal value As String)
            mfihCodAgrupMatr = value
        End Set
    End Property

    Public Property CodCargoOrig() As String
        Get
            CodCargoOrig = mfihCodCargoOrig
        End Get
        Set(ByVal value As String)
            mfihCodCargoOrig = value
        End Set
    End Property
    Public Property CodCargo() As String
        Get
            CodCargo = mfihCodCargo
        End Get
        Set(ByVal value As String)
            mfihCodCargo = value
        End Set
    End Property

    Public Property ESCodCateg() As String
        Get
            ESCodCateg = mfihESCodCateg
        End Get
        Set(ByVal value As String)
            mfihESCodCateg = value
        End Set
    End Property
    Public Property ESCodCategOrig() As String
        Get
            ESCodCategOrig = mfihESCodCategOrig
        End Get
        Set(ByVal value As String)
            mfihESCodCategOrig = value
        End Set
    End Property
    ''' <summary>
    ''' Filled from mteUltSituacao by BuscaDadosCadastro and written after the payment date in both
    ''' the INSERT and the UPDATE.
    ''' </summary>
    Public Property UltSituacao() As String
        Get
            UltSituacao = mfihUltSituacao
        End Get
        Set(ByVal value As String)
            mfihUltSituacao = value
        End Set
    End Property
    Public Property CodClasse() As String
        Get
            CodClasse = mfihCodClasse
        End Get
        Set(ByVal value As String)
            mfihCodClasse = value
        End Set
    End Property
    Public Property CodTabSal() As String
        Get
            CodTabSal = mfihCodTabSal
        End Get
        Set(ByVal value As String)
            mfihCodTabSal = value
        End Set
    End Property
    Public Property DtVigTabSal() As String
        Get
            DtVigTabSal = mfihDtVigTabSal
        End Get
        Set(ByVal value As String)
            mfihDtVigTabSal = value
        End Set
    End Property
    Public Property HorasFisicas() As Single
        Get
            HorasFisicas = mfihHorasFisicas
        End Get
        Set(ByVal value As Single)
            mfihHorasFisicas = value
        End Set
    End Property
    Public Property HorasDia() As Single
        Get
            HorasDia = mfihHorasDia
        End Get
        Set(ByVal value As Single)
            mfihHorasDia = value
        End Set
    End Property
    Public Property DepSalFamilia() As Short
        Get
            DepSalFamilia = mfihDepSalFamilia
        End Get
        Set(ByVal value As Short)
            mfihDepSalFamilia = value
        End Set
    End Property
    Public Property DepIRRF() As Short
        Get
            DepIRRF = mfihDepIRRF
        End Get
        Set(ByVal value As Short)
            mfihDepIRRF = value
        End Set
    End Property
    Public Property CodHorario() As String
        Get
            CodHorario = mfihCodHorario
        End Get
        Set(ByVal value As String)
            mfihCodHorario = value
        End Set
    End Property
    Public Property MultiContrato() As Short
        Get
            MultiContrato = mfihMultiContrato
        End Get
        Set(ByVal value As Short)
            mfihMultiContrato = value
        End Set
    End Property
    Public Property NroMltContr() As Integer
        Get
            NroMltContr = mfihNroMltContr
        End Get
        Set(ByVal value As Integer)
            mfihNroMltContr = value
        End Set
    End Property
    Public Property Nivel() As Short
        Get
            Nivel = mfihNivel
        End Get
        Set(ByVal value As Short)
            mfihNivel = value
        End Set
    End Property
    Public Property Salario() As Double
        Get
            Salario = mfihSalario
        End Get
        Set(ByVal value As Double)
            mfihSalario = value
        End Set
    End Property
    Public Property TipoSalario() As String
        Get
            TipoSalario = mfihTipoSalario
        End Get
        Set(ByVal value As String)
            mfihTipoSalario = value
        End Set
    End Property
    Public Property CodRecebimento() As String
        Get
            CodRecebimento = mfihCodRecebimento
        End Get
        Set(ByVal value As String)
            mfihCodRecebimento = value
        End Set
    End Property
    Public Property CodMaoObra() As String
        Get
            CodMaoObra = mfihCodMaoObra
        End Get
        Set(ByVal value As String)
            mfihCodMaoObra = value
        End Set
    End Property
    Public Property CodGRPS() As Short
        Get
            CodGRPS = mfihCodGRPS
        End Get
        Set(ByVal value As Short)
            mfihCodGRPS = value
        End Set
    End Property
    Public Property CodGpsOrig() As Short
        Get
            CodGpsOrig = mfihCodGPSOrig
        End Get
        Set(ByVal value As Short)
            mfihCodGPSOrig = value
        End Set
    End Property
    Public Property CodSindicato() As String
        Get
            CodSindicato = mfihCodSindicato
        End Get
        Set(ByVal value As String)
            mfihCodSindicato = value
        End Set
    End Property

    Public Property CodSindCategProf() As String
        Get
            CodSindCategProf = mfihCodSindCategProf
        End Get
        Set(ByVal value As String)
            mfihCodSindCategProf = value
        End Set
    End Property

    Public Property NomeExtenso() As String
        Get
            NomeExtenso = mfihNomeExtenso
        End Get
        Set(ByVal value As String)
            mfihNomeExtenso = value
        End Set
    End Property
    Public Property DataInicioATS() As String
        Get
            DataInicioATS = mfihDataInicioATS
        End Get
        Set(ByVal value As String)
            mfihDataInicioATS = value
        End Set
    End Property
    Public Property DtInicVigenciaOrig() As String
        Get
            DtInicVigenciaOrig = mfihDtInicVigenciaOrig
        End Get
        Set(ByVal value As String)
            mfihDtInicVigenciaOrig = value
        End Set
    End Property

    Public Property TipoBeneficiario() As String
        Get
            TipoBeneficiario = mfihTipoBeneficiario
        End Get
        Set(ByVal value As String)
            mfihTipoBeneficiario = value
        End Set
    End Property
    Public Property DataPagto() As String
        Get
            DataPagto = mfihDataPagto
        End Get
        Set(ByVal value As String)
            mfihDataPagto = value
        End Set
    End Property


    ''' <summary>
    ''' Write-only mode switch. The value 2 removes the end-date upper bound from the MontaSet and
    ''' Exclui filters, and every other value keeps it.
    ''' </summary>
    Public WriteOnly Property TipoInterno() As Short
        Set(ByVal value As Short)
            mvarTipoInterno = value
        End Set
    End Property

    ''' <summary>
    ''' Has to be set before any database method runs. The object keeps the reference but leaves
    ''' closing the connection to the caller.
    ''' </summary>
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mvarCn
        End Get
        Set(ByVal value As ADODB.Connection)
            mvarCn = value
        End Set
    End Property

    ''' <summary>
    ''' Read after every call to learn its outcome, since the methods trap their own errors and
    ''' report through this value.
    ''' </summary>
    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property
    ''' <summary>
    ''' Write-only; its value is handed unchanged to the date-formatting helpers.
    ''' </summary>
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal value As Short)
            mvarBDClasse = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the in-memory header from the person's registration data in one company:
    ''' MATRICULA_EXTERNA joined to PESSOA_FUNC and left-joined to PESSOA_FIS_FUNC. Only the first
    ''' returned row is used. Payroll-period fields are blanked and the *Orig fields reset,
    ''' preparing a fresh header for Salva. Retorno is set to 0, MSG_REGISTRO_NAO_CONST or
    ''' MSG_ERRO_DE_SISTEMA.
    ''' </summary>
    Public Sub BuscaDadosCadastro(ByVal pEmp As String, ByVal pCodPessoa As Integer)
        Dim traceID As Integer
        ' Any runtime error jumps to L2, which reports it and resumes at L1 so the recordset is
        ' still released.
        On Error GoTo L2

        Dim sSQL As String
        Dim mRst As ADODB.Recordset

        ' Only the mte and pfu columns named here are selected explicitly. Everything from
        ' PESSOA_FIS_FUNC comes in through PFF.*, which is the source of the pff fields read
        ' below.
        sSQL = "SELECT M.mteNroFilial,M.mteNomeExtenso, M.mteUltSituacao"
        sSQL = sSQL & ",PFU.pfuCodLotacao" & _
               ",PFU.pfuTipoSalario,PFU.pfuCodRecebimento, PFU.pfuCodMaoObra,PFU.pfuCodGRPS" & _
               ",PFU.pfuESIndMV,PFU.pfuESIndSimples,PFU.pfuESCodCateg, PFU.pfuESGrauExp"
        ' pfuCodTime is selected only under this flag, and the same flag guards the read of that
        ' field further down. Reading it without selecting it would make Fields raise.
        If mTipoRateioProjeto <> 0 Then '120
            sSQL = sSQL & ",PFU.pfuCodTime,PFF.* "
        Else
            sSQL = sSQL & ",PFF.* "
        End If
        ' The left join keeps the person even without a PESSOA_FIS_FUNC row. In that case the pff
        ' columns are Null, which the concatenations below turn into empty text or zero.
        sSQL = sSQL & " FROM ((MATRICULA_EXTERNA M INNER JOIN PESSOA_FUNC PFU" & _
                      "   ON M.mteCodPessoa=PFU.pfuCodPessoa)" & _
                      " LEFT JOIN PESSOA_FIS_FUNC PFF" & _
                      "   ON M.mteCodPessoa=PFF.pffCodPessoa NULL)"
        ' This text is not run as written: CR_Traduz converts it, and the converted text in
        ' CR_SQLGerado is what executes. The markers around the person code and company therefore
        ' belong to that translator's syntax.
        sSQL = sSQL & "  WHERE mteCodPessoa=%" & pCodPessoa
        sSQL = sSQL & "  AND mteCodEmpresa=$[" & pEmp & "]"

        With CR77Lib.oSQL
            If .CR_Traduz(sSQL, False) Then
                mRst = mvarCn.Execute(.CR_SQLGerado)
            Else
                ' On a translation failure, the translator's message and generated SQL are shown
                ' under code 1019. Control then skips to L1 with mRst still Nothing.
                traceID = CShort(oErr.CR_ExibeErros(1019, .CR_MsgErro & vbNewLine & .CR_SQLGerado, 16, "Método: BuscaDados", 1))
                mvarRetorno = MSG_ERRO_DE_SISTEMA
                GoTo L1
            End If
        End With
        '
        If mRst.EOF Then
            ' No registration row was found, so the fields keep whatever they held before.
            mvarRetorno = MSG_REGISTRO_NAO_CONST
        Else
            mfihNroFilial = mRst.Fields("mteNroFilial").Value
            ' Prefixing "" turns a Null column into empty text, because VB's & treats DBNull as a
            ' zero-length string.
            mfihNomeExtenso = "" & mRst.Fields("mteNomeExtenso").Value
            mfihCodLotacao = "" & mRst.Fields("pfuCodLotacao").Value
            mfihTipoSalario = "" & mRst.Fields("pfuTipoSalario").Value
            mfihCodRecebimento = "" & mRst.Fields("pfuCodRecebimento").Value
            mfihCodMaoObra = "" & mRst.Fields("pfuCodMaoObra").Value
            ' Prefixing "0" makes a numeric column Null-tolerant. Null gives "0", which converts
            ' to 0, while a value of 12 gives "012", which Option Strict Off converts back to 12.
            mfihCodGRPS = 0 & mRst.Fields("pfuCodGRPS").Value
            If mTipoRateioProjeto <> 0 Then '120
                mfihCodTime = "" & mRst.Fields("pfuCodTime").Value
            Else
                mfihCodTime = ""
            End If
            ' Read from PFF.*, so it is 0 when the person has no PESSOA_FIS_FUNC row.
            mfihNroRegistro = 0 & mRst.Fields("pffNroRegistro").Value '17/11/06
            mfihCodCargo = "" & mRst.Fields("pffCodCargo").Value
            mfihCodClasse = "" & mRst.Fields("pffCodClasse").Value
            mfihCodTabSal = "" & mRst.Fields("pffCodTabSalarial").Value
            mfihDtVigTabSal = "" & mRst.Fields("pffDtVigTabSal").Value
            mfihCodHorario = "" & mRst.Fields("pffCodHorario").Value
            mfihMultiContrato = 0 & mRst.Fields("pffMultiContrato").Value
            ' The contract sequence is kept only when the multi-contract flag is non-zero;
            ' otherwise it is forced to 0 regardless of pffNroMltContr.
            If mfihMultiContrato = 0 Then
                mfihNroMltContr = 0
            Else
                mfihNroMltContr = 0 & mRst.Fields("pffNroMltContr").Value
            End If
            mfihNivel = 0 & mRst.Fields("pffNivelSalarial").Value
            ' The salary goes through the same "0" prefix, so a Null becomes CR_fFormataValor of
            ' "0".
            mfihSalario = CR77Lib.oLib.CR_fFormataValor(0 & mRst.Fields("pffValorSalario").Value)
            mfihCodSindicato = "" & mRst.Fields("pffCodSindicato").Value
            mfihDataInicioATS = "" & mRst.Fields("pffDataInicioATS").Value
            mfihTipoBeneficiario = "" & mRst.Fields("pffTipoBeneficiario").Value

            ' Payroll-period and key fields are not part of the registration data, so they are
            ' cleared. The caller then sets company, registration number, payroll types,
            ' competence and dates before Salva.
            mfihCodEmpresa = ""
            mfihNroMatrExterno = 0
            mfihTipoPessoa = ""
            mfihTipoFolha = ""
            mfihTipoFolhaSecund = ""
            mfihDataCompet = 0
            mfihDtInicVigencia = ""
            mfihDtFimVigencia = ""
            mfihCaracFolha = 0
            mfihDataPagto = ""
            mfihCodAgrupMatr = ""
            mfihHorasFisicas = 0
            mfihHorasDia = 0
            mfihDepSalFamilia = 0
            mfihDepIRRF = 0

            mfihUltSituacao = "" & mRst.Fields("mteUltSituacao").Value

            ' The ES classification values come from PESSOA_FUNC, not from PESSOA_FIS_FUNC.
            mfihESIndMV = 0 & mRst.Fields("pfuESIndMV").Value
            mfihESIndSimples = 0 & mRst.Fields("pfuESIndSimples").Value
            mfihESGrauExp = 0 & mRst.Fields("pfuESGrauExp").Value
            mfihESCodCateg = "" & mRst.Fields("pfuESCodCateg").Value

            '30/05/11
            mfihCodSindCategProf = ""
            'variavel origem enquadramento
            mfihCodEmpresaOrig = ""
            mfihNroFilialOrig = 0
            mfihCodLotacaoOrig = ""
            mfihCodCargoOrig = ""
            mfihCodGPSOrig = 0
            mfihNroMatrExternoOrig = 0
            mfihESIndMVOrig = 0
            mfihESIndSimplesOrig = 0
            mfihESGrauExpOrig = 0
            mfihESCodCategOrig = ""

            mfihESremunSuc = 0

            ' A successful load sets 0 directly, whereas Salva and Exclui set MSG_OK.
            mvarRetorno = 0
        End If
' Reached on success, on no match, after a translation failure and after an error, so the
' recordset is released on every path.
L1:
        'Fecha Recordset.
        CR77Lib.CR_ReleaseObject(mRst)
        mRst = Nothing
        Exit Sub
L2:
        ' The raw error number and description are shown. Retorno becomes a system error, and
        ' Resume L1 clears the error state before the cleanup.
        traceID = CShort(oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: BuscaDados", 0))
        mvarRetorno = MSG_ERRO_DE_SISTEMA
        Resume L1
    End Sub

    ''' <summary>
    ''' Opens the header rows for the current CodPessoa, DataCompet, TipoFolhaSecund and CaracFolha
    ''' within the validity window, ordered by start date, and loads the first one into the fields.
    ''' The recordset stays in mvarDset for LeProximo. Retorno is set by sMoveDados on success, or
    ''' to MSG_REGISTRO_NAO_CONST or MSG_ERRO_DE_SISTEMA.
    ''' </summary>
    Public Sub MontaSet()
        Dim traceID As Integer
        On Error GoTo L0

        Dim sSQL As String

        ' Without a connection nothing can run, so error 1002 is shown and the call ends before
        ' any recordset is touched.
        If mvarCn Is Nothing Then
            traceID = CShort(oErr.CR_ExibeErros(1002, "", 16, "Método: MontaSet", 1))
            mvarRetorno = MSG_ERRO_DE_SISTEMA
            Exit Sub
        End If

        ' Closes any earlier result set before the new query replaces it.
        CR77Lib.CR_ReleaseObject(mvarDset)
        mvarDset = Nothing

        ' Unlike BuscaDadosCadastro, this SQL goes straight to Execute without CR_Traduz. It
        ' therefore has to be in the target database's syntax already, with dates rendered by
        ' CR_FormatData for mvarBDClasse.
        sSQL = "SELECT * FROM FICHAFINANC_HEADER"
        sSQL = sSQL & " WHERE fihCodPessoa = " & mfihCodPessoa
        sSQL = sSQL & " AND fihDataCompet=" & mfihDataCompet
        sSQL = sSQL & " AND fihTipoFolhaSecund='" & oLib.CR_fCheckTexto(mfihTipoFolhaSecund) & "'"
        sSQL = sSQL & " AND fihCaracFolha=" & mfihCaracFolha

        ' With CaracFolha 4, only rows starting exactly on DtInicVigencia are returned. Any other
        ' value returns every row starting on or after that date, so CaracFolha 1 also returns
        ' later-starting rows while CaracFolha 4 does not.
        If mfihCaracFolha = 4 Then
            sSQL = sSQL & " AND fihDtInicVigencia = " & oLib.CR_FormatData(mfihDtInicVigencia, mvarBDClasse)
        Else
            sSQL = sSQL & " AND fihDtInicVigencia >= " & oLib.CR_FormatData(mfihDtInicVigencia, mvarBDClasse)
        End If

        'Incluido dtfim<=VIGENCIA no where, qdo não for última folha
        If mvarTipoInterno <> 2 Then
            ' With mvarTipoInterno 2 this bound is skipped, so rows ending after DtFimVigencia, or
            ' with a Null end, are also included.
            sSQL = sSQL & " AND fihDtFimVigencia <= " & oLib.CR_FormatData(mfihDtFimVigencia, mvarBDClasse)
        End If

        ' Ascending start order is the order LeProximo walks through.
        sSQL = sSQL & " ORDER BY fihDtInicVigencia ASC"

        ' Connection.Execute returns a forward-only, read-only recordset, which matches
        ' LeProximo's forward-only walk.
        mvarDset = mvarCn.Execute(sSQL)

        ' An empty result still leaves the recordset in mvarDset; only Retorno tells the caller
        ' nothing was found.
        If mvarDset.EOF Then
            mvarRetorno = MSG_REGISTRO_NAO_CONST
            Exit Sub
        End If

        ' Loads the first row and sets Retorno to 0, or to a system error if a column cannot be
        ' read.
        sMoveDados()

        Exit Sub
' Errors from building the SQL or from Execute land here. A recordset already assigned is released
' by the next MontaSet or by Class_Terminate_VB6.
L0:
        traceID = CShort(oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: MontaSet", 0))
        mvarRetorno = MSG_ERRO_DE_SISTEMA
    End Sub

    ''' <summary>
    ''' Writes the in-memory header, with pModo 1 requesting an insert and any other value an
    ''' update. Existence is first checked by the six key columns: person, both payroll types,
    ''' competence, start date and CaracFolha. An insert on an existing row sets Retorno 15 and an
    ''' update on a missing row sets 45, both without writing; success sets MSG_OK.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        Dim sSQL As String
        Dim traceID As Integer
        On Error GoTo L3

        Dim mRst As ADODB.Recordset
        Dim mModo As Short

        'Montar SQL para verificar se a tupla já existe
        sSQL = "SELECT * FROM FICHAFINANC_HEADER"
        sSQL = sSQL & " WHERE "
        sSQL = sSQL & " fihCodPessoa = " & mfihCodPessoa
        sSQL = sSQL & " AND fihTipoFolha ='" & oLib.CR_fCheckTexto(mfihTipoFolha) & "'"
        sSQL = sSQL & " AND fihTipoFolhaSecund ='" & oLib.CR_fCheckTexto(mfihTipoFolhaSecund) & "'"
        sSQL = sSQL & " AND fihDataCompet = " & mfihDataCompet
        sSQL = sSQL & " AND fihDtInicVigencia = " & oLib.CR_FormatData(mfihDtInicVigencia, mvarBDClasse)
        sSQL = sSQL & " AND fihCaracFolha = " & mfihCaracFolha
        sSQL = sSQL & " ORDER BY fihDtInicVigencia ASC"

        ' Only EOF is consulted here; the fetched columns are not used.
        mRst = mvarCn.Execute(sSQL)

        If mRst.EOF Then
            ' A missing row with pModo 1 inserts, and a missing row with any other mode sets 45.
            ' An existing row with any other mode updates, and an existing row with pModo 1 sets
            ' 15. For example, pModo 2 on a key already stored gives mModo 0 and an UPDATE.
            If pModo = 1 Then
                mModo = 1
            Else
                mvarRetorno = 45
                GoTo L2
            End If
        Else
            If pModo <> 1 Then
                mModo = 0
            Else
                mvarRetorno = 15
                GoTo L2
            End If
        End If

        ' The column list and the VALUES list are built in parallel and have to keep the same
        ' order and count. A column added to one needs its value at the same position in the
        ' other.
        If mModo = 1 Then
            sSQL = "INSERT INTO FICHAFINANC_HEADER("
            sSQL = sSQL & " fihCodPessoa,"
            sSQL = sSQL & " fihTipoFolha,"
            sSQL = sSQL & " fihTipoFolhaSecund,"
            sSQL = sSQL & " fihDataCompet,"
            sSQL = sSQL & " fihDtInicVigencia,"
            sSQL = sSQL & " fihDtFimVigencia,"
            sSQL = sSQL & " fihCaracFolha,"
            sSQL = sSQL & " fihCodEmpresa,"
            sSQL = sSQL & " fihNroFilial,"
            sSQL = sSQL & " fihNroMatrExterno,"
            sSQL = sSQL & " fihNroRegistro,"
            sSQL = sSQL & " fihCodLotacao,"
            sSQL = sSQL & " fihTipoPessoa,"
            sSQL = sSQL & " fihCodAgrupMatr,"
            sSQL = sSQL & " fihCodCargo,"
            sSQL = sSQL & " fihCodClasse,"
            sSQL = sSQL & " fihCodTabSal,"
            sSQL = sSQL & " fihDtVigTabSal,"
            sSQL = sSQL & " fihHorasFisicas,"
            sSQL = sSQL & " fihHorasDia,"
            sSQL = sSQL & " fihDepSalFamilia,"
            sSQL = sSQL & " fihDepIRRF,"
            sSQL = sSQL & " fihCodHorario,"
            sSQL = sSQL & " fihMultiContrato,"
            sSQL = sSQL & " fihNroMltContr,"
            sSQL = sSQL & " fihNivel,"
            sSQL = sSQL & " fihSalario,"
            sSQL = sSQL & " fihTipoSalario,"
            sSQL = sSQL & " fihCodRecebimento,"
            sSQL = sSQL & " fihCodMaoObra,"
            sSQL = sSQL & " fihCodGRPS,"
            sSQL = sSQL & " fihCodSindicato,"
            sSQL = sSQL & " fihNomeExtenso,"
            sSQL = sSQL & " fihDataInicioATS,"
            sSQL = sSQL & " fihTipoBeneficiario,"
            ' The team column sits between fihDataPagto and fihUltSituacao only when the flag is
            ' set, and the VALUES branch below mirrors this.
            If mTipoRateioProjeto <> 0 Then '120
                sSQL = sSQL & "fihDataPagto, fihCodTime, fihUltSituacao,"
            Else
                sSQL = sSQL & "fihDataPagto, fihUltSituacao,"
            End If
            sSQL = sSQL & " fihESIndMV,"
            sSQL = sSQL & " fihESIndSimples,"
            sSQL = sSQL & " fihESCodCateg,"
            sSQL = sSQL & " fihESGrauExp,"
            sSQL = sSQL & " fihCodEmpresaOrig,"
            sSQL = sSQL & " fihNroFilialOrig,"
            sSQL = sSQL & " fihCodLotacaoOrig,"
            sSQL = sSQL & " fihCodGPSOrig,"
            sSQL = sSQL & " fihESCodCategOrig,"
            sSQL = sSQL & " fihCodCargoOrig,"
            sSQL = sSQL & " fihNroMatrExternoOrig,"
            sSQL = sSQL & " fihESIndMVOrig,"
            sSQL = sSQL & " fihESIndSimplesOrig,"
            sSQL = sSQL & " fihESGrauExpOrig,"
            sSQL = sSQL & " fihCodSindCategProf, fihEsremunSuc,fihDtInicVigenciaOrig)"
            sSQL = sSQL & " VALUES ("
            sSQL = sSQL & mfihCodPessoa & ","
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihTipoFolha) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihTipoFolhaSecund) & "',"
            sSQL = sSQL & mfihDataCompet & ","
            ' Blank or whitespace-only date text becomes SQL NULL; otherwise CR_FormatDataEdit
            ' renders the literal for mvarBDClasse.
            If VB.Trim(mfihDtInicVigencia) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & oLib.CR_FormatDataEdit(mfihDtInicVigencia, mvarBDClasse, "") & ","
            End If
            If VB.Trim(mfihDtFimVigencia) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & oLib.CR_FormatDataEdit(mfihDtFimVigencia, mvarBDClasse, "") & ","
            End If
            sSQL = sSQL & mfihCaracFolha & ","
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodEmpresa) & "',"
            sSQL = sSQL & mfihNroFilial & ","
            sSQL = sSQL & mfihNroMatrExterno & ","
            sSQL = sSQL & mfihNroRegistro & ","
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodLotacao) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihTipoPessoa) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodAgrupMatr) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodCargo) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodClasse) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodTabSal) & "',"
            If VB.Trim(mfihDtVigTabSal) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & oLib.CR_FormatDataEdit(mfihDtVigTabSal, mvarBDClasse, "") & ","
            End If
            ' Hours and salary are rendered through CR_DesformatVlr rather than concatenated
            ' directly like the integer columns.
            sSQL = sSQL & oLib.CR_DesformatVlr(mfihHorasFisicas) & ","
            sSQL = sSQL & oLib.CR_DesformatVlr(mfihHorasDia) & ","
            sSQL = sSQL & mfihDepSalFamilia & ","
            sSQL = sSQL & mfihDepIRRF & ","
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodHorario) & "',"
            sSQL = sSQL & mfihMultiContrato & ","
            sSQL = sSQL & mfihNroMltContr & ","
            sSQL = sSQL & mfihNivel & ","
            sSQL = sSQL & oLib.CR_DesformatVlr(mfihSalario) & ","
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihTipoSalario) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodRecebimento) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodMaoObra) & "',"
            sSQL = sSQL & mfihCodGRPS & ","
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodSindicato) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihNomeExtenso) & "',"

            If VB.Trim(mfihDataInicioATS) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & oLib.CR_FormatDataEdit(mfihDataInicioATS, mvarBDClasse, "") & ","
            End If

            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihTipoBeneficiario) & "',"
            ' In the flagged branch the payment date ends with a comma and the team code follows;
            ' otherwise the payment date is the last value here. Either way the next piece starts
            ' with its own comma, so the value count matches the column list.
            If mTipoRateioProjeto <> 0 Then '120
                If VB.Trim(mfihDataPagto) = "" Then
                    sSQL = sSQL & "NULL,"
                Else
                    sSQL = sSQL & oLib.CR_FormatDataEdit(mfihDataPagto, mvarBDClasse, "") & ","
                End If
                sSQL = sSQL & "'" & oLib.CR_fCheckTexto(mfihCodTime) & "'"
            Else
                If VB.Trim(mfihDataPagto) = "" Then
                    sSQL = sSQL & "NULL"
                Else
                    sSQL = sSQL & oLib.CR_FormatDataEdit(mfihDataPagto, mvarBDClasse, "")
                End If
            End If
            sSQL = sSQL & ",'" & oLib.CR_fCheckTexto(mfihUltSituacao) & "'"
            sSQL = sSQL & "," & mfihESIndMV
            sSQL = sSQL & "," & mfihESIndSimples
            sSQL = sSQL & ",'" & oLib.CR_fCheckTexto(mfihESCodCateg) & "'"
            sSQL = sSQL & "," & mfihESGrauExp
            sSQL = sSQL & ",'" & oLib.CR_fCheckTexto(mfihCodEmpresaOrig) & "'"
            sSQL = sSQL & "," & mfihNroFilialOrig
            sSQL = sSQL & ",'" & oLib.CR_fCheckTexto(mfihCodLotacaoOrig) & "'"
            sSQL = sSQL & "," & mfihCodGPSOrig
            sSQL = sSQL & ",'" & oLib.CR_fCheckTexto(mfihESCodCategOrig) & "'"
            sSQL = sSQL & ",'" & oLib.CR_fCheckTexto(mfihCodCargoOrig) & "'"
            sSQL = sSQL & "," & mfihNroMatrExternoOrig
            sSQL = sSQL & "," & mfihESIndMVOrig
            sSQL = sSQL & "," & mfihESIndSimplesOrig
            sSQL = sSQL & "," & mfihESGrauExpOrig
            sSQL = sSQL & ",'" & oLib.CR_fCheckTexto(mfihCodSindCategProf) & "'"
            sSQL = sSQL & "," & mfihESremunSuc & ","
            ' The original start date is tested with IsDate6 rather than with a blank check like
            ' the other dates, so text that IsDate6 rejects is stored as NULL.
            If Not VBLibrary.VB6Methods.IsDate6(mfihDtInicVigenciaOrig) Then
                sSQL = sSQL & "NULL)"
            Else
                sSQL = sSQL & oLib.CR_FormatDataEdit(mfihDtInicVigenciaOrig, mvarBDClasse, "") & ")"
            End If
        Else
            ' The UPDATE rewrites every non-key column from the fields, blanks and zeros included.
            ' The fields therefore have to hold the full intended row, for example loaded first by
            ' MontaSet; key columns appear only in the WHERE clause.
            sSQL = "UPDATE FICHAFINANC_HEADER SET "
            If VB.Trim(mfihDtFimVigencia) = "" Then
                sSQL = sSQL & "fihDtFimVigencia=NULL,"
            Else
                sSQL = sSQL & "fihDtFimVigencia=" & oLib.CR_FormatDataEdit(mfihDtFimVigencia, mvarBDClasse, "") & ","
            End If
            sSQL = sSQL & "fihCodEmpresa ='" & oLib.CR_fCheckTexto(mfihCodEmpresa) & "',"
            sSQL = sSQL & "fihNroFilial = " & mfihNroFilial & ","
            sSQL = sSQL & "fihNroMatrExterno = " & mfihNroMatrExterno & ","
            sSQL = sSQL & "fihNroRegistro = " & mfihNroRegistro & ","
            sSQL = sSQL & "fihCodLotacao ='" & oLib.CR_fCheckTexto(mfihCodLotacao) & "',"
            sSQL = sSQL & "fihTipoPessoa ='" & oLib.CR_fCheckTexto(mfihTipoPessoa) & "',"
            sSQL = sSQL & "fihCodAgrupMatr ='" & oLib.CR_fCheckTexto(mfihCodAgrupMatr) & "',"
            sSQL = sSQL & "fihCodCargo = '" & oLib.CR_fCheckTexto(mfihCodCargo) & "',"
            sSQL = sSQL & "fihCodClasse = '" & oLib.CR_fCheckTexto(mfihCodClasse) & "',"
            sSQL = sSQL & "fihCodTabSal ='" & oLib.CR_fCheckTexto(mfihCodTabSal) & "',"
            If VB.Trim(mfihDtVigTabSal) = "" Then
                sSQL = sSQL & "fihDtVigTabSal=NULL,"
            Else
                sSQL = sSQL & "fihDtVigTabSal=" & oLib.CR_FormatDataEdit(mfihDtVigTabSal, mvarBDClasse, "") & ","
            End If
            sSQL = sSQL & "fihHorasFisicas = " & oLib.CR_DesformatVlr(mfihHorasFisicas) & ","
            sSQL = sSQL & "fihHorasDia = " & oLib.CR_DesformatVlr(mfihHorasDia) & ","
            sSQL = sSQL & "fihDepSalFamilia = " & mfihDepSalFamilia & ","
            sSQL = sSQL & "fihDepIRRF = " & mfihDepIRRF & ","
            sSQL = sSQL & "fihCodHorario = '" & oLib.CR_fCheckTexto(mfihCodHorario) & "',"
            sSQL = sSQL & "fihMultiContrato = " & mfihMultiContrato & ","
            sSQL = sSQL & "fihNroMltContr = " & mfihNroMltContr & ","
            sSQL = sSQL & "fihNivel = " & mfihNivel & ","
            sSQL = sSQL & "fihSalario = " & oLib.CR_DesformatVlr(mfihSalario) & ","
            sSQL = sSQL & "fihTipoSalario ='" & oLib.CR_fCheckTexto(mfihTipoSalario) & "',"
            sSQL = sSQL & "fihCodRecebimento ='" & oLib.CR_fCheckTexto(mfihCodRecebimento) & "',"
            sSQL = sSQL & "fihCodMaoObra ='" & oLib.CR_fCheckTexto(mfihCodMaoObra) & "',"
            sSQL = sSQL & "fihCodGRPS = " & mfihCodGRPS & ","
            sSQL = sSQL & "fihCodSindicato ='" & oLib.CR_fCheckTexto(mfihCodSindicato) & "',"
            sSQL = sSQL & "fihNomeExtenso ='" & oLib.CR_fCheckTexto(mfihNomeExtenso) & "',"
            If VB.Trim(mfihDataInicioATS) = "" Then
                sSQL = sSQL & "fihDataInicioATS=NULL,"
            Else
                sSQL = sSQL & "fihDataInicioATS=" & oLib.CR_FormatDataEdit(mfihDataInicioATS, mvarBDClasse, "") & ","
            End If
            sSQL = sSQL & "fihTipoBeneficiario ='" & oLib.CR_fCheckTexto(mfihTipoBeneficiario) & "',"
            If VB.Trim(mfihDataPagto) = "" Then
                sSQL = sSQL & "fihDataPagto=NULL"
            Else
                sSQL = sSQL & "fihDataPagto=" & oLib.CR_FormatDataEdit(mfihDataPagto, mvarBDClasse, "")
            End If
            '120
            If mTipoRateioProjeto <> 0 Then
                ' When the flag is off, fihCodTime is left unchanged by the UPDATE.
                sSQL = sSQL & ", fihCodTime ='" & oLib.CR_fCheckTexto(mfihCodTime) & "'"
            End If
            sSQL = sSQL & ",fihUltSituacao ='" & oLib.CR_fCheckTexto(mfihUltSituacao) & "'"
            sSQL = sSQL & ",fihESIndMV =" & mfihESIndMV
            sSQL = sSQL & ",fihESIndSimples =" & mfihESIndSimples
            sSQL = sSQL & ",fihESCodCateg ='" & oLib.CR_fCheckTexto(mfihESCodCateg) & "'"
            sSQL = sSQL & ",fihESGrauExp =" & mfihESGrauExp
            sSQL = sSQL & ",fihCodEmpresaOrig ='" & oLib.CR_fCheckTexto(mfihCodEmpresaOrig) & "'"
            sSQL = sSQL & ",fihNroFilialOrig =" & mfihNroFilialOrig
            sSQL = sSQL & ",fihCodLotacaoOrig ='" & oLib.CR_fCheckTexto(mfihCodLotacaoOrig) & "'"
            sSQL = sSQL & ",fihCodGPSOrig =" & mfihCodGPSOrig
            sSQL = sSQL & ",fihESCodCategOrig ='" & oLib.CR_fCheckTexto(mfihESCodCategOrig) & "'"
            sSQL = sSQL & ",fihCodCargoOrig ='" & oLib.CR_fCheckTexto(mfihCodCargoOrig) & "'"
            sSQL = sSQL & ",fihNroMatrExternoOrig =" & mfihNroMatrExternoOrig
            sSQL = sSQL & ",fihESIndMVOrig =" & mfihESIndMVOrig
            sSQL = sSQL & ",fihESIndSimplesOrig =" & mfihESIndSimplesOrig
            sSQL = sSQL & ",fihESGrauExpOrig =" & mfihESGrauExpOrig
            sSQL = sSQL & ",fihCodSindCategProf ='" & oLib.CR_fCheckTexto(mfihCodSindCategProf) & "'"
            sSQL = sSQL & ",fihESremunSuc =" & mfihESremunSuc

            If Not VBLibrary.VB6Methods.IsDate6(mfihDtInicVigenciaOrig) Then
                sSQL = sSQL & ",fihDtInicVigenciaOrig=NULL"
            Else
                sSQL = sSQL & ",fihDtInicVigenciaOrig=" & oLib.CR_FormatDataEdit(mfihDtInicVigenciaOrig, mvarBDClasse, "")
            End If
            ' Uses the same six-column key as the existence check above, so the rows found there
            ' are the ones updated.
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & " fihCodPessoa = " & mfihCodPessoa
            sSQL = sSQL & " AND fihTipoFolha ='" & oLib.CR_fCheckTexto(mfihTipoFolha) & "'"
            sSQL = sSQL & " AND fihTipoFolhaSecund ='" & oLib.CR_fCheckTexto(mfihTipoFolhaSecund) & "'"
            sSQL = sSQL & " AND fihDataCompet = " & mfihDataCompet
            sSQL = sSQL & " AND fihDtInicVigencia = " & oLib.CR_FormatData(mfihDtInicVigencia, mvarBDClasse)
            sSQL = sSQL & " AND fihCaracFolha = " & mfihCaracFolha
        End If

        ' adCmdUnspecified leaves the interpretation of the text to the provider; the affected-row
        ' count is not checked.
        mvarCn.Execute(sSQL, , ADODB.CommandTypeEnum.adCmdUnspecified)

        mvarRetorno = MSG_OK
' The reject paths, the success path and the error handler all come here to close the check
' recordset.
L2:
        If Not mRst Is Nothing Then
            mRst.Close()
        End If
        mRst = Nothing

        Exit Sub
' After reporting the error, Resume L2 returns to the cleanup so the check recordset is still
' closed.
L3:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
        mvarRetorno = MSG_ERRO_DE_SISTEMA
        Resume L2
        Resume
    End Sub

    ''' <summary>
    ''' Copies the current row of mvarDset into every field, turning Null into empty text or 0, and
    ''' sets Retorno to 0. Fields are assigned in sequence, so an error partway leaves the earlier
    ''' fields holding the new row and the later ones the previous row. The recordset has to be
    ''' positioned first by MontaSet or LeProximo.
    ''' </summary>
    Private Sub sMoveDados()
        On Error GoTo L0

        ' Guards against a call before any MontaSet; only the not-found code is set.
        If mvarDset Is Nothing Then
            mvarRetorno = MSG_REGISTRO_NAO_CONST
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = MSG_REGISTRO_NAO_CONST
            Exit Sub
        End If

        ' Each column is tested with IsDBNull before assignment, because a Null cannot be
        ' converted into the Integer, Short or String fields.
        If IsDBNull(mvarDset.Fields("fihCodPessoa").Value) Then
            mfihCodPessoa = 0
        Else
            mfihCodPessoa = mvarDset.Fields("fihCodPessoa").Value
        End If

        If IsDBNull(mvarDset.Fields("fihTipoFolha").Value) Then
            mfihTipoFolha = ""
        Else
            mfihTipoFolha = mvarDset.Fields("fihTipoFolha").Value
        End If

        If IsDBNull(mvarDset.Fields("fihTipoFolhaSecund").Value) Then
            mfihTipoFolhaSecund = ""
        Else
            mfihTipoFolhaSecund = mvarDset.Fields("fihTipoFolhaSecund").Value
        End If

        If IsDBNull(mvarDset.Fields("fihDataCompet").Value) Then
            mfihDataCompet = 0
        Else
            mfihDataCompet = mvarDset.Fields("fihDataCompet").Value
        End If

        If IsDBNull(mvarDset.Fields("fihDtInicVigencia").Value) Then
            mfihDtInicVigencia = ""
        Else
            mfihDtInicVigencia = mvarDset.Fields("fihDtInicVigencia").Value
        End If

        If IsDBNull(mvarDset.Fields("fihDtFimVigencia").Value) Then
            mfihDtFimVigencia = ""
        Else
            mfihDtFimVigencia = mvarDset.Fields("fihDtFimVigencia").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCaracFolha").Value) Then
            mfihCaracFolha = 0
        Else
            mfihCaracFolha = mvarDset.Fields("fihCaracFolha").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodEmpresa").Value) Then
            mfihCodEmpresa = ""
        Else
            mfihCodEmpresa = mvarDset.Fields("fihCodEmpresa").Value
        End If

        If IsDBNull(mvarDset.Fields("fihNroFilial").Value) Then
            mfihNroFilial = 0
        Else
            mfihNroFilial = mvarDset.Fields("fihNroFilial").Value
        End If

        If IsDBNull(mvarDset.Fields("fihNroMatrExterno").Value) Then
            mfihNroMatrExterno = 0
        Else
            mfihNroMatrExterno = mvarDset.Fields("fihNroMatrExterno").Value
        End If

        If IsDBNull(mvarDset.Fields("fihNroRegistro").Value) Then
            mfihNroRegistro = 0
        Else
            mfihNroRegistro = mvarDset.Fields("fihNroRegistro").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodLotacao").Value) Then
            mfihCodLotacao = ""
        Else
            mfihCodLotacao = mvarDset.Fields("fihCodLotacao").Value
        End If

        If IsDBNull(mvarDset.Fields("fihTipoPessoa").Value) Then
            mfihTipoPessoa = ""
        Else
            mfihTipoPessoa = mvarDset.Fields("fihTipoPessoa").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodAgrupMatr").Value) Then
            mfihCodAgrupMatr = ""
        Else
            mfihCodAgrupMatr = mvarDset.Fields("fihCodAgrupMatr").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodCargo").Value) Then
            mfihCodCargo = ""
        Else
            mfihCodCargo = mvarDset.Fields("fihCodCargo").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodClasse").Value) Then
            mfihCodClasse = ""
        Else
            mfihCodClasse = mvarDset.Fields("fihCodClasse").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodTabSal").Value) Then
            mfihCodTabSal = ""
        Else
            mfihCodTabSal = mvarDset.Fields("fihCodTabSal").Value
        End If

        If IsDBNull(mvarDset.Fields("fihDtVigTabSal").Value) Then
            mfihDtVigTabSal = ""
        Else
            mfihDtVigTabSal = mvarDset.Fields("fihDtVigTabSal").Value
        End If

        If IsDBNull(mvarDset.Fields("fihHorasFisicas").Value) Then
            mfihHorasFisicas = 0
        Else
            ' Hours pass through CR_fFormataValor, matching CR_DesformatVlr on the write side in
            ' Salva.
            mfihHorasFisicas = oLib.CR_fFormataValor(mvarDset.Fields("fihHorasFisicas").Value)
        End If

        If IsDBNull(mvarDset.Fields("fihHorasDia").Value) Then
            mfihHorasDia = 0
        Else
            mfihHorasDia = oLib.CR_fFormataValor(mvarDset.Fields("fihHorasDia").Value)
        End If

        If IsDBNull(mvarDset.Fields("fihDepSalFamilia").Value) Then
            mfihDepSalFamilia = 0
        Else
            mfihDepSalFamilia = mvarDset.Fields("fihDepSalFamilia").Value
        End If

        If IsDBNull(mvarDset.Fields("fihDepIRRF").Value) Then
            mfihDepIRRF = 0
        Else
            mfihDepIRRF = mvarDset.Fields("fihDepIRRF").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodHorario").Value) Then
            mfihCodHorario = ""
        Else
            mfihCodHorario = mvarDset.Fields("fihCodHorario").Value
        End If

        If IsDBNull(mvarDset.Fields("fihMultiContrato").Value) Then
            mfihMultiContrato = 0
        Else
            mfihMultiContrato = mvarDset.Fields("fihMultiContrato").Value
        End If

        If IsDBNull(mvarDset.Fields("fihNroMltContr").Value) Then
            mfihNroMltContr = 0
        Else
            mfihNroMltContr = mvarDset.Fields("fihNroMltContr").Value
        End If

        If IsDBNull(mvarDset.Fields("fihNivel").Value) Then
            mfihNivel = 0
        Else
            mfihNivel = mvarDset.Fields("fihNivel").Value
        End If

        If IsDBNull(mvarDset.Fields("fihSalario").Value) Then
            mfihSalario = 0
        Else
            mfihSalario = oLib.CR_fFormataValor(mvarDset.Fields("fihSalario").Value)
        End If

        If IsDBNull(mvarDset.Fields("fihTipoSalario").Value) Then
            mfihTipoSalario = ""
        Else
            mfihTipoSalario = mvarDset.Fields("fihTipoSalario").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodRecebimento").Value) Then
            mfihCodRecebimento = ""
        Else
            mfihCodRecebimento = mvarDset.Fields("fihCodRecebimento").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodMaoObra").Value) Then
            mfihCodMaoObra = ""
        Else
            mfihCodMaoObra = mvarDset.Fields("fihCodMaoObra").Value
        End If

        ' The column is spelled fihCodGrps here. ADO looks up field names without regard to case,
        ' so this is the same column Salva writes as fihCodGRPS.
        If IsDBNull(mvarDset.Fields("fihCodGrps").Value) Then
            mfihCodGRPS = 0
        Else
            mfihCodGRPS = mvarDset.Fields("fihCodGrps").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodSindicato").Value) Then
            mfihCodSindicato = ""
        Else
            mfihCodSindicato = mvarDset.Fields("fihCodSindicato").Value
        End If

        If IsDBNull(mvarDset.Fields("fihNomeExtenso").Value) Then
            mfihNomeExtenso = ""
        Else
            mfihNomeExtenso = mvarDset.Fields("fihNomeExtenso").Value
        End If

        If IsDBNull(mvarDset.Fields("fihDataInicioATS").Value) Then
            mfihDataInicioATS = ""
        Else
            mfihDataInicioATS = mvarDset.Fields("fihDataInicioATS").Value
        End If

        If IsDBNull(mvarDset.Fields("fihTipoBeneficiario").Value) Then
            mfihTipoBeneficiario = ""
        Else
            mfihTipoBeneficiario = mvarDset.Fields("fihTipoBeneficiario").Value
        End If

        If IsDBNull(mvarDset.Fields("fihDataPagto").Value) Then
            mfihDataPagto = ""
        Else
            mfihDataPagto = mvarDset.Fields("fihDataPagto").Value
        End If

        ' The team column is read only under the same flag that makes Salva write it. Otherwise
        ' the field is cleared, so a team from an earlier row is not carried over.
        If mTipoRateioProjeto <> 0 Then '120
            If IsDBNull(mvarDset.Fields("fihCodTime").Value) Then
                mfihCodTime = ""
            Else
                mfihCodTime = mvarDset.Fields("fihCodTime").Value
            End If
        Else
            mfihCodTime = ""
        End If

        If IsDBNull(mvarDset.Fields("fihUltSituacao").Value) Then
            mfihUltSituacao = ""
        Else
            mfihUltSituacao = mvarDset.Fields("fihUltSituacao").Value
        End If

        If IsDBNull(mvarDset.Fields("fihESIndMV").Value) Then
            mfihESIndMV = 0
        Else
            mfihESIndMV = mvarDset.Fields("fihESIndMV").Value
        End If

        If IsDBNull(mvarDset.Fields("fihESIndSimples").Value) Then
            mfihESIndSimples = 0
        Else
            mfihESIndSimples = mvarDset.Fields("fihESIndSimples").Value
        End If

        If IsDBNull(mvarDset.Fields("fihESCodCateg").Value) Then
            mfihESCodCateg = ""
        Else
            mfihESCodCateg = mvarDset.Fields("fihESCodCateg").Value
        End If

        If IsDBNull(mvarDset.Fields("fihESGrauExp").Value) Then
            mfihESGrauExp = 0
        Else
            mfihESGrauExp = mvarDset.Fields("fihESGrauExp").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodEmpresaOrig").Value) Then
            mfihCodEmpresaOrig = ""
        Else
            mfihCodEmpresaOrig = mvarDset.Fields("fihCodEmpresaOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihNroFilialOrig").Value) Then
            mfihNroFilialOrig = 0
        Else
            mfihNroFilialOrig = mvarDset.Fields("fihNroFilialOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodLotacaoOrig").Value) Then
            mfihCodLotacaoOrig = ""
        Else
            mfihCodLotacaoOrig = mvarDset.Fields("fihCodLotacaoOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodGpsOrig").Value) Then
            mfihCodGPSOrig = 0
        Else
            mfihCodGPSOrig = mvarDset.Fields("fihCodGpsOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihESCodCategOrig").Value) Then
            mfihESCodCategOrig = ""
        Else
            mfihESCodCategOrig = mvarDset.Fields("fihESCodCategOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodCargoOrig").Value) Then
            mfihCodCargoOrig = ""
        Else
            mfihCodCargoOrig = mvarDset.Fields("fihCodCargoOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihNroMatrExternoOrig").Value) Then
            mfihNroMatrExternoOrig = 0
        Else
            mfihNroMatrExternoOrig = mvarDset.Fields("fihNroMatrExternoOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihESIndMVOrig").Value) Then
            mfihESIndMVOrig = 0
        Else
            mfihESIndMVOrig = mvarDset.Fields("fihESIndMVOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihESIndSimplesOrig").Value) Then
            mfihESIndSimplesOrig = 0
        Else
            mfihESIndSimplesOrig = mvarDset.Fields("fihESIndSimplesOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihESGrauExpOrig").Value) Then
            mfihESGrauExpOrig = 0
        Else
            mfihESGrauExpOrig = mvarDset.Fields("fihESGrauExpOrig").Value
        End If

        If IsDBNull(mvarDset.Fields("fihCodSindCategProf").Value) Then
            mfihCodSindCategProf = ""
        Else
            mfihCodSindCategProf = mvarDset.Fields("fihCodSindCategProf").Value
        End If


        If IsDBNull(mvarDset.Fields("fihESremunSuc").Value) Then
            mfihESremunSuc = 0
        Else
            mfihESremunSuc = mvarDset.Fields("fihESremunSuc").Value
        End If

        ' Read as stored text; Salva later writes it back only if IsDate6 recognizes it.
        If IsDBNull(mvarDset.Fields("fihDtInicVigenciaOrig").Value) Then
            mfihDtInicVigenciaOrig = ""
        Else
            mfihDtInicVigenciaOrig = mvarDset.Fields("fihDtInicVigenciaOrig").Value
        End If
        ' Set only after every column has been copied.
        mvarRetorno = 0
        Exit Sub
' Unlike MontaSet's handler, this one routes errors through CR_TrataErros, and the fields already
' copied keep their new values.
L0:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = MSG_ERRO_DE_SISTEMA

    End Sub

    ''' <summary>
    ''' Deletes the header rows matching the current person, competence, secondary payroll type and
    ''' CaracFolha within the validity window. fihTipoFolha is not in the filter, so matching rows
    ''' of any primary type are removed. Retorno is MSG_OK even when no row matched, or
    ''' MSG_ERRO_DE_SISTEMA on failure.
    ''' </summary>
    Public Sub Exclui()
        Dim sSQL As String
        Dim traceID As Integer
        On Error GoTo L0

        sSQL = "DELETE FROM FICHAFINANC_HEADER"
        sSQL = sSQL & " WHERE fihCodPessoa = " & mfihCodPessoa
        sSQL = sSQL & " AND fihDataCompet=" & mfihDataCompet
        sSQL = sSQL & " AND fihTipoFolhaSecund='" & oLib.CR_fCheckTexto(mfihTipoFolhaSecund) & "'"
        sSQL = sSQL & " AND fihCaracFolha=" & mfihCaracFolha

        ' A nonzero CaracFolha deletes only rows starting exactly on DtInicVigencia, and
        ' CaracFolha 0 deletes every matching row starting on or after it. MontaSet matches
        ' exactly only for 4, so CaracFolha 1 lists later rows there but deletes only the exact
        ' start here.
        If mfihCaracFolha <> 0 Then
            sSQL = sSQL & " AND fihDtInicVigencia = " & oLib.CR_FormatData(mfihDtInicVigencia, mvarBDClasse)
        Else
            sSQL = sSQL & " AND fihDtInicVigencia >= " & oLib.CR_FormatData(mfihDtInicVigencia, mvarBDClasse)
        End If

        'Incluido dtfim<=VIGENCIA no where, qdo não for última folha
        If mvarTipoInterno <> 2 Then
            ' As in MontaSet, mvarTipoInterno 2 drops the end-date bound, widening the delete to
            ' rows ending later or with a Null end.
            sSQL = sSQL & " AND fihDtFimVigencia <= " & oLib.CR_FormatData(mfihDtFimVigencia, mvarBDClasse)
        End If

        sSQL = sSQL & " AND fihCaracFolha=" & mfihCaracFolha

        ' A connection that was never set surfaces here as a runtime error caught by L0.
        mvarCn.Execute(sSQL, , ADODB.CommandTypeEnum.adCmdUnspecified)

        mvarRetorno = MSG_OK
        Exit Sub
L0:
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = MSG_ERRO_DE_SISTEMA

    End Sub


    ''' <summary>
    ''' Advances the recordset opened by MontaSet and loads the next row. Retorno becomes
    ''' MSG_REGISTRO_NAO_CONST past the last row or when MontaSet was never run; otherwise
    ''' sMoveDados sets it. The usual loop is MontaSet, then LeProximo after each row while Retorno
    ''' stays 0.
    ''' </summary>
    Public Sub LeProximo()
        ' Errors here are ignored rather than reported, so a failed MoveNext goes on to the EOF
        ' check.
        On Error Resume Next
        If mvarDset Is Nothing Then
            mvarRetorno = MSG_REGISTRO_NAO_CONST
            Exit Sub
        End If

        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = MSG_REGISTRO_NAO_CONST
            Exit Sub
        End If

        sMoveDados()

    End Sub
    Private Sub Class_Initialize_VB6()
    End Sub
    ''' <summary>
    ''' Clears both ADO references and sets the text fields to empty, so their properties return ""
    ''' before any load. The date text fields are left at Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        '
        mvarCn = Nothing
        mvarDset = Nothing
        '
        mfihTipoFolha = ""
        mfihTipoFolhaSecund = ""
        mfihCodEmpresa = ""
        mfihCodLotacao = ""
        mfihTipoPessoa = ""
        mfihCodAgrupMatr = ""
        mfihCodCargo = ""
        mfihCodClasse = ""
        mfihCodTabSal = ""
        mfihCodHorario = ""
        mfihTipoSalario = ""
        mfihCodRecebimento = ""
        mfihCodMaoObra = ""
        mfihCodSindicato = ""
        mfihNomeExtenso = ""
        mfihTipoBeneficiario = ""
        mfihCodTime = ""
        mfihUltSituacao = ""

        mfihESCodCateg = ""

        mfihCodEmpresaOrig = ""
        mfihCodLotacaoOrig = ""
        mfihESCodCategOrig = ""
        mfihCodCargoOrig = ""

        mfihCodSindCategProf = ""
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' The finalizer closes the recordset when Dispose was never called.
    ''' </summary>
    Protected Overrides Sub Finalize()
        Class_Terminate_VB6()
        MyBase.Finalize()
    End Sub
    ''' <summary>
    ''' Closes only the recordset opened by MontaSet. Errors are ignored, so it runs from the
    ''' finalizer or from Dispose without raising.
    ''' </summary>
    Private Sub Class_Terminate_VB6()
        On Error Resume Next
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
        End If
        mvarDset = Nothing
        '
    End Sub
    ''' <summary>
    ''' Closes the recordset now and suppresses the finalizer, so Class_Terminate_VB6 does not run a
    ''' second time.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        Dispose(True)
        System.GC.SuppressFinalize(Me)
    End Sub
    ''' <summary>
    ''' The disposing flag is not consulted; the Dispose path and the finalizer path do the same
    ''' cleanup.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        Class_Terminate_VB6()
    End Sub
End Class
