Option Strict Off
Option Explicit On

''' <summary>
''' Tabela de trabalho do relatório de banco de horas (BANCO_HORAS): totais dos subgrupos 1 a 4 por
''' empresa, competência e pessoa. O relatório seleciona crbCodEmpresa.
''' Retorno: 0 - gravado, 2 - erro.
''' </summary>
Friend Class o76BancoHoras
    Implements IDisposable

    ''' <summary>
    ''' Connection every statement runs on; it is only stored here, never opened or checked, so
    ''' BDConexao must be set before Salva or Exclui.
    ''' </summary>
    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short
    ''' <summary>
    ''' 0 after Salva or Exclui ran without error, 2 after a failure; as a Short field it already
    ''' reads 0 before either of them is called.
    ''' </summary>
    Private mRetorno As Short

    ''' <summary>
    ''' CodEmpresa, DataCompet, CodPessoa, NroFilial and CodLotacao together pick the row that the
    ''' update in Salva rewrites; Exclui filters on CodEmpresa alone.
    ''' </summary>
    Private mcrbCodEmpresa As String
    Private mcrbDataCompet As Integer
    Private mcrbCodPessoa As Integer
    Private mcrbNroFilial As Short
    Private mcrbCodLotacao As String
    Private mcrbCodCargo As String
    Private mcrbTipoPessoa As String
    Private mcrbNroMatrExterno As Integer
    ''' <summary>
    ''' The four subgroup totals are written exactly as set; nothing in this class sums or rounds
    ''' them.
    ''' </summary>
    Private mcrbTotalSub1 As Double
    Private mcrbTotalSub2 As Double
    Private mcrbTotalSub3 As Double
    Private mcrbTotalSub4 As Double

#Region "Propriedades"
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mRetorno
        End Get
    End Property

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mcrbCodEmpresa
        End Get
        Set(ByVal Value As String)
            mcrbCodEmpresa = Value
        End Set
    End Property

    ''' <summary>Competência aaaamm.</summary>
    Public Property DataCompet() As Integer
        Get
            DataCompet = mcrbDataCompet
        End Get
        Set(ByVal Value As Integer)
            mcrbDataCompet = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mcrbCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mcrbCodPessoa = Value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mcrbNroFilial
        End Get
        Set(ByVal Value As Short)
            mcrbNroFilial = Value
        End Set
    End Property

    Public Property CodLotacao() As String
        Get
            CodLotacao = mcrbCodLotacao
        End Get
        Set(ByVal Value As String)
            mcrbCodLotacao = Value
        End Set
    End Property

    Public Property CodCargo() As String
        Get
            CodCargo = mcrbCodCargo
        End Get
        Set(ByVal Value As String)
            mcrbCodCargo = Value
        End Set
    End Property

    Public Property TipoPessoa() As String
        Get
            TipoPessoa = mcrbTipoPessoa
        End Get
        Set(ByVal Value As String)
            mcrbTipoPessoa = Value
        End Set
    End Property

    Public Property NroMatrExterno() As Integer
        Get
            NroMatrExterno = mcrbNroMatrExterno
        End Get
        Set(ByVal Value As Integer)
            mcrbNroMatrExterno = Value
        End Set
    End Property

    Public Property TotalSub1() As Double
        Get
            TotalSub1 = mcrbTotalSub1
        End Get
        Set(ByVal Value As Double)
            mcrbTotalSub1 = Value
        End Set
    End Property

    Public Property TotalSub2() As Double
        Get
            TotalSub2 = mcrbTotalSub2
        End Get
        Set(ByVal Value As Double)
            mcrbTotalSub2 = Value
        End Set
    End Property

    Public Property TotalSub3() As Double
        Get
            TotalSub3 = mcrbTotalSub3
        End Get
        Set(ByVal Value As Double)
            mcrbTotalSub3 = Value
        End Set
    End Property

    Public Property TotalSub4() As Double
        Get
            TotalSub4 = mcrbTotalSub4
        End Get
        Set(ByVal Value As Double)
            mcrbTotalSub4 = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' pModo 1 inclui a linha da pessoa; outro valor altera os totais da linha de CodEmpresa,
    ''' DataCompet, CodPessoa, NroFilial e CodLotacao.
    ''' </summary>
    Public Sub Salva(ByVal pModo As Short)
        On Error GoTo Err_Salva
        Dim sSql As String

        ' Only pModo 1 inserts; any other value, 0, 2 or -1 alike, takes the update branch.
        If pModo = 1 Then
            sSql = "INSERT INTO BANCO_HORAS (crbCodEmpresa, crbDataCompet, crbCodPessoa, crbNroFilial, crbCodLotacao, crbCodCargo,"
            sSql = sSql & " crbTipoPessoa, crbNroMatrExterno, crbTotalSub1, crbTotalSub2, crbTotalSub3, crbTotalSub4)"
            sSql = sSql & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"
            ' The twelve values follow the column list one to one, so adding a column means adding
            ' its name, a ? marker and its value at the same position.
            fComandoBD(mCnx, sSql, mcrbCodEmpresa, mcrbDataCompet, mcrbCodPessoa, mcrbNroFilial, mcrbCodLotacao, mcrbCodCargo, _
                     mcrbTipoPessoa, mcrbNroMatrExterno, mcrbTotalSub1, mcrbTotalSub2, mcrbTotalSub3, mcrbTotalSub4).Execute()
        Else
            ' Only crbCodCargo, crbTipoPessoa, crbNroMatrExterno and the four totals are
            ' rewritten; the five key columns stay in the WHERE, so this call cannot move a row to
            ' another branch or lotação.
            sSql = "UPDATE BANCO_HORAS SET crbCodCargo = ?, crbTipoPessoa = ?, crbNroMatrExterno = ?,"
            sSql = sSql & " crbTotalSub1 = ?, crbTotalSub2 = ?, crbTotalSub3 = ?, crbTotalSub4 = ?"
            sSql = sSql & " WHERE crbCodEmpresa = ? AND crbDataCompet = ? AND crbCodPessoa = ? AND crbNroFilial = ? AND crbCodLotacao = ?"
            ' Value order matches the markers: the seven SET values first, then the five WHERE
            ' keys; swapping the two groups would compare totals against the key columns.
            fComandoBD(mCnx, sSql, mcrbCodCargo, mcrbTipoPessoa, mcrbNroMatrExterno, mcrbTotalSub1, mcrbTotalSub2, mcrbTotalSub3, mcrbTotalSub4, _
                     mcrbCodEmpresa, mcrbDataCompet, mcrbCodPessoa, mcrbNroFilial, mcrbCodLotacao).Execute()
        End If
        ' Reached whenever Execute raised no error; an update whose WHERE matches no row is not an
        ' error, so it also yields 0.
        mRetorno = 0
        Exit Sub

Err_Salva:
        ' An error in either branch lands here; it is reported with the method name and not raised
        ' again, so callers learn of it only through Retorno 2.
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76BancoHoras - Método: Salva")
        mRetorno = 2
    End Sub

    ''' <summary>Apaga as linhas da empresa CodEmpresa.</summary>
    Public Sub Exclui()
        On Error GoTo Err_Exclui

        ' One statement removes the rows of every competência, person and branch of the company.
        fComandoBD(mCnx, "DELETE FROM BANCO_HORAS WHERE crbCodEmpresa = ?", mcrbCodEmpresa).Execute()
        mRetorno = 0
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76BancoHoras - Método: Exclui")
        mRetorno = 2
    End Sub

    ''' <summary>
    ''' String fields start as "" rather than Nothing, numeric fields and totals keep their default
    ''' 0, and the database class is -1 until BDClasse is written.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mCnx = Nothing
        mTipoBanco = -1
        mcrbCodEmpresa = ""
        mcrbCodLotacao = ""
        mcrbCodCargo = ""
        mcrbTipoPessoa = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the reference is dropped; Close is not called, so the connection stays usable by
        ' whoever supplied it.
        mCnx = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
