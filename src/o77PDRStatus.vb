Option Strict Off
Option Explicit On

''' <summary>
''' State of one calculation as the outside engine (BIN\CtrPdr80.exe) leaves it in the station's
''' row of REM_CONTROLE_CALCULO. o77PDRControle.GetStatus fills it; f77DialogoCalculoSelEmp reads
''' it on every poll of Timer1. Codigo holds a CRPDR80.enumPDRStatus value (EmProcesso = 1,
''' ConcluidoSucesso = 3, ConcluidoErro = 4, ConcluidoCancel = 5), or 0 = request written and the
''' engine not started yet, 2 = cancel requested and not yet acknowledged by the engine.
''' </summary>
Friend Class o77PDRStatus
	'======================================================
	' PROPRIEDADES LOCAIS
	'------------------------------------------------------
	Dim mCodigo As Short 'Situação da operação
	Dim mProgFase As String = "" 'Fase em execução (ex.: empresa)
	Dim mProgProcesso As String = "" 'Processo em execução (ex.: matrícula)
	Dim mProgPercLocal As Short 'Percentual da fase
	Dim mProgPercGlobal As Short 'Percentual da operação
	Dim mErroCodigo As Integer
	Dim mErroMensagem As String = ""
	Dim mErroOndeOcorreu As String = ""
	Dim mErroTipo As Short

Public Property Codigo() As Short
	Get
		Codigo = mCodigo
	End Get
	Set(Value As Short)
		mCodigo = Value
	End Set
End Property
Public Property ProgFase() As String
	Get
		ProgFase = mProgFase
	End Get
	Set(Value As String)
		mProgFase = Value
	End Set
End Property
Public Property ProgProcesso() As String
	Get
		ProgProcesso = mProgProcesso
	End Get
	Set(Value As String)
		mProgProcesso = Value
	End Set
End Property
Public Property ProgPercLocal() As Short
	Get
		ProgPercLocal = mProgPercLocal
	End Get
	Set(Value As Short)
		mProgPercLocal = Value
	End Set
End Property
Public Property ProgPercGlobal() As Short
	Get
		ProgPercGlobal = mProgPercGlobal
	End Get
	Set(Value As Short)
		mProgPercGlobal = Value
	End Set
End Property
Public Property ErroCodigo() As Integer
	Get
		ErroCodigo = mErroCodigo
	End Get
	Set(Value As Integer)
		mErroCodigo = Value
	End Set
End Property
Public Property ErroMensagem() As String
	Get
		ErroMensagem = mErroMensagem
	End Get
	Set(Value As String)
		mErroMensagem = Value
	End Set
End Property
Public Property ErroOndeOcorreu() As String
	Get
		ErroOndeOcorreu = mErroOndeOcorreu
	End Get
	Set(Value As String)
		mErroOndeOcorreu = Value
	End Set
End Property
Public Property ErroTipo() As Short
	Get
		ErroTipo = mErroTipo
	End Get
	Set(Value As Short)
		mErroTipo = Value
	End Set
End Property
End Class
