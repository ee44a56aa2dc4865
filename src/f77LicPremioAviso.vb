' Prints a report of scheduled leave-award records, filtered by values the user enters on this
' form. On load, the form fills the branch list with the current company's enabled branches, sets
' up the first registration selector, and warns if the plpStatus column is missing. The toolbar's
' print key calls sImprime. sImprime parses the zero-padded branch numbers back out of the list
' and builds the selection formula from the competence range, the registration range, the usufruct
' date range and the branch choice, then runs the report. Each selector's response handler copies
' the chosen person's data into the shared F_REM fields.
Option Explicit On
Imports VBLibrary

Partial Friend Class f77LicPremioAviso
    Inherits VB6Form

    Private oProgLP As New o77LicPremioProgramacao

    ''' <summary>
    ''' Set to True while Form_Load runs and briefly toggled in each selector response; nothing
    ''' shown here reads it.
    ''' </summary>
    Private lfLoading As Boolean
    Private liIndice As Short
    ''' <summary>
    ''' Holds the LicProgr privilege value read from F_REM.F_Priv when the form loads.
    ''' </summary>
    Private lsUsrPrivInd As String = ""

    ''' <summary>
    ''' Replaced with a new instance on each print, so settings from an earlier run are not carried
    ''' over.
    ''' </summary>
    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Frame1 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)(New VBLibrary.VB6Frame() {Frame1_002, Frame1_001, Frame1_000})
        txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txeCompet_000, txeCompet_001})
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' Enables the undo, cancel and print toolbar buttons and clears the registration held in
    ''' F_REM.
    ''' </summary>
    Private Sub sLimpaTela()

        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.tbDESFAZ, CRToolBar80.crEnumTBBotaoStatus.tbLIBERADO)
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.tbCANCELA, CRToolBar80.crEnumTBBotaoStatus.tbLIBERADO)
        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.tbIMPRIME, CRToolBar80.crEnumTBBotaoStatus.tbLIBERADO)

        'LIMPA DADOS ANTERIORES DA PESSOA
        F_REM.F_plpMatricula = 0

    End Sub


    Private Sub sImprime()
        Dim ViFiliais() As Short
        On Error GoTo ErrorHandler

        Dim viFim As Short
        Dim viInd As Short
        Dim vsDtIni As String
        Dim vsDtFin As String
        Dim vsWhere As String = ""

        ' Faz validação das competências + 7693
        If (IsDate(txeDataInicio.FormattedText) = False Or IsDate(txeDataFinal.FormattedText) = False) Then
            ' This check runs only when either date field fails to parse. In that case printing
            ' stops if CR_fValidaCompetencia returns True for either competence field.
            If CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(0).Text) Or
                CR77Lib.oLib.CR_fValidaCompetencia(txeCompet(1).Text) Then
                MsgBox("Informe um período de competências ou datas de usufruiçao!", MsgBoxStyle.Critical, "Aviso")
                Exit Sub
            End If
        End If

        '****************************************************************
        '* Filiais
        '****************************************************************
        viFim = 0
        ' Index 0 is a placeholder that is never read, so selected branch numbers start at index 1
        ' and UBound equals the count selected. Selecting "0003 - A" and "0010 - B" gives {0, 3,
        ' 10}, so UBound is 2.
        ReDim Preserve ViFiliais(0 To viFim)

        If lstFilial.SelCount > 0 Then
            For viInd = 0 To lstFilial.ListCount - 1
                If lstFilial.Selected(viInd) = True Then
                    viFim = viFim + 1
                    ReDim Preserve ViFiliais(0 To viFim)
                    ' The first four characters are the zero-padded number written by
                    ' sListaFilial, so "0003 - A" becomes 3.
                    ViFiliais(viFim) = CType(Mid(lstFilial.List(viInd), 1, 4), Short)
                End If
            Next
        End If

        vsDtIni = txeDataInicio.FormattedText
        vsDtFin = txeDataFinal.FormattedText

        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        Call Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

        vsWhere = ""

        ' Registrations whose last status is '3' are always excluded.
        vsWhere &= " {MATRICULA_EXTERNA.mteUltSituacao}<>'3'"

        vsWhere &= " AND {MATRICULA_EXTERNA.mteCodPessoa}={PESSOA_FUNC.pfuCodPessoa}"

        vsWhere &= " AND {PESSOA_FUNC.pfuCodLotacao}={LOTACAO.lotCodlotacao}"

        vsWhere &= " AND {MATRICULA_EXTERNA.mteCodPessoa}={PROGRAMACAO_LIC_PREMIO.plpCodPessoa}"

        ' Single quotes in the company code are doubled so the quoted literal stays intact.
        vsWhere &= " AND {MATRICULA_EXTERNA.mteCodEmpresa}='" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"

        ' Competence values are appended without quotes. Each bound is added only when its field
        ' is filled, so either end can be left open.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet(0)) <> "" Then
            vsWhere &= " AND {PROGRAMACAO_LIC_PREMIO.plpCompetLP} >= " & CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet(0))
        End If
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet(1)) <> "" Then
            vsWhere &= " AND {PROGRAMACAO_LIC_PREMIO.plpCompetLP} <= " & CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet(1))
        End If

        ' A registration of 0 means that end of the range is open.
        If CRMATR1.CR_oMatricula <> 0 Then
            vsWhere &= " AND {MATRICULA_EXTERNA.mteNroMatrExterno} >= " & CRMATR1.CR_oMatricula
        End If

        If CRMATR2.CR_oMatricula <> 0 Then
            vsWhere &= " AND {MATRICULA_EXTERNA.mteNroMatrExterno} <= " & CRMATR2.CR_oMatricula
        End If

        ' The date range applies only when both dates parse. Each date is split into year, month
        ' and day for the formula's Date(y,m,d) function.
        If IsDate(vsDtIni) And IsDate(vsDtFin) Then
            vsWhere &= " AND {PROGRAMACAO_LIC_PREMIO.plpInicUsofruicao} >= Date(" & Year(CDate(vsDtIni)) & "," & Month(CDate(vsDtIni)) & "," & DateAndTime.Day(CDate(vsDtIni)) & ")"
            vsWhere &= " AND {PROGRAMACAO_LIC_PREMIO.plpInicUsofruicao} <= Date(" & Year(CDate(vsDtFin)) & "," & Month(CDate(vsDtFin)) & "," & DateAndTime.Day(CDate(vsDtFin)) & ")"
        End If

        ' Verifica Filiais selecionadas
        If VB6ArrayMethods.UBound6(ViFiliais, 1) > 0 And VB6ArrayMethods.UBound6(ViFiliais, 1) < lstFilial.ListCount Then
            For viInd = 1 To VB6ArrayMethods.UBound6(ViFiliais, 1)
                If viInd = 1 Then
                    vsWhere = vsWhere & " AND ("
                Else
                    vsWhere = vsWhere & " OR "
                End If
                vsWhere = vsWhere & "{MATRICULA_EXTERNA.mteNroFilial} = " & CStr(ViFiliais(viInd))
            Next
            vsWhere = vsWhere & ")"
        End If


        Report1.SelectionFormula = vsWhere
        Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrstla", False, 0)


        ' A False return means the report did not run, and the report manager's own error code and
        ' message are shown.
        If Not Report1.Action(1) Then
            viFim = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

RotSaida:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
ErrorHandler:

        ' Any runtime error is shown, then control resumes at RotSaida so the mouse pointer is
        ' restored.
        viFim = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão", 0)
        Resume RotSaida
        Resume
    End Sub

    Private Sub cmdDesmTodosFil_Click() Handles cmdDesmTodosFil.Click
        Dim viInd As Short

        For viInd = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(viInd) = False
        Next viInd
    End Sub


    Private Sub cmdSelTodosFil_Click() Handles cmdSelTodosFil.Click
        Dim viInd As Short

        For viInd = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(viInd) = True
        Next viInd
    End Sub


    ''' <summary>
    ''' Forwards selector errors to the common error display, keeping the control's own location and
    ''' type.
    ''' </summary>
    Private Sub CRMATR1_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR1.Erro
        Dim viResult As Short

        viResult = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)

    End Sub

    Private Sub CRMATR2_Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short) Handles CRMATR2.Erro
        Dim viResult As Short

        viResult = CR77Lib.oErr.CR_ExibeErros(CodErro, Descricao, 16, Onde, Tipo)

    End Sub


    ''' <summary>
    ''' On success, copies the chosen registration's branch, grouping, person type and person code
    ''' into the shared F_REM fields. On failure, it clears the person code and the Candidato
    ''' setting and restarts this selector.
    ''' </summary>
    Private Sub CRMATR1_Resposta(ByVal Status As Boolean) Handles CRMATR1.Resposta
        Dim viResult As Short

        VB6Methods.DoEvents6()

        If Status = True Then
            F_REM.F_plpNroFilial = CRMATR1.CR_oNroFilial
            F_REM.F_plpCodAgrup = CRMATR1.CR_oCodAgrupMatr
            F_REM.F_plpTpPessoa = CRMATR1.CR_oTpPessoaCodigo
            F_REM.F_plpCodPessoa = CRMATR1.CR_oCodPessoa
            lfLoading = True
            lfLoading = False
        Else
            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
            F_REM.F_plpCodPessoa = 0
            CRLibMatric.MATRIC.Candidato = 0

            viResult = CRLibMatric.CR_fStartMATRIC(CRMATR1)

            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the first selector's handler. CRMATR2 is started only here, after a failed response.
    ''' </summary>
    Private Sub CRMATR2_Resposta(ByVal Status As Boolean) Handles CRMATR2.Resposta
        Dim viResult As Short

        VB6Methods.DoEvents6()

        If Status = True Then
            F_REM.F_plpNroFilial = CRMATR2.CR_oNroFilial
            F_REM.F_plpCodAgrup = CRMATR2.CR_oCodAgrupMatr
            F_REM.F_plpTpPessoa = CRMATR2.CR_oTpPessoaCodigo
            F_REM.F_plpCodPessoa = CRMATR2.CR_oCodPessoa

            lfLoading = True
            lfLoading = False

        Else
            Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
            F_REM.F_plpCodPessoa = 0
            CRLibMatric.MATRIC.Candidato = 0

            viResult = CRLibMatric.CR_fStartMATRIC(CRMATR2)

            Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        End If

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As Object) Handles CRTBAR1.Clicado
        Dim viResult As Short
        On Error GoTo ErrorHandler

        ' Only the "SAI" and "IMPRIME" keys act; any other key falls through to RotSaida.
        Select Case Button.Key

            Case "SAI"
                Call VB6Methods.Unload6(Me)

            Case "IMPRIME"
                Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
                Call sImprime()
                VB6Methods.DoEvents6()
                Me.MousePointer = VBRUN.MousePointerConstants.vbDefault

        End Select

RotSaida:
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
ErrorHandler:

        viResult = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
        Resume RotSaida
        Resume
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Dim vfStart As Boolean

        ' Load order matters here. The connection and branch list are set up first, then the
        ' MATRIC settings are assigned before CRMATR1 is started.
        Call CR77Lib.setaHelpContextID(Me)

        lsUsrPrivInd = F_REM.F_Priv.LicProgr

        Me.Top = 45
        Me.Left = 45

        Call CRTBAR1.CR_MostraTitulo(CR77LibLogin.HSIS.MostraTituloTBar)

        ' The toolbar layout string is passed as given.
        Call CRTBAR1.CR_SetBarra("0000001")

        ' Points oProgLP at the login connection and database class.
        With oProgLP
            Call CR77LibLogin.SetaConexao(.BD)
            .TipoBanco = CR77LibLogin.HSIS.BDClasse
        End With

        lfLoading = True

        Call sListaFilial()

        Call CRTBAR1.CR_SetBotao(CRToolBar80.crEnumTBBotoes.tbIMPRIME, CRToolBar80.crEnumTBBotaoStatus.tbLIBERADO)
        '************************************
        '* Chama a funcao para setar valores
        '************************************
        With CRLibMatric.MATRIC
            .Cadastro = CRSelMat80.crEnumTipoCadastro.cadPESSOAL
            .Pessoa = CRSelMat80.crEnumTipoPessoa.tpFUNC
            .Situacao = CRSelMat80.crEnumUltimaSituacao.usTODAS
            .PermiteSelecao = True
        End With

        ' The Boolean result is stored but not checked.
        vfStart = CRLibMatric.CR_fStartMATRIC(CRMATR1)

        'Verifica se rodou o serviço 679
        If Not CR77Lib.oModObj.CR_f77ExisteColunaTabela("PROGRAMACAO_LIC_PREMIO", "plpStatus") Then
            VB6Methods.MsgBox6("Para utilizar esta funcionalidade, por favor, rodar o serviço 679", MsgBoxStyle.Critical, "Crítica")
        End If

        lfLoading = False

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next

    End Sub


    ''' <summary>
    ''' Refills the branch list so each entry reads as a four-digit number, " - ", and the name.
    ''' Branch 7 "Centro" becomes "0007 - Centro", the format sImprime parses.
    ''' </summary>
    Private Sub sListaFilial()
        On Error GoTo ErrorHandler

        Dim rs As ADODB.Recordset
        Dim vsSQL As String

        vsSQL = "SELECT filCodEmpresa, filNroFilial, filNomeFilial FROM FILIAL"

        lstFilial.Clear()

        ' Parte do SQL para as Classes RES e XTP
        vsSQL = vsSQL & " WHERE filCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"

        ' Only branches with filHabilitado equal to 0 or null are listed.
        vsSQL = vsSQL & " AND (filHabilitado = 0 OR filHabilitado Is Null) "

        vsSQL = vsSQL & " ORDER BY filCodEmpresa, filNroFilial ASC"

        rs = CR77LibLogin.HSIS.BDConexao.Execute(vsSQL, , 0)

        Do While Not rs.EOF
            lstFilial.AddItem(Strings.Right("0000" & rs.Fields("FilNroFilial").Value, 4) & " - " & rs.Fields("filNomeFilial").Value, -1)
            rs.MoveNext()
        Loop


RotSaida:
        ' rs is still Nothing when Execute raised an error before assignment.
        If rs IsNot Nothing Then
            rs.Close()
        End If
        rs = Nothing
        Exit Sub

ErrorHandler:
        ' When CR_TrataErros returns 5, execution continues at the next statement. Any other
        ' result leaves through RotSaida, which closes the recordset.
        Select Case CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
            Case 5
                Resume Next
        End Select

        Resume RotSaida
    End Sub

    Private Sub txeDataFinal_Change() Handles txeDataFinal.Change

    End Sub

End Class
