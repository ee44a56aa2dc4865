' Maps rows of the SINDICATO table to private fields through an ADODB connection, and writes those
' fields back. The caller assigns BD, plus CodSindicato, TpAcesso and TipoBanco as needed, then
' calls MontaSet, which opens a recordset and copies its first row through sMoveDados; LeProximo
' then steps through the remaining rows. Salva turns the fields into an INSERT or UPDATE according
' to pModo and whether the code already exists, and Exclui deletes by code. The methods report
' their outcome through Retorno instead of raising errors: 0 means done, 1 means no row, 2 means
' error, and 15 or 45 means a mode conflict in Salva. The open recordset lives in mvarDset between
' calls and is closed on Dispose.
Imports ADODB
Imports VBLibrary.VB6Methods

Class o77SindicatoNew
    Implements IDisposable

	' TABELA SINDICATO

	Sub MontaSet()

		' Runs the query chosen by TpAcesso and loads the first row into the fields, so after
		' Retorno 0 the properties reflect that row and LeProximo can continue from it.
		Dim sSQL As String

		On Error GoTo ErrorHandler

		' MontaSet is the only method that checks for a missing connection up front; Salva and
		' Exclui reach their error handlers instead when mvarCn is Nothing.
		If mvarCn Is Nothing Then
            MsgBox6("oSindicato:Banco de Dados não informado!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Método: MontaSet")
            mvarRetorno = 2
            Exit Sub
        End If

        ' Closing the earlier recordset first means a second MontaSet call restarts the cursor
        ' rather than leaving the previous one open and unreachable.
        If Not mvarDset Is Nothing Then
            mvarDset.Close()
            mvarDset = Nothing
        End If

        sSQL = "SELECT * FROM SINDICATO"

        ' A TpAcesso of 1 fetches just the current code; any other value lists the whole table
        ' ordered by code for LeProximo to walk. Quotes in the code are doubled, so O'Brien
        ' becomes 'O''Brien' inside the literal.
        If mvarTpAcesso = 1 Then
			sSQL = sSQL & " WHERE sinCodSindicato = '" & Replace(msinCodSindicato, "'", "''") & "'"
		Else
			sSQL = sSQL & " ORDER BY sinCodSindicato"
		End If

        mvarDset = mvarCn.Execute(sSQL)

		' With no matching row, Retorno is 1 and every field keeps whatever it held before;
		' callers must check Retorno before reading properties.
		If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

		sMoveDados()

		Exit Sub


ErrorHandler:

        ' Any failure in the query or the row copy arrives here, is passed to oErr with the method
        ' name, and leaves Retorno at 2.
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MontaSet")
        mvarRetorno = 2

    End Sub

	Sub Salva(pModo As Short)

		' pModo 1 requests an insert and any other value an update. The existence lookup below
		' decides as follows: not found with 1 inserts, found with 1 gives 15, found with another
		' mode updates, and not found with another mode gives 45.
		Dim sSQL As String
		Dim msDset As Recordset
		Dim vInsert As Short

		On Error GoTo ErrorHandler

		sSQL = "SELECT * FROM SINDICATO"
		sSQL = sSQL & " WHERE "
		sSQL = sSQL & " sinCodSindicato ='" & Replace(msinCodSindicato, "'", "''") & "'"

		' This lookup recordset is only tested for EOF and is closed in the shared cleanup block.
		msDset = mvarCn.Execute(sSQL)

		If msDset.EOF Then
			If pModo = 1 Then
				vInsert = 1
			Else
                mvarRetorno = 45
                ' The jump skips the write but still passes through the cleanup that closes
                ' msDset, so Retorno keeps 45; the same holds for 15 below.
                GoTo ErrorHandlerSalva
            End If
		Else
			If pModo = 1 Then
                mvarRetorno = 15
                GoTo ErrorHandlerSalva
            Else
				vInsert = 0
			End If
		End If

        If vInsert = 1 Then

			' The column list and the VALUES list below are matched by position, so adding or
			' moving a column means editing both in the same order.
			sSQL = "INSERT INTO SINDICATO("
            sSQL = sSQL & " sinCodSindicato,"
            sSQL = sSQL & " sinNomeSindicato,"
            sSQL = sSQL & " sinDataDissidio,"
            sSQL = sSQL & " sinMesContribSind,"
            sSQL = sSQL & " sinEndRua,"
            sSQL = sSQL & " sinEndNumero,"
            sSQL = sSQL & " sinEndComplem,"
            sSQL = sSQL & " sinEndBairro,"
            sSQL = sSQL & " sinEndCidade,"
            sSQL = sSQL & " sinEndEstado,"
            sSQL = sSQL & " sinEndCEP,"
            sSQL = sSQL & " sinTelefone,"
            sSQL = sSQL & " sinRamal,"
            sSQL = sSQL & " sinFax,"
            sSQL = sSQL & " sinDirigenteSindical,"
            sSQL = sSQL & "sinReserva,"
            sSQL = sSQL & "sinCGCCompleto,"
            sSQL = sSQL & " sinEstabilLicMater, sinCodigoSindical, sinHabilitado,"
            sSQL = sSQL & "sinForCalcMed13, sinForApurBase13, sinQtdeMeses13, sinMaioresMeses13,"
            sSQL = sSQL & "sinForCalcMedFer, sinForApurBaseFer, sinQtdeMesesFer, sinMaioresMesesFer,"
            sSQL = sSQL & "sinForCalcMedAvPrv, sinForApurBaseAvPrv, sinQtdeMesesAvPrv, sinMaioresMesesAvPrv, sinEstabilDirSindic)"
            sSQL = sSQL & " VALUES ("
            sSQL = sSQL & "'" & Replace(msinCodSindicato, "'", "''") & "',"
            ' Free-text fields go through oLib.CR_fCheckTexto, while short coded fields such as
            ' number, state and CEP are only quote-doubled with Replace.
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinNomeSindicato) & "',"
            ' A blank or all-space date is written as NULL; any other value is handed to
            ' CR_FormatDataEdit with mvarTipoBanco, which produces the whole SQL date expression
            ' without added quotes. The UPDATE branch tests the same field with IsDate6 instead.
            If Trim(msinDataDissidio) = "" Then
                sSQL = sSQL & "NULL,"
            Else
                sSQL = sSQL & oLib.CR_FormatDataEdit(msinDataDissidio, mvarTipoBanco, "") & ","
            End If
            ' Short fields are concatenated unquoted as their decimal text, so a value of 3 adds
            ' "3," to the statement.
            sSQL = sSQL & CStr(msinMesContribSind) & ","
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinEndRua) & "',"
            sSQL = sSQL & "'" & Replace(msinEndNumero, "'", "''") & "',"
            sSQL = sSQL & "'" & Replace(msinEndComplem, "'", "''") & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinEndBairro) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinEndCidade) & "',"
            sSQL = sSQL & "'" & Replace(msinEndEstado, "'", "''") & "',"
            sSQL = sSQL & "'" & Replace(msinEndCEP, "'", "''") & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinTelefone) & "',"
            sSQL = sSQL & "'" & Replace(msinRamal, "'", "''") & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinFax) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinDirigenteSindical) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinReserva) & "',"
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinCGCCompleto) & "',"
            sSQL = sSQL & msinEstabilLicMater & ","
            sSQL = sSQL & "'" & oLib.CR_fCheckTexto(msinCodigoSindical) & "',"
            sSQL = sSQL & CStr(msinHabilitado) & ","
            sSQL = sSQL & msinForCalcMed13 & ","
            sSQL = sSQL & msinForApurBase13 & ","
            sSQL = sSQL & msinQtdeMeses13 & ","
            sSQL = sSQL & msinMaioresMeses13 & ","
            sSQL = sSQL & msinForCalcMedFer & ","
            sSQL = sSQL & msinForApurBaseFer & ","
            sSQL = sSQL & msinQtdeMesesFer & ","
            sSQL = sSQL & msinMaioresMesesFer & ","
            sSQL = sSQL & msinForCalcMedAvPrv & ","
            sSQL = sSQL & msinForApurBaseAvPrv & ","
            sSQL = sSQL & msinQtdeMesesAvPrv & ","
            sSQL = sSQL & msinMaioresMesesAvPrv & ","
            sSQL = sSQL & msinEstabilDirSindic & ")"

        Else

            ' The UPDATE rewrites every column except the key from the current fields, so
            ' properties never loaded or set overwrite the stored values with "" or 0.
            sSQL = "UPDATE SINDICATO SET "

            sSQL = sSQL & "sinNomeSindicato ='" & oLib.CR_fCheckTexto(msinNomeSindicato) & "',"
			' A non-date value, including the "" that sMoveDados stores for a NULL date, writes
			' sinDataDissidio as NULL.
			If Not IsDate6(msinDataDissidio) Then
				sSQL = sSQL & "sinDataDissidio = NULL,"
			Else
				sSQL = sSQL & "sinDataDissidio = " & oLib.CR_FormatDataEdit(msinDataDissidio, mvarTipoBanco, "") & ","
			End If
			sSQL = sSQL & "sinMesContribSind = " & CStr(msinMesContribSind) & ","
            sSQL = sSQL & "sinEndRua ='" & oLib.CR_fCheckTexto(msinEndRua) & "',"
            sSQL = sSQL & "sinEndNumero ='" & Replace(msinEndNumero, "'", "''") & "',"
            sSQL = sSQL & "sinEndComplem ='" & Replace(msinEndComplem, "'", "''") & "',"
            sSQL = sSQL & "sinEndBairro ='" & oLib.CR_fCheckTexto(msinEndBairro) & "',"
            sSQL = sSQL & "sinEndCidade ='" & oLib.CR_fCheckTexto(msinEndCidade) & "',"
            sSQL = sSQL & "sinEndEstado ='" & Replace(msinEndEstado, "'", "''") & "',"
            sSQL = sSQL & "sinEndCEP ='" & Replace(msinEndCEP, "'", "''") & "',"
            sSQL = sSQL & "sinTelefone ='" & oLib.CR_fCheckTexto(msinTelefone) & "',"
            sSQL = sSQL & "sinRamal ='" & Replace(msinRamal, "'", "''") & "',"
            sSQL = sSQL & "sinFax ='" & oLib.CR_fCheckTexto(msinFax) & "',"
            sSQL = sSQL & "sinDirigenteSindical ='" & oLib.CR_fCheckTexto(msinDirigenteSindical) & "',"
            sSQL = sSQL & "sinReserva ='" & oLib.CR_fCheckTexto(msinReserva) & "',"
            sSQL = sSQL & "sinCGCCompleto ='" & oLib.CR_fCheckTexto(msinCGCCompleto) & "',"
			sSQL = sSQL & "sinEstabilLicMater = " & msinEstabilLicMater & ","
			sSQL = sSQL & "sinCodigoSindical ='" & oLib.CR_fCheckTexto(msinCodigoSindical) & "',"
			sSQL = sSQL & "sinHabilitado =" & CStr(msinHabilitado) & ","
			sSQL = sSQL & "sinForCalcMed13 =" & msinForCalcMed13 & ","
			sSQL = sSQL & "sinForApurBase13 =" & msinForApurBase13 & ","
			sSQL = sSQL & "sinQtdeMeses13 =" & msinQtdeMeses13 & ","
			sSQL = sSQL & "sinMaioresMeses13 =" & msinMaioresMeses13 & ","
			sSQL = sSQL & "sinForCalcMedFer =" & msinForCalcMedFer & ","
			sSQL = sSQL & "sinForApurBaseFer =" & msinForApurBaseFer & ","
			sSQL = sSQL & "sinQtdeMesesFer =" & msinQtdeMesesFer & ","
			sSQL = sSQL & "sinMaioresMesesFer =" & msinMaioresMesesFer & ","
			sSQL = sSQL & "sinForCalcMedAvPrv =" & msinForCalcMedAvPrv & ","
			sSQL = sSQL & "sinForApurBaseAvPrv =" & msinForApurBaseAvPrv & ","
			sSQL = sSQL & "sinQtdeMesesAvPrv =" & msinQtdeMesesAvPrv & ","
            sSQL = sSQL & "sinMaioresMesesAvPrv =" & msinMaioresMesesAvPrv & ","
            ' This is the last SET item, so it has no trailing comma before the WHERE clause.
            sSQL = sSQL & "sinEstabilDirSindic = " & CStr(msinEstabilDirSindic)
            sSQL = sSQL & " WHERE "
            sSQL = sSQL & " sinCodSindicato ='" & Replace(msinCodSindicato, "'", "''") & "'"

        End If

        ' The -1 is passed as the Options argument, leaving the command type unspecified; no
        ' affected-row count is captured, so an UPDATE that matches nothing still ends with
        ' Retorno 0.
        mvarCn.Execute(sSQL,  , -1)

        ' Retorno becomes 0 only after the statement executes, and control then falls into the
        ' cleanup label.
        mvarRetorno = 0

ErrorHandlerSalva:

        ' Cleanup is shared by the success path, the 15/45 jumps and the Resume from ErrorHandler,
        ' so the lookup recordset is closed on each of those paths.
        If Not msDset Is Nothing Then
            msDset.Close()
        End If

        msDset = Nothing

        Exit Sub


ErrorHandler:

        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Salva")
        mvarRetorno = 2
        ' Resume clears the pending error and continues at the cleanup label, so a failed write
        ' still closes msDset and returns with Retorno 2.
        Resume ErrorHandlerSalva

    End Sub


    ''' <summary>
    ''' Copies the current row of mvarDset into the fields, turning DBNull into "" for text and 0
    ''' for numbers. MontaSet and LeProximo both rely on it to keep the properties in step with the
    ''' cursor.
    ''' </summary>
    Private Sub sMoveDados()

        On Error GoTo ErrorHandler

        ' Guards direct calls when no recordset is open or it has run past its last row; the
        ' fields are then left untouched.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

        If IsDBNull(mvarDset.Fields("sinCodSindicato").Value) Then
            msinCodSindicato = ""
        Else
            msinCodSindicato = mvarDset.Fields("sinCodSindicato").Value
        End If

        If IsDBNull(mvarDset.Fields("sinNomeSindicato").Value) Then
            msinNomeSindicato = ""
        Else
            ' Only the name, street, neighbourhood and city values are trimmed; the other text
            ' columns are copied with any padding the database returns.
            msinNomeSindicato = Trim(mvarDset.Fields("sinNomeSindicato").Value)
        End If

        If IsDBNull(mvarDset.Fields("sinDataDissidio").Value) Then
            msinDataDissidio = ""
        Else
            ' The raw field value is kept in an Object. A NULL becomes "", which Salva writes back
            ' as NULL, so a NULL date survives a load-and-save round trip.
            msinDataDissidio = mvarDset.Fields("sinDataDissidio").Value
        End If

        If IsDBNull(mvarDset.Fields("sinMesContribSind").Value) Then
            msinMesContribSind = 0
        Else
            ' Assignment to a Short converts implicitly. A value that does not fit raises an
            ' error, sends control to the handler with Retorno 2, and leaves the fields already
            ' copied above holding the new row while the rest keep old values.
            msinMesContribSind = mvarDset.Fields("sinMesContribSind").Value
        End If

        If IsDBNull(mvarDset.Fields("sinEndRua").Value) Then
            msinEndRua = ""
        Else
            msinEndRua = Trim(mvarDset.Fields("sinEndRua").Value)
        End If

        If IsDBNull(mvarDset.Fields("sinEndNumero").Value) Then
            msinEndNumero = ""
        Else
            msinEndNumero = mvarDset.Fields("sinEndNumero").Value
        End If

        If IsDBNull(mvarDset.Fields("sinEndComplem").Value) Then
            msinEndComplem = ""
        Else
            msinEndComplem = mvarDset.Fields("sinEndComplem").Value
        End If

        If IsDBNull(mvarDset.Fields("sinEndBairro").Value) Then
            msinEndBairro = ""
        Else
            msinEndBairro = Trim(mvarDset.Fields("sinEndBairro").Value)
        End If

        If IsDBNull(mvarDset.Fields("sinEndCidade").Value) Then
            msinEndCidade = ""
        Else
            msinEndCidade = Trim(mvarDset.Fields("sinEndCidade").Value)
        End If

        If IsDBNull(mvarDset.Fields("sinEndEstado").Value) Then
            msinEndEstado = ""
        Else
            msinEndEstado = mvarDset.Fields("sinEndEstado").Value
        End If

        If IsDBNull(mvarDset.Fields("sinEndCEP").Value) Then
            msinEndCEP = ""
        Else
            msinEndCEP = mvarDset.Fields("sinEndCEP").Value
        End If

        If IsDBNull(mvarDset.Fields("sinTelefone").Value) Then
            msinTelefone = ""
        Else
            msinTelefone = mvarDset.Fields("sinTelefone").Value
        End If

        If IsDBNull(mvarDset.Fields("sinRamal").Value) Then
            msinRamal = ""
        Else
            msinRamal = mvarDset.Fields("sinRamal").Value
        End If

        If IsDBNull(mvarDset.Fields("sinFax").Value) Then
            msinFax = ""
        Else
            msinFax = mvarDset.Fields("sinFax").Value
        End If

        If IsDBNull(mvarDset.Fields("sinDirigenteSindical").Value) Then
            msinDirigenteSindical = ""
        Else
            msinDirigenteSindical = mvarDset.Fields("sinDirigenteSindical").Value
        End If

        If IsDBNull(mvarDset.Fields("sinReserva").Value) Then
            msinReserva = ""
        Else
            msinReserva = mvarDset.Fields("sinReserva").Value
        End If

        If IsDBNull(mvarDset.Fields("sinCGCCompleto").Value) Then
            msinCGCCompleto = ""
        Else
            msinCGCCompleto = mvarDset.Fields("sinCGCCompleto").Value
        End If

        If IsDBNull(mvarDset.Fields("sinEstabilLicMater").Value) Then
            msinEstabilLicMater = 0
        Else
            msinEstabilLicMater = mvarDset.Fields("sinEstabilLicMater").Value
        End If

        If IsDBNull(mvarDset.Fields("sinEstabilDirSindic").Value) Then
            msinEstabilDirSindic = 0
        Else
            msinEstabilDirSindic = mvarDset.Fields("sinEstabilDirSindic").Value
        End If

		If IsDBNull(mvarDset.Fields("sinCodigoSindical").Value) Then
			msinCodigoSindical = ""
		Else
			msinCodigoSindical = mvarDset.Fields("sinCodigoSindical").Value
		End If

		If IsDBNull(mvarDset.Fields("sinHabilitado").Value) Then
			msinHabilitado = 0
        Else
            msinHabilitado = mvarDset.Fields("sinHabilitado").Value
        End If

		If IsDBNull(mvarDset.Fields("sinForCalcMed13").Value) Then
			msinForCalcMed13 = 0
		Else
			msinForCalcMed13 = mvarDset.Fields("sinForCalcMed13").Value
		End If

		If IsDBNull(mvarDset.Fields("sinForApurBase13").Value) Then
			msinForApurBase13 = 0
		Else
			msinForApurBase13 = mvarDset.Fields("sinForApurBase13").Value
		End If

		If IsDBNull(mvarDset.Fields("sinQtdeMeses13").Value) Then
			msinQtdeMeses13 = 0
		Else
			msinQtdeMeses13 = mvarDset.Fields("sinQtdeMeses13").Value
		End If

		If IsDBNull(mvarDset.Fields("sinMaioresMeses13").Value) Then
			msinMaioresMeses13 = 0
		Else
			msinMaioresMeses13 = mvarDset.Fields("sinMaioresMeses13").Value
		End If

		If IsDBNull(mvarDset.Fields("sinForCalcMedFer").Value) Then
			msinForCalcMedFer = 0
		Else
			msinForCalcMedFer = mvarDset.Fields("sinForCalcMedFer").Value
		End If

		If IsDBNull(mvarDset.Fields("sinForApurBaseFer").Value) Then
			msinForApurBaseFer = 0
		Else
			msinForApurBaseFer = mvarDset.Fields("sinForApurBaseFer").Value
		End If

		If IsDBNull(mvarDset.Fields("sinQtdeMesesFer").Value) Then
			msinQtdeMesesFer = 0
		Else
			msinQtdeMesesFer = mvarDset.Fields("sinQtdeMesesFer").Value
		End If

		If IsDBNull(mvarDset.Fields("sinMaioresMesesFer").Value) Then
			msinMaioresMesesFer = 0
		Else
			msinMaioresMesesFer = mvarDset.Fields("sinMaioresMesesFer").Value
		End If

		If IsDBNull(mvarDset.Fields("sinForCalcMedAvPrv").Value) Then
			msinForCalcMedAvPrv = 0
		Else
			msinForCalcMedAvPrv = mvarDset.Fields("sinForCalcMedAvPrv").Value
		End If

		If IsDBNull(mvarDset.Fields("sinForApurBaseAvPrv").Value) Then
			msinForApurBaseAvPrv = 0
		Else
			msinForApurBaseAvPrv = mvarDset.Fields("sinForApurBaseAvPrv").Value
		End If

		If IsDBNull(mvarDset.Fields("sinQtdeMesesAvPrv").Value) Then
			msinQtdeMesesAvPrv = 0
		Else
			msinQtdeMesesAvPrv = mvarDset.Fields("sinQtdeMesesAvPrv").Value
		End If

		If IsDBNull(mvarDset.Fields("sinMaioresMesesAvPrv").Value) Then
			msinMaioresMesesAvPrv = 0
		Else
			msinMaioresMesesAvPrv = mvarDset.Fields("sinMaioresMesesAvPrv").Value
		End If

        ' Retorno 0 is set only once every column has been copied without error.
        mvarRetorno = 0

        Exit Sub


ErrorHandler:

        ' Errors are reported with the name MoveDados, and Retorno 2 overrides any earlier value
        ' set by the caller.
        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: MoveDados")
        mvarRetorno = 2

        Exit Sub

        Resume

    End Sub

	Sub Exclui()

		' Deletes by the current code without checking that it exists, so deleting an absent code
		' still ends with Retorno 0.
		Dim msSQL As String

		On Error GoTo ErrorHandler


        msSQL = "DELETE FROM SINDICATO"
        msSQL = msSQL & " WHERE sinCodSindicato = '" & Replace(msinCodSindicato, "'", "''") & "'"

        mvarCn.Execute(msSQL,  , -1)

        ' This runs only when IdFerColetExcl was set to True beforehand. It is a separate
        ' statement after the main delete, so an error here gives Retorno 2 even though the
        ' SINDICATO row was already removed.
        If mIdFerColetExcl Then
            msSQL = "DELETE FROM SINDICATO_DIAS_EXCL_FCOLET"
            msSQL = msSQL & " WHERE sdeCodSindicato ='" & Replace(msinCodSindicato, "'", "''") & "'"

            mvarCn.Execute(msSQL,  , -1)
        End If


        mvarRetorno = 0

        Exit Sub


ErrorHandler:

        oErr.CR_TrataErros(Err.Number, Err.Description, 0, "Método: Exclui")
        mvarRetorno = 2

    End Sub

	Sub LeProximo()

		' With Resume Next, errors in this method never reach oErr; failures inside sMoveDados are
		' still handled by its own handler and set Retorno 2.
		On Error Resume Next

		If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If

		' The usual loop is MontaSet, then LeProximo until Retorno is 1. After a single-code query
		' (TpAcesso 1), the first LeProximo normally reaches EOF at once.
		mvarDset.MoveNext()

		' At EOF the fields still hold the last row read, and Retorno 1 is the only signal that
		' the list has ended.
		If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If

		sMoveDados()

	End Sub

    Private Sub Class_Initialize_VB6()
    End Sub

    Private Sub Class_Terminate_VB6()

        ' Errors are ignored here so that disposal cannot fail because the recordset is already
        ' closed or in an unusable state.
        On Error Resume Next

        If Not mvarDset Is Nothing Then
            mvarDset.Close()
        End If

        ' Only the recordset is released; the connection passed in through BD is left open for its
        ' owner.
        mvarDset = Nothing

    End Sub

    ''' <summary>
    ''' Runs the empty initialisation hook, so a new instance starts with blank strings, zeros, no
    ''' connection and no recordset.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub

    ''' <summary>
    ''' Dispose(True) closes the recordset through Class_Terminate_VB6, and SuppressFinalize stops
    ''' the runtime from calling a finalizer for this instance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The disposing flag is not consulted; both managed and unmanaged calls run the same recordset
    ''' cleanup.
    ''' </summary>
    Protected Overridable Sub Dispose(disposing As Boolean)
        Class_Terminate_VB6()
    End Sub

#Region "Nao_Migrados"

    ''' <summary>
    ''' The connection is set only through BD and is used by every query; its lifetime belongs to
    ''' the caller.
    ''' </summary>
    Private mvarCn As Connection = Nothing
    ''' <summary>
    ''' This is the cursor shared by MontaSet, LeProximo and sMoveDados; it stays open between calls
    ''' until MontaSet replaces it or the instance is disposed.
    ''' </summary>
    Private mvarDset As Recordset = Nothing
    ''' <summary>
    ''' Outcome of the last operation: 0 done, 1 no row or end of list, 2 error or missing
    ''' connection, 15 insert of an existing code, 45 update of an absent code.
    ''' </summary>
    Private mvarRetorno As Short

    ''' <summary>
    ''' Used only as the database-type argument to CR_FormatDataEdit when writing the dissidio date.
    ''' </summary>
    Private mvarTipoBanco As Short
    ''' <summary>
    ''' 1 selects a single code in MontaSet; any other value, including the default 0, lists the
    ''' whole table.
    ''' </summary>
    Private mvarTpAcesso As Short

    Private msinCodSindicato As String = ""
    Private msinNomeSindicato As String = ""
    ''' <summary>
    ''' Typed Object because it holds either the database date value or "" for NULL, and Salva
    ''' treats the two cases differently.
    ''' </summary>
    Private msinDataDissidio As Object
    Private msinMesContribSind As Short
    Private msinEndRua As String = ""
    Private msinEndNumero As String = ""
    Private msinEndComplem As String = ""
    Private msinEndBairro As String = ""
    Private msinEndCidade As String = ""
    Private msinEndEstado As String = ""
    Private msinEndCEP As String = ""
    Private msinTelefone As String = ""
    Private msinRamal As String = ""
    Private msinFax As String = ""
    Private msinDirigenteSindical As String = ""
    Private msinReserva As String = ""
    Private msinCGCCompleto As String = ""
    Private msinEstabilLicMater As Short
    Private msinCodigoSindical As String = ""
    Private msinHabilitado As Short
    Private msinForCalcMed13 As Short
    Private msinForApurBase13 As Short
    Private msinQtdeMeses13 As Short
    Private msinMaioresMeses13 As Short
    Private msinForCalcMedFer As Short
    Private msinForApurBaseFer As Short
    Private msinQtdeMesesFer As Short
    Private msinMaioresMesesFer As Short
    Private msinForCalcMedAvPrv As Short
    Private msinForApurBaseAvPrv As Short
    Private msinQtdeMesesAvPrv As Short
    Private msinMaioresMesesAvPrv As Short
    Private msinEstabilDirSindic As Short

#Region "Properties"

    Property CGCCompleto() As String
        Get
            Return msinCGCCompleto
        End Get
        Set(value As String)
            msinCGCCompleto = value
        End Set
    End Property

    Property Habilitado() As Short
        Get
            Return msinHabilitado
        End Get
        Set(value As Short)
            msinHabilitado = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False, so Exclui leaves SINDICATO_DIAS_EXCL_FCOLET untouched unless the flag is
    ''' set before the call.
    ''' </summary>
    Private mIdFerColetExcl As Boolean
    WriteOnly Property IdFerColetExcl() As Boolean
        Set(value As Boolean)
            mIdFerColetExcl = value
        End Set
    End Property


    ''' <summary>
    ''' The key for every query, whether read, insert, update or delete; MontaSet with a list query
    ''' overwrites it with each row's code as the cursor moves.
    ''' </summary>
    Property CodSindicato() As String
        Get
            CodSindicato = msinCodSindicato
        End Get
        Set(Value As String)
            msinCodSindicato = Value
        End Set
    End Property

    Property NomeSindicato() As String
        Get
            NomeSindicato = msinNomeSindicato
        End Get
        Set(Value As String)
            msinNomeSindicato = Value
        End Set
    End Property

    ''' <summary>
    ''' Accepts any value; a blank string is written as NULL by Salva, and anything else is passed
    ''' to the date formatter.
    ''' </summary>
    Property DataDissidio() As Object
        Get
            DataDissidio = msinDataDissidio
        End Get
        Set(pDataDissidio As Object)
            msinDataDissidio = pDataDissidio
        End Set
    End Property

    Property MesContribSind() As Short
        Get
            MesContribSind = msinMesContribSind
        End Get
        Set(Value As Short)
            msinMesContribSind = Value
        End Set
    End Property

    Property ForCalcMed13() As Short
        Get
            Return msinForCalcMed13
        End Get
        Set(Value As Short)
            msinForCalcMed13 = Value
        End Set
    End Property

    Property ForApurBase13() As Short
        Get
            Return msinForApurBase13
        End Get
        Set(Value As Short)
            msinForApurBase13 = Value
        End Set
    End Property

    Property QtdeMeses13() As Short
        Get
            Return msinQtdeMeses13
        End Get
        Set(Value As Short)
            msinQtdeMeses13 = Value
        End Set
    End Property

    Property MaioresMeses13() As Short
        Get
            Return msinMaioresMeses13
        End Get
        Set(Value As Short)
            msinMaioresMeses13 = Value
        End Set
    End Property

    Property ForCalcMedFer() As Short
        Get
            Return msinForCalcMedFer
        End Get
        Set(Value As Short)
            msinForCalcMedFer = Value
        End Set
    End Property

    Property ForApurBaseFer() As Short
        Get
            Return msinForApurBaseFer
        End Get
        Set(Value As Short)
            msinForApurBaseFer = Value
        End Set
    End Property

    Property QtdeMesesFer() As Short
        Get
            Return msinQtdeMesesFer
        End Get
        Set(Value As Short)
            msinQtdeMesesFer = Value
        End Set
    End Property

    Property MaioresMesesFer() As Short
        Get
            Return msinMaioresMesesFer
        End Get
        Set(Value As Short)
            msinMaioresMesesFer = Value
        End Set
    End Property

    Property ForCalcMedAvPrv() As Short
        Get
            Return msinForCalcMedAvPrv
        End Get
        Set(Value As Short)
            msinForCalcMedAvPrv = Value
        End Set
    End Property

    Property ForApurBaseAvPrv() As Short
        Get
            Return msinForApurBaseAvPrv
        End Get
        Set(Value As Short)
            msinForApurBaseAvPrv = Value
        End Set
    End Property

    Property QtdeMesesAvPrv() As Short
        Get
            Return msinQtdeMesesAvPrv
        End Get
        Set(Value As Short)
            msinQtdeMesesAvPrv = Value
        End Set
    End Property


    Property MaioresMesesAvPrv() As Short
        Get
            Return msinMaioresMesesAvPrv
        End Get
        Set(Value As Short)
            msinMaioresMesesAvPrv = Value
        End Set
    End Property

    Property EstabilLicMater() As Short
        Get
            EstabilLicMater = msinEstabilLicMater
        End Get
        Set(Value As Short)
            msinEstabilLicMater = Value
        End Set
    End Property

    Property EstabilDirSindic() As Short
        Get
            EstabilDirSindic = msinEstabilDirSindic
        End Get
        Set(Value As Short)
            msinEstabilDirSindic = Value
        End Set
    End Property

    Property EndRua() As String
        Get
            EndRua = msinEndRua
        End Get
        Set(Value As String)
            msinEndRua = Value
        End Set
    End Property

    Property EndNumero() As String
        Get
            EndNumero = msinEndNumero
        End Get
        Set(Value As String)
            msinEndNumero = Value
        End Set
    End Property

    Property EndComplem() As String
        Get
            EndComplem = msinEndComplem
        End Get
        Set(Value As String)
            msinEndComplem = Value
        End Set
    End Property

    Property EndBairro() As String
        Get
            EndBairro = msinEndBairro
        End Get
        Set(Value As String)
            msinEndBairro = Value
        End Set
    End Property

    Property EndCidade() As String
        Get
            EndCidade = msinEndCidade
        End Get
        Set(Value As String)
            msinEndCidade = Value
        End Set
    End Property

    Property EndEstado() As String
        Get
            EndEstado = msinEndEstado
        End Get
        Set(Value As String)
            msinEndEstado = Value
        End Set
    End Property

    Property EndCEP() As String
        Get
            EndCEP = msinEndCEP
        End Get
        Set(Value As String)
            msinEndCEP = Value
        End Set
    End Property

    Property Telefone() As String
        Get
            Telefone = msinTelefone
        End Get
        Set(Value As String)
            msinTelefone = Value
        End Set
    End Property

    Property Ramal() As String
        Get
            Ramal = msinRamal
        End Get
        Set(Value As String)
            msinRamal = Value
        End Set
    End Property

    Property Fax() As String
        Get
            Fax = msinFax
        End Get
        Set(Value As String)
            msinFax = Value
        End Set
    End Property

    Property DirigenteSindical() As String
        Get
            DirigenteSindical = msinDirigenteSindical
        End Get
        Set(Value As String)
            msinDirigenteSindical = Value
        End Set
    End Property

    Property CodigoSindical() As String
        Get
            CodigoSindical = msinCodigoSindical
        End Get
        Set(Value As String)
            msinCodigoSindical = Value
        End Set
    End Property

    Property Reserva() As String
        Get
            Reserva = msinReserva
        End Get
        Set(Value As String)
            msinReserva = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be assigned before any other method is called; MontaSet checks it and reports the gap,
    ''' while the other methods fail into their error handlers.
    ''' </summary>
    Property BD() As Connection
        Get
            BD = mvarCn
        End Get
        Set(Value As Connection)
            mvarCn = Value
        End Set
    End Property

    ''' <summary>
    ''' Read it after every call, because the methods signal failure only through this value.
    ''' </summary>
    ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>
    ''' Set this before Salva whenever the date is not blank, so that CR_FormatDataEdit receives the
    ''' intended database type.
    ''' </summary>
    WriteOnly Property TipoBanco() As Short
        Set(Value As Short)
            mvarTipoBanco = Value
        End Set
    End Property

    ''' <summary>
    ''' Read only by MontaSet, so changing it affects just the next query and not an already open
    ''' cursor.
    ''' </summary>
    WriteOnly Property TpAcesso() As Short
        Set(Value As Short)
            mvarTpAcesso = Value
        End Set
    End Property

#End Region

#End Region

End Class
