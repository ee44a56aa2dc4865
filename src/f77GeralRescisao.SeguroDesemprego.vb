' Generates the unemployment-insurance request data for terminated employees and then prints or
' exports it. The routine first validates the form, then works out three consecutive competence
' months that end before or at the current payroll competence. It then selects the matching
' payroll-header rows and asks oSegDes for each employee's value in those three months. Each
' employee's amounts, months and service-length flags are written to oSegDes with Salva. Only
' after every row is saved does it hand off to one of several output routines or build the
' report's selection formulas. The recordset dseti, SalarGn and the step marker ErrorHandler are
' shared across the loop and the common exit SaiRot.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports ADODB
Imports VBLibrary
Imports System.Management
Imports CR_URLCheck

Partial Friend Class f77GeralRescisao
	Inherits VB6Form

    Private Sub sImprime()
        Dim iCampo As Short
        ' Despite its name, ErrorHandler is only a progress marker. It is set before each risky
        ' step and appended to the error text as "Ln.:", so a failure report shows which step was
        ' running.
        Dim ErrorHandler As Short
        Dim wrkData1 As Object = Nothing
        Dim iCodErro As Short
        Dim wLong As Object = Nothing
        Dim wrkData2 As Object = Nothing
        Dim wQtdMeses As Short
        Dim wrkCompetencia As Integer
        Dim wrkCompetenciaAp As Integer
        Dim wrkCompetenciaUl As Integer
        Dim wrkDataRef As Object = Nothing
        Dim wAno As Short
        Dim wMes As Short
        ' Holds a fixed width of 10 characters: 8 integer digits followed by 2 decimal digits,
        ' with no separator. StrUltSal is 11 wide because the three-month sum gets 9 integer
        ' digits.
        Dim StrSomaSal As New VB6FixedString(10)
        Dim StrUltSal As New VB6FixedString(11)
        Dim wstrFormula6 As String = ""
        Dim wSelecao As String = ""
        Dim wPesqEmp As String = ""
        On Error GoTo Rotina_Erro
        ErrorHandler = 0
        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)
        ' These validation exits happen before the hourglass is set, so they do not need to reset
        ' the mouse pointer.
        If Not IsDate6(txeDataInicio.FormattedText) Then
            iCodErro = oErr.CR_Msg(22, 64, "Crítica")
            txeDataInicio.SetFocus()
            Exit Sub
        End If
        If Not IsDate6(txeDataFinal.FormattedText) Then
            iCodErro = oErr.CR_Msg(22, 64, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
        End If
        ' The month count is optional. It is checked only when non-blank, and it is used later
        ' only as text in a report formula.
        If Trim(txQtdeMesUlt36.Text) <> "" Then
            If Not IsNumeric6(txQtdeMesUlt36.Text) Then
                iCodErro = oErr.CR_Msg(24, 64, "Crítica")
                Me.txQtdeMesUlt36.SetFocus()
                Exit Sub
            End If
        End If
        wrkData1 = txeDataInicio.FormattedText
        wrkData2 = txeDataFinal.FormattedText
        ' PC_lCompetencia is read as yyyymm. For example, 202402 gives wAno 2024 and wMes 2.
        wAno = Val(VB.Left(PC_lCompetencia, 4))
        wMes = Val(VB.Right(PC_lCompetencia, 2))
        Dim wAnoAp As Short = wAno
        Dim wMesAp As Short = wMes
        ' Option 1 makes the latest of the three months the competence itself. Otherwise every
        ' month shifts one earlier. With 202402, option 1 gives Ul 202402, middle 202401 and Ap
        ' 202312, while the other setting gives 202401, 202312 and 202311.
        If F_Opcoes.ApurSalReqDesemprego = 1 Then
            ' The yyyy string joined with the two-digit month converts implicitly to the Integer
            ' yyyymm, so 2024 and "02" become 202402.
            wrkCompetenciaUl = CStr(wAnoAp) & Format6(wMesAp, "0#")
        Else
            wAnoAp = wAno
            wMesAp = wMes - 1
            ' Stepping back from January wraps to December of the previous year.
            If wMesAp = 0 Then
                wAnoAp = wAnoAp - 1
                wMesAp = 12
            End If
            wrkCompetenciaUl = CStr(wAnoAp) & Format6(wMesAp, "0#")
            wrkDataRef = Format6("01/" & Format6(wMesAp, "0#") & "/" & CStr(wAnoAp), "dd/mm/yyyy")
        End If
        If F_Opcoes.ApurSalReqDesemprego = 1 Then
            wAnoAp = wAno
            wMesAp = wMes - 1
            If wMesAp = 0 Then
                wAnoAp = wAnoAp - 1
                wMesAp = 12
            End If
            wrkCompetencia = CStr(wAnoAp) & Format6(wMesAp, "0#")
            wrkDataRef = Format6("01/" & Format6(wMesAp, "0#") & "/" & CStr(wAnoAp), "dd/mm/yyyy")
        Else
            wAnoAp = wAno
            wMesAp = wMes - 2
            ' For a valid month, subtracting 2 gives 0 only for February and -1 only for January.
            ' Those map to 12 and 11 of the previous year.
            If wMesAp <= 0 Then
                wAnoAp = wAnoAp - 1
                If wMesAp = 0 Then
                    wMesAp = 12
                Else
                    wMesAp = 11
                End If
            End If
            wrkCompetencia = CStr(wAnoAp) & Format6(wMesAp, "0#")
        End If
        If F_Opcoes.ApurSalReqDesemprego = 1 Then
            wAnoAp = wAno
            wMesAp = wMes - 2
            If wMesAp <= 0 Then
                wAnoAp = wAnoAp - 1
                If wMesAp = 0 Then
                    wMesAp = 12
                Else
                    wMesAp = 11
                End If
            End If
            wrkCompetenciaAp = CStr(wAnoAp) & Format6(wMesAp, "0#")
        Else
            wAnoAp = wAno
            wMesAp = wMes - 3
            ' Subtracting 3 can reach 0, -1 or -2, which map to months 12, 11 and 10 of the
            ' previous year. For example, competence 202402 gives 202311.
            If wMesAp <= 0 Then
                wAnoAp = wAnoAp - 1
                If wMesAp = 0 Then
                    wMesAp = 12
                Else
                    If wMesAp = -1 Then
                        wMesAp = 11
                    Else
                        wMesAp = 10
                    End If
                End If
            End If
            wrkCompetenciaAp = CStr(wAnoAp) & Format6(wMesAp, "0#")
        End If
        ' From here on, exits go through SaiRot so the pointer is restored. The lotação check
        ' below is the one exception, and it resets the pointer itself.
        MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ErrorHandler = 1
        ' Selection option 1 filters by filial plus lotação, so it cannot run with an empty
        ' lotação.
        If optOpc(1).Value = True And Trim(txLotac.Text) = "" Then
            MsgBox6("Lotação não preenchida!", MsgBoxStyle.Critical, "Crítica")
            Me.cmdPLst(0).SetFocus()
            MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If
        'Não mexer tem que ser na base do c2000
        With oFAD
            ' Fills cod_ativ by reference. A False return shows the library's error and stops
            ' before anything is deleted or saved.
            If .CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 13, cod_ativ) = False Then
                iCodErro = oErr.CR_ExibeErros(.CR_CodErro, .CR_MsgErro, 16, "Req. Seg.Desemprego", .CR_TipoErro)
                GoTo SaiRot
            End If
        End With
        ' The value is cut to its first five trimmed characters. If it is blank, message 261 is
        ' shown and the rest of the routine is skipped, falling through to SaiRot.
        cod_ativ = VB.Left(Trim(cod_ativ), 5)
        If cod_ativ = "" Then
            iCodErro = oErr.CR_Msg(261, 16, "Req. Seg.Desemprego")
        Else
            ErrorHandler = 2
            ' A return of -1 from the rubric lookup aborts the run before oSegDes is touched.
            rubRemCaged = oModObj.CR_fGetRubVinculo("RemCaged", "")
            If rubRemCaged = -1 Then GoTo SaiRot
            ErrorHandler = 3
            With oSegDes
                .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                ' Runs once, with only the company code set, before any employee row is saved by
                ' Salva in the loop.
                .Exclui()
            End With
            ErrorHandler = 4
            ' Joins the four tables on the person code. The lotação text and process id are
            ' quote-doubled before concatenation; the company code and numeric values are inserted
            ' as they are.
            Sql = "SELECT  FICHAFINANC_HEADER.*, pfuDtInicioContrato"
            Sql = Sql & " FROM FICHAFINANC_HEADER, PESSOA_FUNC, PESSOA_FIS_FUNC, SELECAO_RESCISAO"
            Sql = Sql & " WHERE fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
            Sql = Sql & " AND fihCodPessoa = pfuCodPessoa"
            Sql = Sql & " AND fihCodPessoa = pffCodPessoa"
            Sql = Sql & " AND fihCodPessoa = rscCodPessoa"
            ' optOpc selects the scope: 0 limits to the filial, 1 to filial and lotação, and 2 to
            ' the single person in lCodPessoa.
            If optOpc(0).Value = True Then
                Sql = Sql & " AND fihNroFilial = " & iNroFilial
            End If
            If optOpc(1).Value = True Then
                Sql = Sql & " AND fihNroFilial = " & iNroFilial
                Sql = Sql & " AND fihCodLotacao = '" & Replace(txLotac.Text, "'", "''") & "'"
            End If
            If optOpc(2).Value = True Then
                Sql = Sql & " AND fihCodPessoa = " & lCodPessoa
            End If
            'Produção 17030/2010 - 08/03/2010
            'Inclusão de causa de rescisão 11 - Falecimento
            If optOpc(2).Value = False Then
                If CR77LibLogin.HSIS.CustomID <> "CST0006" Then
                    Sql = Sql & " AND (pffCausaResc = '02' OR pffCausaResc = '12')"
                Else
                    'Produção 28037/2011 - Data 22/03/2011 - Adequações Req Seg Desemp
                    'Inclusão da causa de rescisão 11 - Força Maior
                    Sql = Sql & " AND (pffCausaResc = '02' OR pffCausaResc = '11' OR pffCausaResc = '12')"
                End If
            End If
            'Produção 24450/2011 - 12/01/2011
            If CRLib80.CRBiblioteca.GetTextBoxValue(txeDataInicio) <> "" Then
                ' The date filter is added only when the start box has a value. BETWEEN includes
                ' both validated boundary dates.
                Sql = Sql & " AND  pffDtRescisao BETWEEN " & _
                oLib.CR_FormatData(txeDataInicio.FormattedText, CR77LibLogin.HSIS.BDClasse)
                Sql = Sql & " AND " & _
                oLib.CR_FormatData(txeDataFinal.FormattedText, CR77LibLogin.HSIS.BDClasse)
            End If
            ' Tipo 2 payrolls are matched without the vigência dates. Every other type also
            ' requires exact start and end vigência.
            If (PC_iTipoFlCalc <> 2) Then
                Sql = Sql & " AND fihTipoFolhaSecund = '" & PC_sTpFolha & "'"
                Sql = Sql & " AND fihDataCompet = " & PC_lCompetencia
                Sql = Sql & " AND fihDtInicVigencia = " & _
                oLib.CR_FormatData(PC_dDtIniVig, CR77LibLogin.HSIS.BDClasse)
                Sql = Sql & " AND fihDtFimVigencia = " & _
                    oLib.CR_FormatData(PC_dDtFimVig, CR77LibLogin.HSIS.BDClasse)
                Sql = Sql & " AND fihCaracFolha = " & PC_iFolhaComplem
            Else
                Sql = Sql & " AND fihTipoFolhaSecund = '" & PC_sTpFolha & "'"
                Sql = Sql & " AND fihDataCompet = " & PC_lCompetencia
                Sql = Sql & " AND fihCaracFolha = " & PC_iFolhaComplem
            End If

            ' The GRPS filter needs three conditions together: the checkbox, a non-blank code, and
            ' output style 2.
            If ((chkGpsEsp.Value = 1) And (Trim(txCodGRPS.Text) <> "")) And OpEstilo(2).Value = True Then
                Sql = Sql & " AND fihCodGRPS =" & Val(txCodGRPS.Text)
            End If

            '* Lotações Habilitadas automaticamente *
            wSelecao = CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "fihNroFilial", "fihCodLotacao", oModObj.CR_TipoRestricao)
            Sql = Sql & wSelecao
            '26070/2011 - Parametrizar Processamento
            If Trim(txIdProc.Text) <> "" Then
                Sql = Sql & " AND rscIdSelecao = '" & Replace(txIdProc.Text, "'", "''") & "'"
            End If
            ErrorHandler = 5
            ' The recordset is read once forward with MoveNext and released at SaiRot.
            dseti = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)
            ErrorHandler = 6
            ' An empty selection shows a message and ends without printing anything.
            If dseti.EOF = True Then
                MsgBox6("Nenhum colaborador foi selecionado !", MsgBoxStyle.Critical, "Crítica")
                GoTo SaiRot
            End If
            ErrorHandler = 7
            ' Each iteration reads three monthly values, formats them and saves one oSegDes row.
            ' Any failed read or save jumps to SaiRot, so rows already saved stay saved and no
            ' output is produced.
            Do While dseti.EOF = False
                SalarAp = 0
                SalarPe = 0
                SalarUl = 0
                ' opAprRem(0) takes the values from the rubric found above through GetVlrRubRem.
                ' Otherwise GetVlrSalCad is used. Both return the amount in SalarGn by reference.
                If opAprRem(0).Value = True Then
                    ErrorHandler = 8
                    'wrkCompetenciaAp
                    If oSegDes.GetVlrRubRem(wrkCompetenciaAp, dseti.Fields("fihCodPessoa").Value, rubRemCaged, SalarGn) = False Then
                        GoTo SaiRot
                    End If
                    SalarAp = SalarGn
                    ErrorHandler = 9
                    'wrkCompetencia
                    If oSegDes.GetVlrRubRem(wrkCompetencia, dseti.Fields("fihCodPessoa").Value, rubRemCaged, SalarGn) = False Then
                        GoTo SaiRot
                    End If
                    SalarPe = SalarGn
                    ErrorHandler = 10
                    'wrkCompetenciaUl
                    If oSegDes.GetVlrRubRem(wrkCompetenciaUl, dseti.Fields("fihCodPessoa").Value, rubRemCaged, SalarGn) = False Then
                        GoTo SaiRot
                    End If
                    SalarUl = SalarGn
                    ErrorHandler = 11
                Else
                    ErrorHandler = 12
                    'wrkCompetenciaAp
                    If oSegDes.GetVlrSalCad(wrkCompetenciaAp, dseti.Fields("fihCodPessoa").Value, SalarGn) = False Then
                        GoTo SaiRot
                    End If
                    SalarAp = SalarGn
                    ErrorHandler = 13
                    'wrkCompetencia
                    If oSegDes.GetVlrSalCad(wrkCompetencia, dseti.Fields("fihCodPessoa").Value, SalarGn) = False Then
                        GoTo SaiRot
                    End If
                    SalarPe = SalarGn
                    ErrorHandler = 14
                    'wrkCompetenciaUl
                    If oSegDes.GetVlrSalCad(wrkCompetenciaUl, dseti.Fields("fihCodPessoa").Value, SalarGn) = False Then
                        GoTo SaiRot
                    End If
                    SalarUl = SalarGn
                    ErrorHandler = 15
                End If
                ErrorHandler = 16
                With oSegDes
                    .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                    .CodPessoa = dseti.Fields("fihCodPessoa").Value
                    ErrorHandler = 17
                    ' For example, 1234.5 formats as "00001234.50", which becomes "0000123450".
                    ' The loop then blanks leading zeros in the first seven positions to give "
                    ' 123450". A zero amount becomes seven spaces followed by "000".
                    StrSomaSal.Value = VB.Left(Format6(SalarAp, "00000000.00"), 8) & VB.Right(Format6(SalarAp, "00000000.00"), 2)
                    For iCampo = 1 To 7
                        If Mid(StrSomaSal.Value, iCampo, 1) = 0 Then
                            Mid(StrSomaSal.Value, iCampo, 1) = Space(1)
                        Else
                            Exit For
                        End If
                    Next
                    .ApSal = StrSomaSal.Value
                    ' Takes the month from yyyymm; for example, Mid of "202311" from position 5
                    ' gives "11".
                    .ApMes = Format6(Val(Mid(CStr(wrkCompetenciaAp), 5)), "00")
                    StrSomaSal.Value = VB.Left(Format6(SalarPe, "00000000.00"), 8) & VB.Right(Format6(SalarPe, "00000000.00"), 2)
                    For iCampo = 1 To 7
                        If Mid(StrSomaSal.Value, iCampo, 1) = 0 Then
                            Mid(StrSomaSal.Value, iCampo, 1) = Space(1)
                        Else
                            Exit For
                        End If
                    Next
                    .PeSal = StrSomaSal.Value
                    .PeMes = Format6(Val(Mid(CStr(wrkCompetencia), 5)), "00")
                    StrSomaSal.Value = VB.Left(Format6(SalarUl, "00000000.00"), 8) & VB.Right(Format6(SalarUl, "00000000.00"), 2)
                    For iCampo = 1 To 7
                        If Mid(StrSomaSal.Value, iCampo, 1) = 0 Then
                            Mid(StrSomaSal.Value, iCampo, 1) = Space(1)
                        Else
                            Exit For
                        End If
                    Next
                    .UlSal = StrSomaSal.Value
                    .UlMes = Format6(Val(Mid(CStr(wrkCompetenciaUl), 5)), "00")
                    ' SalarGn is reused here as the sum of the three months. For example, three
                    ' values of 1500.00 give 4500.00, which is stored as "     450000" after up to
                    ' eight leading zeros are blanked.
                    SalarGn = SalarAp + SalarPe + SalarUl
                    StrUltSal.Value = VB.Left(Format6(SalarGn, "000000000.00"), 9) & VB.Right(Format6(SalarGn, "000000000.00"), 2)
                    For iCampo = 1 To 8
                        If Mid(StrUltSal.Value, iCampo, 1) = 0 Then
                            Mid(StrUltSal.Value, iCampo, 1) = Space(1)
                        Else
                            Exit For
                        End If
                    Next
                    .SomaUltSal = StrUltSal.Value
                    ' A contract that started on or before wrkDataRef minus 35 months counts as a
                    ' full 36. Otherwise the months are counted inclusively: with a reference of
                    ' 01/02/2024 and a start of 15/06/2023, DateDiff gives 8, plus 1 makes "09".
                    wLong = DateAdd6("m", -35, wrkDataRef)
                    ' Both dates are formatted as yyyy/mm/dd so the text comparison follows
                    ' chronological order.
                    If Format6(dseti.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd") <= Format6(wLong, "yyyy/mm/dd") Then
                        .Ul36Meses = 36
                    Else
                        wQtdMeses = DateDiff6("m", dseti.Fields("pfuDtInicioContrato").Value, wrkDataRef) + 1
                        ' A start date after the reference month would give a negative count, so
                        ' it is clamped to 0.
                        If wQtdMeses < 0 Then wQtdMeses = 0
                        .Ul36Meses = Format6(wQtdMeses, "00")
                    End If
                    ' Flag 1 means the contract started on or before five months before the
                    ' reference date. For example, a reference of 01/02/2024 gives a limit of
                    ' 01/09/2023, and any later start gives 2.
                    wLong = DateAdd6("m", -5, wrkDataRef)
                    If Format6(dseti.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd") <= Format6(wLong, "yyyy/mm/dd") Then
                        .Ul6Meses = 1
                    Else
                        .Ul6Meses = 2
                    End If
                    ErrorHandler = 18
                    .Salva()
                    ErrorHandler = 19
                    ' A non-zero Retorno after Salva stops the whole run without producing output.
                    If .Retorno <> 0 Then GoTo SaiRot
                End With
                ErrorHandler = 20
                dseti.MoveNext()
                ErrorHandler = 21
                ' Lets the form repaint and process events during long selections.
                DoEvents6()
            Loop
            ErrorHandler = 22
            ' Output styles 1, 3 and 4 hand the saved rows to separate routines. Any other style
            ' builds the report formulas below.
            If OpEstilo(1).Value = True Then
                sImpressaoDos()
            Else
                If OpEstilo(3).Value = True Then
                    sImpressaoDosNovo()
                Else
                    If OpEstilo(4).Value = True Then
                        sImpressaoArquivo()
                    Else
                        'Impressão em W
                        'Produção 4932/2009 - 15/04/2009
                        ErrorHandler = 23
                        sOcupaTempo()
                        Report1.ClearSubRelatorios()
                        Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)
                        ' Rebuilds the payroll filters in the report's {TABLE.field} syntax, with
                        ' dates written as Date(year,month,day) from their parts.
                        wstrFormula6 = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
                        ' Each of these "in [code, '']" tests also accepts rows whose company code
                        ' is empty.
                        wstrFormula6 = wstrFormula6 & " AND {TIPOFOLHA.tflCodEmpresa} in ['" & CR77Lib.P_EmpTpFolha & "', '']"
                        wstrFormula6 = wstrFormula6 & " AND {CES_CARGO.CodEmpresa} in ['" & CR77Lib.P_EmpCargo & "', '']"
                        wstrFormula6 = wstrFormula6 & " AND {RGL_HORARIO.CodEmpresa} in ['" & CR77Lib.P_EmpHorar & "', '']"
                        wstrFormula6 = wstrFormula6 & " AND {FICHAFINANC_HEADER.fihDataCompet} =" & PC_lCompetencia
                        wstrFormula6 = wstrFormula6 & " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & PC_sTpFolha & "'"
                        wstrFormula6 = wstrFormula6 & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(CDate(PC_dDtIniVig)) & "," & Month(CDate(PC_dDtIniVig)) & "," & DateAndTime.Day(CDate(PC_dDtIniVig)) & ")"
                        wstrFormula6 = wstrFormula6 & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & PC_iFolhaComplem
                        ' Uses the dates captured before the hourglass. The "in ... to" range
                        ' includes both ends.
                        wstrFormula6 = wstrFormula6 & " AND {PESSOA_FIS_FUNC.pffDtRescisao} in Date(" & Year(wrkData1) & "," & Month(wrkData1) & "," & DateAndTime.Day(wrkData1) & ") to  Date(" & Year(wrkData2) & "," & Month(wrkData2) & "," & DateAndTime.Day(wrkData2) & ")"
                        If optOpc(0).Value = True Then
                            wstrFormula6 = wstrFormula6 & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial
                        Else
                            If optOpc(1).Value = True Then
                                wstrFormula6 = wstrFormula6 & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & Replace(txLotac.Text, "'", "''") & "'"
                            Else
                                If optOpc(2).Value = True Then
                                    wstrFormula6 = wstrFormula6 & " AND {FICHAFINANC_HEADER.fihCodPessoa} =" & lCodPessoa
                                End If
                            End If
                        End If
                        ' Mirrors the SQL branch by adding the end-vigência limit only for payroll
                        ' types other than 2.
                        If (PC_iTipoFlCalc <> 2) Then
                            wstrFormula6 = wstrFormula6 & " AND  {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & Year(PC_dDtFimVig) & "," & Month(PC_dDtFimVig) & "," & DateAndTime.Day(PC_dDtFimVig) & ")"
                        End If

                        If ((chkGpsEsp.Value = 1) And (Trim(txCodGRPS.Text) <> "")) And OpEstilo(2).Value = True Then
                            wstrFormula6 = wstrFormula6 & " AND {FICHAFINANC_HEADER.fihCodGRPS} =" & Val(txCodGRPS.Text)
                        End If
                        ' Supplies the same lotação restriction as the SQL, in report syntax.
                        wPesqEmp = CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", _
                            "{FICHAFINANC_HEADER.fihCodLotacao}", oModObj.CR_TipoRestricao)
                        '* Lotações Habilitadas automaticamente *
                        wstrFormula6 = wstrFormula6 & wPesqEmp
                        Report1.SelectionFormula = wstrFormula6
                        'Produção 71482/2014 - 09/12/2014
                        '        Impresso do Req Seg.Desemprego - CST0008
                        Report1.SetFormula("CodAtivEcon= '" & cod_ativ & "'", 4)
                        'Impressão de Residencia - Req. 24891 - Data 11/08/2010
                        If OpEstilo(0).Value = True Then
                            If Trim(txQtdeMesUlt36.Text) <> "" Then
                                Report1.SetFormula("QtdeMesUlt36= Picture ('" & Trim(txQtdeMesUlt36.Text) & "','X X')", 5)
                            End If
                            ' Each checkbox becomes a literal 'SIM' or 'NAO' text formula.
                            ' Unchecked (0) gives 'NAO'.
                            If ChkSelCmp(4).Value = 0 Then
                                Report1.SetFormula("QtdMeses= 'NAO'", 6)
                            Else
                                Report1.SetFormula("QtdMeses= 'SIM'", 6)
                            End If
                            If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                                Report1.SetFormula("ImpNomeFilial= '" & UCase(P_sParEmp500) & "'", 7)
                            End If
                            ' The same base report name is used for both layouts; only the last
                            ' argument differs, 1 here and 0 for the other styles.
                            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrsgde", False, 1)
                        Else
                            If Trim(txQtdeMesUlt36.Text) <> "" Then
                                Report1.SetFormula("QtdeMesUlt36= '" & Trim(txQtdeMesUlt36.Text) & "'", 5)
                            End If
                            If ChkSelCmp(4).Value = 0 Then
                                Report1.SetFormula("QtdMeses= 'NAO'", 6)
                            Else
                                Report1.SetFormula("QtdMeses= 'SIM'", 6)
                            End If
                            If ChkSelCmp(0).Value = 0 Then
                                Report1.SetFormula("ImpCarimbo= 'NAO'", 7)
                            Else
                                Report1.SetFormula("ImpCarimbo= 'SIM'", 7)
                            End If
                            If ChkSelCmp(1).Value = 0 Then
                                Report1.SetFormula("ImpEndereco= 'NAO'", 8)
                            Else
                                Report1.SetFormula("ImpEndereco= 'SIM'", 8)
                            End If
                            If ChkSelCmp(2).Value = 0 Then
                                Report1.SetFormula("ImpAssinatura= 'NAO'", 9)
                            Else
                                Report1.SetFormula("ImpAssinatura= 'SIM'", 9)
                            End If
                            If ChkSelCmp(3).Value = 0 Then
                                Report1.SetFormula("ImpProtocolo= 'NAO'", 10)
                            Else
                                Report1.SetFormula("ImpProtocolo= 'SIM'", 10)
                            End If
                            If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                                Report1.SetFormula("ImpNomeFilial= '" & UCase(P_sParEmp500) & "'", 11)
                            End If
                            'Produção - 33195/2012
                            If (chkGpsEsp.Value = 1) And (Trim(txCodGRPS.Text) <> "") And OpEstilo(2).Value = True Then
                                ' The GPS label is built from the code and the caption, then
                                ' quote-doubled so it fits inside the formula's string literal.
                                Report1.SetFormula("NomeGPS= '" & "GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 12)
                            End If
                            'Produção 28037/2011 - Data 22/03/2011 - Adequações Req Seg Desemp
                            'Opção para imprimir uma testemunha.
                            If ChkSelCmp(5).Value = 0 Then
                                Report1.SetFormula("ImpProtocolo2= 'NAO'", 13)
                            Else
                                Report1.SetFormula("ImpProtocolo2= 'SIM'", 13)
                            End If
                            Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrsgde", False, 0)
                        End If
                        ErrorHandler = 24
                        ' A failed report action shows the report's own error code and message,
                        ' tagged with the step number.
                        If Report1.Action(1) = False Then
                            ErrorHandler = 25
                            iCodErro = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão Ln.: " & ErrorHandler, 0)
                            ErrorHandler = 26
                        End If
                    End If
                End If
            End If
        End If
' This is the common exit for success, for handled failures and for errors resumed here. It
' releases the recordset and restores the pointer.
SaiRot:
        CR77Lib.CR_ReleaseObject(dseti)
        dseti = Nothing
        MousePointer = VBRUN.MousePointerConstants.vbDefault
        Exit Sub
        ' Tratar erro
Rotina_Erro:
        ' The caller's choice from the error dialog decides how to continue: 4 retries the failing
        ' statement, 5 skips to the next one, and any other value leaves through SaiRot.
        iCodErro = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão Requerimento Ln.: " & ErrorHandler, 0)
        Select Case iCodErro
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        Resume SaiRot
    End Sub

End Class
