Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VBLibrary

Partial Friend Class f77FolhaPagResumo
	Inherits VBLibrary.VB6Form
	'---------------------------------------------------------------------------------------------
	'VARIAVEIS GLOBAIS
	'---------------------------------------------------------------------------------------------
	Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios 'Relatorio
	Private oFolRes As New o76FolhaResumo
	Private sCodEmpresaAtu As String = "" 'Codigo da Empresa Corrente
	Private sCodEmpresaAnt As String = "" 'Codigo da Empresa Anterior
	Private sCodLotacaoAtu As String = "" 'Codigo da Lotacao Corrente
	Private sCodLotacaoAnt As String = "" 'Codigo da Lotacao Anterior
	Private lCodPessoaAnt As Integer = 0 'Codigo da Pessoa
	''' <summary>
	''' Each array has 5001 slots, 0 through 5000.
	''' </summary>
	Private vtLot(5000) As TD_Proventos
	Private vtFil(5000) As TD_Proventos
	Private vtEmp(5000) As TD_Proventos

    Private Sql As String = ""
    Private EmpSel As String = ""
	'---------------------------------------------------------------------------------------------

    Private lsDtCompet As String = ""

    'Required by the Windows Form Designer

    Private Sub sListaFilial()
        On Error GoTo Trata_Erro_Renamed

        'Lista Filiais
        Dim i, t As Short
        Dim iRetorno As Short

        EmpSel = ""
        For i = 0 To lstEmpresa.ListCount - 1
            ' When the restriction type is 2 or more, every listed company is taken, whether or
            ' not the user ticked it.
            If lstEmpresa.Selected(i) Or oModObj.CR_TipoRestricao >= 2 Then
                ' Setting ListIndex makes lstEmpresa.Text return this item's text, so the list's
                ' current item moves as a side effect.
                lstEmpresa.ListIndex = i
                ' The code is the trimmed text before the first hyphen, with single quotes doubled
                ' so it can sit inside a quoted SQL literal. Each item must contain a hyphen;
                ' without one, Left gets length -1 and raises an error that goes to the handler.
                EmpSel = EmpSel & "'" & VB.Replace(VB.Trim(VB.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"

            End If
        Next i

        ' With no company taken, the branch list is left as it was and the user is sent back to
        ' the first tab.
        If EmpSel = "" Then
            iRetorno = oErr.CR_Msg(816, 16, "Crítica")
            Me.SSTab1.Tab = 0
            Exit Sub
        Else
            ' Drops the trailing comma, so "'01','02'," becomes "'01','02'".
            EmpSel = VB.Left(EmpSel, VB6Methods.Len6(EmpSel) - 1)
            'Chama Empresas

            Me.lstFilial.Clear()
            Sql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
            ' Only a user with level above 0 and a restriction above 1 is limited to the branches
            ' linked to their profiles. Everyone else sees every enabled branch of the chosen
            ' companies.
            If CR77LibLogin.HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao > 1 Then
                'Se tem restricao de perfil
                Sql = Sql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
                Sql = Sql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
                Sql = Sql & " AND F.filNroFilial = PF.NroFilial"
                Sql = Sql & " AND F.filCodEmpresa  in (" & EmpSel & ")"
                ' A flag of 0 or Null counts as enabled; any other value hides the branch.
                Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "

                Sql = Sql & " AND PF.CodPerfil IN "
                Sql = Sql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
                ' The user name is upper-cased and its quotes doubled to match CodUsuario.
                Sql = Sql & " WHERE UP.CodUsuario='" & VB.UCase(VB.Replace(CR77LibLogin.HSIS.UsrNome, "'", "''")) & "')"
            Else

                Sql = Sql & " FROM FILIAL F"
                Sql = Sql & " WHERE F.filCodEmpresa  in (" & EmpSel & ")"
                Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            End If
            Sql = Sql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"
            dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
            Do While Not dsetaux.EOF
                ' The branch number is left-padded to four digits, so branch 7 shows as "0007".
                ' Item text is "company - branch - name".
                Me.lstFilial.AddItem(dsetaux.Fields("FilCodEmpresa").Value & " - " & VB.Right(("0000" & dsetaux.Fields("FilNroFilial").Value), 4) & " - " & dsetaux.Fields("filNomeFilial").Value)
                dsetaux.MoveNext()
            Loop
        End If
Trata_Erro:
        ' The normal path also falls through this label, so the recordset is closed on success and
        ' on error.
        If dsetaux Is Nothing = False Then dsetaux.Close()
        dsetaux = Nothing
        Exit Sub
Trata_Erro_Renamed:
        ' A result of 5 resumes at the statement after the one that failed. Any other result goes
        ' to the cleanup label and leaves.
        t = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        If t = 5 Then
            Resume Next
        End If
        Resume Trata_Erro
    End Sub

    ''' <summary>
    ''' pHab 0 lists only enabled groups; any other value also lists disabled ones. pHab is only
    ''' read.
    ''' </summary>
    Public Sub sListaGPS(ByRef pHab As Short)
        On Error GoTo Trata_Erro_Renamed

        'Chama GPS
        Dim i, t As Short

        ' Unlike the branch list, only ticked companies count here. With none ticked, message 816
        ' is shown, the first tab is brought up and the list is left as it was.
        EmpSel = ""
        For i = 0 To lstEmpresa.ListCount - 1
            If lstEmpresa.Selected(i) Then
                lstEmpresa.ListIndex = i
                EmpSel = EmpSel & "'" & VB.Replace(VB.Trim(VB.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"
            End If
        Next i
        If EmpSel = "" Then
            t = oErr.CR_Msg(816, vbCritical, "Crítica")
            Me.SSTab1.Tab = 0
            Exit Sub
        End If
        EmpSel = VB.Left(EmpSel, VB6Methods.Len6(EmpSel) - 1)

        lstGPS.Clear()
        Sql = "Select * from GPRS "

        If pHab = 0 Then
            'Lista Apenas os Habilitados
            Sql = Sql & " Where (grpHabilitado = 0 or grpHabilitado is Null)"
            Sql = Sql & " AND grpCodEmpresa  in (" & EmpSel & ")"
        Else
            'Lista os Habilitados e os Desmarcados
            Sql = Sql & " Where grpCodEmpresa  in (" & EmpSel & ")"
        End If

        Sql = Sql & " Order by grpCodEmpresa, grpCodGRPS ASC"
        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        Do While Not dsetaux.EOF
            ' Items read "company-code - name", with no spaces around the first hyphen.
            Me.lstGPS.AddItem(dsetaux.Fields("GrpCodEmpresa").Value & "-" & dsetaux.Fields("GrpCodGRPS").Value & " - " & dsetaux.Fields("grpDenominacao").Value)
            dsetaux.MoveNext()
        Loop

Trata_Erro:
        If dsetaux Is Nothing = False Then dsetaux.Close()
        dsetaux = Nothing
        Exit Sub
Trata_Erro_Renamed:
        t = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega GPS")
        If t = 5 Then
            Resume Next
        End If
        Resume Trata_Erro

    End Sub

    ''' <summary>
    ''' Slot 0 is left empty and ticked codes fill slots 1 to n, so UBound equals the number ticked.
    ''' UBound 0 means nothing was ticked. The function sets no return value.
    ''' </summary>
    Private Function fSelTpPess()

        Dim iL As Short
        Dim iC As Short

        iC = 0
        'UPGRADE_WARNING: Lower bound of array vTpPess was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
        ReDim Preserve vTpPess(iC)
        ' With nothing ticked, the array shrinks to slot 0 alone and keeps whatever slot 0 held.
        If lstTpPess.SelCount > 0 Then
            For iL = 0 To lstTpPess.ListCount - 1
                If lstTpPess.Selected(iL) Then
                    iC = iC + 1
                    'UPGRADE_WARNING: Lower bound of array vTpPess was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
                    ReDim Preserve vTpPess(iC)
                    vTpPess(iC) = VB.Trim(VB.Mid(lstTpPess.List(iL), 1, InStr(lstTpPess.List(iL), "-") - 1))
                End If
            Next iL
        End If

    End Function
    Private Function fSelLotacao()

        Dim iL As Short
        Dim iC As Short

        iC = 0
        'UPGRADE_WARNING: Lower bound of array vLotacao was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
        ReDim Preserve vLotacao(iC)
        If lstLotac.SelCount > 0 Then
            For iL = 0 To lstLotac.ListCount - 1
                If lstLotac.Selected(iL) Then
                    iC = iC + 1
                    'UPGRADE_WARNING: Lower bound of array vLotacao was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
                    ReDim Preserve vLotacao(iC)
                    vLotacao(iC) = VB.Trim(VB.Mid(lstLotac.List(iL), 1, InStr(lstLotac.List(iL), "-") - 1))
                End If
            Next iL
        End If

    End Function
    Private Function fSelCargo()

        Dim iL As Short
        Dim iC As Short

        iC = 0
        'UPGRADE_WARNING: Lower bound of array vCargo was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
        ReDim Preserve vCargo(iC)
        If lstCargo.SelCount > 0 Then
            For iL = 0 To lstCargo.ListCount - 1
                If lstCargo.Selected(iL) Then
                    iC = iC + 1
                    'UPGRADE_WARNING: Lower bound of array vCargo was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
                    ReDim Preserve vCargo(iC)
                    vCargo(iC) = VB.Trim(VB.Mid(lstCargo.List(iL), 1, InStr(lstCargo.List(iL), "-") - 1))
                End If
            Next iL
        End If

    End Function
    ''' <summary>
    ''' Same layout as the other selectors: slot 0 empty, entries from slot 1.
    ''' </summary>
    Private Function fSelFilial()

        Dim iL As Short
        Dim iC As Short

        iC = 0
        'UPGRADE_WARNING: Lower bound of array vFilial was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
        ReDim Preserve vFilial(iC)
        If lstFilial.SelCount > 0 Then
            For iL = 0 To lstFilial.ListCount - 1
                If lstFilial.Selected(iL) Then
                    iC = iC + 1
                    'UPGRADE_WARNING: Lower bound of array vFilial was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
                    ReDim Preserve vFilial(iC)
                    ' Unlike the other selectors, the text before the first hyphen is not trimmed
                    ' before it is stored in a Short.
                    vFilial(iC) = VB.Mid(lstFilial.List(iL), 1, InStr(lstFilial.List(iL), "-") - 1)
                End If
            Next iL
        ElseIf oModObj.CR_TipoRestricao >= 2 Then
            For iL = 0 To lstFilial.ListCount - 1
                iC = iC + 1
                'UPGRADE_WARNING: Lower bound of array vFilial was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
                ReDim Preserve vFilial(iC)
                vFilial(iC) = VB.Mid(lstFilial.List(iL), 1, InStr(lstFilial.List(iL), "-") - 1)
            Next iL
        End If

    End Function

    Public Function fSelGPS()

        Dim iL As Short
        Dim iC As Short

        iC = 0
        'UPGRADE_WARNING: Lower bound of array vGPS was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
        ReDim Preserve vGPS(iC)
        If lstGPS.SelCount > 0 Then
            For iL = 0 To lstGPS.ListCount - 1
                If lstGPS.Selected(iL) Then
                    iC = iC + 1
                    'UPGRADE_WARNING: Lower bound of array vGPS was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
                    ReDim Preserve vGPS(iC)
                    vGPS(iC) = VB.Trim(VB.Mid(lstGPS.List(iL), 1, InStr(lstGPS.List(iL), "-") - 1))
                End If
            Next iL
        End If
    End Function
    Public Function fSelTime()

        Dim iL As Short
        Dim iC As Short

        iC = 0
        'UPGRADE_WARNING: Lower bound of array vTime was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
        ReDim Preserve vTime(iC)
        If lstTime.SelCount > 0 Then
            For iL = 0 To lstTime.ListCount - 1
                If lstTime.Selected(iL) Then
                    iC = iC + 1
                    'UPGRADE_WARNING: Lower bound of array vTime was changed from 1 to 0. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="0F1C9BE1-AF68-476D-92AD-C75CB1474E2F"'
                    ReDim Preserve vTime(iC)
                    vTime(iC) = VB.Trim(VB.Mid(lstTime.List(iL), 1, InStr(lstTime.List(iL), "-") - 1))
                End If
            Next iL
        End If
    End Function

    Private Sub txeCompet2_Change() Handles txeCompet2.Change
        'Limpa grid se apagar a competencia
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet2) = "" Then
            With Me.grCot
                ' Cutting to one row discards the old contents. The grid is then regrown to empty
                ' rows sized to its height; a height of 2300 gives 10 rows.
                .Rows = 1
                .Rows = (.Height / 230)
            End With
        End If

        'Verifica situação
        If VB6Methods.Len6(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet2)) = 6 Then
            ' A True result is treated as an invalid month. The user gets message 535 and is sent
            ' to tab 6.
            If oLib.CR_fValidaCompetencia(CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet2)) Then
                oErr.CR_Msg(535, 16, "Crítica")
                Me.SSTab1.Tab = 6
                Me.txeCompet2.SetFocus()
                Exit Sub
            End If
            If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet2) <> "" Then
                ' Option Strict Off converts the text implicitly, so "202403" becomes 202403.
                llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet2)
                lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet2)
            Else
                llCompetencia = 0
                lsDtCompet = ""
            End If
            'Busca Folhas
            Me.cmdBuscaFolhas_Click()
        End If
    End Sub

    ''' <summary>
    ''' This keeps both fields in step even for an entry shorter than six characters, and resets
    ''' them to 0 and "" when the box is empty.
    ''' </summary>
    Private Sub txeCompet2_LostFocus() Handles txeCompet2.LostFocus
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet2) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet2)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeCompet2)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If
    End Sub

    Private Sub txeCompet_GotFocus() Handles txeCompet2.GotFocus
        ' Four digits, a literal slash, then two digits.
        Me.txeCompet2.Mask = "####\/##"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_000, opEstrLot_001})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001, cmdPLst_002})
        ChkHabilitado = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {ChkHabilitado_002, ChkHabilitado_001, ChkHabilitado_000})
        opRes = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRes_003, opRes_000, opRes_001, opRes_002, opRes_004})
        opOrdEm = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opOrdEm_001, opOrdEm_000})
        MyBase.ObjectIsInitializing = False
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
