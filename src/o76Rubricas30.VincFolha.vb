' Reads a rubric's fields and rule name from the current row of the shared recordset mvarDset, and
' writes through the shared connection mvarCn. It manages the rubric's links to payroll types in
' TIPOFOLHA_RUBRICA and updates the rubric's priority in RUBRICA. LimpaTfr deletes every link for
' the current company and rubric, and SalvaVincFolha inserts one, so calling LimpaTfr before a run
' of SalvaVincFolha calls replaces the set instead of adding to it. The Sub methods report through
' mvarRetorno (0 on success, 1 or 2 on failure), while AlteraPrioridade returns a Boolean.
' Disposal closes the recordset.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class o76Rubricas30
	Implements IDisposable
	
	'-> Drivers do banco de dados

   'local variable(s) to hold property value(s)

   'Variáveis do Forms

   '-> Resultado de retorno das operações na BD
   '-> Nome da Regra
   '-> Empresa de preenchimento local

   Private Sub sMoveDadosRegra()

      ' A failure leaves the fields assigned before it with their new values and sets mvarRetorno
      ' to 1.
      On Error GoTo Trata_erro

      ' Reads the record mvarDset is currently positioned on, so the caller must have opened and
      ' positioned it first.
      mrubCodigoRubrica = mvarDset.Fields("RubCodigoRubrica").Value
      mrubDenominacao = mvarDset.Fields("rubDenominacao").Value
		' Prefixing "" turns a DBNull rule code or rule name into an empty string; the other fields have no
		' such guard, so a null in them raises an error and goes to Trata_erro.
		mrubCodigoRegra = "" & mvarDset.Fields("rubCodigoRegra").Value
      mvarNomeRegra = "" & mvarDset.Fields("regDenominacao").Value

      Exit Sub

Trata_erro: 
      'Aqui não trata o erro, apenas mostra mensagem
      Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Busca Dados")
      mvarRetorno = 1
      Exit Sub

   End Sub

	
	Public Sub LimpaTfr()
		
		'-> limpa vinculações da Rubrica
		Dim mSQL As String
		
		On Error GoTo trataErro
		
		mSQL = "DELETE FROM TIPOFOLHA_RUBRICA WHERE"
		' The company code is quoted with embedded single quotes doubled, while the rubric code is
		' appended unquoted as a number.
		mSQL = mSQL & " ttrCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
		' Without this condition the delete would remove the company's links for every rubric.
		mSQL = mSQL & " AND ttrCodigoRubrica=" & mrubCodigoRubrica
		
      mvarCn.Execute(mSQL)
		
		' Success resets mvarRetorno to 0, so a failure code left by an earlier call does not
		' carry over.
		mvarRetorno = 0

      Exit Sub

trataErro: 

      Call oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: LimpaTfr")
      mvarRetorno = 2
      Exit Sub
		
	End Sub
	
	Public Sub SalvaVincFolha()
		
		'cria um novo registro na tabela tipofolha_rubrica.
		
		Dim mSQL As String
		
		
		On Error GoTo trataErro
		'**********************************************************************************
		mSQL = "INSERT INTO TIPOFOLHA_RUBRICA"
		mSQL = mSQL & "(ttrCodEmpresa,ttrTipoFolha,ttrCodigoRubrica)"
		mSQL = mSQL & " VALUES ("
		mSQL = mSQL & "'" & Replace(mrubCodEmpresa, "'", "''") & "',"
		mSQL = mSQL & "'" & Replace(mtfrCodFolha, "'", "''") & "',"
		' The rubric code goes in unquoted, so it must be numeric. The payroll type code comes
		' from mtfrCodFolha, which the caller sets before each call.
		mSQL = mSQL & "" & mrubCodigoRubrica & ")"
		'**********************************************************************************
		
      mvarCn.Execute(mSQL)
		
		mvarRetorno = 0

      Exit Sub
		
trataErro: 

      ' Unlike the other methods, this one reports through CR_ExibeErros and passes 16.
      Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: SalvaVincFolha", 0)
      mvarRetorno = 2
      Exit Sub
		
	End Sub
	
	'Esta funçao é chamada no momento que a prioridade é alterada na tela
	'de rubricas, a mesma altera na BD a prioridade da rubrica selecionada
	Public Function AlteraPrioridade() As Boolean
		
		Dim mSQL As String
		
		On Error GoTo trataErro
		
' Inicio lets a retry rebuild the statement from the current field values.
Inicio:
		mSQL = "UPDATE RUBRICA"
		mSQL = mSQL & " SET rubPrioridade=" & mrubPrioridade
		mSQL = mSQL & " WHERE rubCodEmpresa='" & Replace(mrubCodEmpresa, "'", "''") & "'"
		mSQL = mSQL & " AND rubCodigoRubrica=" & mrubCodigoRubrica
		
		mvarCn.Execute(mSQL)
		
		AlteraPrioridade = True
		Exit Function
		
trataErro: 
		' If the handler returns 4, execution resumes at Inicio and the UPDATE runs again, and
		' this repeats for as long as it keeps returning 4. Any other result makes the function
		' return False.
		Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Altera Prioridade")
			Case 4
				Resume Inicio
			Case Else
				AlteraPrioridade = False
				Exit Function
		End Select
		
	End Function

   Private Sub Class_Initialize_VB6()
   End Sub

   Public Sub New()
      MyBase.New()
      ' The string fields start as empty strings rather than Nothing, so concatenating them into
      ' SQL before they are set gives empty text.
      mvarCn = Nothing
      mvarDset = Nothing
      mvarTipoBanco = -1

      mrubCodEmpresa = ""

      mrubDenominacao = ""
      mrubNomeReduzido = ""
      mrubTipo = ""
      mrubComposicao = ""
      mrubTipoReferencia = ""
      mrubVinculacao = ""
      mrubCodigoRegra = ""
      mtfrCodFolha = ""
      mtfrDenomRotina = ""
      mvarNomeRegra = ""

      mrubCodEmpLocal = ""
      mrubESNroProcessoINSS = ""
      mrubESNroProcessoIRRF = ""
      mrubESNroProcessoFGTS = ""
      mrubESNroProcessoSIND = ""
      mrubESObservacao = ""

      mrubESNroProcesso1INSS = ""
      mrubESNroProcesso1IRRF = ""
      mrubESNroProcesso1FGTS = ""
      mrubESNroProcesso1SIND = ""
      mrubESNroProcesso2INSS = ""
      mrubESNroProcesso2IRRF = ""
      mrubESNroProcesso2FGTS = ""
      mrubESNroProcesso2SIND = ""
      mrubESNroProcesso3INSS = ""
      mrubESNroProcesso3IRRF = ""
      mrubESNroProcesso3FGTS = ""
      mrubESNroProcesso3SIND = ""
      mrubESNroProcesso4INSS = ""
      mrubESNroProcesso4IRRF = ""
      mrubESNroProcesso4FGTS = ""
      mrubESNroProcesso4SIND = ""
      mrubESNroProcesso5INSS = ""
      mrubESNroProcesso5IRRF = ""
      mrubESNroProcesso5FGTS = ""
      mrubESNroProcesso5SIND = ""
      mrubESNroProcesso6INSS = ""
      mrubESNroProcesso6IRRF = ""
      mrubESNroProcesso6FGTS = ""
      mrubESNroProcesso6SIND = ""
      mrubESNroProcesso7INSS = ""
      mrubESNroProcesso7IRRF = ""
      mrubESNroProcesso7FGTS = ""
      mrubESNroProcesso7SIND = ""
      mrubESNroProcesso8INSS = ""
      mrubESNroProcesso8IRRF = ""
      mrubESNroProcesso8FGTS = ""
      mrubESNroProcesso8SIND = ""
      mrubESNroProcesso9INSS = ""
      mrubESNroProcesso9IRRF = ""
      mrubESNroProcesso9FGTS = ""
      mrubESNroProcesso9SIND = ""

      mrubESNroProcesso10INSS = ""
      mrubESNroProcesso11INSS = ""
      mrubESNroProcesso12INSS = ""
      mrubESNroProcesso13INSS = ""
      mrubESNroProcesso14INSS = ""
      mrubESNroProcesso15INSS = ""


      mrubESNroProcessoRPPS = ""
      mrubESNroProcesso1RPPS = ""
      mrubESNroProcesso2RPPS = ""
      mrubESNroProcesso3RPPS = ""
      mrubESNroProcesso4RPPS = ""
      mrubESNroProcesso5RPPS = ""
      mrubESNroProcesso6RPPS = ""
      mrubESNroProcesso7RPPS = ""
      mrubESNroProcesso8RPPS = ""
      mrubESNroProcesso9RPPS = ""

      Class_Initialize_VB6()
   End Sub

   Private Sub Class_Terminate_VB6()

      ' An error from Close is ignored, so the reference is still cleared. mvarCn is left
      ' untouched here.
      On Error Resume Next 'habilitando o tratamento de erro

      If Not mvarDset Is Nothing Then
         mvarDset.Close()
      End If

      mvarDset = Nothing

   End Sub

   Public Overloads Sub Dispose() Implements IDisposable.Dispose
      ' The overload below ignores its flag and always runs Class_Terminate_VB6. No finalizer work
      ' remains, so finalization is suppressed.
      Dispose(False)
      GC.SuppressFinalize(Me)
   End Sub

   Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
      Class_Terminate_VB6()
   End Sub

End Class
