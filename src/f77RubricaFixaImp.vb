' Builds and prints a report of fixed-composition rubricas, filtered either by chosen rubricas and
' companies or by chosen collaborators. On load, the form fills the rubrica and company lists and
' sets up the CRMATR1 selector, whose answers become lines in lstColab. sImprime reads every list,
' check box and date box on the form. It then writes a bracketed selection formula for Report1 and
' runs it. Which report file and filter shape are used depends only on the active tab: tab 2 means
' individual collaborators, any other tab means rubricas and companies. SSTab1_Click requires
' exactly one company before tab 2 can be used, and that company scopes the collaborator search.
Option Strict Off
Option Explicit On

#Region "Importações"

Imports CRDater80.CRBiblioteca
Imports CRErro80.CRGerenciadorDeErros
Imports CRLib80
Imports CRLib80.Biblioteca
Imports CRPLst80.CRListBox
Imports CRSelMat80
Imports CRSql80.CRExecutaSQL
Imports CRToolBar80.CRTBAR
Imports VBLibrary
Imports VBLibrary.VB6Methods
Imports VBLibrary.Events
Imports VBLibrary.VBRUN

#End Region

Partial Friend Class f77RubricaFixaImp

    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Recreated in Form_Load and reused for every print; sImprime clears its subreports before
    ''' each run.
    ''' </summary>
    Dim Report1 As New CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' These three arrays are refilled on each print and used from index 1 upward; slot 0 is never
    ''' read, and the count of filled slots is kept in a local counter.
    ''' </summary>
    Private vtRubricas() As Short
    Private vtEmpresas() As String
    Private vtCodPessoa() As Integer

    ''' <summary>
    ''' Items are added to the list passed in, in the form "code - name", and sImprime later parses
    ''' that exact shape to recover the code.
    ''' </summary>
    Private Sub sCarregaRubricas(ByRef pLstRubricas As VB6CheckedListBox)

        On Error GoTo L1

        Dim vSql As String
        Dim vRs As ADODB.Recordset = Nothing
        Dim vCmd As New ADODB.Command

        vSql = "SELECT * FROM RUBRICA"

        'Limpa Controle
        lstRubricas.Clear()

        'Condição de Pesquisa
        vSql = vSql & " WHERE rubCodEmpresa = ? AND rubComposicao = 'F'"

        'Ordem de Classificação:
        vSql = vSql & " ORDER BY rubCodigoRubrica ASC"

        vCmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        vCmd.CommandText = vSql
        ' The single "?" is bound to CR77Lib.P_EmpRubrica, so only rubricas of that company with
        ' composition 'F' are listed, ordered by code.
        vCmd.Parameters.Append(vCmd.CreateParameter("rubCodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CR77Lib.P_EmpRubrica))

        vRs = vCmd.Execute()

        If Not vRs.EOF Then
            While Not vRs.EOF

                'Codigo
                pLstRubricas.AddItem(vRs.Fields("rubCodigoRubrica").Value & " - " & vRs.Fields("rubDenominacao").Value, -1)

                vRs.MoveNext()
                ' Lets the form process pending messages between rows while a long result loads.
                DoEvents6()
            End While
        End If

L0:
        CR77Lib.CR_ReleaseObject(vRs)
        vRs = Nothing
        Exit Sub

L1:
        ' After the error is shown, control resumes at L0 so the recordset is still released.
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Carga Rubricas Fixas", 0)
        Resume L0

    End Sub

    ''' <summary>
    ''' Validates the form and stops at the first failed check, moving focus or the tab to the
    ''' offending input. It then collects the selections into the module arrays, builds the
    ''' selection formula and runs the report.
    ''' </summary>
    Private Sub sImprime()
        On Error GoTo L1

        Dim vCont As Short
        Dim vInd As Short
        Dim vSit As Short
        Dim vSit1 As Short
        Dim vSit2 As Short
        Dim vSit3 As Short
        Dim vSit4 As Short
        Dim vSit5 As Short
        Dim vEmpresa As Short
        Dim vSql As String

        Dim vDtIniVig As Object
        Dim vDtFimVig As Object

        vSql = ""

        'Critica Rubricas
        If SSTab1.Tab <> 2 Then
            If lstRubricas.SelCount = 0 Then

                MsgBox6("Selecione pelo menos uma rubrica!", MsgBoxStyle.Information, "Crítica")
                SSTab1.Tab = 0
                Exit Sub

            End If
        End If

        'Critica Empresas
        If SSTab1.Tab <> 2 Then
            If lstEmpresa.SelCount = 0 Then

                MsgBox6("Selecione pelo menos uma empresa!", MsgBoxStyle.Information, "Crítica")
                SSTab1.Tab = 1
                Exit Sub

            End If
        End If

        ' On the collaborator tab, the rubrica and company checks above are skipped; only a
        ' collaborator selection is required.
        If SSTab1.Tab = 2 Then
            If lstColab.SelCount = 0 Then

                MsgBox6("Selecione pelo menos um colaborador!", MsgBoxStyle.Information, "Crítica")
                SSTab1.Tab = 2
                Exit Sub

            Else
                ReDim Preserve vtCodPessoa(0)
                vCont = 0
                For vSit5 = 0 To lstColab.ListCount - 1

                    If lstColab.Selected(vSit5) = True Then

                        vCont = vCont + 1
                        ReDim Preserve vtCodPessoa(vCont)

                        ' The code is taken from the last 10 characters of the line, which
                        ' CRMATR1_Resposta puts after 200 spaces. Val ignores the leading blanks.
                        ' With two of five lines selected, vCont ends at 2 and slots 1 and 2 hold
                        ' the codes.
                        vtCodPessoa(vCont) = CInt(Val(Strings.Right(lstColab.List(vSit5), 10)))

                    End If

                Next vSit5
            End If
        End If

        'Critica de Datas
        If CRBiblioteca.GetTextBoxValue(txeDtIniVig) <> "" Then

            If IsDate6(txeDtIniVig.FormattedText) = False Then
                Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                txeDtIniVig.SetFocus()
                Exit Sub
            End If

            vDtIniVig = txeDtIniVig.FormattedText

        Else
            vDtIniVig = ""
        End If

        If CRBiblioteca.GetTextBoxValue(txeDtFimVig) <> "" Then

            If IsDate6(txeDtFimVig.FormattedText) = False Then
                Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
                txeDtFimVig.SetFocus()
                Exit Sub
            End If

            vDtFimVig = txeDtFimVig.FormattedText

        Else
            vDtFimVig = ""
        End If

        ' Dates must come as a pair. Together with the IsDate6 checks above, this means that when
        ' vDtIniVig holds a date further down, vDtFimVig holds one too.
        If CRBiblioteca.GetTextBoxValue(txeDtIniVig) <> "" And CRBiblioteca.GetTextBoxValue(txeDtFimVig) = "" Then

            Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txeDtFimVig.SetFocus()
            Exit Sub

        End If

        If CRBiblioteca.GetTextBoxValue(txeDtIniVig) = "" And CRBiblioteca.GetTextBoxValue(txeDtFimVig) <> "" Then

            Call CR77Lib.oErr.CR_Msg(22, 16, "Crítica")
            txeDtIniVig.SetFocus()
            Exit Sub

        End If


        ' The two click handlers below keep these check boxes mutually exclusive. At most one
        ' enabled-state filter is added, and with neither box checked no enabled-state filter is
        ' added.
        If Me.chkHabilitada.Value = 1 Then
            vSit = 1
        Else
            vSit = 0
        End If


        If Me.chkNaoHabilitada.Value = 1 Then
            vSit1 = 1
        Else
            vSit1 = 0
        End If

        If SSTab1.Tab <> 2 Then
            ReDim vtRubricas(0)

            vSit2 = 0

            For vInd = 0 To lstRubricas.ListCount - 1

                If lstRubricas.Selected(vInd) Then
                    vSit2 = vSit2 + 1
                    ReDim Preserve vtRubricas(vSit2)
                    ' The code is the text before " -". For "12 - SALARIO", InStr finds "-" at 4,
                    ' Left takes 2 characters, and Val gives 12.
                    vtRubricas(vSit2) = CShort(Val(Trim(Strings.Left(lstRubricas.List(vInd), InStr(lstRubricas.List(vInd), "-") - 2))))
                End If

            Next vInd

        End If

        If SSTab1.Tab <> 2 Then
            ReDim vtEmpresas(0)
            vSit3 = 0

            ' When the global option is checked, "000" is placed first in the company list, ahead
            ' of the selected companies.
            If chkIncluiGlobal.Value = 1 Then
                vSit3 = vSit3 + 1
                ReDim Preserve vtEmpresas(vSit3)
                vtEmpresas(vSit3) = "000"
            End If

            For vSit4 = 0 To lstEmpresa.ListCount - 1

                If lstEmpresa.Selected(vSit4) Then
                    vSit3 = vSit3 + 1
                    ReDim Preserve vtEmpresas(vSit3)
                    ' For "001 - NAME", InStr finds "-" at 5, Mid takes "001 " and Trim leaves
                    ' "001".
                    vtEmpresas(vSit3) = Trim(Mid(lstEmpresa.List(vSit4), 1, InStr(lstEmpresa.List(vSit4), "-") - 1))
                End If

            Next vSit4
        End If

        ' Busy cursor. Both the success path and the error path pass through L0, which sets it
        ' back to 0.
        Me.MousePointer = 11

        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Rubricas Fixas")
        Report1.ClearSubRelatorios()

        'Conecta ao Banco de Dados
        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        If SSTab1.Tab <> 2 Then

            ' The formula uses the report's bracket syntax. With companies 001 and 002 and
            ' rubricas 10 and 20 it becomes: {RUBRICA_FIXA.rfxCodEmpresa} = 'X' AND
            ' {RUBRICA_FIXA.rfxCriCodEmpresa} IN ['001','002'] AND {RUBRICA_FIXA.rfxCodigoRubrica}
            ' IN [10,20]. Company codes are quoted; rubrica codes are numeric.
            vSql = "{RUBRICA_FIXA.rfxCodEmpresa} = '" & CR77Lib.P_EmpRubrica & "'"

            For vEmpresa = 1 To vSit3

                If vEmpresa = 1 Then
                    vSql = vSql & " AND {RUBRICA_FIXA.rfxCriCodEmpresa} IN ['" & vtEmpresas(vEmpresa) & "'"
                Else
                    vSql = vSql & ",'" & vtEmpresas(vEmpresa) & "'"
                End If

            Next vEmpresa

            vSql = vSql & "]"

            For vInd = 1 To vSit2

                If vInd = 1 Then
                    vSql = vSql & " AND {RUBRICA_FIXA.rfxCodigoRubrica} IN [" & vtRubricas(vInd)
                Else
                    vSql = vSql & "," & vtRubricas(vInd)
                End If

            Next vInd

            vSql = vSql & "]"

            'Seleção de Períodos
            If IsDate6(vDtIniVig) Then
                ' The date range applies to the start of validity only. Both bounds are inclusive
                ' and are written as Date(year,month,day).
                vSql = vSql & " and {RUBRICA_FIXA.rfxDtInicioVigencia} >= Date(" & Year(vDtIniVig) & "," & Month(vDtIniVig) & "," & DateAndTime.Day(vDtIniVig) & ") "
                vSql = vSql & " and {RUBRICA_FIXA.rfxDtInicioVigencia} <= Date(" & Year(vDtFimVig) & "," & Month(vDtFimVig) & "," & DateAndTime.Day(vDtFimVig) & ") "
            End If

            If vSit = 1 Then
                vSql = vSql & " AND {RUBRICA_FIXA.rfxHabilitado} = '1'"
            End If

            If vSit1 = 1 Then
                vSql = vSql & " AND {RUBRICA_FIXA.rfxHabilitado} = '0'"
            End If

            Report1.SelectionFormula = vSql

            Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 1)

            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbfn", False, 0)

        Else

            ' The main formula here filters only by person code, for example
            ' {MATRICULA_EXTERNA.mteCodPessoa} IN [15,27]. The period and enabled-state filters go
            ' to the RubFixasInd.rpt subreport instead.
            vSql = ""

            For vInd = 1 To vCont

                If vInd = 1 Then
                    vSql = vSql & "{MATRICULA_EXTERNA.mteCodPessoa} IN [" & vtCodPessoa(vInd)
                Else
                    vSql = vSql & "," & vtCodPessoa(vInd)
                End If

            Next vInd

            vSql = vSql & "]"

            Report1.SelectionFormula = vSql

            Report1.SetFormula("NomEmpr= '" & CR77LibLogin.HSIS.NomeEmpresa & "'", 1)

            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrrbfi", False, 0)

            vSql = ""

            'Seleção de Períodos
            If IsDate6(vDtIniVig) Then
                vSql = vSql & " {RUBRICA_FIXA.rfxDtInicioVigencia} >= Date(" & Year(vDtIniVig) & "," & Month(vDtIniVig) & "," & DateAndTime.Day(vDtIniVig) & ") "
                vSql = vSql & " and {RUBRICA_FIXA.rfxDtInicioVigencia} <= Date(" & Year(vDtFimVig) & "," & Month(vDtFimVig) & "," & DateAndTime.Day(vDtFimVig) & ") "
            End If

            If vSit = 1 Then
                ' This formula may start empty when no dates were given, so AND is added only when
                ' text already exists.
                If Trim(vSql) <> "" Then
                    vSql = vSql & " AND "
                End If
                vSql = vSql & " {RUBRICA_FIXA.rfxHabilitado} = '1'"
            End If

            If vSit1 = 1 Then
                If Trim(vSql) <> "" Then
                    vSql = vSql & " AND "
                End If
                vSql = vSql & " {RUBRICA_FIXA.rfxHabilitado} = '0'"
            End If

            Dim Data As New CRRelMgr80.CRSubRelatorio
            Data.SeletionFormula = vSql
            Data.Nome = "RubFixasInd.rpt"
            Report1.AddSubRelatorio(Data)

        End If

        ' Action(1) returning False signals a failed run. The report manager's own code and
        ' message are shown instead of a runtime error.
        If Report1.Action(1) = False Then

            Call CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)

        End If

L0:
        Me.MousePointer = 0
        Exit Sub

L1:
        ' Runtime errors anywhere in validation or report setup end here. They are shown under the
        ' "Impressão" title and then resume at L0.
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume L0

        Resume

    End Sub
    Private Sub chkHabilitada_Click() Handles chkHabilitada.Click
        If chkHabilitada.Value = 1 Then
            chkNaoHabilitada.Value = 0
        End If
    End Sub
    Private Sub chkNaoHabilitada_Click() Handles chkNaoHabilitada.Click
        If chkNaoHabilitada.Value = 1 Then
            chkHabilitada.Value = 0
        End If
    End Sub
    ''' <summary>
    ''' Only Index 1 does anything: it clears every selection in lstColab. The list is hidden during
    ''' the loop and then shown again with the first item current.
    ''' </summary>
    Private Sub CmdDesmarca_Click(ByRef Index As Short)
        Dim Cont As Short

        Select Case Index

            Case 1

                lstColab.Visible = False

                For Cont = 0 To Me.lstColab.ListCount - 1

                    Me.lstColab.Selected(Cont) = False

                Next Cont

                lstColab.Visible = True
                lstColab.ListIndex = 0

        End Select

    End Sub
    Private Sub cmdDesmEmpTodos_Click() Handles cmdDesmEmpTodos.Click
        Dim Cont As Short

        For Cont = 0 To lstEmpresa.ListCount - 1

            lstEmpresa.Selected(Cont) = False

        Next Cont

    End Sub
    Private Sub CmdDesmSit_Click() Handles CmdDesmSit.Click
        Dim Cont As Short

        For Cont = 0 To lstRubricas.ListCount - 1

            lstRubricas.Selected(Cont) = False

        Next Cont

    End Sub
    ''' <summary>
    ''' Same shape as CmdDesmarca_Click, but selects every collaborator line instead.
    ''' </summary>
    Private Sub cmdMarca_Click(ByRef Index As Short)
        Dim Cont As Short

        Select Case Index

            Case 1

                lstColab.Visible = False

                For Cont = 0 To Me.lstColab.ListCount - 1

                    Me.lstColab.Selected(Cont) = True

                Next Cont

                lstColab.Visible = True
                lstColab.ListIndex = 0

        End Select

    End Sub
    Private Sub CmdMarcaSit_Click() Handles CmdMarcaSit.Click
        Dim Cont As Short

        For Cont = 0 To lstRubricas.ListCount - 1

            lstRubricas.Selected(Cont) = True

        Next Cont

    End Sub
    Private Sub cmdSelEmpTodos_Click() Handles cmdSelEmpTodos.Click
        Dim Cont As Short

        lstEmpresa.Visible = False

        ' Selecionando Todos
        For Cont = 0 To lstEmpresa.ListCount - 1

            lstEmpresa.Selected(Cont) = True

        Next Cont

        lstEmpresa.Visible = True

    End Sub
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Call CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, "Seleção de Matrícula", Tipo)
    End Sub
    ''' <summary>
    ''' Each positive answer appends one line. The line holds the registration, name and branch,
    ''' then 200 spaces and the person code formatted to 10 characters, which sImprime reads back
    ''' from the right.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        DoEvents6()

        If Status = True Then

            With CRMATR1

                ' Preenche ListBox com as Matrículas Selecionadas
                Me.lstColab.AddItem(.CR_oMatricula & "  -  " & .CR_oNomePessoa & "  (Filial: " & CStr(.CR_oNroFilial) & ")" & Space(200) & CR77Lib.oLib.CR_fAjustaDireita(.CR_oCodPessoa, 10, ""), -1)

            End With

        End If

    End Sub
    Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado

        On Error GoTo L1

        ' Only the "SAI" and "IMPRIME" keys act; any other button key falls through and does
        ' nothing.
        Select Case Button.Key

            Case "SAI"

                Unload6(Me)

            Case "IMPRIME"

                Call sImprime()


        End Select

        Exit Sub

L1:
        ' Errors reaching this handler are shown and the event simply ends, because there is no
        ' Resume.
        Call CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

    End Sub
    ''' <summary>
    ''' The order here matters. The rubrica and company lists are filled first, then the MATRIC
    ''' settings are assigned before CRMATR1 is started so the selector uses them, and finally
    ''' Report1 is replaced with a new instance.
    ''' </summary>
    Private Sub Form_Load() Handles MyBase.Load
        Call CR77Lib.setaHelpContextID(Me)
        Call CR77LibView.CR_s76CenterForm(Me)

        CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        'Carrega Rubricas
        Call sCarregaRubricas(lstRubricas)

        lstEmpresa.Clear()
        ' The company list is loaded using the logged-in user's name, level and company.
        Call CRObsoletas.CR_sCarregaEmpresasLstBox(lstEmpresa, CR77LibLogin.HSIS.UsrNome, CR77LibLogin.HSIS.UsrNivel, CR77LibLogin.HSIS.CodEmpresa)

        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.crFolha
            .Pessoa = CRSelMat80.crEnumTipoPessoa.crFisica
            .Situacao = 0
            .PermiteSelecao = True
            .TituloQuadro = "Emissão Individual"
        End With

        'Inicia Quadro de Seleção
        Call CRLibMatric.CR_fStartMATRIC(CRMATR1)

        lstColab.Clear()

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, "Rubricas Fixas")

    End Sub
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

    End Sub
    ''' <summary>
    ''' Moving to tab 2 requires exactly one selected company. With none or with two, a message is
    ''' shown and the tab goes back to 1. The single company code, parsed the same way as in
    ''' sImprime, is handed to CRMATR1 so collaborator lookup uses that company.
    ''' </summary>
    Private Sub SSTab1_Click(ByRef PreviousTab As Short) Handles SSTab1.Click
        Dim Cont As Short

        Dim vEmp As String

        vEmp = ""

        'Se estiver escolhendo Colaboradores
        If SSTab1.Tab = 2 Then

            'Selecionado?
            If lstEmpresa.SelCount = 0 Then

                MsgBox6("Selecione pelo menos uma empresa!", MsgBoxStyle.Information, "Crítica")
                SSTab1.Tab = 1
                Exit Sub

            End If

            If lstEmpresa.SelCount > 1 Then

                MsgBox6("Selecione somente uma empresa!", MsgBoxStyle.Information, "Crítica")
                SSTab1.Tab = 1
                Exit Sub

            End If

            'Obtem Empresa Selecionada
            For Cont = 0 To lstEmpresa.ListCount - 1

                If lstEmpresa.Selected(Cont) = True Then
                    vEmp = Trim(Mid(lstEmpresa.List(Cont), 1, InStr(lstEmpresa.List(Cont), "-") - 1))
                End If

            Next Cont

            CRMATR1.CR_iCodEmpresa = vEmp

        End If

    End Sub

End Class
