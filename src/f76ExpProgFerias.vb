' Exports one semicolon-separated line per employee and acquisition period, covering up to three
' leave periods, a balance, an advance and a status, for the companies, branches, lotações, cargos
' and person types chosen in list boxes. Form_Load fills the lists through the sLista routines,
' and SSTab1_Click reloads the lists that depend on companies after lstEmpresa is clicked.
' cmdGerar_Click with Index 0 reads the selections into the fSel arrays and builds one shared
' FROM/WHERE clause. It counts the matching rows for the progress bar, then walks the employees.
' For each employee it steps through one-year acquisition periods. In each period it clears the
' shared fields with sLimpaVar and fills them from the programming, taken-leave and balance
' objects before writing the line.
Option Strict Off
Option Explicit On

Imports CRCadPes80.CR77Lib
Imports CRProg80
Imports CRLib80
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6ArrayMethods
Imports VBLibrary.VB6FileMethods
Imports VBLibrary.VB6VariantMethods

Partial Friend Class f76ExpProgFerias
    Inherits VB6Form
    ''' <summary>
    ''' Holds a single button, index 0; cmdGerar_Click runs the export only when it is given index
    ''' 0.
    ''' </summary>
    Public cmdGerar As VB6ControlArray(Of VB6CommandButton)
    ''' <summary>
    ''' optOrdem(0) is the control named optOrdem_001 and optOrdem(1) is optOrdem_000, in the order
    ''' InitializeComponents builds the array; optOrdem(0) sorts the export by name, otherwise it
    ''' sorts by external matriculation number.
    ''' </summary>
    Public optOrdem As VB6ControlArray(Of VB6OptionButton)
    ''' <summary>
    ''' optRelat(0), the control optRelat_001, filters employees in SQL by the start of their
    ''' acquisition period; with the other option every employee is read, and a line is kept only
    ''' when one of its fruição starts falls in the competence range.
    ''' </summary>
    Public optRelat As VB6ControlArray(Of VB6OptionButton)
    ''' <summary>
    ''' dset holds first the count and then the employee rows in cmdGerar_Click; dsetaux is opened
    ''' and released by each list loader.
    ''' </summary>
    Private dset, dsetaux As ADODB.Recordset
    ''' <summary>
    ''' The three record objects get their connection and database class in Form_Load;
    ''' cmdGerar_Click sets the person and acquisition start on each before calling MontaSet or
    ''' MontaSetEspecif.
    ''' </summary>
    Private oHstFA As New oHistFerAqs
    Private oHstFG As New oHistFerGozo
    Private oProgFer As New o76FeriasProgramacao
    ''' <summary>
    ''' Shared SQL text: the list loaders overwrite it, and cmdGerar_Click rebuilds it as the
    ''' FROM/WHERE tail that its count query and its row query both reuse.
    ''' </summary>
    Dim Sql As String = ""
    'Filiais
    Dim NroFilial As Short
    Dim NomeFilial As String = ""

    'Lotacao
    Dim CodLotacao As String = ""
    Dim NomeLotacao As String = ""

    ''' <summary>
    ''' Employee values of the current row are set once per employee and repeated on every period
    ''' line written for that employee.
    ''' </summary>
    Dim Matricula As Integer
    Dim NomeFunc As String = ""

    ''' <summary>
    ''' The selection arrays are 1-based. The fSel routines leave slot 0 empty, so UBound6 equals
    ''' the number of selected items and 0 means none.
    ''' </summary>
    Dim vEmpresa() As String
    Dim vFilial() As Short
    Dim vCargo() As String
    Dim vLotacao() As String
    Dim vTpPess() As String
    Dim i As Object
    Dim lCodPessoa As Integer
    Dim Empresa As String = ""
    ''' <summary>
    ''' Quoted, comma-separated company codes such as '001','002', built by the list loaders for
    ''' their IN clauses.
    ''' </summary>
    Dim EmpSel As String = ""
    ''' <summary>
    ''' Set to 1 by a click on lstEmpresa and reset by SSTab1_Click once it has reloaded the
    ''' dependent lists.
    ''' </summary>
    Dim iSelEmpresa As Short

    'Período Aquisitivo(Aquis)
    Dim dtIniPAImp = Nothing
    ''' <summary>
    ''' Start and end of the acquisition period printed on the current line; each record object that
    ''' returns data overwrites them.
    ''' </summary>
    Dim dtFimPAImp = Nothing
    'Período Gozo1
    Dim Per1 As String = ""
    ''' <summary>
    ''' First of up to three leave slots. Per1 holds the period number followed by -Prg when the
    ''' data came from the programming, or by -OK when it came from taken leave, which is read later
    ''' and overrides it.
    ''' </summary>
    Dim dtIniFruicao1 = Nothing
    Dim dtFimFruicao1 = Nothing
    Dim dtRetorno1 = Nothing
    Dim Abono1 As String = ""
    Dim D13S1 As String = ""
    Dim dtPagto1 = Nothing
    Dim Fruicao1 As String = ""
    Dim Saldo1 As String = ""

    'Período Gozo2
    Dim Per2 As String = ""
    ''' <summary>
    ''' The second slot is filled the same way as the first when NroPeriodoGozo is 2, and the third
    ''' slot below when it is 3.
    ''' </summary>
    Dim dtIniFruicao2 = Nothing
    Dim dtFimFruicao2 = Nothing
    Dim dtRetorno2 = Nothing
    Dim Abono2 As String = ""
    Dim D13S2 As String = ""
    Dim dtPagto2 = Nothing
    Dim Fruicao2 As String = ""
    Dim Saldo2 As String = ""

    'Período Gozo3
    Dim Per3 As String = ""
    Dim dtIniFruicao3 = Nothing
    Dim dtFimFruicao3 = Nothing
    Dim dtRetorno3 = Nothing
    Dim Abono3 As String = ""
    Dim D13S3 As String = ""
    Dim dtPagto3 = Nothing
    Dim Fruicao3 As String = ""

    ''' <summary>
    ''' Balance and advance days from oHstFA for the current period; sLimpaVar resets them to 0, so
    ''' a period without a balance record prints 0.
    ''' </summary>
    Dim Saldo As Double
    Dim Antecipacao As Double
    ''' <summary>
    ''' Status as code-description, computed once per employee and written on each of that
    ''' employee's lines.
    ''' </summary>
    Dim sSituacao As String = ""

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        optOrdem = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optOrdem_001, optOrdem_000})
        optRelat = New VB6ControlArray(Of VB6OptionButton)(New VB6OptionButton() {optRelat_001, optRelat_000})
        cmdGerar = New VB6ControlArray(Of VB6CommandButton)(New VB6CommandButton() {cmdGerar_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    'UPGRADE_WARNING: O limite inferior da matriz vTpPess foi alterado de 1 para 0. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-50F9-475D-B261-F6ED298B1D68"'
    Private Function fSelTpPess() As Object
        ' Fills vTpPess from the selected lstTpPess items, storing the trimmed text before the
        ' first hyphen in slots 1 upward; an item '01 - Name' stores '01'. With nothing selected
        ' the array keeps only slot 0, so UBound6 gives 0 and cmdGerar_Click adds no type filter.
        Dim lCont As Short
        Dim i As Short
        lCont = 0

        ' Shrinking to one slot discards the selection left by a previous run.
        ReDim Preserve vTpPess(lCont)

        If lstTpPess.SelCount > 0 Then
            For i = 0 To lstTpPess.ListCount - 1

                If lstTpPess.Selected(i) Then
                    lCont = lCont + 1
                    ReDim Preserve vTpPess(lCont)

                    ' Relies on every item containing a hyphen, which sListaTpPess always writes
                    ' after the code.
                    vTpPess(lCont) = Trim(Mid(lstTpPess.List(i), 1, InStr(lstTpPess.List(i), "-") - 1))

                End If

            Next
        End If
    End Function

    'UPGRADE_WARNING: O limite inferior da matriz vLotacao foi alterado de 1 para 0. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-50F9-475D-B261-F6ED298B1D68"'
    Private Function fSelLotacao() As Object
        ' Same scheme for lstLotac into vLotacao. The text before the first hyphen is the lotação
        ' code only when P_EmpLotac is "000"; in per-company mode the item starts with the
        ' company, and cmdGerar_Click then reads the list items directly instead of vLotacao.
        Dim lCont As Short
        Dim i As Short
        lCont = 0
        ReDim Preserve vLotacao(lCont)
        If lstLotac.SelCount > 0 Then
            For i = 0 To lstLotac.ListCount - 1

                If lstLotac.Selected(i) = True Then
                    lCont = lCont + 1
                    ReDim Preserve vLotacao(lCont)

                    vLotacao(lCont) = Trim(Mid(lstLotac.List(i), 1, InStr(lstLotac.List(i), "-") - 1))

                End If

            Next


        End If
    End Function

    'UPGRADE_WARNING: O limite inferior da matriz vCargo foi alterado de 1 para 0. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-50F9-475D-B261-F6ED298B1D68"'
    Private Function fSelCargo() As Object
        ' Same scheme for lstCargo into vCargo. vCargo is read by cmdGerar_Click only when
        ' P_EmpCargo is "000", where the items start with the cargo code.
        Dim lCont As Short
        Dim i As Short
        lCont = 0
        ReDim Preserve vCargo(lCont)

        'UPGRADE_WARNING: O limite de dimensão da matriz vCargo foi alterado de 1 para 0. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-50F9-475D-B261-F6ED298B1D68"'
        If lstCargo.SelCount > 0 Then
            For i = 0 To lstCargo.ListCount - 1

                If lstCargo.Selected(i) = True Then
                    lCont = lCont + 1
                    ReDim Preserve vCargo(lCont)

                    vCargo(lCont) = Trim(Mid(lstCargo.List(i), 1, InStr(lstCargo.List(i), "-") - 1))

                End If

            Next


        End If
    End Function

    ''' <summary>
    ''' Fills vFilial with the Short value of the text before the first hyphen of each selected
    ''' lstFilial item. When nothing is selected and CR_TipoRestricao is 2 or more, it takes every
    ''' item instead. A prefix that is not numeric raises a conversion error, which the caller's
    ''' Rotina_Erro handles.
    ''' </summary>
    Private Function fSelFilial() As Object
        Dim lCont As Short
        Dim i As Short
        lCont = 0
        ReDim Preserve vFilial(lCont)

        If lstFilial.SelCount > 0 Then
            For i = 0 To lstFilial.ListCount - 1

                If lstFilial.Selected(i) = True Then
                    lCont = lCont + 1
                    ReDim Preserve vFilial(lCont)

                    vFilial(lCont) = CShort(Mid(lstFilial.List(i), 1, InStr(lstFilial.List(i), "-") - 1))
                End If
            Next
        ElseIf oModObj.CR_TipoRestricao >= 2 Then
            For i = 0 To lstFilial.ListCount - 1

                lCont = lCont + 1
                ReDim Preserve vFilial(lCont)

                vFilial(lCont) = CShort(Mid(lstFilial.List(i), 1, InStr(lstFilial.List(i), "-") - 1))

            Next
        End If
    End Function

    ''' <summary>
    ''' Reloads lstTpPess with 'code - name' items, in code order, for the TIPO_PESSOA rows whose
    ''' tppTipoFisJur and tppPesFisCadastro are both 1; every other row is read and skipped.
    ''' </summary>
    Private Sub sListaTpPess()
        On Error GoTo TrataErro

        lstTpPess.Clear()

        Sql = "Select * from TIPO_PESSOA Order by tppCodTipoPessoa ASC"

        dsetaux = HSIS.BDConexao.Execute(Sql)

        Do While Not dsetaux.EOF

            If dsetaux.Fields("tppTipoFisJur").Value = 1 And dsetaux.Fields("tppPesFisCadastro").Value = 1 Then

                lstTpPess.AddItem(dsetaux.Fields("tppCodTipoPessoa").Value & " - " & dsetaux.Fields("tppDenominacao").Value)

            End If

            dsetaux.MoveNext()

        Loop

' Reached after the loop and from TrataErro; the Nothing check covers an error raised before any
' recordset was assigned.
Sair:
        If Not dsetaux Is Nothing Then dsetaux.Close()
        dsetaux = Nothing
        Exit Sub

TrataErro:

        Dim Resp As Short

        Resp = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Tipos de Pessoas")

        ' When CR_TrataErros returns 5, the failing statement is skipped and the loop goes on; any
        ' other answer abandons the load through Sair.
        If Resp = 5 Then Resume Next

        Resume Sair

    End Sub

    ''' <summary>
    ''' Clears every leave slot to an empty string and sets the balance and advance to 0 before each
    ''' acquisition period. Values of the previous period or employee therefore never reach the next
    ''' line, and cleared dates print as empty fields.
    ''' </summary>
    Private Sub sLimpaVar()
        On Error Resume Next

        'Período Aquisitivo(Aquis)
        dtIniPAImp = ""
        dtFimPAImp = ""

        'Período Gozo1
        Per1 = ""
        dtIniFruicao1 = ""
        dtFimFruicao1 = ""
        dtRetorno1 = ""
        Abono1 = ""
        D13S1 = ""
        dtPagto1 = ""
        Fruicao1 = ""
        Saldo1 = ""

        'Período Gozo2
        Per2 = ""
        dtIniFruicao2 = ""
        dtFimFruicao2 = ""
        dtRetorno2 = ""
        Abono2 = ""
        D13S2 = ""
        dtPagto2 = ""
        Fruicao2 = ""
        Saldo2 = ""

        'Período Gozo3
        Per3 = ""
        dtIniFruicao3 = ""
        dtFimFruicao3 = ""
        dtRetorno3 = ""
        Abono3 = ""
        D13S3 = ""
        dtPagto3 = ""
        Fruicao3 = ""

        Saldo = 0
        Antecipacao = 0

    End Sub

    ''' <summary>
    ''' Reloads lstLotac. When P_EmpLotac is not "000", lotações belong to each company: the
    ''' selected companies are gathered into EmpSel, and each item is prefixed with its company. If
    ''' no company is selected, message 816 appears and the first tab is shown. Otherwise only the
    ''' lotações of P_EmpLotac are listed, without a prefix.
    ''' </summary>
    Private Sub sListaLotacao()
        On Error GoTo TrataErro

        Dim Resp As Short
        Dim iCont1 As Short

        If P_EmpLotac <> "000" Then

            EmpSel = ""

            'Titulo da Lista
            LblLotacao.Caption = "Empresa - Código - Descrição"

            For iCont1 = 0 To lstEmpresa.ListCount - 1

                If lstEmpresa.Selected(iCont1) Then
                    ' Setting ListIndex makes lstEmpresa.Text return this item, which the next
                    ' line parses.
                    lstEmpresa.ListIndex = iCont1
                    ' Appends the quoted text before the first hyphen plus a comma; two selected
                    ' companies give '001','002', before the trailing comma is cut.
                    EmpSel = EmpSel & "'" & Trim(Microsoft.VisualBasic.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)) & "',"
                End If

            Next


            If EmpSel = "" Then
                Resp = oErr.CR_Msg(816, 16, "Crítica")
                SSTab1.Tab = 0
                Exit Sub
            End If

            'Elimina ultima virgula
            EmpSel = Microsoft.VisualBasic.Left(EmpSel, Len6(EmpSel) - 1)
        Else
            'Titulo da Lista
            LblLotacao.Caption = "Código - Descrição"
            ' In shared mode the single P_EmpLotac code is quoted so that the same IN clause
            ' works.
            EmpSel = "'" & P_EmpLotac & "'"

        End If

        ' The list is cleared only after EmpSel has passed its check, so the early exit above
        ' keeps the old items.
        lstLotac.Clear()

        Sql = "SELECT lotCodEmpresa, lotCodlotacao, lotDenominacao FROM LOTACAO"
        Sql = Sql & " WHERE lotCodEmpresa in (" & EmpSel & ")"
        Sql = Sql & " ORDER BY lotCodEmpresa, lotCodLotacao ASC"

        dsetaux = HSIS.BDConexao.Execute(Sql)

        Do While Not dsetaux.EOF

            If P_EmpLotac <> "000" Then

                ' The code is trimmed, padded with spaces and cut to 17 characters so that the
                ' descriptions line up; 'ABC' becomes ABC plus 14 spaces. cmdGerar_Click parses
                ' this layout when it filters by lotação.
                lstLotac.AddItem(dsetaux.Fields("lotCodEmpresa").Value & " - " & _
                                 Microsoft.VisualBasic.Left(Trim(CStr(dsetaux.Fields("lotCodlotacao").Value)) & Space(17), 17) & " - " & _
                                 dsetaux.Fields("lotDenominacao").Value)

            Else

                lstLotac.AddItem(Microsoft.VisualBasic.Left(Trim(CStr(dsetaux.Fields("lotCodlotacao").Value)) & Space(17), 17) & " - " & _
                                 dsetaux.Fields("lotDenominacao").Value)

            End If

            dsetaux.MoveNext()

        Loop

Sair:
        If Not dsetaux Is Nothing Then dsetaux.Close()
        dsetaux = Nothing
        Exit Sub

TrataErro:

        Resp = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Lotações")

        If Resp = 5 Then Resume Next

        Resume Sair

    End Sub

    ''' <summary>
    ''' Same flow as sListaLotacao, driven by P_EmpCargo and CES_CARGO and keeping only cargos with
    ''' Habilitado = 0. Codes are padded or cut to 8 characters, the width cmdGerar_Click reads
    ''' back.
    ''' </summary>
    Private Sub sListaCargo()
        On Error GoTo TrataErro

        Dim Resp As Short
        Dim iCont1 As Short

        If P_EmpCargo <> "000" Then

            EmpSel = ""

            'Titulo da Lista
            LblCargos.Caption = "Empresa - Código - Descrição"

            For iCont1 = 0 To lstEmpresa.ListCount - 1

                If lstEmpresa.Selected(iCont1) Then
                    lstEmpresa.ListIndex = iCont1

                    EmpSel = EmpSel & "'" & Trim(Microsoft.VisualBasic.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)) & "',"
                End If

            Next


            If EmpSel = "" Then
                Resp = oErr.CR_Msg(816, 16, "Crítica")
                SSTab1.Tab = 0
                Exit Sub
            End If

            'Elimina ultima virgula
            EmpSel = Microsoft.VisualBasic.Left(EmpSel, Len6(EmpSel) - 1)
        Else
            'Titulo da Lista
            LblCargos.Caption = "Código - Descrição"
            EmpSel = "'" & P_EmpCargo & "'"

        End If

        lstCargo.Clear()

        Sql = "Select CodEmpresa, CodCargo, Denominacao From CES_CARGO"
        Sql = Sql & " Where CodEmpresa in (" & EmpSel & ") AND Habilitado=0"
        Sql = Sql & " Order by CodEmpresa, CodCargo ASC"

        dsetaux = HSIS.BDConexao.Execute(Sql)

        Do While Not dsetaux.EOF

            If P_EmpCargo <> "000" Then

                lstCargo.AddItem(dsetaux.Fields("CodEmpresa").Value & " - " & _
                                 Microsoft.VisualBasic.Left(Trim(CStr(dsetaux.Fields("CodCargo").Value)) & Space(8), 8) & " - " & _
                                 dsetaux.Fields("Denominacao").Value)

            Else

                lstCargo.AddItem(Microsoft.VisualBasic.Left(Trim(CStr(dsetaux.Fields("CodCargo").Value)) & Space(8), 8) & " - " & _
                                 dsetaux.Fields("Denominacao").Value)

            End If

            dsetaux.MoveNext()

        Loop

Sair:
        If Not dsetaux Is Nothing Then dsetaux.Close()
        dsetaux = Nothing
        Exit Sub

TrataErro:

        Resp = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Cargos")

        If Resp = 5 Then Resume Next

        Resume Sair

    End Sub

    ''' <summary>
    ''' Reloads lstFilial for the selected companies, or for every listed company when
    ''' CR_TipoRestricao is 2 or more, and shows message 816 and the first tab when that leaves
    ''' none. Only branches whose filHabilitado is 0 or null are listed. A user with UsrNivel above
    ''' 0 under a restriction above 1 sees only branches linked through SIS_PERFIL_FILIAL to one of
    ''' that user's profiles in SIS_USUARIO_PERFIL.
    ''' </summary>
    Private Sub sListaFilial()
        On Error GoTo TrataErro

        Dim Resp As Short
        Dim iCont1 As Short

        EmpSel = ""

        For iCont1 = 0 To lstEmpresa.ListCount - 1

            If lstEmpresa.Selected(iCont1) Or (oModObj.CR_TipoRestricao >= 2) Then
                lstEmpresa.ListIndex = iCont1

                EmpSel = EmpSel & "'" & Trim(Microsoft.VisualBasic.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)) & "',"
            End If

        Next

        If EmpSel = "" Then
            Resp = oErr.CR_Msg(816, 16, "Crítica")
            SSTab1.Tab = 0
            Exit Sub
        End If

        'Elimina ultima virgula
        EmpSel = Microsoft.VisualBasic.Left(EmpSel, Len6(EmpSel) - 1)

        lstFilial.Clear()

        Sql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "

        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao > 1 Then
            Sql = Sql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            Sql = Sql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            Sql = Sql & " AND F.filNroFilial = PF.NroFilial"
            Sql = Sql & " AND F.filCodEmpresa  in (" & EmpSel & ")"
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            Sql = Sql & " AND PF.CodPerfil IN "
            Sql = Sql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            ' The user name is upper-cased and its single quotes are doubled before it is placed
            ' inside the quoted literal.
            Sql = Sql & " WHERE UP.CodUsuario='" & Replace(UCase(HSIS.UsrNome), "'", "''") & "')"
        Else
            Sql = Sql & " FROM FILIAL F"
            Sql = Sql & " WHERE F.filCodEmpresa  in (" & EmpSel & ")"
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        Sql = Sql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        dsetaux = HSIS.BDConexao.Execute(Sql)

        Do While Not dsetaux.EOF

            ' Items read 'company - 0007 - name', with the branch number left-padded with zeros to
            ' four digits; cmdGerar_Click reads the number back from the middle field.
            lstFilial.AddItem(dsetaux.Fields("FilCodEmpresa").Value & " - " & _
                              Microsoft.VisualBasic.Right("0000" & dsetaux.Fields(("FilNroFilial")).Value, 4) & _
                              " - " & dsetaux.Fields("filNomeFilial").Value)

            dsetaux.MoveNext()

        Loop

Sair:
        If Not dsetaux Is Nothing Then dsetaux.Close()
        dsetaux = Nothing
        Exit Sub

TrataErro:

        Resp = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")

        If Resp = 5 Then Resume Next

        Resume Sair

    End Sub

    ''' <summary>
    ''' With no cargo selected, cmdGerar_Click leaves out the cargo condition in either P_EmpCargo
    ''' mode.
    ''' </summary>
    Private Sub cmdDesmCrgTodos_Click() Handles cmdDesmCrgTodos.Click
        Dim i As Short
        For i = 0 To lstCargo.ListCount - 1
            lstCargo.Selected(i) = False
        Next
    End Sub

    ''' <summary>
    ''' With no company selected, cmdGerar_Click includes every listed company, because SelCount = 0
    ''' admits each item.
    ''' </summary>
    Private Sub cmdDesmEmpTodos_Click() Handles cmdDesmEmpTodos.Click
        Dim i As Short
        For i = 0 To lstEmpresa.ListCount - 1
            lstEmpresa.Selected(i) = False
        Next
    End Sub

    ''' <summary>
    ''' With no branch selected, cmdGerar_Click adds no branch condition, except when
    ''' CR_TipoRestricao is 2 or more, where every listed branch is used.
    ''' </summary>
    Private Sub cmdDesmFilTodos_Click() Handles cmdDesmFilTodos.Click
        Dim i As Short
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = False
        Next
    End Sub


    ''' <summary>
    ''' With no lotação selected, the lotação condition is left out of the export.
    ''' </summary>
    Private Sub cmdDesmLotacTodos_Click() Handles cmdDesmLotacTodos.Click
        Dim i As Short
        For i = 0 To lstLotac.ListCount - 1
            lstLotac.Selected(i) = False
        Next
    End Sub

    ''' <summary>
    ''' With no person type selected, vTpPess stays empty and no type condition is added.
    ''' </summary>
    Private Sub cmdDesmTpPess_Click() Handles cmdDesmTpPess.Click
        Dim i As Short
        For i = 0 To lstTpPess.ListCount - 1
            lstTpPess.Selected(i) = False
        Next
    End Sub

    ''' <summary>
    ''' Validates both competences and derives the date range. For Index 0 it then asks for a file
    ''' name, reads the selections and writes one line per employee and acquisition period. Every
    ''' export step sits under Index = 0, so other indexes run only the checks and the date
    ''' derivation. Errors go to Rotina_Erro, which reports them and resumes at Sair, where the
    ''' file, the progress window and the recordsets are closed.
    ''' </summary>
    Private Sub cmdGerar_Click(ByRef Index As Short)
        On Error GoTo Rotina_Erro

        Dim Arquivo As String = ""
        Dim sArq As String = ""
        Dim Arq As Short
        Dim TotalRegs As Integer
        Dim MarcouFilial As Boolean
        Dim sSQL As String = ""
        Dim Percent As Object = Nothing
        Dim iSequencia As Short = 0
        Dim i As Short
        Dim iEmp As Short

        Dim sCodCargo As String = ""
        Dim sNomeCargo As String = ""
        Dim vDtAdm = Nothing
        Dim vCodSuperv As Integer
        Dim vNomeSuperv As String = ""
        Dim vPeriodoAq = Nothing
        Dim dtPerAquisitivo = Nothing
        Dim dtAux = Nothing
        Dim dDataInicial = Nothing
        Dim dDataFinal = Nothing
        Dim vFimPerAquisitivo = Nothing
        Dim UltimoDiaMes As Short
        Dim sCodStsHist As String = ""
        Dim DtStsHist = Nothing
        Dim DataRetorno = Nothing
        Dim sCaracStsHist As String = ""
        Dim siFim As Short
        Dim Resp As Short


        ' Both competence boxes must hold text; an empty one shows message 130 and receives the
        ' focus.
        If Trim(CStr(CRBiblioteca.GetTextBoxValue(mskCompet))) = "" Then
            oErr.CR_Msg(130, 16, "Crítica")
            mskCompet.SetFocus()
            Exit Sub
        ElseIf Trim(CStr(CRBiblioteca.GetTextBoxValue(mskCompetFinal))) = "" Then
            oErr.CR_Msg(130, 16, "Crítica")
            mskCompetFinal.SetFocus()
            Exit Sub
        End If

        Dim MesInicio As Integer = Val(CRBiblioteca.GetTextBoxValue(mskCompet))
        Dim MesFinal As Integer = Val(CRBiblioteca.GetTextBoxValue(mskCompetFinal))
        ' CR_fExtendCompetencia turns each competence into a date; dDataInicial is the lower bound
        ' of the range.
        dDataInicial = oLib.CR_fExtendCompetencia(CStr(CRBiblioteca.GetTextBoxValue(mskCompet)))
        dDataFinal = oLib.CR_fExtendCompetencia(CStr(CRBiblioteca.GetTextBoxValue(mskCompetFinal)))

        ' vFimPerAquisitivo is the last day of the final competence month, so the range covers
        ' that whole month. For a 30-day month UltimoDiaMes is 30, and the day/month/year string
        ' is built from it before CDate6.
        UltimoDiaMes = oLib.CR_fUltimoDiaMes(CShort(Month(CDate(dDataFinal))), CShort(Year(CDate(dDataFinal))))
        vFimPerAquisitivo = CDate6(Format6(UltimoDiaMes, "0#") & "/" & Format6(Month(CDate(dDataFinal)), "0#") & "/" & Format6(Year(CDate(dDataFinal)), "0#"))

        If Index = 0 Then
            With oCmdDialog
                .DialogTitle = "Gravar Arquivo"
                ' CancelError makes a cancelled dialog raise an error, which ends in Rotina_Erro
                ' and leaves without exporting.
                .CancelError = True

                .InitDir = HSIS.DiretorioTemp
                .FileName = "ExpProgFerias"
                .Filter = "(*.txt)|*.txt|(*.csv)|*.csv"
                ' FilterIndex 2 preselects the csv filter; with either filter the content is
                ' semicolon-separated.
                .FilterIndex = 2
                .Action = 2
                Arquivo = .FileName
            End With

            ' The current drive is set back to HSIS.Drive after the dialog.
            ChDrive(HSIS.Drive)

            ' An empty file name shows message 11 and leaves before the hourglass is set.
            If Arquivo = "" Then
                oErr.CR_Msg(11, 16, "Crítica")
                Exit Sub
            End If
        End If

        ' The pointer is reset to the default at Sair on every path that follows.
        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        'Empresa Selecionada
        iEmp = 0
        ' vEmpresa is rebuilt, 1-based, on each run; with no company selected every item of
        ' lstEmpresa is taken, because SelCount = 0 makes the condition true for all of them.
        ReDim Preserve vEmpresa(iEmp)

        For i = 0 To lstEmpresa.ListCount - 1
            If lstEmpresa.Selected(i) Or lstEmpresa.SelCount = 0 Then
                iEmp = iEmp + 1
                ReDim Preserve vEmpresa(iEmp)
                vEmpresa(iEmp) = Trim(Mid(lstEmpresa.List(i), 1, InStr(lstEmpresa.List(i), "-") - 1))
            End If
        Next i

        'Filial Selecionada
        fSelFilial()
        ' Together with fSelFilial above, these calls refresh the shared arrays from the current
        ' selections before the WHERE clause is built.
        fSelCargo()
        fSelLotacao()
        fSelTpPess()

        'Processa
        If Index = 0 Then
            'Ordem de Geração - 0-Alfabetica 1-Matricula
            Sql = " FROM"
            ' Sql holds only the FROM and WHERE part, so the count query and the row query share
            ' identical filters. The joins keep external matriculations whose person has fis-func,
            ' func and pess rows, excluding candidates and rows whose mteUltSituacao is '3'.
            Sql = Sql & " MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC, PESSOA_PESS"
            Sql = Sql & " WHERE"
            Sql = Sql & " MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
            Sql = Sql & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
            Sql = Sql & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"
            Sql = Sql & " AND MATRICULA_EXTERNA.mteCandidato = 0"
            Sql = Sql & " AND MATRICULA_EXTERNA.mteUltSituacao<>'3'"

            If optRelat(0).Value = True Then
                ' With optRelat(0), only employees whose pffPerAquisitivo lies from dDataInicial
                ' through the last day of the final month are read. CR_FormatData formats the
                ' dates for the database class.
                Sql = Sql & " AND pffPerAquisitivo BETWEEN " & oLib.CR_FormatData(CStr(dDataInicial), HSIS.BDClasse)
                Sql = Sql & " AND " & oLib.CR_FormatData(CStr(vFimPerAquisitivo), HSIS.BDClasse)
            End If

            ' Turns vEmpresa into an IN list on mteCodEmpresa, closed by the parenthesis appended
            ' after the loop.
            For i = 1 To UBound6(vEmpresa, 1)
                If i = 1 Then
                    Sql = Sql & " AND MATRICULA_EXTERNA.mteCodEmpresa In ('" & vEmpresa(i) & "'"
                Else
                    Sql = Sql & ",'" & vEmpresa(i) & "'"
                End If
            Next i

            Sql = Sql & ")"

            'Selecao Filiais
            MarcouFilial = False

            ' Each chosen branch adds a (company AND branch) pair, joined by OR inside one
            ' parenthesised group. MarcouFilial records that the group was opened, so it is closed
            ' exactly once. Without a choice, users with CR_TipoRestricao 2 or more get every
            ' listed branch.
            For i = 0 To lstFilial.ListCount - 1

                If (lstFilial.Selected(i) = True) Or (oModObj.CR_TipoRestricao >= 2 And lstFilial.SelCount = 0) Then

                    If MarcouFilial = False Then
                        MarcouFilial = True
                        Sql = Sql & " AND ("
                    Else
                        Sql = Sql & " OR "
                    End If

                    Sql = Sql & "(MATRICULA_EXTERNA.mteCodEmpresa = '" & Trim(Mid(lstFilial.List(i), 1, InStr(lstFilial.List(i), "-") - 1)) & "'"
                    ' The branch number is read from the item. For '001 - 0002 - Loja' the first
                    ' hyphen is at 5, so Mid starts at 6 and takes 6 characters, ' 0002 ', and Val
                    ' gives 2.
                    Sql = Sql & " AND MATRICULA_EXTERNA.mteNroFilial = " & CStr(Val(Mid(lstFilial.List(i), InStr(lstFilial.List(i), "-") + 1, InStr(lstFilial.List(i), "-") + 1))) & ")"

                End If

            Next i

            If MarcouFilial = True Then
                Sql = Sql & ")"
                MarcouFilial = False
            End If

            'Selecao Lotacao
            If P_EmpLotac = "000" Then

                ' In shared mode a lotação condition is added only when some, but not all, items
                ' are selected. With 3 of 10 selected the IN list holds three codes; with none or
                ' all 10 selected, lotação is not filtered.
                If UBound6(vLotacao, 1) > 0 And UBound6(vLotacao, 1) < lstLotac.ListCount Then

                    For i = 1 To UBound6(vLotacao, 1)
                        If i = 1 Then
                            Sql = Sql & " AND PESSOA_FUNC.pfuCodLotacao In ('" & vLotacao(i) & "'"
                        Else
                            Sql = Sql & ",'" & vLotacao(i) & "'"
                        End If
                    Next i

                    Sql = Sql & ")"
                End If

            Else

                MarcouFilial = False

                ' In per-company mode MarcouFilial is reused for the lotação group, which pairs
                ' each selected item's company with its code.
                For i = 0 To lstLotac.ListCount - 1

                    If lstLotac.Selected(i) = True Then

                        If MarcouFilial = False Then
                            MarcouFilial = True
                            Sql = Sql & " AND ("
                        Else
                            Sql = Sql & " OR "
                        End If

                        Sql = Sql & "(MATRICULA_EXTERNA.mteCodEmpresa = '" & Trim(Mid(lstLotac.List(i), 1, InStr(lstLotac.List(i), "-") - 1)) & "'"
                        ' The code starts two characters after the first hyphen and takes InStr +
                        ' 1 characters. For a three-character company the hyphen is at 5, so Mid
                        ' starts at 7 and takes 6 characters of the padded code, spaces included.
                        Sql = Sql & " AND  PESSOA_FUNC.pfuCodLotacao = '" & Mid(lstLotac.List(i), InStr(lstLotac.List(i), "-") + 2, InStr(lstLotac.List(i), "-") + 1) & "')"

                    End If

                Next i

            End If

            ' Closes whichever group was opened above; in shared mode MarcouFilial is still False
            ' from the branch block.
            If MarcouFilial = True Then
                Sql = Sql & ")"
                MarcouFilial = False
            End If

            'Selecao Cargos
            If P_EmpCargo = "000" Then

                ' Same some-but-not-all rule as for lotação. Here the quotes are placed between
                ' the codes, so the last code is closed by the final "')".
                If UBound6(vCargo, 1) > 0 And UBound6(vCargo, 1) < lstCargo.ListCount Then

                    For i = 1 To UBound6(vCargo, 1)
                        If i = 1 Then
                            Sql = Sql & " AND PESSOA_FIS_FUNC.pffCodCargo In ('" & vCargo(i)
                        Else
                            Sql = Sql & "','" & vCargo(i)
                        End If
                    Next i

                    Sql = Sql & "')"
                End If

            Else

                MarcouFilial = False

                For i = 0 To lstCargo.ListCount - 1

                    If lstCargo.Selected(i) = True Then

                        If MarcouFilial = False Then
                            MarcouFilial = True
                            Sql = Sql & " AND ("
                        Else
                            Sql = Sql & " OR "
                        End If

                        Sql = Sql & "(MATRICULA_EXTERNA.mteCodEmpresa = '" & Trim(Mid(lstCargo.List(i), 1, InStr(lstCargo.List(i), "-") - 1)) & "'"
                        ' The cargo code is the 8 characters after the first " - " of the item,
                        ' trimmed of the padding, and is compared with pffCodCargo.
                        Sql = Sql & " AND PESSOA_FIS_FUNC.pffCodCargo = '" & Trim(Mid(lstCargo.List(i), InStr(lstCargo.List(i), "-") + 2, 8)) & "')"

                    End If

                Next i

            End If

            If MarcouFilial = True Then
                Sql = Sql & ")"
                MarcouFilial = False
            End If

            'Tipo Pessoa
            If UBound6(vTpPess, 1) > 0 And UBound6(vTpPess, 1) < lstTpPess.ListCount Then

                ' Person types follow the same rule whatever the mode flags: a condition is added
                ' only when some, but not all, types are selected.
                For i = 1 To UBound6(vTpPess, 1)
                    If i = 1 Then
                        Sql = Sql & " AND PESSOA_PESS.pesTipoPessoa In ('" & vTpPess(i) & "'"
                    Else
                        Sql = Sql & ",'" & vTpPess(i) & "'"
                    End If
                Next i

                Sql = Sql & ")"
            End If

            ' The count drives the progress bar and stops the run when no employee matches.
            sSQL = "SELECT Count(mteCodPessoa) As Total "
            sSQL = sSQL & Sql

            dset = HSIS.BDConexao.Execute(sSQL)

            ' With zero rows, message 289 is shown and control jumps to Sair before any file is
            ' opened. Otherwise Percent is the progress share per employee: 200 rows give 0.5, so
            ' after 100 rows the bar shows 50.
            If dset.Fields(("Total")).Value = 0 Then
                oErr.CR_Msg(289, 16, "Crítica")
                GoTo Sair
            Else
                Percent = 100 / dset.Fields(("Total")).Value
            End If

            sSQL = "SELECT MATRICULA_EXTERNA.*, pfuDtInicioContrato, pffPerAquisitivo, pfuCodPessoaSuperv, pfuCodLotacao, pffCodCargo"
            sSQL = sSQL & Sql

            ' Both orders group by company and then branch; optOrdem(0) then sorts by name and the
            ' other option by external matriculation, with mteCodPessoa breaking ties.
            If optOrdem(0).Value = True Then
                sSQL = sSQL & " ORDER BY mteCodEmpresa, mteNroFilial, mteNomeExtenso, mteCodPessoa ASC"
            Else
                sSQL = sSQL & " ORDER BY mteCodEmpresa, mteNroFilial, mteNroMatrExterno, mteCodPessoa ASC"
            End If

            ' The count recordset is closed before dset is reused for the employee rows.
            dset.Close()
            dset = Nothing
            dset = HSIS.BDConexao.Execute(sSQL)

            'Abre Arquivo
            Arq = FreeFile6()
            ' Output mode creates the chosen file or overwrites it.
            FileOpen6(Arq, Arquivo, OpenMode.Output)

            'Montagem Cabecalho
            iSequencia = -1

            ' iSequencia was set to -1 just above to mark the file as open, so Sair closes it only
            ' when this point has been reached. The header has 38 fields: 11 employee and period
            ' fields, 8 for each of the three leave slots, then balance, advance and status. Each
            ' data line below must keep the same order.
            sArq = "Empresa;Filial;Matric;Colaborador;CodLotacao;Lotacao;Cargo;DtAdmissao;Supervisor;Inicio PAqs;Fim PAqs"
            sArq = sArq & ";Periodo 1;Inicio Fruição;Fim Fruicao;Retorno;Abono;13º;Pagamento;Fruicao"
            sArq = sArq & ";Periodo 2;Inicio Fruição;Fim Fruicao;Retorno;Abono;13º;Pagamento;Fruicao"
            sArq = sArq & ";Periodo 3;Inicio Fruição;Fim Fruicao;Retorno;Abono;13º;Pagamento;Fruicao;Saldo;Antecipacao;Situacao"

            FilePrintLine6(Arq, sArq)

            'Grava no Arquivo
            With oProgresso
                ' The progress window cannot be interrupted, so the loop runs until dset ends or
                ' an error occurs.
                .CR_iAtivaGlobal = False
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Geração do Arquivo"
                .CR_iTituloProcesso = "Processando..."
            End With

            Do While Not dset.EOF

                ' Pads the company code to three digits, so '7' becomes '007'.
                Empresa = Microsoft.VisualBasic.Right("000" & dset.Fields(("mteCodEmpresa")).Value, 3)
                NroFilial = CShort(dset.Fields(("mteNroFilial")).Value)
                Matricula = CInt(dset.Fields(("mteNroMatrExterno")).Value)
                ' Accents are removed from names through CR_fEliminaAcentos before writing.
                NomeFunc = oLib.CR_fEliminaAcentos(CStr(dset.Fields(("mteNomeExtenso")).Value), True)

                CodLotacao = "" & dset.Fields(("pfuCodLotacao")).Value
                ' The lotação and cargo names are looked up with P_EmpLotac and P_EmpCargo, the
                ' same mode codes that shape the lists.
                NomeLotacao = oLib.CR_fEliminaAcentos(oModObj.CR_fGetNomeLotacao(P_EmpLotac, CodLotacao), True)

                sCodCargo = "" & dset.Fields(("pffCodCargo")).Value
                sNomeCargo = oLib.CR_fEliminaAcentos(oModObj.CR_f76GetNomeCargo(P_EmpCargo, sCodCargo), True)

                ' A null admission date prints as an empty field.
                If IsDBNull(dset.Fields(("pfuDtInicioContrato")).Value) Then
                    vDtAdm = ""
                Else
                    vDtAdm = dset.Fields(("pfuDtInicioContrato")).Value
                End If

                ' The status is read once per employee, for the whole export range from
                ' dDataInicial to vFimPerAquisitivo.
                sCodStsHist = oModObj.CR_f77GetSitPessoa(CInt(dset.Fields(("mteCodPessoa")).Value), CStr(dDataInicial), CStr(vFimPerAquisitivo), sCaracStsHist, DtStsHist, DataRetorno)
                sSituacao = sCodStsHist & "-" & oModObj.CR_fGetDescrCarac("SITUACAO", sCodStsHist)

                ' An employee without pffPerAquisitivo gets no line; only the progress counter
                ' advances.
                If IsDBNull(dset.Fields(("pffPerAquisitivo")).Value) Then
                    vPeriodoAq = ""
                Else

                    vPeriodoAq = dset.Fields(("pffPerAquisitivo")).Value

                    If IsDBNull(dset.Fields(("pfuCodPessoaSuperv")).Value) Then
                        vCodSuperv = 0
                    Else

                        vCodSuperv = CInt(dset.Fields(("pfuCodPessoaSuperv")).Value)

                        ' A negative supervisor code is treated as no supervisor and prints an
                        ' empty field.
                        If vCodSuperv < 0 Then
                            vCodSuperv = 0
                        End If

                    End If

                    dtPerAquisitivo = vPeriodoAq
                    dtAux = vFimPerAquisitivo

                    ' Walks the acquisition periods that start at pffPerAquisitivo while their
                    ' start is on or before vFimPerAquisitivo, writing at most one line per pass.
                    ' With the default one-year periods, a first start exactly two years before
                    ' the range end gives three passes.
                    Do While DateDiff("d", dtPerAquisitivo, dtAux) >= 0

                        ' sLimpaVar must run first, so the empty slots of this period do not show
                        ' the previous period's values.
                        Call sLimpaVar()

                        'Montagem Historico
                        dtIniPAImp = dtPerAquisitivo
                        ' The default end is one day before the next anniversary; the record
                        ' objects below replace it when they return data.
                        dtFimPAImp = DateAdd6("d", -1, DateAdd6("yyyy", 1, dtPerAquisitivo))


                        'Programacao
                        With oProgFer
                            .CodEmpresa = CStr(dset.Fields(("mteCodEmpresa")).Value)
                            .CodPessoa = CInt(dset.Fields(("mteCodPessoa")).Value)
                            .InicPerAquisitivo = CStr(dtPerAquisitivo)

                            ' NroPeriodoGozo 0 and TotalSet False are set before MontaSet; the
                            ' loop then reads records with LeProximo until Retorno is not zero.
                            .NroPeriodoGozo = 0
                            .TotalSet = False
                            .MontaSet()

                            Do While .Retorno = 0

                                dtIniPAImp = .InicPerAquisitivo
                                dtFimPAImp = .FimPerAquisitivo

                                ' Each record fills the slot that matches its NroPeriodoGozo.
                                ' Numbers other than 1, 2 and 3 are ignored, and a later record
                                ' with the same number replaces an earlier one.
                                If .NroPeriodoGozo = 1 Then
                                    Per1 = CStr(.NroPeriodoGozo) & "-" & "Prg"
                                    dtIniFruicao1 = .InicUsofruicao
                                    dtFimFruicao1 = .FimUsofruicao
                                    dtRetorno1 = .DataRetorno

                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    Abono1 = CStr(IIf(.AbonoPecuniario = 1, "Sim", "Nao"))
                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    D13S1 = CStr(IIf(.Adto13Salario = 1, "Sim", "Nao"))
                                    dtPagto1 = .DataPagamento
                                    Fruicao1 = CStr(.DiasGozados)

                                ElseIf .NroPeriodoGozo = 2 Then
                                    Per2 = CStr(.NroPeriodoGozo) & "-" & "Prg"
                                    dtIniFruicao2 = .InicUsofruicao
                                    dtFimFruicao2 = .FimUsofruicao
                                    dtRetorno2 = .DataRetorno

                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    Abono2 = CStr(IIf(.AbonoPecuniario = 1, "Sim", "Nao"))
                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    D13S2 = CStr(IIf(.Adto13Salario = 1, "Sim", "Nao"))
                                    dtPagto2 = .DataPagamento
                                    Fruicao2 = CStr(.DiasGozados)

                                ElseIf .NroPeriodoGozo = 3 Then
                                    Per3 = CStr(.NroPeriodoGozo) & "-" & "Prg"
                                    dtIniFruicao3 = .InicUsofruicao
                                    dtFimFruicao3 = .FimUsofruicao
                                    dtRetorno3 = .DataRetorno

                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    Abono3 = CStr(IIf(.AbonoPecuniario = 1, "Sim", "Nao"))
                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    D13S3 = CStr(IIf(.Adto13Salario = 1, "Sim", "Nao"))
                                    dtPagto3 = .DataPagamento
                                    Fruicao3 = CStr(.DiasGozados)

                                End If

                                .LeProximo()

                            Loop

                        End With

                        'Gozadas
                        With oHstFG
                            ' Taken leave is read after the programming, so a slot present in both
                            ' ends up with the -OK values.
                            .CodPessoa = CInt(dset.Fields(("mteCodPessoa")).Value)
                            .InicPerAquisitivo = CStr(dtPerAquisitivo)
                            .TotalSet = True
                            .MontaSet()

                            Do While .Retorno = 0

                                dtIniPAImp = .InicPerAquisitivo
                                dtFimPAImp = .FimPerAquisitivo

                                If .NroPeriodoGozo = 1 Then
                                    Per1 = CStr(.NroPeriodoGozo) & "-" & "OK"
                                    dtIniFruicao1 = .InicUsofruicao
                                    dtFimFruicao1 = .FimUsofruicao
                                    dtRetorno1 = .DataRetorno

                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    Abono1 = CStr(IIf(.AbonoPecuniario = 1, "Sim", "Nao"))
                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    D13S1 = CStr(IIf(.Adto13Salario = 1, "Sim", "Nao"))
                                    dtPagto1 = .DataPagamento
                                    Fruicao1 = CStr(.DiasGozados)

                                ElseIf .NroPeriodoGozo = 2 Then
                                    Per2 = CStr(.NroPeriodoGozo) & "-" & "OK"
                                    dtIniFruicao2 = .InicUsofruicao
                                    dtFimFruicao2 = .FimUsofruicao
                                    dtRetorno2 = .DataRetorno

                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    Abono2 = CStr(IIf(.AbonoPecuniario = 1, "Sim", "Nao"))
                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    D13S2 = CStr(IIf(.Adto13Salario = 1, "Sim", "Nao"))
                                    dtPagto2 = .DataPagamento
                                    Fruicao2 = CStr(.DiasGozados)

                                ElseIf .NroPeriodoGozo = 3 Then
                                    Per3 = CStr(.NroPeriodoGozo) & "-" & "OK"
                                    dtIniFruicao3 = .InicUsofruicao
                                    dtFimFruicao3 = .FimUsofruicao
                                    dtRetorno3 = .DataRetorno

                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    Abono3 = CStr(IIf(.AbonoPecuniario = 1, "Sim", "Nao"))
                                    'UPGRADE_WARNING: Membro de substituição não-controladas adicionado a um valor de tipo numérico. Clique aqui para obter mais informações: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="10D00D72-F551-456D-8BE8-81A926F69FA4"'
                                    D13S3 = CStr(IIf(.Adto13Salario = 1, "Sim", "Nao"))
                                    dtPagto3 = .DataPagamento
                                    Fruicao3 = CStr(.DiasGozados)

                                End If

                                .LeProximo()

                            Loop

                        End With

                        'Saldo
                        With oHstFA
                            .CodPessoa = CInt(dset.Fields(("mteCodPessoa")).Value)
                            .InicPerAquisitivo = dtPerAquisitivo
                            ' MontaSetEspecif reads the balance for this period, and only the
                            ' first record returned is used.
                            .MontaSetEspecif()

                            If .Retorno = 0 Then
                                dtIniPAImp = .InicPerAquisitivo
                                dtFimPAImp = .FimPerAquisitivo

                                Saldo = .DiasSaldo
                                Antecipacao = .DiasAntecipacao

                                .LeProximo()
                            End If

                        End With

                        ' The next start is the day after dtFimPAImp. That is the last end
                        ' returned by a record object, or the default end, so the records decide
                        ' the stepping.
                        dtPerAquisitivo = DateAdd("d", 1, dtFimPAImp)

                        'Montagem Linha
                        sArq = Empresa & ";"
                        sArq = sArq & NroFilial & ";"
                        sArq = sArq & Matricula & ";"
                        sArq = sArq & NomeFunc & ";"
                        sArq = sArq & CodLotacao & ";"
                        sArq = sArq & NomeLotacao & ";"
                        sArq = sArq & sNomeCargo & ";"
                        sArq = sArq & vDtAdm & ";"

                        ' The supervisor name is looked up again on every period pass of the same
                        ' employee.
                        If vCodSuperv = 0 Then
                            sArq = sArq & ";"
                        Else

                            vNomeSuperv = oModObj.CR_fGetNomePessoa(vCodSuperv)
                            sArq = sArq & vNomeSuperv & ";"

                        End If

                        sArq = sArq & dtIniPAImp & ";"
                        sArq = sArq & dtFimPAImp & ";"

                        sArq = sArq & Per1 & ";"
                        sArq = sArq & dtIniFruicao1 & ";"
                        sArq = sArq & dtFimFruicao1 & ";"
                        sArq = sArq & dtRetorno1 & ";"
                        sArq = sArq & Abono1 & ";"
                        sArq = sArq & D13S1 & ";"
                        sArq = sArq & dtPagto1 & ";"
                        sArq = sArq & Fruicao1 & ";"

                        sArq = sArq & Per2 & ";"
                        sArq = sArq & dtIniFruicao2 & ";"
                        sArq = sArq & dtFimFruicao2 & ";"
                        sArq = sArq & dtRetorno2 & ";"
                        sArq = sArq & Abono2 & ";"
                        sArq = sArq & D13S2 & ";"
                        sArq = sArq & dtPagto2 & ";"
                        sArq = sArq & Fruicao2 & ";"

                        sArq = sArq & Per3 & ";"
                        sArq = sArq & dtIniFruicao3 & ";"
                        sArq = sArq & dtFimFruicao3 & ";"
                        sArq = sArq & dtRetorno3 & ";"
                        sArq = sArq & Abono3 & ";"
                        sArq = sArq & D13S3 & ";"
                        sArq = sArq & dtPagto3 & ";"
                        sArq = sArq & Fruicao3 & ";"

                        sArq = sArq & Saldo & ";"
                        sArq = sArq & Antecipacao & ";"
                        sArq = sArq & sSituacao

                        siFim = 0

                        ' With optRelat(1), a line is kept only when at least one of the three
                        ' fruição starts lies between dDataInicial and vFimPerAquisitivo. Dates
                        ' are compared as yyyy/mm/dd text, whose order matches date order, so a
                        ' period with no dated slot is skipped.
                        If optRelat(1).Value = True Then

                            If IsDate6(dtIniFruicao1) = True Then
                                If Format6(dtIniFruicao1, "yyyy/mm/dd") >= Format6(dDataInicial, "yyyy/mm/dd") And Format6(dtIniFruicao1, "yyyy/mm/dd") <= Format6(vFimPerAquisitivo, "yyyy/mm/dd") Then
                                    siFim = 1
                                End If
                            End If


                            If IsDate6(dtIniFruicao2) = True Then
                                If Format6(dtIniFruicao2, "yyyy/mm/dd") >= Format6(dDataInicial, "yyyy/mm/dd") And Format6(dtIniFruicao2, "yyyy/mm/dd") <= Format6(vFimPerAquisitivo, "yyyy/mm/dd") Then
                                    siFim = 1
                                End If
                            End If

                            If IsDate6(dtIniFruicao3) = True Then
                                If Format6(dtIniFruicao3, "yyyy/mm/dd") >= Format6(dDataInicial, "yyyy/mm/dd") And Format6(dtIniFruicao3, "yyyy/mm/dd") <= Format6(vFimPerAquisitivo, "yyyy/mm/dd") Then
                                    siFim = 1
                                End If
                            End If

                            If siFim = 0 Then
                                ' Skips the write but still moves on to the next period.
                                GoTo proximo
                            End If

                        End If


                        'Grava Dados
                        FilePrintLine6(Arq, sArq)

proximo:

                    Loop

                End If

                ' Counted per employee, including employees with no line, so the bar reaches 100
                ' at the last row.
                TotalRegs = TotalRegs + 1

                oProgresso.CR_SetProgresso("Exportação Programação de Férias...", CShort(TotalRegs * Percent))

                dset.MoveNext()

            Loop

        End If

Sair:

        ' Index 0 is the only path that opens anything, so the cleanup is limited to it.
        If Index = 0 Then
            ' iSequencia stays 0 when control arrives before the file was opened, as in the
            ' zero-count case, so no close is attempted.
            If iSequencia = -1 Then
                FileClose6(Arq)
            End If

            oProgresso.CR_Termina()

            If Not dset Is Nothing Then dset.Close()
            dset = Nothing

            If Not dsetaux Is Nothing Then dsetaux.Close()
            dsetaux = Nothing

        End If

        VisualBasic6_Support.Screen6.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Rotina_Erro:
        ' Error 32755 is passed over without a message; every error then resumes at Sair.
        If Err.Number <> 32755 Then
            Resp = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        End If

        Resume Sair
        Resume

    End Sub

    ''' <summary>
    ''' Selecting every cargo removes the cargo condition in shared mode, because the selected count
    ''' equals ListCount; in per-company mode every pair is written instead.
    ''' </summary>
    Private Sub cmdSelCrgTodos_Click() Handles cmdSelCrgTodos.Click
        Dim i As Short
        lstCargo.Visible = False
        For i = 0 To lstCargo.ListCount - 1
            lstCargo.Selected(i) = True
        Next
        lstCargo.Visible = True
    End Sub

    ''' <summary>
    ''' Selecting every company gives the same export as selecting none, because both include each
    ''' listed company.
    ''' </summary>
    Private Sub cmdSelEmpTodos_Click() Handles cmdSelEmpTodos.Click
        Dim i As Short
        lstEmpresa.Visible = False
        For i = 0 To lstEmpresa.ListCount - 1
            lstEmpresa.Selected(i) = True
        Next
        lstEmpresa.Visible = True
    End Sub

    ''' <summary>
    ''' With every branch selected, one OR pair per listed branch goes into the branch condition.
    ''' </summary>
    Private Sub cmdSelFilTodos_Click() Handles cmdSelFilTodos.Click
        Dim i As Short
        lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = True
        Next
        lstFilial.Visible = True
    End Sub


    ''' <summary>
    ''' Has the same effect on the lotação condition that cmdSelCrgTodos_Click has on the cargo
    ''' condition.
    ''' </summary>
    Private Sub cmdSelLotacTodos_Click() Handles cmdSelLotacTodos.Click
        Dim i As Short
        lstLotac.Visible = False
        For i = 0 To lstLotac.ListCount - 1
            lstLotac.Selected(i) = True
        Next
        lstLotac.Visible = True
    End Sub

    ''' <summary>
    ''' With every type selected, person type is not filtered, because UBound6 then equals
    ''' ListCount.
    ''' </summary>
    Private Sub cmdSelTpPess_Click() Handles cmdSelTpPess.Click
        Dim i As Short
        For i = 0 To lstTpPess.ListCount - 1
            lstTpPess.Selected(i) = True
        Next
    End Sub

    ''' <summary>
    ''' SAI unloads the form. IMPRIME calls cmdGerar_Click with Index 1, which runs only the
    ''' competence checks and the date derivation, since every export step requires Index 0.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado
        On Error Resume Next

        Select Case Button.Key
            Case "SAI"
                Unload6(Me)
            Case "IMPRIME"
                cmdGerar_Click(1)
        End Select

    End Sub

    ''' <summary>
    ''' Wires the connection into the three record objects before anything can use them, then loads
    ''' the person types and the companies. The branch, lotação and cargo lists come last because
    ''' they read the lstEmpresa selection. The second tab of SSTab1 is hidden.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        CR_s76CenterForm(Me)

        SSTab1.TabVisible(1) = False

        Me.Icon = FMDI.Icon
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000000")

        oHstFA.BD = HSIS.BDConexao
        oHstFA.TipoBanco = HSIS.BDClasse

        oHstFG.BD = HSIS.BDConexao
        oHstFG.TipoBanco = HSIS.BDClasse

        SetaConexao(oProgFer.BD)
        oProgFer.TipoBanco = HSIS.BDClasse

        Call sListaTpPess()

        lstEmpresa.Clear()
        Call CR_sCarregaEmpresasLstBox(lstEmpresa, HSIS.UsrNome, HSIS.UsrNivel, HSIS.CodEmpresa)

        Call sListaFilial()
        Call sListaLotacao()
        Call sListaCargo()

        ' I_ProcGeracaoAtivo is decremented in Form_Unload, so the two changes must stay paired.
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo + 1
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        I_ProcGeracaoAtivo = I_ProcGeracaoAtivo - 1
    End Sub

    ''' <summary>
    ''' Only marks that the companies may have changed; the reload waits until the next tab change
    ''' in SSTab1_Click.
    ''' </summary>
    Private Sub lstEmpresa_Click() Handles lstEmpresa.Click
        iSelEmpresa = 1
    End Sub

    Private Sub mskCompet_GotFocus() Handles mskCompet.GotFocus
        ' The mask is applied when the box gets focus: four digits, a literal slash and two
        ' digits, the competence text read by cmdGerar_Click.
        mskCompet.Mask = "####\/##"
    End Sub

    Private Sub mskCompetFinal_GotFocus() Handles mskCompetFinal.GotFocus
        mskCompetFinal.Mask = "####\/##"
    End Sub

    ''' <summary>
    ''' Reloads the company-dependent lists on the first tab change after a company click: branches
    ''' always, cargos and lotações only in per-company mode, because in "000" mode they list a
    ''' single fixed company. Reloading clears their selections. The flag is then cleared, so later
    ''' tab changes keep the current lists.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click

        If iSelEmpresa = 1 Then
            Call sListaFilial()

            If P_EmpCargo <> "000" Then
                sListaCargo()
            End If

            If P_EmpLotac <> "000" Then
                Call sListaLotacao()
            End If

            iSelEmpresa = 0
        End If

    End Sub

End Class
