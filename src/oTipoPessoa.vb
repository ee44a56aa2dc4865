Option Strict Off
Option Explicit On

''' <summary>
''' Tipos de pessoa (TIPO_PESSOA): code, name, whether the type is a natural person (TipoFisJur)
''' and whether it has a personal register (PesFisCadastro). Read-only; values go into the SQL as
''' parameters.
''' </summary>
Friend Class oTipoPessoa
    Implements IDisposable
    '--------------------------------------------------------------------------
    ' DataSet dos dados da Classe
    '--------------------------------------------------------------------------
    Private mvarCn As ADODB.Connection
    ''' <summary>
    ''' Cursor shared by MontaSet, LeProximo and sMoveDados: MontaSet replaces it with a new query,
    ''' LeProximo advances it, and sMoveDados copies its current row into the mtpp fields that the
    ''' properties return.
    ''' </summary>
    Private mvarDset As ADODB.Recordset
    '--------------------------------------------------------------------------
    ' Retorno: 0 - registro lido; 1 - nenhum registro (ou fim do set); 2 - falha
    '--------------------------------------------------------------------------
    Private mvarRetorno As Short
    ''' <summary>
    ''' Starts as False, so MontaSet filters by CodTipoPessoa unless SetTotal is set to True before
    ''' the call.
    ''' </summary>
    Private mvarSetTotal As Boolean
    '--------------------------------------------------------------------------
    ' Dados de Instancia
    '--------------------------------------------------------------------------
    Private mtppCodTipoPessoa As String
    Private mtppDenominacao As String
    Private mtppPesFisCadastro As Short
    Private mtppTipoFisJur As Short

    ''' <summary>
    ''' CodTipoPessoa is both the filter MontaSet reads and a result that sMoveDados overwrites with
    ''' the trimmed code of each loaded row. After a listing it holds the last row's code, so set it
    ''' again before the next filtered MontaSet.
    ''' </summary>
    Public Property CodTipoPessoa() As String
        Get
            CodTipoPessoa = mtppCodTipoPessoa
        End Get
        Set(ByVal Value As String)
            mtppCodTipoPessoa = Value
        End Set
    End Property

    Public ReadOnly Property Denominacao() As String
        Get
            Denominacao = mtppDenominacao
        End Get
    End Property

    Public ReadOnly Property PesFisCadastro() As Short
        Get
            PesFisCadastro = mtppPesFisCadastro
        End Get
    End Property

    Public ReadOnly Property TipoFisJur() As Short
        Get
            TipoFisJur = mtppTipoFisJur
        End Get
    End Property

    ''' <summary>True lists every type; False reads the type CodTipoPessoa.</summary>
    Public WriteOnly Property SetTotal() As Boolean
        Set(ByVal Value As Boolean)
            mvarSetTotal = Value
        End Set
    End Property

    Public Property BD() As ADODB.Connection
        Get
            BD = mvarCn
        End Get
        Set(ByVal vnData As ADODB.Connection)
            mvarCn = vnData
        End Set
    End Property

    Public ReadOnly Property Retorno() As Short
        Get
            Retorno = mvarRetorno
        End Get
    End Property

    ''' <summary>
    ''' Opens the person types (all of them with SetTotal, else CodTipoPessoa) in code order and
    ''' loads the first. Retorno: 0 row loaded, 1 nothing found, 2 failure.
    ''' </summary>
    Public Sub MontaSet()
        ' An error from building or running the command jumps to Err_MontaSet, which reports it
        ' and sets Retorno to 2.
        On Error GoTo Err_MontaSet
        Dim oCmd As ADODB.Command

        ' This check runs before mvarDset is cleared, so a missing connection leaves the previous
        ' set and the loaded values as they were. The error is reported in silent mode.
        If mvarCn Is Nothing Then
            CR77Lib.oErr.CR_ExibeErros(CR_ERRO_CRIACAO_OBJ, "", sdtErro, "oTipoPessoa - Método: MontaSet", smtSilenciosa)
            mvarRetorno = 2
            Exit Sub
        End If
        ' The old set is dropped before Execute. If Execute fails, mvarDset stays Nothing, and
        ' LeProximo then gives 1 instead of reading rows from the earlier query.
        mvarDset = Nothing

        oCmd = New ADODB.Command
        oCmd.ActiveConnection = mvarCn
        If mvarSetTotal Then
            oCmd.CommandText = "SELECT * FROM TIPO_PESSOA ORDER BY tppCodTipoPessoa"
        Else
            oCmd.CommandText = "SELECT * FROM TIPO_PESSOA WHERE tppCodTipoPessoa = ? ORDER BY tppCodTipoPessoa"
            ' The size is the length of the code, with a minimum of 1 so that an empty code does
            ' not give a size of 0. For example, "F" gives 1, "PJ" gives 2 and "" gives 1. The
            ' code goes in as a parameter rather than being joined into the SQL text.
            oCmd.Parameters.Append(oCmd.CreateParameter("CodTipoPessoa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len("" & mtppCodTipoPessoa), 1), "" & mtppCodTipoPessoa))
        End If
        mvarDset = oCmd.Execute()

        ' No row matched. The loaded fields keep whatever the previous read left in them.
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        ' sMoveDados sets Retorno to 0, or to 2 if reading a column fails.
        sMoveDados()
        Exit Sub

Err_MontaSet:
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oTipoPessoa - Método: MontaSet")
        mvarRetorno = 2
    End Sub

    ''' <summary>Loads the next type; Retorno 1 at the end.</summary>
    Public Sub LeProximo()
        ' With Resume Next, an error from MoveNext or EOF does not reach a handler. Execution
        ' continues at the next line, so this method never sets Retorno to 2 itself.
        On Error Resume Next
        ' There is no set before the first MontaSet, after Dispose, or after a failed Execute.
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        mvarDset.MoveNext()
        If mvarDset.EOF Then
            mvarRetorno = 1
        Else
            sMoveDados()
        End If
    End Sub

    Private Sub sMoveDados()
        On Error GoTo Err_MoveDados
        If mvarDset Is Nothing Then
            mvarRetorno = 1
            Exit Sub
        End If
        If mvarDset.EOF Then
            mvarRetorno = 1
            Exit Sub
        End If
        With mvarDset
            ' Trim strips padding from the code, so a stored "F  " is loaded as "F". This lets it
            ' match a code compared later in the program.
            mtppCodTipoPessoa = Trim("" & .Fields("tppCodTipoPessoa").Value)
            mtppDenominacao = "" & .Fields("tppDenominacao").Value
            ' IsDBNull is tested first because CShort cannot convert DBNull, so a NULL becomes 0.
            ' A value outside the Short range raises an error and ends at Err_MoveDados.
            mtppPesFisCadastro = If(IsDBNull(.Fields("tppPesFisCadastro").Value), 0S, CShort(.Fields("tppPesFisCadastro").Value))
            mtppTipoFisJur = If(IsDBNull(.Fields("tppTipoFisJur").Value), 0S, CShort(.Fields("tppTipoFisJur").Value))
        End With
        mvarRetorno = 0
        Exit Sub

Err_MoveDados:
        ' Fields assigned before the failing column already hold the new row's values, so after
        ' Retorno 2 the object can mix two rows.
        CR77Lib.oErr.CR_TrataErros(Err.Number, Err.Description, 0, "oTipoPessoa - Método: MoveDados")
        mvarRetorno = 2
    End Sub

    Public Sub New()
        MyBase.New()
        mvarCn = Nothing
        mvarDset = Nothing
        mtppCodTipoPessoa = ""
        mtppDenominacao = ""
    End Sub

    ''' <summary>
    ''' Only the recordset reference is released, without calling Close. The connection in BD
    ''' belongs to the caller and is left open. Afterwards LeProximo returns 1.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        mvarDset = Nothing
        GC.SuppressFinalize(Me)
    End Sub
End Class
