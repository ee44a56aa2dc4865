Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Hands a calculation to the outside engine BIN\CtrPdr80.exe and follows it through the control
''' table REM_CONTROLE_CALCULO, one row per station (NroEstacao):
''' SetControle writes the request of the calculation dialog with Status 0 (waiting); the engine,
''' started with the station number, reads it, sets Status EmProcesso (1) and the progress fields,
''' and ends with ConcluidoSucesso (3) or ConcluidoErro (4) and the Erro* fields; GetStatus reads
''' the row back for the dialog's Timer1; SetStatus(station, 2) is the dialog's cancel request,
''' which the engine honours before its next step by ending with ConcluidoCancel (5).
''' </summary>
Friend Class o77PDRControle
	Implements System.IDisposable

	'======================================================
	' PROPRIEDADES LOCAIS
	'------------------------------------------------------
	Dim mCnx As ADODB.Connection 'Conexão a ser utilizada
	Dim mTipoBanco As Short = -1 'Tipo de banco utilizado

Public Property BDConexao() As ADODB.Connection
	Get
		BDConexao = mCnx
	End Get
	Set(Value As ADODB.Connection)
		mCnx = Value
	End Set
End Property
'------------------------------------------------------
Public Property BDClasse() As Short
	Get
		BDClasse = mTipoBanco
	End Get
	Set(Value As Short)
		mTipoBanco = Value
	End Set
End Property
'------------------------------------------------------
'======================================================
' Grava a solicitação da operação para o PDR na linha
' da estação (substitui a solicitação anterior)
'------------------------------------------------------
Public Sub SetControle(ByVal pInterface As o77PDRInterface)
	Dim cmd As ADODB.Command
	Dim sSQL As String
	Dim sEmpresas As String

	' Errors are left to the caller (sDisparaOperacao), whose handler restores the screen, so the
	' engine is never started for a request that was not written.
	sVerificaConexao("SetControle")
	If pInterface Is Nothing Then
		Err.Raise(vbObjectError + 1001, "o77PDRControle.SetControle", "Solicitação de cálculo não informada!")
	End If

	With pInterface
		If .Chamada = crEnumPDRChamada.cr1ModoGlobal Then
			sEmpresas = String.Join(";", .Empresas.ToArray())
			If sEmpresas = "" Then
				Err.Raise(vbObjectError + 1003, "o77PDRControle.SetControle", "Nenhuma empresa selecionada para o cálculo!")
			End If
		Else
			If Trim(.CodEmpresa) = "" Then
				Err.Raise(vbObjectError + 1003, "o77PDRControle.SetControle", "Empresa do cálculo não informada!")
			End If
			sEmpresas = .CodEmpresa
		End If

		cmd = fNovoComando("DELETE FROM REM_CONTROLE_CALCULO WHERE NroEstacao = ?")
		sParam(cmd, .NroEstacao)
		cmd.Execute()

		sSQL = "INSERT INTO REM_CONTROLE_CALCULO (NroEstacao, CodUsuario, Operacao, ModoChamada, CodEmpresa, Empresas,"
		sSQL = sSQL & " CodFolha, Competencia, NroFilial, TipoPessoa, CodAgrupMatr, Depura,"
		sSQL = sSQL & " SelTipoCalculo, SelDtInicio, SelDtFinal, SelMatrInicial, SelMatrFinal, SelCodCargo, SelCodSindicato,"
		sSQL = sSQL & " SelCodLotacao, SelCodGPS, SelFeriasColetivas, SelTemAbono, SelTem13Sal, SelIdRescColetiva,"
		sSQL = sSQL & " SelIdFeriasMassa, SelMatriculas01, Status, ProgFase, ProgProcesso, ProgPercLocal, ProgPercGlobal,"
		sSQL = sSQL & " ErroCodigo, ErroMensagem, ErroOndeOcorreu, ErroTipo, DataSolicitacao, DataAtualizacao)"
		sSQL = sSQL & " VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?,"
		sSQL = sSQL & " 0, ?, '', 0, 0, 0, '', '', 0, NOW(), NOW())"
		cmd = fNovoComando(sSQL)
		sParam(cmd, .NroEstacao)
		sParam(cmd, .CodUsuario & "")
		sParam(cmd, CInt(.Operacao))
		sParam(cmd, CInt(.Chamada))
		sParam(cmd, .CodEmpresa & "")
		sParam(cmd, sEmpresas)
		sParam(cmd, .CodFolha & "")
		sParam(cmd, .Competencia)
		sParam(cmd, CInt(.NroFilial))
		sParam(cmd, .TipoPessoa & "")
		sParam(cmd, .CodAgrupMatr & "")
		sParam(cmd, If(.Depura, 1, 0))
		With .Selecao
			sParam(cmd, CInt(.TipoCalculo))
			sParam(cmd, .DtInicioIntervalo & "")
			sParam(cmd, .DtFinalIntervalo & "")
			sParam(cmd, .MatrInicial)
			sParam(cmd, .MatrFinal)
			sParam(cmd, .CodCargo & "")
			sParam(cmd, .CodSindicato & "")
			sParam(cmd, .CodLotacao & "")
			sParam(cmd, CInt(.CodGPS))
			sParam(cmd, If(.FeriasCoeltivas, 1, 0))
			sParam(cmd, If(.TemAbono, 1, 0))
			sParam(cmd, If(.Tem13Sal, 1, 0))
			sParam(cmd, .IDRescColetiva & "")
			sParam(cmd, .IDFeriasMassa & "")
		End With
		sParam(cmd, String.Join(";", .Matriculas.ConvertAll(Function(c) CStr(c)).ToArray()))
		sParam(cmd, "Aguardando o início da operação")
		cmd.Execute()
	End With
End Sub
'------------------------------------------------------
'======================================================
' Grava o código de situação da operação da estação
' (2 = cancelamento solicitado pelo usuário)
'------------------------------------------------------
Public Sub SetStatus(ByVal pNroEstacao As Integer, ByVal pCodigo As Short)
	Dim cmd As ADODB.Command

	sVerificaConexao("SetStatus")
	' A finished operation keeps its final status, so a late cancel does not turn a completed
	' calculation into a cancelled one.
	cmd = fNovoComando("UPDATE REM_CONTROLE_CALCULO SET Status = ?, DataAtualizacao = NOW() WHERE NroEstacao = ? AND Status IN (?, ?)")
	sParam(cmd, CInt(pCodigo))
	sParam(cmd, pNroEstacao)
	sParam(cmd, 0)
	sParam(cmd, CInt(enumPDRStatus.EmProcesso))
	cmd.Execute()
End Sub
'------------------------------------------------------
'======================================================
' Lê a situação da operação da estação
'------------------------------------------------------
Public Function GetStatus(ByVal pNroEstacao As Integer) As o77PDRStatus
	Dim oStatus As New o77PDRStatus
	Dim cmd As ADODB.Command
	Dim rs As ADODB.Recordset

	' Called from a timer: failures come back as a finished-with-error status instead of an
	' error, so the dialog's polling ends through its normal error path.
	On Error GoTo ErrorHandler
	sVerificaConexao("GetStatus")

	cmd = fNovoComando("SELECT Status, ProgFase, ProgProcesso, ProgPercLocal, ProgPercGlobal, ErroCodigo, ErroMensagem, ErroOndeOcorreu, ErroTipo FROM REM_CONTROLE_CALCULO WHERE NroEstacao = ?")
	sParam(cmd, pNroEstacao)
	rs = cmd.Execute()

	If rs.EOF Then
		oStatus.Codigo = enumPDRStatus.ConcluidoErro
		oStatus.ErroCodigo = 1004
		oStatus.ErroMensagem = "Não há operação de cálculo registrada para a estação " & pNroEstacao & "."
		oStatus.ErroOndeOcorreu = "o77PDRControle.GetStatus"
	Else
		oStatus.Codigo = fValor(rs.Fields("Status").Value, 0)
		oStatus.ProgFase = fValor(rs.Fields("ProgFase").Value, "")
		oStatus.ProgProcesso = fValor(rs.Fields("ProgProcesso").Value, "")
		oStatus.ProgPercLocal = fValor(rs.Fields("ProgPercLocal").Value, 0)
		oStatus.ProgPercGlobal = fValor(rs.Fields("ProgPercGlobal").Value, 0)
		oStatus.ErroCodigo = fValor(rs.Fields("ErroCodigo").Value, 0)
		oStatus.ErroMensagem = fValor(rs.Fields("ErroMensagem").Value, "")
		oStatus.ErroOndeOcorreu = fValor(rs.Fields("ErroOndeOcorreu").Value, "")
		oStatus.ErroTipo = fValor(rs.Fields("ErroTipo").Value, 0)
	End If
	rs.Close()
	GetStatus = oStatus
	Exit Function

ErrorHandler:
	oStatus.Codigo = enumPDRStatus.ConcluidoErro
	oStatus.ErroCodigo = Err.Number
	oStatus.ErroMensagem = Err.Description
	oStatus.ErroOndeOcorreu = "o77PDRControle.GetStatus"
	GetStatus = oStatus
End Function
'------------------------------------------------------
Private Sub sVerificaConexao(ByVal pMetodo As String)
	If mCnx Is Nothing Then
		Err.Raise(vbObjectError + 1002, "o77PDRControle." & pMetodo, "o77PDRControle: Banco de Dados não informado!")
	End If
End Sub
'------------------------------------------------------
Private Function fNovoComando(ByVal pSQL As String) As ADODB.Command
	Dim cmd As New ADODB.Command
	cmd.ActiveConnection = mCnx
	cmd.CommandText = pSQL
	fNovoComando = cmd
End Function
'------------------------------------------------------
Private Sub sParam(ByVal pCmd As ADODB.Command, ByVal pValor As Object)
	If TypeOf pValor Is String Then
		pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, VB.Len(pValor) + 1, pValor))
	Else
		pCmd.Parameters.Append(pCmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 4, pValor))
	End If
End Sub
'------------------------------------------------------
Private Function fValor(ByVal pValor As Object, ByVal pPadrao As Object) As Object
	If IsDBNull(pValor) Or pValor Is Nothing Then
		fValor = pPadrao
	Else
		fValor = pValor
	End If
End Function
'------------------------------------------------------
Overloads Sub Dispose() Implements IDisposable.Dispose
	mCnx = Nothing
	GC.SuppressFinalize(Me)
End Sub
End Class
