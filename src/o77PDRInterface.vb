Option Strict Off
Option Explicit On

Imports System.Collections.Generic

''' <summary>
''' One request to the outside calculation engine (BIN\CtrPdr80.exe): what to do (Operacao), for
''' which payroll (CodFolha, Competencia), companies, branch, person type and the filters of the
''' calculation dialog (Selecao, Matriculas). f77DialogoCalculoSelEmp fills it and hands it to
''' o77PDRControle.SetControle, which writes it in the station's row of REM_CONTROLE_CALCULO for
''' the engine to read.
''' </summary>
Friend Class o77PDRInterface
	'======================================================
	' PROPRIEDADES LOCAIS
	'------------------------------------------------------
	Dim mOperacao As crEnumPDROperacao 'Cálculo, cancelamento ou verificação de totalidade
	Dim mChamada As crEnumPDRChamada 'Normal (uma empresa) ou global (lista de empresas)
	Dim mNroEstacao As Integer
	Dim mCodUsuario As String = ""
	Dim mCodEmpresa As String = ""
	Dim mEmpresas As New List(Of String) 'Empresas do modo global
	Dim mCodFolha As String = "" 'Tipo de folha (PC_sTpFolha)
	Dim mCompetencia As Integer 'Competência AAAAMM (PC_lCompetencia)
	Dim mNroFilial As Short '0 = todas
	Dim mTipoPessoa As String = ""
	Dim mCodAgrupMatr As String = ""
	Dim mSelecao As TD_Selecao 'Filtros da seleção
	Dim mMatriculas As New List(Of Integer) 'Códigos de pessoa das matrículas específicas
	Dim mDepura As Boolean

Public Property Operacao() As crEnumPDROperacao
	Get
		Operacao = mOperacao
	End Get
	Set(Value As crEnumPDROperacao)
		mOperacao = Value
	End Set
End Property
Public Property Chamada() As crEnumPDRChamada
	Get
		Chamada = mChamada
	End Get
	Set(Value As crEnumPDRChamada)
		mChamada = Value
	End Set
End Property
Public Property NroEstacao() As Integer
	Get
		NroEstacao = mNroEstacao
	End Get
	Set(Value As Integer)
		mNroEstacao = Value
	End Set
End Property
Public Property CodUsuario() As String
	Get
		CodUsuario = mCodUsuario
	End Get
	Set(Value As String)
		mCodUsuario = Value
	End Set
End Property
Public Property CodEmpresa() As String
	Get
		CodEmpresa = mCodEmpresa
	End Get
	Set(Value As String)
		mCodEmpresa = Value
	End Set
End Property
Public ReadOnly Property Empresas() As List(Of String)
	Get
		Empresas = mEmpresas
	End Get
End Property
Public Property CodFolha() As String
	Get
		CodFolha = mCodFolha
	End Get
	Set(Value As String)
		mCodFolha = Value
	End Set
End Property
Public Property Competencia() As Integer
	Get
		Competencia = mCompetencia
	End Get
	Set(Value As Integer)
		mCompetencia = Value
	End Set
End Property
Public Property NroFilial() As Short
	Get
		NroFilial = mNroFilial
	End Get
	Set(Value As Short)
		mNroFilial = Value
	End Set
End Property
Public Property TipoPessoa() As String
	Get
		TipoPessoa = mTipoPessoa
	End Get
	Set(Value As String)
		mTipoPessoa = Value
	End Set
End Property
Public Property CodAgrupMatr() As String
	Get
		CodAgrupMatr = mCodAgrupMatr
	End Get
	Set(Value As String)
		mCodAgrupMatr = Value
	End Set
End Property
Public Property Selecao() As TD_Selecao
	Get
		Selecao = mSelecao
	End Get
	Set(Value As TD_Selecao)
		mSelecao = Value
	End Set
End Property
Public ReadOnly Property Matriculas() As List(Of Integer)
	Get
		Matriculas = mMatriculas
	End Get
End Property
Public Property Depura() As Boolean
	Get
		Depura = mDepura
	End Get
	Set(Value As Boolean)
		mDepura = Value
	End Set
End Property
End Class
