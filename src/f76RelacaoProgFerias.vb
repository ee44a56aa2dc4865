' Lets the user choose branches, lotações, person types, a competence month and an optional GPS
' code, then marks matching vacation-schedule rows and prints a report over the same people.
' Form_Load fills the three selection lists and the default limits. The toolbar's IMPRIME button
' calls sImprime, which checks the inputs and builds one shared SQL filter. It uses that filter to
' count rows for the progress bar, then walks the rows to update PROGRAMACAO_FERIAS. Last, it
' turns the same choices into the report's selection formula and report formulas and runs the
' report. The GPS code comes from the PL1 picklist through PL1_Change, and vtTpPess must be sized
' by sCarregaTpPess before sImprime fills it.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CRCadPes80

Friend Class f76RelacaoProgFerias
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Recordset used by sImprime, first for the count query and then for the main employee loop.
    ''' It is released in sImprime's shared cleanup block.
    ''' </summary>
    Dim dsettrb As ADODB.Recordset
    ''' <summary>
    ''' Recordset used only by the list loaders, which close it and set it to Nothing after each
    ''' load.
    ''' </summary>
    Dim dsetaux As ADODB.Recordset
    Dim Sql As String
    ''' <summary>
    ''' Holds the shared FROM/WHERE tail so that the count query and the row query in sImprime
    ''' select exactly the same rows.
    ''' </summary>
    Dim Sqln As String
    ''' <summary>
    ''' Progress increment per processed row, in percent. For example, a total of 40 rows gives 100
    ''' / 40 = 2.5.
    ''' </summary>
    Dim p
    Dim IPrBar As Boolean
    ''' <summary>
    ''' Selected person-type codes, filled from index 1. Element 0 is unused, and sCarregaTpPess
    ''' sizes the array to the number of listed types.
    ''' </summary>
    Dim vtTpPess() As Object
    ''' <summary>
    ''' Competence as typed, in yyyymm form. For example, "202403" means year 2024 and month 03,
    ''' since sImprime reads the year from the first four characters and the month from character 5
    ''' on.
    ''' </summary>
    Dim lsDtCompet As String
    Dim llCompetencia As Integer
    Dim sLotac As String
    Dim EmpSel As String
    ''' <summary>
    ''' Selected lotação codes, stored from index 1 and grown one slot per selection in sImprime.
    ''' </summary>
    Dim vLotacao() As String
    Dim Report1 As CRRelMgr80.CRGerenciadorRelatorios
    ''' <summary>
    ''' Selected branch numbers, stored from index 1 as numbers, so "0007" is stored as 7.
    ''' </summary>
    Dim vFilial() As Object

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        Sql = ""
        Sqln = ""
        lsDtCompet = ""
        sLotac = ""
        EmpSel = ""
        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

        Me.InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        Me.InitializeComponent()
        Me.ChkHabilitado = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {Me.ChkHabilitado_000})
        Me.Label4 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Label)(New VBLibrary.VB6Label() {Me.Label4_000})
        Me.cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {Me.cmdPLst_009})
        MyBase.ObjectIsInitializing = False
    End Sub

    '=================================================================================
    Private Sub sListaFilial()
        '=================================================================================
        On Error GoTo ErrLista

        ' The list is cleared first so that calling this again does not append duplicate branches.
        lstFilial.Clear()

        Sql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
        ' A user with a level above zero under a restriction type above 1 sees only the branches
        ' linked to one of their profiles. Everyone else sees every branch of the current company.
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao > 1 Then
            Sql = Sql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            Sql = Sql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            Sql = Sql & " AND F.filNroFilial = PF.NroFilial"
            Sql = Sql & " AND F.filCodEmpresa  = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            ' A null flag counts as enabled, the same as a flag of 0.
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            Sql = Sql & " AND PF.CodPerfil IN "
            Sql = Sql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            Sql = Sql & " WHERE UP.CodUsuario='" & UCase(Replace(HSIS.UsrNome, "'", "''")) & "')"
        Else
            Sql = Sql & " FROM FILIAL F"
            Sql = Sql & " WHERE F.filCodEmpresa  = '" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        Sql = Sql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        dsetaux = HSIS.BDConexao.Execute(Sql, , 0)
        Do While Not dsetaux.EOF
            ' The branch number is zero-padded to four digits before " - name". For example,
            ' branch 7 "Centro" becomes "0007 - Centro", and sImprime recovers the number by
            ' cutting the text at the first "-".
            lstFilial.AddItem(Strings.Right("0000" & dsetaux.Fields("FilNroFilial").value, 4) & " - " & dsetaux.Fields("filNomeFilial").value)
            dsetaux.MoveNext()
        Loop
' The normal path falls through to this cleanup, and failures reach it through Resume ErrPoint.
ErrPoint:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If
        dsetaux = Nothing
        Exit Sub
ErrLista:
        ' If the error handler returns 5, execution continues after the failing statement. Any
        ' other result goes straight to cleanup.
        If oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais") = 5 Then
            Resume Next
        End If
        Resume ErrPoint
    End Sub
    '=================================================================================
    Private Sub sListaLotacao(ByRef pHab As Short)
        '=================================================================================

        On Error GoTo ErrLista

        lstLotac.Clear()

        Sql = "SELECT lotCodEmpresa, lotCodlotacao, lotDenominacao FROM LOTACAO"
        Sql = Sql & " WHERE lotCodEmpresa = '" & Replace(P_EmpLotac, "'", "''") & "'"
        ' When pHab is 0, only enabled lotações are listed, with null counting as enabled.
        If pHab = 0 Then
            Sql = Sql & " And (lotHabilitado = 0 or lotHabilitado is Null)"
        End If

        Sql = Sql & " ORDER BY lotCodEmpresa, lotCodLotacao ASC"
        dsetaux = HSIS.BDConexao.Execute(Sql, , 0)
        Do While Not dsetaux.EOF
            ' The code is trimmed, then padded or cut to exactly 17 characters before " - name".
            ' This keeps names aligned, and sImprime trims the code back after splitting at "-".
            lstLotac.AddItem(Strings.Left(Trim(dsetaux.Fields("lotCodlotacao").value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").value)
            dsetaux.MoveNext()
        Loop
ErrPoint:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If
        dsetaux = Nothing
        Exit Sub
ErrLista:
        If oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Lotações") = 5 Then
            Resume Next
        End If
        Resume ErrPoint
    End Sub
    '=================================================================================
    Private Sub cmdDesmTodos_Click() Handles cmdDesmTodos.Click
        '=================================================================================

        Dim i As Short
        For i = 0 To lstTpPes.ListCount - 1
            lstTpPes.Selected(i) = False
        Next i
    End Sub
    '=================================================================================
    Private Sub sImprime()
        '=================================================================================

        Dim CodigoSel As String
        Dim PtrDest As Short
        Dim i As Short
        Dim j As Short
        Dim Indice As Short
        Dim SqlCpl As String
        Dim SqlCplFil As String
        Dim lsDtCompetAux As String

        On Error GoTo ErrTrata_Err

        ' The competence is read again here so the value is current even if txeCompet never lost
        ' focus.
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If

        Dim liNroRegistro As Integer
        Dim liNumReg As Integer
        Dim LoadedX As Short
        Dim liQtdLotacao As Short

        Dim liQtdTipoPessoa As Short

        liQtdLotacao = 0
        ' Selected lotações are copied into vLotacao from index 1. The text before the first "-"
        ' is the code.
        For i = 0 To lstLotac.ListCount - 1
            If lstLotac.Selected(i) = True Then
                CodigoSel = lstLotac.List(i)
                PtrDest = InStr(CodigoSel, "-")
                CodigoSel = Strings.Left(CodigoSel, PtrDest - 1)
                'concatena
                liQtdLotacao = liQtdLotacao + 1
                ReDim Preserve vLotacao(liQtdLotacao)
                vLotacao(liQtdLotacao) = Trim(CodigoSel)
            End If
        Next i

        ' Despite its name, this counter holds the number of selected branches.
        liQtdTipoPessoa = 0
        'monta o vetor de filial
        For i = 0 To lstFilial.ListCount() - 1
            If lstFilial.Selected(i) = True Then
                CodigoSel = lstFilial.List(i)
                PtrDest = InStr(CodigoSel, "-")
                CodigoSel = Strings.Left(CodigoSel, PtrDest - 1)
                liQtdTipoPessoa = liQtdTipoPessoa + 1
                ReDim Preserve vFilial(liQtdTipoPessoa)
                ' Val turns the padded text into a number, so "0007 " becomes 7.
                vFilial(liQtdTipoPessoa) = Val(Trim(CodigoSel))
            End If
        Next i
        ' Builds a dd/mm/yyyy first-of-month date from the yyyymm text. For example, "202403"
        ' becomes "01/03/2024". This string is checked as a date and also passed to the report.
        lsDtCompetAux = "01/" & VBLibrary.VB6Methods.Format6(Mid(lsDtCompet, 5), "0#", 0, 0) & "/" & Mid(lsDtCompet, 1, 4)

        ' Checks run in order: empty competence, invalid date, year outside 1900–9999, then month
        ' outside 01–12. Each one shows a message, focuses the box and exits before any database
        ' work.
        If Trim(txeCompet.Text) = "" Then
            Call oErr.CR_Msg(130, 16, "Crítica")
            txeCompet.SetFocus()
            Exit Sub
        Else
            If Not VBLibrary.VB6Methods.IsDate6(lsDtCompetAux) Then
                Call oErr.CR_Msg(22, 64, "Crítica")
                txeCompet.SetFocus()
                Exit Sub
            Else
                If Val(Strings.Left(lsDtCompet, 4)) < 1900 Or Val(Strings.Left(lsDtCompet, 4)) > 9999 Then
                    Call oErr.CR_Msg(130, 16, "Crítica")
                    txeCompet.SetFocus()
                    Exit Sub
                End If
                ' The month is compared as two-character text, which orders correctly because both
                ' sides have two digits.
                If Strings.Right(lsDtCompet, 2) < "01" Or Strings.Right(lsDtCompet, 2) > "12" Then
                    Call oErr.CR_Msg(21, 16, "Crítica")
                    txeCompet.SetFocus()
                    Exit Sub
                End If
            End If
        End If

        Indice = 0

        ' Selected person types go into vtTpPess from index 1. The array was sized to the count of
        ' listed types, so Indice cannot pass its upper bound.
        For i = 0 To lstTpPes.ListCount - 1
            If lstTpPes.Selected(i) = True Then
                CodigoSel = lstTpPes.List(i)
                PtrDest = InStr(CodigoSel, "-")
                CodigoSel = Strings.Left(CodigoSel, PtrDest - 1)

                Indice = Indice + 1

                'forma vetor de tipo de pessoa
                vtTpPess(Indice) = CodigoSel
            End If
        Next i
        ' At least one person type is required. Branches and lotações are optional, and with none
        ' selected they add no filter.
        If Indice = 0 Then
            Call oErr.CR_Msg(264, 16, "Crítica")
            Exit Sub
        End If

        ' Months must be between 0 and 12. The day limit only has to be numeric.
        If Val(txMesesDir.Text) < 0 Or Val(txMesesDir.Text) > 12 Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txMesesDir.SetFocus()
            Exit Sub
        End If
        If Not VBLibrary.VB6Methods.IsNumeric6(txDiasLimite.Text) Then
            Call oErr.CR_Msg(24, 16, "Crítica")
            txDiasLimite.SetFocus()
            Exit Sub
        End If

        ' Progress is shown with interruption disabled, starting at 0.
        With oProgresso
            .CR_iAtivaGlobal = False
            .CR_iPermiteInterromper = False
            .CR_iTituloJanela = "Programação Mensal de Férias"
            .CR_iTituloProcesso = "Inicializando ..."
            j = .CR_SetProgresso("", 0)
        End With


        ' Joins the employee tables by person code and keeps only non-candidates. The filters
        ' added below must stay in step with the report formula built later in this method.
        Sqln = " FROM "
        Sqln = Sqln & " MATRICULA_EXTERNA, PESSOA_FIS_FUNC, PESSOA_FUNC, PESSOA_PESS,PROGRAMACAO_FERIAS"

        Sqln = Sqln & " WHERE"
        Sqln = Sqln & " MATRICULA_EXTERNA.mteCodEmpresa = '" & Replace(CR77LibLogin.HSIS.CodEmpresa, "'", "''") & "'"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FIS_FUNC.pffCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_FUNC.pfuCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PESSOA_PESS.pesCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCodPessoa = PROGRAMACAO_FERIAS.prfCodPessoa"
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteCandidato = 0"


        'Critérios Filial
        If liQtdTipoPessoa > 0 Then
            For i = 1 To liQtdTipoPessoa
                If i = 1 Then
                    Sqln = Sqln & " AND MATRICULA_EXTERNA.mteNroFilial in (" & Val(Trim(vFilial(i)))

                Else
                    Sqln = Sqln & ", " & Val(Trim(vFilial(i)))
                End If
            Next i

            If liQtdTipoPessoa > 0 Then
                Sqln = Sqln & ")"
            End If
        End If
        'Critérios Lotação
        If liQtdLotacao > 0 Then
            For i = 1 To liQtdLotacao
                If i = 1 Then
                    Sqln = Sqln & " AND PESSOA_FUNC.pfuCodLotacao in ('" & Replace(Trim(vLotacao(i)), "'", "''") & "'"

                Else
                    Sqln = Sqln & ", " & "'" & Replace(Trim(vLotacao(i)), "'", "''") & "'"
                End If
            Next i
            If liQtdLotacao > 0 Then
                Sqln = Sqln & ")"
            End If
        End If
        'Critérios tipo pessoa
        For i = 1 To Indice
            If i = 1 Then
                Sqln = Sqln & " AND PESSOA_PESS.pesTipoPessoa in ('" & Replace(vtTpPess(i), "'", "''") & "'"
            Else
                Sqln = Sqln & ", '" & Replace(vtTpPess(i), "'", "''") & "'"
            End If
        Next i
        If Indice > 0 Then
            Sqln = Sqln & ")"
        End If

        ' Rows whose last situation is '3' are excluded.
        Sqln = Sqln & " AND MATRICULA_EXTERNA.mteUltSituacao <> '3'"
        ' The GPS filter applies only when the checkbox is ticked and a code is present.
        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
            Sqln = Sqln & " AND pfuCodGRPS =" & Val(txCodGRPS.Text)
        End If
        Sql = "Select Count(mteCodPessoa) As Total"

        Sql = Sql & Sqln

        ' The row total sets the progress step. A total of 0 sets p to 1 and leaves the loop below
        ' with no rows to process.
        dsettrb = HSIS.BDConexao.Execute(Sql, , 0)
        If dsettrb.Fields("Total").value = 0 Then
            p = 1
            liNroRegistro = 0
        Else
            p = 100 / dsettrb.Fields("Total").value
            liNroRegistro = 0
        End If
        dsettrb.Close()

        Sql = "Select mteCodPessoa, mteNroMatrExterno, pffPerAquisitivo, prfInicPerAquisitivo, prfNroPeriodoGozo"
        Sql = Sql & Sqln

        Sql = Sql & " ORDER BY mteCodPessoa ASC"
        dsettrb = HSIS.BDConexao.Execute(Sql, , 0)
        ' While this is 1, the error handler adds the current row's registration number to its
        ' message. It is reset to 0 once the loop ends.
        LoadedX = 1

        'Tratamento do Indicador de direito ao terceiro Período aquisitivo seguinte
        Do While Not dsettrb.EOF
            ' Rows with a null pffPerAquisitivo are counted for progress but not updated.
            If Not IsDBNull(dsettrb.Fields("pffPerAquisitivo").value) Then
                ' Both dates are formatted yyyy/mm/dd so that text comparison follows date order.
                ' If the person's acquisition period starts after the programmed one,
                ' prfNroRegistro becomes 0; otherwise it becomes the person's code.
                If VBLibrary.VB6Methods.Format6(dsettrb.Fields("pffPerAquisitivo").value, "yyyy/mm/dd", 0, 0) > VBLibrary.VB6Methods.Format6(dsettrb.Fields("prfInicPerAquisitivo").value, "yyyy/mm/dd", 0, 0) Then
                    liNumReg = 0
                Else
                    liNumReg = dsettrb.Fields("mteCodPessoa").value
                End If
                Sql = "UPDATE PROGRAMACAO_FERIAS "
                Sql = Sql & " SET prfNroRegistro=" & liNumReg
                Sql = Sql & " WHERE prfCodPessoa=" & dsettrb.Fields("mteCodPessoa").value
                ' The update targets a single schedule row by person, programmed period start and
                ' enjoyment-period number. The date literal is formatted for the current database
                ' class.
                Sql = Sql & " AND prfInicPerAquisitivo=" & oLib.CR_FormatData(dsettrb.Fields("prfInicPerAquisitivo").value, HSIS.BDClasse)
                Sql = Sql & " AND prfNroPeriodoGozo=" & dsettrb.Fields("prfNroPeriodoGozo").value

                HSIS.BDConexao.Execute(Sql)

            End If
            liNroRegistro = liNroRegistro + 1
            oProgresso.CR_iTituloProcesso = "Processando ..."
            ' Progress equals rows done times p. For example, a total of 40 gives 10 × 2.5 = 25 at
            ' the tenth row.
            IPrBar = oProgresso.CR_SetProgresso("Programação Mensal de Férias", liNroRegistro * p)

            dsettrb.MoveNext()
        Loop


        LoadedX = 0
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        Call CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' Logs the report on to the server with the data source, user and password from the
        ' connection record.
        Report1.LogOnServer((CR_oRegConexao.FonteDados), (CR_oRegConexao.UserID), (CR_oRegConexao.USerPWD))
        ' Rebuilds the SQL filters in the report's field syntax, using square brackets for lists,
        ' so the report covers the same people that were just updated.
        CodigoSel = "{MATRICULA_EXTERNA.mteCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "' and {MATRICULA_EXTERNA.mteCandidato} = 0"


        'Critérios Filial
        If liQtdTipoPessoa > 0 Then
            For i = 1 To liQtdTipoPessoa
                If i = 1 Then
                    CodigoSel = CodigoSel & " AND {MATRICULA_EXTERNA.mteNroFilial} in [" & Val(Trim(vFilial(i)))

                Else
                    CodigoSel = CodigoSel & ", " & Val(Trim(vFilial(i)))
                End If
            Next i

            If liQtdTipoPessoa > 0 Then
                CodigoSel = CodigoSel & "]"
            End If
        End If
        'Critérios Lotação
        If liQtdLotacao > 0 Then
            For i = 1 To liQtdLotacao
                If i = 1 Then
                    CodigoSel = CodigoSel & " AND {PESSOA_FUNC.pfuCodLotacao} in ['" & Trim(vLotacao(i)) & "'"

                Else
                    CodigoSel = CodigoSel & ", " & "'" & Trim(vLotacao(i)) & "'"
                End If
            Next i
            If liQtdLotacao > 0 Then
                CodigoSel = CodigoSel & "]"
            End If
        End If
        'Critérios tipo pessoa
        For i = 1 To Indice
            If i = 1 Then
                CodigoSel = CodigoSel & " AND {PESSOA_PESS.pesTipoPessoa} in ['" & vtTpPess(i) & "'"
            Else
                CodigoSel = CodigoSel & ", '" & vtTpPess(i) & "'"
            End If
        Next i
        If Indice > 0 Then
            CodigoSel = CodigoSel & "]"
        End If
        CodigoSel = CodigoSel & " and {MATRICULA_EXTERNA.mteUltSituacao} <> '3'"
        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
            CodigoSel = CodigoSel & " AND {PESSOA_FUNC.pfuCodGRPS} =" & txCodGRPS.Text
        End If
        ' Appends the company's branch and lotação restriction for the current restriction type,
        ' expressed on the report's field names.
        SqlCpl = CR_GetSqlRelRestricao(HSIS.CodEmpresa, "{MATRICULA_EXTERNA.mteNroFilial}", "{PESSOA_FUNC.pfuCodLotacao}", oModObj.CR_TipoRestricao)
        CodigoSel = CodigoSel & SqlCpl
        Report1.SelectionFormula = CodigoSel
        ' Each report formula is passed with its slot number. Slot 4, the GPS name, is set only
        ' when the GPS filter is active.
        Report1.SetFormula("Meses= " & Val(txMesesDir.Text), 0)
        Report1.SetFormula("DataCompet= " & "'" & lsDtCompetAux & "'", 1)
        Report1.SetFormula("LimPAPost= " & chkLimPA.Value, 2)
        If chkGpsEsp.Value = 1 And Trim(txCodGRPS.Text) <> "" Then
            Report1.SetFormula("NomeGPS= " & "'" & "GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 4)
        End If
        Report1.SetFormula("DiasLimite= " & Val(txDiasLimite.Text), 3)

        ' Picks the report file from the fixed name "rrprfa".
        Report1.ReportFileName = CR_f76MontaNomeExterno("rrprfa", False, 0)

        ' A failed Action(1) reports the report manager's own error code and message.
        If Report1.Action(1) = False Then
            Call oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
        End If

' Shared exit: releases the recordset, closes the progress dialog and restores the pointer, both
' after success and after an error.
ErrTrata:
        CR77Lib.CR_ReleaseObject(dsettrb)
        Call oProgresso.CR_Termina()
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

ErrTrata_Err:
        ' After the loop, or before it starts, the error is shown without row context. Inside the
        ' loop, the current registration number is added to the message.
        If LoadedX = 0 Then
            Call oErr.CR_ExibeErros(Err.Number, ErrorToString(), 16, "Impressão", 2)
        Else
            Call oErr.CR_ExibeErros(Err.Number, ErrorToString(), 0, "Impressão  (Matr.: " & dsettrb.Fields("mteNroMatrExterno").value & ")", 2)
        End If
        Resume ErrTrata
    End Sub
    '=================================================================================
    Private Sub cmdDesmTodosFil_Click() Handles cmdDesmTodosFil.Click
        '=================================================================================
        Dim i As Short

        ' The list is hidden while every item is cleared and shown again afterwards.
        Me.lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = False
        Next i
        Me.lstFilial.Visible = True
    End Sub
    '=================================================================================
    Private Sub cmdDesmTodosLot_Click() Handles cmdDesmTodosLot.Click
        '=================================================================================

        Dim i As Short

        Me.lstLotac.Visible = False
        For i = 0 To lstLotac.ListCount - 1
            lstLotac.Selected(i) = False
        Next i
        Me.lstLotac.Visible = True
    End Sub
    '=================================================================================
    Private Sub cmdPLst_Click(ByRef Index As Short)
        '=================================================================================

        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass

        ' The picklist takes the current database class and connection before it is configured.
        PL1.DBClasse = HSIS.BDClasse
        CR77LibLogin.SetaConexao(PL1.DBConexao)
        PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList
        ' Indice is passed back in PL1_Change so the result can be routed to the matching field.
        ' Index 9 is the only case configured here.
        PL1.Indice = Index

        Select Case Index
            Case 9
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crPickList
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' Holds the table name plus a WHERE tail limited to the current company and
                ' enabled GRPS entries. Ordering by code or by name is supplied separately.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"


        End Select

        PL1.Ativa()

    End Sub
    '=================================================================================
    Private Sub cmdSelTodos_Click() Handles cmdSelTodos.Click
        '=================================================================================

        Dim i As Short
        For i = 0 To lstTpPes.ListCount - 1
            lstTpPes.Selected(i) = True
        Next i
    End Sub
    '=================================================================================
    Private Sub cmdSelTodosFil_Click() Handles cmdSelTodosFil.Click
        '=================================================================================
        Dim i As Short

        ' The list is hidden while every item is selected and shown again afterwards.
        Me.lstFilial.Visible = False
        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = True
        Next i

        Me.lstFilial.Visible = True
    End Sub
    '=================================================================================
    Private Sub cmdSelTodosLot_Click() Handles cmdSelTodosLot.Click
        '=================================================================================

        Dim i As Short
        ' Same hide, select all, show pattern as the branch list.
        Me.lstLotac.Visible = False
        For i = 0 To lstLotac.ListCount - 1
            lstLotac.Selected(i) = True
        Next i

        Me.lstLotac.Visible = True
    End Sub
    '=================================================================================
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        '=================================================================================

        On Error GoTo EH
        ' "SAI" closes the form and "IMPRIME" runs sImprime. Any error that reaches here is shown
        ' under "Operação".
        Select Case Button.Key
            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)
            Case "IMPRIME"
                Call sImprime()
        End Select
        Exit Sub
EH:
        Call oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)
    End Sub
    '=================================================================================
    Private Sub Form_Load() Handles MyBase.Load
        '=================================================================================

        Call setaHelpContextID(Me)

        Me.Icon = CR77LibView.FMDI.Icon
        Me.Top = 100
        Me.Left = 100
        Call CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")
        'CST0229
        'sets frame ExpProgFerias
        If HSIS.CustomID = "CST0229" Then
            Me.frExpProgFerias.Visible = True
        Else
            Me.frExpProgFerias.Visible = False
        End If

        lblGPS.Caption = ""
        ' Person types are loaded first, which also sizes vtTpPess for later use in sImprime.
        Call sCarregaTpPess(lstTpPes)

        Call sListaFilial()

        Dim ldummy As Short
        ' ldummy is left at 0, so only enabled lotações are listed.
        Call sListaLotacao(ldummy)

        ' Default limits: 10 months of entitlement and 30 days.
        txMesesDir.Text = "10"
        txDiasLimite.Text = "30"

        Report1 = New CRRelMgr80.CRGerenciadorRelatorios

    End Sub
    '=================================================================================
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        '=================================================================================


    End Sub
    '=================================================================================
    Private Sub sCarregaTpPess(ByRef pLstTpPess As VBLibrary.VB6CheckedListBox)
        '=================================================================================
        ''' Carrega os tipos de pessoa
        '=================================================================================

        Dim oPess As oTipoPessoa
        ' The person-type reader gets the application's connection before it is used.
        oPess = New oTipoPessoa
        CR77LibLogin.SetaConexao(oPess.BD)

        On Error GoTo Trata_Erro
        With oPess
            ' MontaSet opens the set and LeProximo advances it. Retorno stays 0 while a current
            ' record exists.
            .SetTotal = True
            .MontaSet()
            Dim liQtdTiPes As Short = 0
            Do While .Retorno = 0
                ' Only types with TipoFisJur = 1 and PesFisCadastro = 1 are listed, as "code-name"
                ' so that sImprime can split the code off at "-".
                If .TipoFisJur = 1 And .PesFisCadastro = 1 Then
                    ' CST 0305
                    pLstTpPess.AddItem(.CodTipoPessoa & "-" & .Denominacao)
                    liQtdTiPes = liQtdTiPes + 1
                End If
                .LeProximo()
            Loop
            ' Sized after loading so that indexes 1 to the number of listed types are available
            ' for the selected codes.
            ReDim vtTpPess(liQtdTiPes)
        End With
ErrPoint:
        Exit Sub
Trata_Erro:
        ' Errors go to the shared handler labelled "CAGED", and the method then exits.
        Call oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "CAGED")
        Resume ErrPoint
    End Sub
    '=================================================================================
    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change
        '=================================================================================

        If Status Then
            ' Acts only on a successful pick. For index 9 it fills the GPS code and name and ticks
            ' the checkbox, so sImprime applies the GPS filter.
            If Indice <> 0 Then
                Select Case Indice
                    Case 9
                        txCodGRPS.Text = PL1.Retorno1
                        lblGPS.Caption = PL1.Retorno2
                        chkGpsEsp.Value = 1
                End Select
            End If

        End If

        ' Restores the pointer that cmdPLst_Click set to hourglass, whether or not the pick
        ' succeeded.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub
    '=================================================================================
    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        '=================================================================================

        Call oErr.CR_TrataErros(CodErro, Descricao, 16, "Picklist")
    End Sub
    '=================================================================================
    Private Sub txDiasLimite_KeyPress(ByRef KeyAscii As Short) Handles txDiasLimite.KeyPress
        '=================================================================================

        If KeyAscii <> 8 Then
            ' Only digits and backspace (8) are accepted. Any other key is cancelled before it
            ' reaches the box.
            If KeyAscii < 48 Or KeyAscii > 57 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    '=================================================================================
    Private Sub txeCompet_LostFocus() Handles txeCompet.LostFocus
        '=================================================================================
        If CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet) <> "" Then
            ' Keeps the competence number and text in step with the box. An empty box resets them
            ' to 0 and "".
            llCompetencia = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
            lsDtCompet = CRLib80.CRBiblioteca.GetTextBoxValue(txeCompet)
        Else
            llCompetencia = 0
            lsDtCompet = ""
        End If

    End Sub
    '=================================================================================
    Private Sub txMesesDir_KeyPress(ByRef KeyAscii As Short) Handles txMesesDir.KeyPress
        '=================================================================================

        If KeyAscii <> 8 Then
            ' Same filter as the day-limit box: only digits and backspace get through.
            If KeyAscii < 48 Or KeyAscii > 57 Then
                KeyAscii = 0
            End If
        End If
    End Sub
    '=================================================================================
    Private Sub cmdExpProgFerias_Click() Handles cmdExpProgFerias.Click
        '=================================================================================

        f76ExpProgFerias.Show()

    End Sub
End Class
