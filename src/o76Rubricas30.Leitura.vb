' Advances ADODB recordsets held by the class and copies the current row's columns into member
' fields. The outcome goes in mvarRetorno: 0 means a row was loaded, 1 means there is no recordset
' or the cursor has passed the last row, and 2 means copying the row raised an error. Two cursors
' are used. mvarDset serves LeProximo, LeProximoESocial and LeProximaRegra, while mvarDaux serves
' LeProximoTfr and LeProximoPrior. Each reader pairs with one copy routine that needs the columns
' its query returns. Every reader calls MoveNext before copying, so the caller must already have
' consumed the current row.
Imports ADODB

Partial Friend Class o76Rubricas30
    Implements System.IDisposable
    ''' <summary>
    ''' Query text shared across the class; each reader clears it before advancing.
    ''' </summary>
    Private sSQL As String

    '----------------------------------------------------------------------------------------------------------------------------
    ' Utilização do e_Social
    '----------------------------------------------------------------------------------------------------------------------------


    '28/09/2015

    '03/04/2019

    ' 12.1

    Public Sub LeProximo()

        ' Errors from the recordset calls are swallowed here. The copy routines install their own
        ' handler and report failure as 2 through mvarRetorno.
        On Error Resume Next
        sSQL = ""
        ' A missing recordset and reaching EOF both give 1. The member fields are not cleared, so
        ' they still hold the last row that was loaded.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            mvarDset.MoveNext()
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else
                ' On success mvarRetorno comes from this call, 0 or 2, not from the reader itself.
                sMoveDados()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks mvarDset like LeProximo but also loads the e_Social table data for each row.
    ''' </summary>
    Public Sub LeProximoESocial()


        On Error Resume Next
        sSQL = ""
        If mvarDset Is Nothing Then
            mvarRetorno = 1
        Else
            mvarDset.MoveNext()
            If mvarDset.EOF Then
                mvarRetorno = 1
            Else
                sMoveDados()
                ' Runs right after sMoveDados without checking mvarRetorno between the two calls,
                ' so it runs even when the base copy reported 2.
                sMoveDadosTabESocial()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks mvarDaux, which is independent of mvarDset, so the main rubric cursor keeps its
    ''' position.
    ''' </summary>
    Public Sub LeProximoTfr()

        On Error Resume Next
        sSQL = ""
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

    ''' <summary>
    ''' Shares mvarDaux with LeProximoTfr. The reader used must match the query that opened
    ''' mvarDaux, or the column lookups in the copy routine fail and give 2.
    ''' </summary>
    Public Sub LeProximoPrior()

        On Error Resume Next
        sSQL = ""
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

    ''' <summary>
    ''' Advances mvarDset but copies with sMoveDadosRegra, so mvarDset must hold rows from a query
    ''' with the columns that routine reads.
    ''' </summary>
    Public Sub LeProximaRegra()

        On Error Resume Next
        sSQL = ""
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
    ''' Loads the folha code, routine name and rubric code for one row of the auxiliary query. It
    ''' then sets 0, or 2 through the handler.
    ''' </summary>
    Private Sub sMoveDadosTfr()

        On Error GoTo ErrorHandler

        Me.mtfrCodFolha = mvarDaux.Fields("tflCodFolha").Value
        Me.mtfrDenomRotina = mvarDaux.Fields("tflDenominRotina").Value
        ' A null rubric code is stored as 0 instead of being copied through.
        If IsDBNull(mvarDaux.Fields("ttrCodigoRubrica").Value) Then
            Me.mrubCodigoRubrica = 0
        Else
            Me.mrubCodigoRubrica = mvarDaux.Fields("ttrCodigoRubrica").Value
        End If
        mvarRetorno = 0

        Exit Sub
ErrorHandler:
        ' The label passed here names the routine to the error library, so failures from the Tfr
        ' and Prior loaders can be told apart.
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados(tfr)")
        mvarRetorno = 2

    End Sub

    Private Sub sMoveDadosPrior()

        On Error GoTo ErrorHandler

        ' Only code, name and priority are refreshed. The other rubric fields keep whatever the
        ' previous load left in them.
        Me.mrubCodigoRubrica = mvarDaux.Fields("RubCodigoRubrica").Value
        Me.mrubDenominacao = mvarDaux.Fields("rubDenominacao").Value
        Me.mrubPrioridade = mvarDaux.Fields("rubPrioridade").Value
        mvarRetorno = 0

        Exit Sub
ErrorHandler:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados(Prior)")
        mvarRetorno = 2

    End Sub


    ''' <summary>
    ''' Copies one full rubric row from mvarDset into the member fields. If any read fails, the
    ''' fields assigned before it already hold the new row, while the later ones keep their previous
    ''' values.
    ''' </summary>
    Private Sub sMoveDados()

        On Error GoTo ErrorHandler

        Me.mrubCodEmpresa = mvarDset.Fields("rubCodEmpresa").Value
        Me.mrubCodigoRubrica = mvarDset.Fields("RubCodigoRubrica").Value
        Me.mrubDenominacao = mvarDset.Fields("rubDenominacao").Value
        ' Concatenating with an empty string turns a null column into an empty string. The same is
        ' done for rubVinculacao and rubCodigoRegra.
        Me.mrubNomeReduzido = "" & mvarDset.Fields("rubNomeReduzido").Value
        Me.mrubTipo = mvarDset.Fields("rubTipo").Value
        Me.mrubComposicao = mvarDset.Fields("rubComposicao").Value
        Me.mrubTipoReferencia = mvarDset.Fields("rubTipoReferencia").Value

        ' The reference and value limits, and the unit value further down, go through the library
        ' formatter instead of being copied directly.
        Me.mrubReferMinima = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubReferMinima").Value)
        Me.mrubReferMaxima = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubReferMaxima").Value)
        Me.mrubValorMinimo = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubValorMinimo").Value)
        Me.mrubValorMaximo = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubValorMaximo").Value)

        Me.mrubOrdemEmissao = mvarDset.Fields("rubOrdemEmissao").Value
        Me.mrubVinculacao = "" & mvarDset.Fields("rubVinculacao").Value
        Me.mrubIndImpressao = mvarDset.Fields("rubIndImpressao").Value
        Me.mrubPrioridade = mvarDset.Fields("rubPrioridade").Value
        Me.mrubCodigoRegra = "" & mvarDset.Fields("rubCodigoRegra").Value
        Me.mrubValorUnitario = CR77Lib.oLib.CR_fFormataValor(mvarDset.Fields("rubValorUnitario").Value)
        Me.mrubGravaFicha = mvarDset.Fields("rubGravaFicha").Value
        Me.mrubParticipaRateio = mvarDset.Fields("rubParticipaRateio").Value
        Me.mrubRateioRubrBase = mvarDset.Fields("rubRateioRubrBase").Value
        Me.mrubAutoComplem = mvarDset.Fields("rubAutoComplem").Value
        ' From here on, each guarded column stores 0 when null, except rubESObservacao, which
        ' stores an empty string.
        If IsDBNull(mvarDset.Fields("rubHabilitada").Value) Then
            Me.mrubHabilitada = 0
        Else
            Me.mrubHabilitada = mvarDset.Fields("rubHabilitada").Value
        End If
        If IsDBNull(mvarDset.Fields("rubCompHorNormal").Value) Then
            ' The column rubCompHorNormal feeds the field mrubEnqRubFixa, so searching by field
            ' name will not find the column.
            Me.mrubEnqRubFixa = 0
        Else
            Me.mrubEnqRubFixa = mvarDset.Fields("rubCompHorNormal").Value
        End If

        'Tratamento para os campos do e_Social
        If IsDBNull(mvarDset.Fields("rubESNatRub").Value) Then
            Me.mrubESNatRub = 0
        Else
            Me.mrubESNatRub = mvarDset.Fields("rubESNatRub").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESINSS").Value) Then
            Me.mrubESINSS = 0
        Else
            Me.mrubESINSS = mvarDset.Fields("rubESINSS").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESIRRF").Value) Then
            Me.mrubESIRRF = 0
        Else
            Me.mrubESIRRF = mvarDset.Fields("rubESIRRF").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESFGTS").Value) Then
            Me.mrubESFGTS = 0
        Else
            Me.mrubESFGTS = mvarDset.Fields("rubESFGTS").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESContrSind").Value) Then
            Me.mrubESContrSind = 0
        Else
            Me.mrubESContrSind = mvarDset.Fields("rubESContrSind").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESRepDSR").Value) Then
            Me.mrubESRepDSR = 0
        Else
            Me.mrubESRepDSR = mvarDset.Fields("rubESRepDSR").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESRep13S").Value) Then
            Me.mrubESRep13S = 0
        Else
            Me.mrubESRep13S = mvarDset.Fields("rubESRep13S").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESRepFerias").Value) Then
            Me.mrubESRepFerias = 0
        Else
            Me.mrubESRepFerias = mvarDset.Fields("rubESRepFerias").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESRepResc").Value) Then
            Me.mrubESRepResc = 0
        Else
            Me.mrubESRepResc = mvarDset.Fields("rubESRepResc").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESFator").Value) Then
            Me.mrubESFator = 0
        Else
            Me.mrubESFator = mvarDset.Fields("rubESFator").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESInformativa").Value) Then
            Me.mrubESInformativa = 0
        Else
            Me.mrubESInformativa = mvarDset.Fields("rubESInformativa").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESObservacao").Value) Then
            Me.mrubESObservacao = ""
        Else
            Me.mrubESObservacao = mvarDset.Fields("rubESObservacao").Value
        End If

        '28/09/2015
        If IsDBNull(mvarDset.Fields("rubESAlimFator").Value) Then
            Me.mrubESAlimFator = 0
        Else
            Me.mrubESAlimFator = mvarDset.Fields("rubESAlimFator").Value
        End If
        '28/09/2015
        If IsDBNull(mvarDset.Fields("rubESVlUnit").Value) Then
            Me.mrubESVlUnit = 0
        Else
            Me.mrubESVlUnit = mvarDset.Fields("rubESVlUnit").Value
        End If
        '28/09/2015
        If IsDBNull(mvarDset.Fields("rubESAlimVlUnit").Value) Then
            Me.mrubESAlimVlUnit = 0
        Else
            Me.mrubESAlimVlUnit = mvarDset.Fields("rubESAlimVlUnit").Value
        End If

        '28/09/2015
        If IsDBNull(mvarDset.Fields("rubESCompEvento").Value) Then
            Me.mrubESCompEvento = 0
        Else
            Me.mrubESCompEvento = mvarDset.Fields("rubESCompEvento").Value
        End If

        '28/09/2015
        If IsDBNull(mvarDset.Fields("rubESRefDivCHDia").Value) Then
            Me.mrubESRefDivCHDia = 0
        Else
            Me.mrubESRefDivCHDia = mvarDset.Fields("rubESRefDivCHDia").Value
        End If

        ' IRPF
        If IsDBNull(mvarDset.Fields("rubESindApurIR").Value) Then
            Me.mrubESindApurIR = 0
        Else
            Me.mrubESindApurIR = mvarDset.Fields("rubESindApurIR").Value
        End If

        'CPRP
        If IsDBNull(mvarDset.Fields("rubESCPRP").Value) Then
            Me.mrubESCPRP = 0
        Else
            Me.mrubESCPRP = mvarDset.Fields("rubESCPRP").Value
        End If

        If IsDBNull(mvarDset.Fields("rubESCPRPProc").Value) Then
            Me.mrubESCPRPProc = 0
        Else
            Me.mrubESCPRPProc = mvarDset.Fields("rubESCPRPProc").Value
        End If

        If IsDBNull(mvarDset.Fields("rubEStetoLantalia").Value) Then
            Me.mrubEStetoLantalia = 0
        Else
            Me.mrubEStetoLantalia = mvarDset.Fields("rubEStetoLantalia").Value
        End If

        ' Among the routines here, only this one sets mvarModo, and only after every column has
        ' been read; the Tfr and Prior loaders leave it unchanged.
        mvarRetorno = 0
        mvarModo = 1

        Exit Sub
ErrorHandler:
        ' On failure the error is passed to the shared handler with the label "Busca Dados".
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Busca Dados")
        ' A failure here reports 2, and mvarModo is left as it was.
        mvarRetorno = 2

    End Sub

End Class
