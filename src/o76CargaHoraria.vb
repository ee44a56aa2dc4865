' Loads the workload figures for one schedule code: monthly, weekly and daily hours plus the
' DiasValeTransporte, DiasValeRefeicao and TipoJornada values, all exposed read-only. CR_Busca is
' the only writer. It joins the schedule with its schedule group for the company in
' CR77Lib.P_EmpHorar and copies the first matching row into the fields, so the properties reflect
' the most recent call.
Option Strict Off
Option Explicit On

Friend Class o76CargaHoraria
    Private mQHMensal As Double
    Private mQHSemanal As Double
    Private mQHDiaria As Double
    Private mDiasVT As Short
    Private mDiasVR As Short
    Private mTipoJornada As Short

    Public ReadOnly Property CR_QHMensal() As Double
        Get
            CR_QHMensal = mQHMensal
        End Get
    End Property

    Public ReadOnly Property CR_QHSemanal() As Double
        Get
            CR_QHSemanal = mQHSemanal
        End Get
    End Property

    Public ReadOnly Property CR_QHDiaria() As Double
        Get
            CR_QHDiaria = mQHDiaria
        End Get
    End Property

    Public ReadOnly Property CR_DiasValeTransporte() As Short
        Get
            CR_DiasValeTransporte = mDiasVT
        End Get
    End Property

    Public ReadOnly Property CR_DiasValeRefeicao() As Short
        Get
            CR_DiasValeRefeicao = mDiasVR
        End Get
    End Property

    Public ReadOnly Property CR_TipoJornada() As Short
        Get
            CR_TipoJornada = mTipoJornada
        End Get
    End Property

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its quoted SQL literal; for example a'b
    ''' becomes a''b.
    ''' </summary>
    Private Shared Function fSqlTexto(ByVal pValor As String) As String
        fSqlTexto = Replace(pValor, "'", "''")
    End Function

    Public Function CR_Busca(ByVal pCnx As ADODB.Connection, ByVal pHorario As String) As Boolean
        On Error GoTo L1
        Dim SQL As String
        Dim ObjADO As ADODB.Recordset
        SQL = "SELECT GH.*,H.TipoJornada FROM RGL_HORARIO H, RGL_GRUPO_HORARIO GH"
        ' Every field is reset before the query, so an empty result or an error returns False with
        ' all properties at zero rather than with values left over from an earlier lookup.
        CR_Busca = False
        mQHMensal = 0
        mQHSemanal = 0
        mQHDiaria = 0
        mDiasVT = 0
        mDiasVR = 0
        mTipoJornada = 0
        ' Each schedule is paired with its group row by company and group. The company comes from
        ' CR77Lib.P_EmpHorar, not from a parameter, so only pHorario varies between calls.
        SQL = SQL & " WHERE H.CodEmpresa=GH.CodEmpresa"
        SQL = SQL & " AND H.CodGrupo=GH.CodGrupo"
        SQL = SQL & " AND H.CodEmpresa='" & fSqlTexto(CR77Lib.P_EmpHorar) & "'"
        SQL = SQL & " AND H.CodHorario='" & fSqlTexto(pHorario) & "'"
        ObjADO = pCnx.Execute(SQL)
        ' Only the first row is read; any further matching rows are ignored.
        If Not ObjADO.EOF Then
            mQHMensal = CR77Lib.oLib.CR_fFormataValor(ObjADO.Fields("CHMensal").Value)
            mQHSemanal = CR77Lib.oLib.CR_fFormataValor(ObjADO.Fields("CHSemanal").Value)
            mQHDiaria = CR77Lib.oLib.CR_fFormataValor(ObjADO.Fields("CHDiaria").Value)
            ' Prefixing 0 turns a DBNull into "0" and a value such as 22 into "022", which Option
            ' Strict Off converts back to 22 when it is assigned to Short.
            mDiasVT = 0 & ObjADO.Fields("DiasValeTransporte").Value
            mDiasVR = 0 & ObjADO.Fields("DiasValeRefeicao").Value
            mTipoJornada = 0 & ObjADO.Fields("TipoJornada").Value
            CR_Busca = True
        End If
' The error handler resumes here, so the recordset is released on both the success path and the
' error path.
L0:
        CR77Lib.CR_ReleaseObject(ObjADO)
        ObjADO = Nothing
        Exit Function
L1:
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Método: Busca", 0)
        Resume L0
    End Function
End Class
