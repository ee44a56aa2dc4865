' Fills the selection lists of the f77RelFolhaPagResumoColunavel form (lstCargo, lstFilial,
' lstGPS, lstLotac, lstTpPess) from database queries and handles a few small control events. Most
' list routines read the companies checked in lstEmpresa, turn them into a quoted SQL IN list and
' query by it. They refuse with message 816 and switch SSTab1 back to tab 0 when no company is
' checked. Each routine numbers its lines so Erl can report the failing label, sends errors to
' CR_TrataErros, and always leaves through ErrorHandlerExit, which closes the recordset.
Option Strict Off
Option Explicit On


Partial Friend Class f77RelFolhaPagResumoColunavel
    Inherits VBLibrary.VB6Form

    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    'Required by the Windows Form Designer

    Private Sub sListaCargo(ByRef pHab As Short)

10000:
        ' Error trapping is armed first so that every later numbered step, including building the
        ' IN list and running the query, reports its label through Erl in ErrorHandler.
        On Error GoTo ErrorHandler

10005:
        Dim mvarTabela_CES_CARGO As ADODB.Recordset

10010:
        Dim nCont, nsCont As Short

10015:

10020:
        Dim sEmpresa As String = ""

10025:
        Dim sSQL As String = ""

10030:
        ' When P_EmpCargo is "000", cargos are read only for company '000' and the company column
        ' is dropped from the caption and the items. Otherwise they come from every company
        ' checked in lstEmpresa.
        If CR77Lib.P_EmpCargo <> "000" Then

10035:
            sEmpresa = ""

10040:
            LblCargos.Caption = "Empresa - Código - Descrição"

10045:
            For nCont = 0 To lstEmpresa.ListCount - 1

10050:
                If lstEmpresa.Selected(nCont) Then

10055:
                    ' Text returns the current item, so ListIndex must be moved to nCont before
                    ' reading it. This also moves the list's current index as a side effect.
                    lstEmpresa.ListIndex = nCont

10060:
                    ' Keeps the text before the first hyphen, trimmed and with quotes doubled. For
                    ' example, checked items "001 - A" and "002 - B" build "'001','002',".
                    sEmpresa = sEmpresa & "'" & Replace(Trim(Strings.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"

10065:
                End If

10070:
            Next

10075:
            ' Exit happens before lstCargo.Clear, so on this path the list keeps whatever it
            ' showed before.
            If sEmpresa = "" Then

10080:
                nsCont = CR77Lib.oErr.CR_Msg(816, 16, "Crítica")

10085:
                SSTab1.Tab = 0

10090:
                Exit Sub

10095:
            Else
10100:
                ' Drops the trailing comma, so "'001','002'," becomes "'001','002'", which is
                ' valid inside IN ( ).
                sEmpresa = Strings.Left(sEmpresa, VBLibrary.VB6Methods.Len6(sEmpresa) - 1)

10105:
            End If

10110:
        Else
10115:
            LblCargos.Caption = "Código - Descrição"

10120:
            sEmpresa = "'" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "'"

10125:
        End If

10130:
        lstCargo.Clear()

10135:
        sSQL = "SELECT CodEmpresa, CodCargo, Denominacao FROM CES_CARGO"

10140:
        sSQL = sSQL & " WHERE CodEmpresa IN (" & sEmpresa & ") "

10145:
        ' pHab = 0 keeps only rows whose Habilitado is 0 or Null. Any other value lists every row
        ' of the chosen companies.
        If pHab = 0 Then

10150:
            sSQL = sSQL & " AND (Habilitado = 0 or Habilitado is Null)"

10155:
        End If

10160:
        sSQL = sSQL & " ORDER BY CodEmpresa, CodCargo ASC"

10165:
        ' Rows arrive ordered by company then code, and the loop below adds them to the list in
        ' that order.
        mvarTabela_CES_CARGO = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

10170:
        Do While mvarTabela_CES_CARGO.EOF = False

10175:
            If CR77Lib.P_EmpCargo <> "000" Then

10180:
                ' The code is trimmed, then padded or cut to exactly 8 characters so the
                ' descriptions line up under the caption. For example, "12" becomes "12" followed
                ' by six spaces, and a 10-character code loses its last 2.
                lstCargo.AddItem(mvarTabela_CES_CARGO.Fields("CodEmpresa").Value & " - " & Strings.Left(Trim(mvarTabela_CES_CARGO.Fields("CodCargo").Value) & Space(8), 8) & " - " & mvarTabela_CES_CARGO.Fields("Denominacao").Value, -1)

10185:
            Else
10190:
                lstCargo.AddItem(Strings.Left(Trim(mvarTabela_CES_CARGO.Fields("CodCargo").Value) & Space(8), 8) & " - " & mvarTabela_CES_CARGO.Fields("Denominacao").Value, -1)

10195:
            End If

10200:
            mvarTabela_CES_CARGO.MoveNext()

10205:
        Loop

10210:
ErrorHandlerExit:
10215:
        ' The recordset stays Nothing if Execute failed, so the check avoids calling Close on
        ' Nothing.
        If Not mvarTabela_CES_CARGO Is Nothing Then mvarTabela_CES_CARGO.Close()
10220:
        mvarTabela_CES_CARGO = Nothing

10225:
        Exit Sub

10230:
ErrorHandler:
10235:
        ' Erl gives the label of the failing step. For example, 10165 means the query itself
        ' failed.
        nsCont = CR77Lib.oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "sListaCargo - Linha: " & Erl())

10240:
        ' A return of 5 resumes at the statement after the failing one; any other value abandons
        ' the routine through the cleanup labels.
        If nsCont = 5 Then Resume Next
10245:
        Resume ErrorHandlerExit

    End Sub

    Private Sub sListaFilial()

10000:
        On Error GoTo ErrorHandler

10005:
        Dim mvarTabela_Filial As ADODB.Recordset

10010:
        Dim nCont, nsCont As Short

10015:

10020:
        Dim sEmpresa As String = ""

10025:
        Dim sSQL As String = ""

10030:
        sEmpresa = ""

10035:
        For nCont = 0 To lstEmpresa.ListCount - 1

10040:
            ' With CR_TipoRestricao at 2 or more, every company in lstEmpresa enters the IN list
            ' whether checked or not. So the 816 message can only appear if lstEmpresa is empty.
            If lstEmpresa.Selected(nCont) Or CR77Lib.oModObj.CR_TipoRestricao >= 2 Then

10045:
                lstEmpresa.ListIndex = nCont

10050:
                sEmpresa = sEmpresa & "'" & Replace(Trim(Strings.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"

10055:
            End If

10060:
        Next

10065:
        If sEmpresa = "" Then

10070:
            nsCont = CR77Lib.oErr.CR_Msg(816, 16, "Crítica")

10075:
            SSTab1.Tab = 0

10080:
            Exit Sub

10085:
        Else
10090:
            sEmpresa = Strings.Left(sEmpresa, VBLibrary.VB6Methods.Len6(sEmpresa) - 1)
10095:
        End If

10100:
        lstFilial.Clear()

10105:
        ' DISTINCT prevents a branch reached through several of the user's profiles from appearing
        ' more than once.
        sSQL = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "

10110:
        ' For a user with UsrNivel above 0 under restriction level 2 or more, branches are joined
        ' to SIS_PERFIL_FILIAL. Only those linked to a profile of the logged-in user remain.
        If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao > 1 Then

10115:
            sSQL = sSQL & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"

10120:
            sSQL = sSQL & " WHERE F.filCodEmpresa = PF.CodEmpresa"

10125:
            sSQL = sSQL & " AND F.filNroFilial = PF.NroFilial"

10130:
            sSQL = sSQL & " AND F.filCodEmpresa  in (" & sEmpresa & ")"
10135:
            sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "

10140:
            sSQL = sSQL & " AND PF.CodPerfil IN "

10145:
            sSQL = sSQL & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"

10150:
            ' The user name is upper-cased and its quotes doubled before being embedded in the
            ' subquery.
            sSQL = sSQL & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"

10155:
        Else
10160:
            sSQL = sSQL & " FROM FILIAL F"

10165:
            sSQL = sSQL & " WHERE F.filCodEmpresa  in (" & sEmpresa & ")"

10170:
            sSQL = sSQL & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "

10175:
        End If

10180:
        sSQL = sSQL & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

10185:
        mvarTabela_Filial = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

10190:
        Do While mvarTabela_Filial.EOF = False

10195:
            ' The branch number is left-padded to 4 digits. For example, 7 gives "0007", while
            ' 12345 gives "2345" because Right keeps only the last 4 characters.
            lstFilial.AddItem(mvarTabela_Filial.Fields("filCodEmpresa").Value & " - " & Strings.Right("0000" & mvarTabela_Filial.Fields("FilNroFilial").Value, 4) & " - " & mvarTabela_Filial.Fields("filNomeFilial").Value, -1)

10200:
            mvarTabela_Filial.MoveNext()

10205:
        Loop

10210:
ErrorHandlerExit:
10215:
        If Not mvarTabela_Filial Is Nothing Then mvarTabela_Filial.Close()
10220:
        mvarTabela_Filial = Nothing

10225:
        Exit Sub

10230:
ErrorHandler:
10235:
        nsCont = CR77Lib.oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "sListaFilial - Linha: " & Erl())

10240:
        If nsCont = 5 Then Resume Next
10245:
        Resume ErrorHandlerExit
    End Sub

    Private Sub sListaGPS(ByRef pHab As Short)

10000:
        On Error GoTo ErrorHandler

10005:
        Dim nCont, nsCont As Short

10010:
        Dim mvarTabela_GPRS As ADODB.Recordset

10015:

10020:
        Dim sEmpresa As String = ""

10025:
        Dim sSQL As String = ""

10030:
        sEmpresa = ""

10035:
        For nCont = 0 To lstEmpresa.ListCount - 1

10040:
            If lstEmpresa.Selected(nCont) Then

10045:
                lstEmpresa.ListIndex = nCont

10050:
                sEmpresa = sEmpresa & "'" & Replace(Trim(Strings.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"

10055:
            End If

10060:
        Next

10065:
        If sEmpresa = "" Then
10066:
            ' vbCritical has the value 16, the same style passed as a literal in the other
            ' routines.
            nsCont = CR77Lib.oErr.CR_Msg(816, vbCritical, "Crítica")
10067:
            SSTab1.Tab = 0
10068:
            Exit Sub
10069:
        Else
            sEmpresa = Strings.Left(sEmpresa, VBLibrary.VB6Methods.Len6(sEmpresa) - 1)
        End If

10070:
        lstGPS.Clear()

10075:
        sSQL = "SELECT * FROM GPRS "

10080:
        ' pHab = 0 adds the grpHabilitado filter ahead of the company filter. Otherwise only the
        ' company filter forms the WHERE clause.
        If pHab = 0 Then

10085:
            sSQL = sSQL & " WHERE (grpHabilitado = 0 or grpHabilitado is Null)"
10090:
            sSQL = sSQL & " AND grpCodEmpresa  in (" & sEmpresa & ")"

10095:
        Else
10100:
            sSQL = sSQL & " WHERE grpCodEmpresa  in (" & sEmpresa & ")"

10105:
        End If

10110:
        sSQL = sSQL & " ORDER BY grpCodEmpresa, grpCodGRPS ASC"

10115:
        mvarTabela_GPRS = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

10120:
        Do While mvarTabela_GPRS.EOF = False

10125:
            ' Items use "company-code - denomination", with no spaces around the first hyphen,
            ' unlike the other lists.
            lstGPS.AddItem(mvarTabela_GPRS.Fields("GrpCodEmpresa").Value & "-" & mvarTabela_GPRS.Fields("GrpCodGRPS").Value & " - " & mvarTabela_GPRS.Fields("grpDenominacao").Value, -1)

10130:
            mvarTabela_GPRS.MoveNext()

10135:
        Loop

10140:
ErrorHandlerExit:
10145:
        If Not mvarTabela_GPRS Is Nothing Then mvarTabela_GPRS.Close()
10150:
        mvarTabela_GPRS = Nothing

10155:
        Exit Sub

10160:
ErrorHandler:
10165:
        nsCont = CR77Lib.oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "sListaGPS - Linha: " & Erl())

10170:
        If nsCont = 5 Then Resume Next
10175:
        Resume ErrorHandlerExit

    End Sub

    Private Sub sListaLotacao(ByRef pHab As Short)

10000:
        On Error GoTo ErrorHandler

10005:
        Dim mvarTabela_CES_LOTACAO As ADODB.Recordset

10010:
        Dim nCont, nsCont As Short

10015:

10020:
        Dim sEmpresa As String = ""

10025:
        Dim sSQL As String = ""

10030:
        ' Same scheme as sListaCargo, driven by P_EmpLotac: "000" restricts to company '000' and
        ' hides the company column.
        If CR77Lib.P_EmpLotac <> "000" Then

10035:
            sEmpresa = ""

10040:
            LblLotacao.Caption = "Empresa - Código - Descrição"

10045:
            For nCont = 0 To lstEmpresa.ListCount - 1

10050:
                If lstEmpresa.Selected(nCont) Then

10055:
                    lstEmpresa.ListIndex = nCont

10060:
                    sEmpresa = sEmpresa & "'" & Replace(Trim(Strings.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"

10065:
                End If

10070:
            Next

10075:
            If sEmpresa = "" Then

10080:
                nsCont = CR77Lib.oErr.CR_Msg(816, 16, "Crítica")

10085:
                SSTab1.Tab = 0

10090:
                Exit Sub

10095:
            Else
10100:
                sEmpresa = Strings.Left(sEmpresa, VBLibrary.VB6Methods.Len6(sEmpresa) - 1)

10105:
            End If

10110:
        Else
10115:
            LblLotacao.Caption = "Código - Descrição"

10120:
            sEmpresa = "'" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"

10125:
        End If

10130:
        lstLotac.Clear()

10135:
        sSQL = "SELECT lotCodEmpresa, lotCodlotacao, lotDenominacao FROM LOTACAO"

10140:
        sSQL = sSQL & " WHERE lotCodEmpresa  IN (" & sEmpresa & ") "

10145:
        If pHab = 0 Then

10150:
            sSQL = sSQL & " And (lotHabilitado = 0 or lotHabilitado is Null)"

10155:
        End If

10160:
        sSQL = sSQL & " ORDER BY lotCodEmpresa, lotCodLotacao ASC"

10165:
        mvarTabela_CES_LOTACAO = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

10170:
        Do While mvarTabela_CES_LOTACAO.EOF = False

10175:
            If CR77Lib.P_EmpLotac <> "000" Then

10180:
                ' Codes are padded or cut to 17 characters here, against 8 for cargos, so lotação
                ' descriptions start in a fixed column.
                lstLotac.AddItem(mvarTabela_CES_LOTACAO.Fields("lotCodEmpresa").Value & " - " & Strings.Left(Trim(mvarTabela_CES_LOTACAO.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & mvarTabela_CES_LOTACAO.Fields("lotDenominacao").Value, -1)

10185:
            Else
10190:
                lstLotac.AddItem(Strings.Left(Trim(mvarTabela_CES_LOTACAO.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & mvarTabela_CES_LOTACAO.Fields("lotDenominacao").Value, -1)

10195:
            End If

10200:
            mvarTabela_CES_LOTACAO.MoveNext()

10205:
        Loop

10210:
ErrorHandlerExit:
10215:
        If Not mvarTabela_CES_LOTACAO Is Nothing Then mvarTabela_CES_LOTACAO.Close()
10220:
        mvarTabela_CES_LOTACAO = Nothing

10225:
        Exit Sub

10230:
ErrorHandler:
10235:
        nsCont = CR77Lib.oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "sListaLotacao - Linha: " & Erl())

10240:
        If nsCont = 5 Then Resume Next
10245:
        Resume ErrorHandlerExit
    End Sub

    Private Sub sListaTpPess()
10000:
        ' Unlike the other routines, this one applies no company or enable filter, so every row of
        ' TIPO_PESSOA is listed by code.
        On Error GoTo ErrorHandler

10005:
        Dim mvarTabela_TPPESSOA As ADODB.Recordset

10010:
        Dim nsCont As Short

10015:

10020:
        Dim sSQL As String = ""

10025:
        lstTpPess.Clear()

10030:
        sSQL = "SELECT * FROM TIPO_PESSOA ORDER BY tppCodTipoPessoa ASC"

10035:
        mvarTabela_TPPESSOA = CR77LibLogin.HSIS.BDConexao.Execute(sSQL, , 0)

10040:
        Do While mvarTabela_TPPESSOA.EOF = False

10045:
            lstTpPess.AddItem(mvarTabela_TPPESSOA.Fields("tppCodTipoPessoa").Value & " - " & mvarTabela_TPPESSOA.Fields("tppDenominacao").Value, -1)

10050:
            mvarTabela_TPPESSOA.MoveNext()

10055:
        Loop

10060:
ErrorHandlerExit:
10065:
        If Not mvarTabela_TPPESSOA Is Nothing Then mvarTabela_TPPESSOA.Close()
10070:
        mvarTabela_TPPESSOA = Nothing

10075:
        Exit Sub

10080:
ErrorHandler:
10085:
        ' Same handling as the other list routines: a return of 5 resumes at the next statement,
        ' anything else closes the recordset and exits.
        nsCont = CR77Lib.oErr.CR_TrataErros(Err().Number, ErrorToString(), 0, "sListaTpPess - Linha: " & Erl())

10090:
        If nsCont = 5 Then Resume Next
10095:
        Resume ErrorHandlerExit
    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus


        ' The mask is reapplied on every focus: four digits, a literal slash (escaped by the
        ' backslash) and two digits, e.g. 2023/05.
        mskCompet.Mask = "####\/##"

    End Sub

    Private Sub cmdSelTimeTodos_Click() Handles cmdSelTimeTodos.Click
        ' The list is hidden while every item is selected, so it is not redrawn once per item, and
        ' shown again afterwards.
        lstTime.Visible = False
        Dim nCont As Short
        For nCont = 0 To lstTime.ListCount - 1
            lstTime.Selected(nCont) = True
        Next nCont
        lstTime.Visible = True
    End Sub

    ''' <summary>
    ''' Clears the selection item by item, without hiding the list as the select-all handler does.
    ''' </summary>
    Private Sub cmdDesmTimeTodos_Click() Handles cmdDesmTimeTodos.Click
        Dim nCont As Short
        For nCont = 0 To lstTime.ListCount - 1
            lstTime.Selected(nCont) = False
        Next nCont
    End Sub

    ''' <summary>
    ''' Construction runs InitializeComponents, which builds the control arrays. Their indexes
    ''' follow the listed order, not the name suffixes: ChkHabilitado(0) is ChkHabilitado_002, and
    ''' optQbr(1) is optQbr_005.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.opEstrLot_000, Me.opEstrLot_001})
        Me.cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdPLst_001, Me.cmdPLst_002})
        Me.ChkHabilitado = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {Me.ChkHabilitado_002, Me.ChkHabilitado_001, Me.ChkHabilitado_000})
        Me.optQbr = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.optQbr_000, Me.optQbr_005, Me.optQbr_004, Me.optQbr_001, Me.optQbr_002, Me.optQbr_003, Me.optQbr_006})
        Me.optOrdem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {Me.optOrdem_001, Me.optOrdem_000})
        Me.ObjectIsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if disposing the components container
        ' throws.
        Try
            ' components is disposed only on explicit disposal and only when the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
