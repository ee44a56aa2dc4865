Option Strict Off
Option Explicit On

''' <summary>
''' Trabalhadores da GRRF (tabela GRRF_TRAB: grtCodEmpresa, grtNroFilial, grtCodPessoa,
''' grtTpInscrTom, grtInscrTom), ao lado de oGrrf e oGrrfOcorr. A tela f77Grrf só entrega a
''' conexão e o tipo de banco a este objeto; os dados dos trabalhadores ela lê no próprio
''' recordset (dsetgro).
''' </summary>
Friend Class oGrrfTrab
    Implements IDisposable

    Private mvarCn As ADODB.Connection
    Private mvarTipoBanco As Short

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal Value As ADODB.Connection)
            mvarCn = Value
        End Set
    End Property

    Public WriteOnly Property TipoBanco() As Short
        Set(ByVal Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarTipoBanco = -1
    End Sub

    ''' <summary>A conexão recebida em BD continua com quem a entregou.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        mvarCn = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
