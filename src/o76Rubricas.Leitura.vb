' Advances one of two recordsets by a row and copies the new current row into the class's member
' fields. mvarRetorno reports the result: 0 when a row was copied, 1 when there is no recordset or
' the cursor has passed the last row, and 2 when copying failed. LeProximo, LeProximoESocial and
' LeProximaRegra move mvarDset, while LeProximoTfr and LeProximoPrior move mvarDaux. Each public
' method moves before it reads, so the row that is current when the method is called is never
' copied again. A reader can keep calling while mvarRetorno stays 0.
Option Strict Off
Option Explicit On
Partial Friend Class o76Rubricas
	Implements IDisposable

	'Dados da classe

	Public Sub LeProximo()
		' An error here, such as from MoveNext, does not stop the method, and execution goes on
		' with the next statement.
		On Error Resume Next
		
		
		' Having no recordset is reported like end of data, with status 1.
		If mvarDset Is Nothing Then
			mvarRetorno = 1
		Else
			mvarDset.MoveNext()
			' EOF is tested after moving. From the last row, MoveNext steps past it and 1 is
			' returned without touching the fields, so they keep the last row's values.
			If mvarDset.EOF Then
				mvarRetorno = 1
			Else
				' sMoveDados sets mvarRetorno itself, to 0 or 2.
				sMoveDados()
			End If
		End If
	End Sub
	
	Public Sub LeProximoESocial()
		On Error Resume Next
		
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
		Else
			mvarDset.MoveNext()
			If mvarDset.EOF Then
				mvarRetorno = 1
			Else
				sMoveDados()
                ' This runs even when sMoveDados ended in its error handler with status 2.
                sMoveDadosTabESocial()
			End If
		End If
	End Sub
	
	Public Sub LeProximoTfr()
		On Error Resume Next
		
        ' LeProximoTfr and LeProximoPrior share this one cursor, so calling either advances it for
        ' both.
        If mvarDaux Is Nothing Then
			mvarRetorno = 1
		Else
            mvarDaux.MoveNext()
            If mvarDaux.EOF Then
				mvarRetorno = 1
			Else
				sMoveDadosTfr()
			End If
		End If
	End Sub

    Public Sub LeProximoPrior()
        On Error Resume Next


        If mvarDaux Is Nothing Then
            mvarRetorno = 1
        Else
            mvarDaux.MoveNext()
            If mvarDaux.EOF Then
                mvarRetorno = 1
            Else
                sMoveDadosPrior()
            End If
        End If
    End Sub
	Public Sub LeProximaRegra()
		On Error Resume Next
		
		If mvarDset Is Nothing Then
			mvarRetorno = 1
		Else
			mvarDset.MoveNext()
			If mvarDset.EOF Then
				mvarRetorno = 1
			Else
				sMoveDadosRegra()
			End If
		End If
	End Sub
	
	''' <summary>
	''' Fills the payroll-sheet fields from mvarDaux and overwrites mrubCodigoRubrica, which
	''' sMoveDados also sets from mvarDset.
	''' </summary>
	Private Sub sMoveDadosTfr()
		On Error GoTo sMoveDadosTfr_Err
		
        mtfrCodFolha = mvarDaux.Fields("tflCodFolha").Value

        mtfrDenomRotina = mvarDaux.Fields("tflDenominRotina").Value
        ' A DBNull rubric code becomes 0. tflCodFolha and tflDenominRotina have no such guard, so
        ' a DBNull there may send control to the handler.
        If IsDBNull(mvarDaux.Fields("ttrCodigoRubrica").Value) Then
			mrubCodigoRubrica = 0
		Else
            mrubCodigoRubrica = mvarDaux.Fields("ttrCodigoRubrica").Value
		End If
		mvarRetorno = 0
		
		Exit Sub
		
sMoveDadosTfr_Err:
		' Fields assigned before the failing read keep the new row's values, and the later ones
		' keep the old values.
		CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados(tfr)")
		mvarRetorno = 2
	End Sub

    ''' <summary>
    ''' Overwrites the same mrubCodigoRubrica, mrubDenominacao and mrubPrioridade that sMoveDados
    ''' fills, so the reader called last decides their values.
    ''' </summary>
    Private Sub sMoveDadosPrior()
        On Error GoTo sMoveDadosPrior_Err

        mrubCodigoRubrica = mvarDaux.Fields("RubCodigoRubrica").Value

        mrubDenominacao = mvarDaux.Fields("rubDenominacao").Value
        mrubPrioridade = mvarDaux.Fields("rubPrioridade").Value
        mvarRetorno = 0

        Exit Sub

sMoveDadosPrior_Err:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados(Prior)")
        mvarRetorno = 2
    End Sub
	''' <summary>
	''' Copies every rubric column of the current mvarDset row, in the order shown.
	''' </summary>
	Private Sub sMoveDados()
		On Error GoTo sMoveDados_Err
		
		
		' If a read fails partway, the copy is left half done. For example, if rubTipo fails,
		' mrubCodEmpresa through mrubNomeReduzido hold the new row, the rest still hold the
		' previous row, and status is 2.
		mrubCodEmpresa = mvarDset.Fields("rubCodEmpresa").Value
		
		mrubCodigoRubrica = mvarDset.Fields("RubCodigoRubrica").Value
		
		mrubDenominacao = mvarDset.Fields("rubDenominacao").Value
		
		' Concatenating with an empty string turns DBNull into an empty string, so this column
		' never raises on null.
		mrubNomeReduzido = "" & mvarDset.Fields("rubNomeReduzido").Value
		
		mrubTipo = mvarDset.Fields("rubTipo").Value
		
		mrubComposicao = mvarDset.Fields("rubComposicao").Value
		
		mrubTipoReferencia = mvarDset.Fields("rubTipoReferencia").Value
		
		' These four limits and rubValorUnitario are passed through CR_fFormataValor before they
		' are stored.
		mrubReferMinima = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubReferMinima").Value)
		
		mrubReferMaxima = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubReferMaxima").Value)
		
		mrubValorMinimo = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubValorMinimo").Value)
		
		mrubValorMaximo = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubValorMaximo").Value)
		
		mrubOrdemEmissao = mvarDset.Fields("rubOrdemEmissao").Value
		
		mrubVinculacao = "" & mvarDset.Fields("rubVinculacao").Value
		
		mrubIndImpressao = mvarDset.Fields("rubIndImpressao").Value
		
		mrubPrioridade = mvarDset.Fields("rubPrioridade").Value
		
		mrubCodigoRegra = "" & mvarDset.Fields("rubCodigoRegra").Value
		
		mrubValorUnitario = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubValorUnitario").Value)
		
		mrubGravaFicha = mvarDset.Fields("rubGravaFicha").Value
		
		mrubParticipaRateio = mvarDset.Fields("rubParticipaRateio").Value
		
		mrubRateioRubrBase = mvarDset.Fields("rubRateioRubrBase").Value
		
		mrubAutoComplem = mvarDset.Fields("rubAutoComplem").Value
		
		' From here on each column is guarded, and DBNull becomes 0.
		If IsDBNull(mvarDset.Fields("rubHabilitada").Value) Then
			mrubHabilitada = 0
		Else
			mrubHabilitada = mvarDset.Fields("rubHabilitada").Value
		End If
		' The column rubCompHorNormal is stored in mrubEnqRubFixa. The names differ, so search by
		' column when tracing this value.
		If IsDBNull(mvarDset.Fields("rubCompHorNormal").Value) Then
			mrubEnqRubFixa = 0
		Else
			mrubEnqRubFixa = mvarDset.Fields("rubCompHorNormal").Value
		End If
		
        If IsDBNull(mvarDset.Fields("rubESNatRub").Value) Then
            mrubESNatRub = 0
        Else
            mrubESNatRub = mvarDset.Fields("rubESNatRub").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESINSS").Value) Then
            mrubESINSS = 0
        Else
            mrubESINSS = mvarDset.Fields("rubESINSS").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESIRRF").Value) Then
            mrubESIRRF = 0
        Else
            mrubESIRRF = mvarDset.Fields("rubESIRRF").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESFGTS").Value) Then
            mrubESFGTS = 0
        Else
            mrubESFGTS = mvarDset.Fields("rubESFGTS").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESContrSind").Value) Then
            mrubESContrSind = 0
        Else
            mrubESContrSind = mvarDset.Fields("rubESContrSind").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESRepDSR").Value) Then
            mrubESRepDSR = 0
        Else
            mrubESRepDSR = mvarDset.Fields("rubESRepDSR").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESRep13S").Value) Then
            mrubESRep13S = 0
        Else
            mrubESRep13S = mvarDset.Fields("rubESRep13S").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESRepFerias").Value) Then
            mrubESRepFerias = 0
        Else
            mrubESRepFerias = mvarDset.Fields("rubESRepFerias").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESRepResc").Value) Then
            mrubESRepResc = 0
        Else
            mrubESRepResc = mvarDset.Fields("rubESRepResc").Value
        End If
        If IsDBNull(mvarDset.Fields("rubESFator").Value) Then
            mrubESFator = 0
        Else
            mrubESFator = mvarDset.Fields("rubESFator").Value
        End If
        If IsDBNull(mvarDset.Fields("rubESInformativa").Value) Then
            mrubESInformativa = 0
        Else
            mrubESInformativa = mvarDset.Fields("rubESInformativa").Value
        End If

        ' This is the only guarded text field, and DBNull becomes an empty string.
        If IsDBNull(mvarDset.Fields("rubESObservacao").Value) Then
            mrubESObservacao = ""
        Else
            mrubESObservacao = mvarDset.Fields("rubESObservacao").Value
        End If


        If IsDBNull(mvarDset.Fields("rubESAlimFator").Value) Then
            mrubESAlimFator = 0
        Else
            mrubESAlimFator = mvarDset.Fields("rubESAlimFator").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESVlUnit").Value) Then
            mrubESVlUnit = 0
        Else
            mrubESVlUnit = mvarDset.Fields("rubESVlUnit").Value
        End If
        If IsDBNull(mvarDset.Fields("rubESAlimVlUnit").Value) Then
            mrubESAlimVlUnit = 0
        Else
            mrubESAlimVlUnit = mvarDset.Fields("rubESAlimVlUnit").Value
        End If
        If IsDBNull(mvarDset.Fields("rubESCompEvento").Value) Then
            mrubESCompEvento = 0
        Else
            mrubESCompEvento = mvarDset.Fields("rubESCompEvento").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESRefDivCHDia").Value) Then
            mrubESRefDivCHDia = 0
        Else
            mrubESRefDivCHDia = mvarDset.Fields("rubESRefDivCHDia").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESCPRP").Value) Then
            mrubESCPRP = 0
        Else
            mrubESCPRP = mvarDset.Fields("rubESCPRP").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESCPRPProc").Value) Then
            mrubESCPRPProc = 0
        Else
            mrubESCPRPProc = mvarDset.Fields("rubESCPRPProc").Value
        End If

        If IsDBNull(mvarDset.Fields("rubEStetoLantalia").Value) Then
            mrubEStetoLantalia = 0
        Else
            mrubEStetoLantalia = mvarDset.Fields("rubEStetoLantalia").Value
        End If

        mvarRetorno = 0
		' mvarModo is set only on this success path. The Tfr and Prior readers leave it unchanged.
		mvarModo = 1
		
		Exit Sub
		
sMoveDados_Err:
		' The error is reported under the label "Busca Dados" rather than the method name.
		CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Busca Dados")
		mvarRetorno = 2
		
	End Sub
End Class
