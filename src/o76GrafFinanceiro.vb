Option Strict Off
Option Explicit On

''' <summary>
''' Tabela de trabalho dos gráficos financeiros (GRAF_FINANCEIRO), por estação: cada linha é um
''' valor de subgrupo (CodQuebra/DenomQuebra) de uma pessoa numa competência, com a quebra do
''' relatório (filial, lotação, GPS, área). O relatório seleciona NroEstacao, CodEmpresa e
''' CodRelatorio.
''' </summary>
Friend Class o76GrafFinanceiro
    Implements IDisposable

    ' Linhas acumuladas por SalvaDireto(1) até a gravação em bloco
    Private Const ctLinhasBloco As Short = 200
    ''' <summary>
    ''' The column order must match the 16 markers in ctMarcas and the order of the array built in
    ''' SalvaDireto. Adding a column means changing all three.
    ''' </summary>
    Private Const ctColunas As String = "NroEstacao, CodRelatorio, TipoRelatorio, TipoQuebraRelatorio, TipoQuebraLotacao, CodQuebra, DenomQuebra, CodEmpresa, NroFilial, CodLotacao, CodArea, CodGPS, CodPessoa, Competencia, ValorFinanc, ValorInteiro"
    ''' <summary>
    ''' Each pending row adds one copy of this group to the VALUES list.
    ''' </summary>
    Private Const ctMarcas As String = "(?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

    Private mCnx As ADODB.Connection
    Private mTipoBanco As Short
    ''' <summary>
    ''' Each pending row holds 16 values in ctColunas order. Rows are flushed by fGravaPendentes and
    ''' cleared by Exclui and Dispose.
    ''' </summary>
    Private mPendentes As New System.Collections.Generic.List(Of Object())

    Private mNroEstacao As Integer
    Private mCodRelatorio As String
    Private mTipoRelatorio As Short
    Private mTipoQuebraRelatorio As Short
    Private mTipoQuebraLotacao As Short
    Private mCodQuebra As Integer
    Private mDenomQuebra As String
    Private mCodEmpresa As String
    Private mNroFilial As Short
    Private mCodLotacao As String
    Private mCodArea As String
    Private mCodGPS As Integer
    Private mCodPessoa As Integer
    Private mCompetencia As Integer
    Private mValorFinanc As Double
    Private mValorInteiro As Integer

#Region "Propriedades"
    Public Property BDConexao() As ADODB.Connection
        Get
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored in mTipoBanco.
    ''' </summary>
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    Public Property NroEstacao() As Integer
        Get
            NroEstacao = mNroEstacao
        End Get
        Set(ByVal Value As Integer)
            mNroEstacao = Value
        End Set
    End Property

    Public Property CodRelatorio() As String
        Get
            CodRelatorio = mCodRelatorio
        End Get
        Set(ByVal Value As String)
            mCodRelatorio = Value
        End Set
    End Property

    Public Property TipoRelatorio() As Short
        Get
            TipoRelatorio = mTipoRelatorio
        End Get
        Set(ByVal Value As Short)
            mTipoRelatorio = Value
        End Set
    End Property

    Public Property TipoQuebraRelatorio() As Short
        Get
            TipoQuebraRelatorio = mTipoQuebraRelatorio
        End Get
        Set(ByVal Value As Short)
            mTipoQuebraRelatorio = Value
        End Set
    End Property

    Public Property TipoQuebraLotacao() As Short
        Get
            TipoQuebraLotacao = mTipoQuebraLotacao
        End Get
        Set(ByVal Value As Short)
            mTipoQuebraLotacao = Value
        End Set
    End Property

    Public Property CodQuebra() As Integer
        Get
            CodQuebra = mCodQuebra
        End Get
        Set(ByVal Value As Integer)
            mCodQuebra = Value
        End Set
    End Property

    Public Property DenomQuebra() As String
        Get
            DenomQuebra = mDenomQuebra
        End Get
        Set(ByVal Value As String)
            mDenomQuebra = Value
        End Set
    End Property

    Public Property CodEmpresa() As String
        Get
            CodEmpresa = mCodEmpresa
        End Get
        Set(ByVal Value As String)
            mCodEmpresa = Value
        End Set
    End Property

    Public Property NroFilial() As Short
        Get
            NroFilial = mNroFilial
        End Get
        Set(ByVal Value As Short)
            mNroFilial = Value
        End Set
    End Property

    Public Property CodLotacao() As String
        Get
            CodLotacao = mCodLotacao
        End Get
        Set(ByVal Value As String)
            mCodLotacao = Value
        End Set
    End Property

    Public Property CodArea() As String
        Get
            CodArea = mCodArea
        End Get
        Set(ByVal Value As String)
            mCodArea = Value
        End Set
    End Property

    Public Property CodGPS() As Integer
        Get
            CodGPS = mCodGPS
        End Get
        Set(ByVal Value As Integer)
            mCodGPS = Value
        End Set
    End Property

    Public Property CodPessoa() As Integer
        Get
            CodPessoa = mCodPessoa
        End Get
        Set(ByVal Value As Integer)
            mCodPessoa = Value
        End Set
    End Property

    ''' <summary>Competência aaaamm.</summary>
    Public Property Competencia() As Integer
        Get
            Competencia = mCompetencia
        End Get
        Set(ByVal Value As Integer)
            mCompetencia = Value
        End Set
    End Property

    Public Property ValorFinanc() As Double
        Get
            ValorFinanc = mValorFinanc
        End Get
        Set(ByVal Value As Double)
            mValorFinanc = Value
        End Set
    End Property

    Public Property ValorInteiro() As Integer
        Get
            ValorInteiro = mValorInteiro
        End Get
        Set(ByVal Value As Integer)
            mValorInteiro = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' pModo 1 guarda a linha atual e grava em bloco a cada 200 linhas; pModo 9 grava as linhas
    ''' guardadas (fim da geração); outro valor grava as guardadas e a atual na hora. Com
    ''' pTransacao a gravação do bloco roda numa transação. Devolve False se a gravação falhou.
    ''' </summary>
    Public Function SalvaDireto(ByVal pModo As Short, ByVal pTransacao As Boolean) As Boolean
        On Error GoTo Err_Salva

        If pModo <> 9 Then
            ' The current property values are copied into a new array. Changing the properties
            ' afterwards for the next row does not alter rows already pending.
            mPendentes.Add(New Object() {mNroEstacao, mCodRelatorio, mTipoRelatorio, mTipoQuebraRelatorio, mTipoQuebraLotacao, _
                                         mCodQuebra, mDenomQuebra, mCodEmpresa, mNroFilial, mCodLotacao, mCodArea, mCodGPS, _
                                         mCodPessoa, mCompetencia, mValorFinanc, mValorInteiro})
        End If

        ' Example: in mode 1, the 199th row returns True with no database work, and the 200th row
        ' triggers the insert. Mode 9 adds nothing and always flushes.
        If pModo = 1 And mPendentes.Count < ctLinhasBloco Then Return True

        ' The result of the flush becomes the result of SalvaDireto.
        Return fGravaPendentes(pTransacao)

Err_Salva:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76GrafFinanceiro - Método: SalvaDireto")
        Return False
    End Function

    ''' <summary>
    ''' Apaga as linhas da estação NroEstacao e do relatório CodRelatorio: só da empresa
    ''' CodEmpresa, ou de todas as empresas com pTodasEmpresas. Linhas ainda não gravadas são
    ''' descartadas.
    ''' </summary>
    Public Sub Exclui(ByVal pTodasEmpresas As Boolean)
        On Error GoTo Err_Exclui

        ' Pending rows are discarded first, so a later flush cannot re-insert rows belonging to
        ' the data being deleted.
        mPendentes.Clear()
        If pTodasEmpresas Then
            ' Without the company condition, the delete removes this station and report's rows for
            ' every company.
            fComandoBD(mCnx, "DELETE FROM GRAF_FINANCEIRO WHERE NroEstacao = ? AND CodRelatorio = ?", mNroEstacao, mCodRelatorio).Execute()
        Else
            fComandoBD(mCnx, "DELETE FROM GRAF_FINANCEIRO WHERE NroEstacao = ? AND CodRelatorio = ? AND CodEmpresa = ?", _
                     mNroEstacao, mCodRelatorio, mCodEmpresa).Execute()
        End If
        Exit Sub

Err_Exclui:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76GrafFinanceiro - Método: Exclui")
    End Sub

    Private Function fGravaPendentes(ByVal pTransacao As Boolean) As Boolean
        On Error GoTo Err_Grava
        Dim sSql As New System.Text.StringBuilder
        Dim vValores As New System.Collections.Generic.List(Of Object)
        Dim bTransacao As Boolean
        Dim i As Integer

        ' An empty list returns True without any statement. For example, mode 9 right after a
        ' 200-row flush does nothing.
        If mPendentes.Count = 0 Then Return True

        ' All pending rows go into one multi-row INSERT. A full block of 200 rows sends 3200
        ' parameters.
        sSql.Append("INSERT INTO GRAF_FINANCEIRO (").Append(ctColunas).Append(") VALUES ")
        For i = 0 To mPendentes.Count - 1
            If i > 0 Then sSql.Append(", ")
            sSql.Append(ctMarcas)
            ' Values are flattened row by row, so the nth "?" in the text receives the nth value.
            vValores.AddRange(mPendentes(i))
        Next

        ' The transaction covers only this single INSERT and is opened on the shared connection.
        If pTransacao Then
            mCnx.BeginTrans()
            bTransacao = True
        End If
        fComandoBD(mCnx, sSql.ToString(), vValores.ToArray()).Execute()
        If bTransacao Then mCnx.CommitTrans()
        ' The list is cleared only after the insert succeeds, so the next block starts empty.
        mPendentes.Clear()
        Return True

Err_Grava:
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "o76GrafFinanceiro - Método: SalvaDireto")
        ' Rollback happens only when this call opened the transaction. The list is still cleared,
        ' so the failed block is dropped and the caller sees False.
        If bTransacao Then mCnx.RollbackTrans()
        mPendentes.Clear()
        Return False
    End Function

    Public Sub New()
        MyBase.New()
        mCnx = Nothing
        mTipoBanco = -1
        mCodRelatorio = ""
        mDenomQuebra = ""
        mCodEmpresa = ""
        mCodLotacao = ""
        mCodArea = ""
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Rows still pending are discarded without being written, so callers must flush with mode
        ' 9 before disposing.
        mPendentes.Clear()
        mCnx = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
