' Builds and prints unemployment-insurance request data for terminated employees. It validates the
' form, works out three consecutive yyyymm periods from the current competence, and queries
' payroll headers for employees whose termination matches the selected causes and dates. For each
' employee it writes one formatted record through oSegDes. It then prints through a text or file
' routine, or through Report1 with a selection formula. The steps share form-level state (dseti,
' SalarGn, SalarAp/SalarPe/SalarUl, cod_ativ, rubRemCaged, Sql), so the order is fixed:
' validation, periods, parameters, clearing, query, per-employee loop, output.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VBRUN = VBLibrary.VBRUN
Imports VBLibrary.VB6Util
Imports VBLibrary.VB6Methods
Imports VBLibrary.VB6VariantMethods

Partial Class f76ReqSeguroDesImp
	Inherits VBLibrary.VB6Form

    Private Sub sImprime()

        ' Any runtime error jumps to L2, which reports it with the current lPasso value.
        On Error GoTo L2

        Dim lAnoApurado As Integer
        Dim lAnoCalculado As Integer
        Dim lAnoUltimo As Integer

        Dim ano3 As Short
        Dim lAnoAnterior As Short

        Dim lMesAnterior As Short
        Dim mes3 As Short
        Dim iMeses As Short
        Dim iRetorno As Short

        Dim i As Short

        Dim cvDataSel As Object
        Dim cvSalFixo As Object

        Dim cvData3 As Object
        Dim cvMaxvigenci As Object
        Dim cSal As New FixedString(10)
        Dim cSalTot As New FixedString(11)
        Dim sSelecao As String = ""
        Dim sSQLRestricaoAplicacao As String = ""
        Dim sSQLRestricaoRelatorio As String = ""

        ' Step counter updated before each stage and shown in error messages, so the failing stage
        ' can be identified.
        Dim lPasso As Short = 0

        CR77LibRelats.CR_s77SetRPreviewDim(Report1, Me.Caption)


        '-> Verifica o preenchimento das datas

        If Not IsDate6(txeDataInicio.FormattedText) Then
            ' Input checks that exit here run before the hourglass is set, so they do not need to
            ' restore the pointer.
            iRetorno = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
            txeDataInicio.SetFocus()
            Exit Sub
        End If

        If Not IsDate6(txeDataFinal.FormattedText) Then
            iRetorno = CR77Lib.oErr.CR_Msg(22, 64, "Crítica")
            txeDataFinal.SetFocus()
            Exit Sub
        End If

        '-> Verifica o preenchimento da quantidade de meses

        If Trim(txQtdeMesUlt36.Text) <> "" Then
            If Not IsNumeric6(txQtdeMesUlt36.Text) Then
                iRetorno = CR77Lib.oErr.CR_Msg(24, 64, "Crítica")
                txQtdeMesUlt36.SetFocus()
                Exit Sub
            End If
        End If

        ' These are kept for the report's rescission-date range in the Report1 branch.
        cvDataSel = txeDataInicio.FormattedText
        cvSalFixo = txeDataFinal.FormattedText

        ' The competence is read as yyyymm: the first four characters give the year and the last
        ' two give the month.
        ano3 = Val(VB.Left(CR77Lib.PC_lCompetencia, 4))
        mes3 = Val(VB.Right(CR77Lib.PC_lCompetencia, 2))


        lAnoAnterior = ano3
        lMesAnterior = mes3


        ' With option 1 the three-month window ends at the competence month itself; otherwise it
        ' ends one month earlier.
        If F_REM.F_Opcoes.ApurSalReqDesemprego = 1 Then

            lAnoUltimo = CInt(CStr(lAnoAnterior) & Format6(lMesAnterior, "0#"))

        Else

            lAnoAnterior = ano3
            lMesAnterior = mes3 - 1
            If lMesAnterior = 0 Then
                lAnoAnterior = lAnoAnterior - 1
                lMesAnterior = 12
            End If


            ' The month is padded to two digits before joining, so year 2023 and month 12 give
            ' 202312 as an Integer.
            lAnoUltimo = CInt(CStr(lAnoAnterior) & Format6(lMesAnterior, "0#"))

            ' In both branches cvData3 ends up as the first day of the month before the
            ' competence. It anchors the 36- and 6-month tenure checks below.
            cvData3 = Format6("01/" & Format6(lMesAnterior, "0#") & "/" & lAnoAnterior, "dd/mm/yyyy")


        End If


        If F_REM.F_Opcoes.ApurSalReqDesemprego = 1 Then

            lAnoAnterior = ano3
            lMesAnterior = mes3 - 1
            If lMesAnterior = 0 Then
                lAnoAnterior = lAnoAnterior - 1
                lMesAnterior = 12
            End If

            lAnoCalculado = CInt(CStr(lAnoAnterior) & Format6(lMesAnterior, "0#"))

            cvData3 = Format6("01/" & Format6(lMesAnterior, "0#") & "/" & lAnoAnterior, "dd/mm/yyyy")
        Else

            lAnoAnterior = ano3
            ' Borrowing a year maps month 0 to 12 and -1 to 11. Example: competence 202402 gives
            ' month 0 here, so lAnoCalculado becomes 202312.
            lMesAnterior = mes3 - 2
            If lMesAnterior <= 0 Then
                lAnoAnterior = lAnoAnterior - 1
                If lMesAnterior = 0 Then
                    lMesAnterior = 12
                Else
                    lMesAnterior = 11
                End If
            End If

            lAnoCalculado = CInt(CStr(lAnoAnterior) & Format6(lMesAnterior, "0#"))

        End If


        If F_REM.F_Opcoes.ApurSalReqDesemprego = 1 Then
            lAnoAnterior = ano3
            lMesAnterior = mes3 - 2
            If lMesAnterior <= 0 Then
                lAnoAnterior = lAnoAnterior - 1
                If lMesAnterior = 0 Then
                    lMesAnterior = 12
                Else
                    lMesAnterior = 11
                End If
            End If

            lAnoApurado = CInt(CStr(lAnoAnterior) & Format6(lMesAnterior, "0#"))
        Else
            lAnoAnterior = ano3
            ' Three months back can go as far as -2, hence the extra case mapping it to 10.
            ' Example: competence 202402 without option 1 gives 202311. The whole window is then
            ' Apurado 202311, Calculado 202312, Ultimo 202401.
            lMesAnterior = mes3 - 3
            If lMesAnterior <= 0 Then
                lAnoAnterior = lAnoAnterior - 1
                If lMesAnterior = 0 Then
                    lMesAnterior = 12
                ElseIf lMesAnterior = -1 Then
                    lMesAnterior = 11
                Else
                    lMesAnterior = 10
                End If
            End If

            lAnoApurado = CInt(CStr(lAnoAnterior) & Format6(lMesAnterior, "0#"))
        End If


        ' From here on, every exit passes through L1, which restores the default pointer; the two
        ' checks below restore it themselves.
        MousePointer = VBRUN.MousePointerConstants.vbHourglass

        lPasso = 1
        If optOpc(1).Value And Trim(txLotac.Text) = "" Then
            MsgBox6("Lotação não preenchida!", MsgBoxStyle.Critical, "Crítica")
            cmdPLst(0).SetFocus()
            MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        If optOpc(3).Value And Trim(txArea.Text) = "" Then
            MsgBox6("Área não preenchida!", MsgBoxStyle.Critical, "Crítica")
            cmdPLst(2).SetFocus()
            MousePointer = VBRUN.MousePointerConstants.vbDefault
            Exit Sub
        End If

        With CR77Lib.oFAD
            ' Reads the company's economic-activity parameter into cod_ativ. On failure the
            ' library's error is shown and processing stops.
            If Not .CR_fGetParamGEF(2, CR77LibLogin.HSIS.CodEmpresa, iNroFilial, 13, cod_ativ) Then
                iRetorno = CR77Lib.oErr.CR_ExibeErros(.CR_CodErro, .CR_MsgErro, 16, "Req. Seg.Desemprego", .CR_TipoErro)
                GoTo L1
            End If
        End With

        ' Only the first five characters of the trimmed value are kept; an empty result stops
        ' processing.
        cod_ativ = VB.Left(Trim(cod_ativ), 5)
        If cod_ativ = "" Then
            iRetorno = CR77Lib.oErr.CR_Msg(261, 16, "Req. Seg.Desemprego")
            GoTo L1
        End If

        lPasso = 2

        ' A return of -1 stops processing without a message here.
        rubRemCaged = CR77Lib.oModObj.CR_fGetRubVinculo("RemCaged", "")
        If rubRemCaged = -1 Then
            GoTo L1
        End If

        lPasso = 3
        ' Exclui runs with only the company code set, before the loop saves one record per
        ' selected employee.
        With oSegDes
            .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            .Exclui()
        End With

        lPasso = 4


        ' The SELECT joins payroll headers with employee, personal and rescission-selection rows
        ' on the person code. The area table joins in only for the area option.
        Sql = "SELECT  FICHAFINANC_HEADER.*, pfuDtInicioContrato"
        Sql = Sql & " FROM FICHAFINANC_HEADER, PESSOA_FUNC, PESSOA_FIS_FUNC, SELECAO_RESCISAO"

        If optOpc(3).Value And Trim(txArea.Text) <> "" Then
            Sql = Sql & " , CAD_AREA_LOTACAO "
        End If

        Sql = Sql & " WHERE fihCodEmpresa = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
        Sql = Sql & " AND fihCodPessoa = pfuCodPessoa"
        Sql = Sql & " AND fihCodPessoa = pffCodPessoa"

        Sql = Sql & " AND fihCodPessoa = rscCodPessoa"

        If optOpc(3).Value And Trim(txArea.Text) <> "" Then
            Sql = Sql & " AND CAD_AREA_LOTACAO.CodLotacao = pfuCodLotacao"
            Sql = Sql & " AND CAD_AREA_LOTACAO.CodEmpresa ='" & CR77Lib.P_EmpLotac & "'"
            Sql = Sql & " AND CAD_AREA_LOTACAO.CodArea = '" & Replace(Me.txArea.Text, "'", "''") & "'"
        End If

        ' Options 0 and 1 restrict by branch, 1 also by lotação, and 2 selects a single person;
        ' option 3 is handled by the area join above.
        If optOpc(0).Value Then
            Sql = Sql & " AND fihNroFilial = " & iNroFilial
        End If

        If optOpc(1).Value Then
            Sql = Sql & " AND fihNroFilial = " & iNroFilial
            Sql = Sql & " AND fihCodLotacao = '" & Replace(Me.txLotac.Text, "'", "''") & "'"
        End If

        If optOpc(2).Value Then
            Sql = Sql & " AND fihCodPessoa = " & lCodPessoa
        End If

        ' Termination-cause filtering is skipped when a single person is chosen. The CST0006
        ' customization also accepts cause '11'.
        If Not optOpc(2).Value Then

            If CR77LibLogin.HSIS.CustomID <> "CST0006" Then
                Sql = Sql & " AND (pffCausaResc = '02' OR pffCausaResc = '12')"
            Else
                Sql = Sql & " AND (pffCausaResc = '02' OR pffCausaResc = '11' OR pffCausaResc = '12')"
            End If
        End If


        ' The rescission date range is applied only when the start field has a value. Both ends
        ' are formatted for the connected database class.
        If CRLib80.CRBiblioteca.GetTextBoxValue(Me.txeDataInicio) <> "" Then
            Sql = Sql & " AND  pffDtRescisao BETWEEN " & CR77Lib.oLib.CR_FormatData(txeDataInicio.FormattedText, CR77LibLogin.HSIS.BDClasse)
            Sql = Sql & " AND " & CR77Lib.oLib.CR_FormatData(txeDataFinal.FormattedText, CR77LibLogin.HSIS.BDClasse)
        End If

        ' When PC_iTipoFlCalc is 2, the validity-date equality is left out and only type,
        ' competence and characteristic are matched.
        If CR77Lib.PC_iTipoFlCalc <> 2 Then
            Sql = Sql & " AND fihTipoFolhaSecund = '" & CR77Lib.PC_sTpFolha & "'"
            Sql = Sql & " AND fihDataCompet = " & CR77Lib.PC_lCompetencia
            Sql = Sql & " AND fihDtInicVigencia = " & CR77Lib.oLib.CR_FormatData(CR77Lib.PC_dDtIniVig, CR77LibLogin.HSIS.BDClasse)
            Sql = Sql & " AND fihDtFimVigencia = " & CR77Lib.oLib.CR_FormatData(CR77Lib.PC_dDtFimVig, CR77LibLogin.HSIS.BDClasse)
            Sql = Sql & " AND fihCaracFolha = " & CR77Lib.PC_iFolhaComplem
        Else
            Sql = Sql & " AND fihTipoFolhaSecund = '" & CR77Lib.PC_sTpFolha & "'"
            Sql = Sql & " AND fihDataCompet = " & CR77Lib.PC_lCompetencia
            Sql = Sql & " AND fihCaracFolha = " & CR77Lib.PC_iFolhaComplem
        End If

        ' The GRPS code filter needs the checkbox, a non-blank code and OpEstilo(2) together.
        If chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked And Trim(txCodGRPS.Text) <> "" And OpEstilo(2).Value = True Then
            Sql = Sql & " AND fihCodGRPS =" & Val(txCodGRPS.Text)
        End If


        ' The access-restriction clause for branch and lotação is appended as returned by the
        ' library.
        sSQLRestricaoAplicacao = CR77Lib.CR_GetSqlAplRestricao(CR77LibLogin.HSIS.CodEmpresa, "fihNroFilial", "fihCodLotacao", CR77Lib.oModObj.CR_TipoRestricao)

        Sql = Sql & sSQLRestricaoAplicacao

        If Trim(txIdProc.Text) <> "" Then
            Sql = Sql & " AND rscIdSelecao = '" & Replace(txIdProc.Text, "'", "''") & "'"
        End If

        lPasso = 5
        ' dseti stays open until L1 releases it, whichever way the procedure ends.
        dseti = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)

        lPasso = 6

        If dseti.EOF Then
            MsgBox6("Nenhum colaborador foi selecionado !", MsgBoxStyle.Critical, "Crítica")
            GoTo L1
        End If


        lPasso = 7

        While Not dseti.EOF

            ' Reset per employee so a value from the previous row is never carried over.
            Me.SalarAp = 0
            Me.SalarPe = 0
            Me.SalarUl = 0

            ' opAprRem(0) takes each month's amount from the rubric linked as RemCaged; otherwise
            ' the registered salary is used. Either lookup returns its value in SalarGn.
            If opAprRem(0).Value Then


                lPasso = 8
                ' A failed lookup aborts the whole run; records already saved for earlier
                ' employees are not removed here.
                If oSegDes.GetVlrRubRem(lAnoApurado, dseti.Fields("fihCodPessoa").Value, rubRemCaged, SalarGn) = False Then 'Inconsistência
                    GoTo L1
                End If
                Me.SalarAp = SalarGn


                lPasso = 9

                If oSegDes.GetVlrRubRem(lAnoCalculado, dseti.Fields("fihCodPessoa").Value, rubRemCaged, SalarGn) = False Then 'Inconsistência
                    GoTo L1
                End If
                Me.SalarPe = SalarGn


                lPasso = 10
                If oSegDes.GetVlrRubRem(lAnoUltimo, dseti.Fields("fihCodPessoa").Value, rubRemCaged, SalarGn) = False Then 'Inconsistência
                    GoTo L1
                End If
                Me.SalarUl = SalarGn
                lPasso = 11


            Else

                lPasso = 12
                If oSegDes.GetVlrSalCad(lAnoApurado, dseti.Fields("fihCodPessoa").Value, SalarGn) = False Then
                    GoTo L1
                End If
                Me.SalarAp = SalarGn

                lPasso = 13
                If oSegDes.GetVlrSalCad(lAnoCalculado, dseti.Fields("fihCodPessoa").Value, SalarGn) = False Then
                    GoTo L1
                End If
                Me.SalarPe = SalarGn

                lPasso = 14
                If oSegDes.GetVlrSalCad(lAnoUltimo, dseti.Fields("fihCodPessoa").Value, SalarGn) = False Then
                    GoTo L1
                End If

                Me.SalarUl = SalarGn

                lPasso = 15

            End If

            lPasso = 16

            With oSegDes
                .CodEmpresa = CR77LibLogin.HSIS.CodEmpresa
                .CodPessoa = dseti.Fields("fihCodPessoa").Value

                lPasso = 17
                'Apurado
                cSal.Value = VB.Left(Format6(SalarAp, "00000000.00"), 8) & VB.Right(Format6(SalarAp, "00000000.00"), 2)
                ' Example: 1234.56 formats as 00001234.56 and joins to 0000123456 with no
                ' separator. Leading zeros among the first seven characters become spaces, giving
                ' "    123456". At least three digits stay, so zero becomes "       000".
                For i = 1 To 7
                    If Mid(cSal.Value, i, 1) = 0 Then
                        Mid(cSal.Value, i, 1) = Space(1)
                    Else
                        Exit For
                    End If
                Next i
                .ApSal = cSal.Value
                ' Characters from position 5 of the yyyymm value give the month, e.g. 202311 gives
                ' "11".
                .ApMes = Format6(Val(Mid(CStr(lAnoApurado), 5)), "00")

                'Passado
                cSal.Value = VB.Left(Format6(SalarPe, "00000000.00"), 8) & VB.Right(Format6(SalarPe, "00000000.00"), 2)
                For i = 1 To 7
                    If Mid(cSal.Value, i, 1) = 0 Then
                        Mid(cSal.Value, i, 1) = Space(1)
                    Else
                        Exit For
                    End If
                Next i
                .PeSal = cSal.Value
                .PeMes = Format6(Val(Mid(CStr(lAnoCalculado), 5)), "00")

                'Ultimo
                cSal.Value = VB.Left(Format6(SalarUl, "00000000.00"), 8) & VB.Right(Format6(SalarUl, "00000000.00"), 2)
                For i = 1 To 7
                    If Mid(cSal.Value, i, 1) = 0 Then
                        Mid(cSal.Value, i, 1) = Space(1)
                    Else
                        Exit For
                    End If
                Next i
                .UlSal = cSal.Value
                .UlMes = Format6(Val(Mid(CStr(lAnoUltimo), 5)), "00")

                'Três ultimos
                SalarGn = SalarAp + SalarPe + SalarUl
                ' The sum uses a 12-character mask, giving 11 characters with up to eight leading
                ' zeros blanked.
                cSalTot.Value = VB.Left(Format6(SalarGn, "000000000.00"), 9) & VB.Right(Format6(SalarGn, "000000000.00"), 2)
                For i = 1 To 8
                    If Mid(cSalTot.Value, i, 1) = 0 Then
                        Mid(cSalTot.Value, i, 1) = Space(1)
                    Else
                        Exit For
                    End If
                Next i

                .SomaUltSal = cSalTot.Value

                'obter ultimo mês  36

                cvMaxvigenci = DateAdd6("m", -35, cvData3)

                ' Dates are compared as yyyy/mm/dd strings, which sort in date order. If the
                ' contract started on or before 35 months before cvData3, the count caps at 36.
                If Format6(dseti.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd") <= Format6(cvMaxvigenci, "yyyy/mm/dd") Then
                    .Ul36Meses = 36
                Else
                    ' Otherwise the months are counted inclusively. Example: cvData3 01/01/2024
                    ' and a start of 15/03/2023 give 10 + 1 = 11. A start after cvData3 gives a
                    ' negative count, which is clamped to 0.
                    iMeses = DateDiff6("m", dseti.Fields("pfuDtInicioContrato").Value, cvData3, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                    If iMeses < 0 Then
                        iMeses = 0
                    End If
                    .Ul36Meses = Format6(iMeses, "00")
                End If

                ' 1 means the contract began at least five months before cvData3, 2 means later.
                ' Example: cvData3 01/01/2024 gives a cutoff of 01/08/2023.
                cvMaxvigenci = DateAdd6("m", -5, cvData3)
                If Format6(dseti.Fields("pfuDtInicioContrato").Value, "yyyy/mm/dd") <= Format6(cvMaxvigenci, "yyyy/mm/dd") Then
                    .Ul6Meses = 1
                Else
                    .Ul6Meses = 2
                End If
                lPasso = 18
                ' A true Retorno after saving aborts the run, like a failed salary lookup.
                .Salva()
                lPasso = 19
                If .Retorno Then
                    GoTo L1
                End If

            End With

            lPasso = 20
            dseti.MoveNext()
            lPasso = 21
            ' Lets the form process pending events during long selections.
            DoEvents6()

        End While

        lPasso = 22

        ' OpEstilo(1), (3) and (4) hand the saved records to their own output routines; any other
        ' choice prints through Report1.
        If OpEstilo(1).Value Then
            sImpressaoDos()
        ElseIf OpEstilo(3).Value Then
            sImpressaoDosNovo()
        ElseIf OpEstilo(4).Value Then
            sImpressaoArquivo()
        Else

            lPasso = 23

            sOcupaTempo()


            Report1.LogOnServer(CR77Lib.CR_oRegConexao.FonteDados, CR77Lib.CR_oRegConexao.UserID, CR77Lib.CR_oRegConexao.UserPWD)

            ' Selection formula in the report's own syntax, with {table.field} names and
            ' Date(y,m,d) literals. Shared tables accept either the configured company or an empty
            ' company code.
            sSelecao = "{FICHAFINANC_HEADER.fihCodEmpresa} = '" & CR77LibLogin.HSIS.CodEmpresa & "'"
            sSelecao = sSelecao & " AND {TIPOFOLHA.tflCodEmpresa} in ['" & CR77Lib.P_EmpTpFolha & "', '']"
            sSelecao = sSelecao & " AND {CES_CARGO.CodEmpresa} in ['" & CR77Lib.P_EmpCargo & "', '']"
            sSelecao = sSelecao & " AND {RGL_HORARIO.CodEmpresa} in ['" & CR77Lib.P_EmpHorar & "', '']"


            sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihDataCompet} =" & CR77Lib.PC_lCompetencia
            sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihTipoFolhaSecund} = '" & CR77Lib.PC_sTpFolha & "'"
            ' Unlike the SQL above, the report bounds validity with >= here and <= below instead
            ' of equality. The end bound is skipped when PC_iTipoFlCalc is 2.
            sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihDtInicVigencia} >= Date(" & Year(CR77Lib.PC_dDtIniVig) & "," & Month(CR77Lib.PC_dDtIniVig) & "," & VB.Day(CR77Lib.PC_dDtIniVig) & ")"
            sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihCaracFolha} = " & CR77Lib.PC_iFolhaComplem

            ' Uses the dates captured in cvDataSel and cvSalFixo after validation.
            sSelecao = sSelecao & " AND {PESSOA_FIS_FUNC.pffDtRescisao} in Date(" & Year(cvDataSel) & "," & Month(cvDataSel) & "," & VB.Day(cvDataSel) & ") to  Date(" & Year(cvSalFixo) & "," & Month(cvSalFixo) & "," & VB.Day(cvSalFixo) & ")"

            If optOpc(0).Value Then
                sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial
            ElseIf optOpc(1).Value Then
                sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial & " and {FICHAFINANC_HEADER.fihCodLotacao} = '" & Me.txLotac.Text & "'"
            ElseIf optOpc(2).Value Then
                sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihCodPessoa} =" & Me.lCodPessoa
            End If


            If CR77Lib.PC_iTipoFlCalc <> 2 Then
                sSelecao = sSelecao & " AND  {FICHAFINANC_HEADER.fihDtFimVigencia} <= Date(" & Year(CR77Lib.PC_dDtFimVig) & "," & Month(CR77Lib.PC_dDtFimVig) & "," & VB.Day(CR77Lib.PC_dDtFimVig) & ")"
            End If

            ' The area filter accepts the typed area or an empty area code.
            If optOpc(3).Value And Trim(txArea.Text) <> "" Then
                sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihNroFilial} = " & iNroFilial
                sSelecao = sSelecao & " AND {CAD_AREA_LOTACAO.CodArea} in ['" & txArea.Text & "', ''] "
            End If

            If chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked And Trim(txCodGRPS.Text) <> "" And OpEstilo(2).Value = True Then
                sSelecao = sSelecao & " AND {FICHAFINANC_HEADER.fihCodGRPS} =" & txCodGRPS.Text
            End If

            ' Same restriction as the query, rebuilt in report-field syntax.
            sSQLRestricaoRelatorio = CR77Lib.CR_GetSqlRelRestricao(CR77LibLogin.HSIS.CodEmpresa, "{FICHAFINANC_HEADER.fihNroFilial}", "{FICHAFINANC_HEADER.fihCodLotacao}", CR77Lib.oModObj.CR_TipoRestricao)
            sSelecao = sSelecao & sSQLRestricaoRelatorio

            Report1.SelectionFormula = sSelecao
            ' The second argument of SetFormula is the formula slot; each style fills its own
            ' numbered slots.
            Report1.SetFormula("CodAtivEcon= '" & cod_ativ & "'", 4)

            ' OpEstilo(0) uses report variant 1 and shows the month count through Picture with the
            ' 'X X' mask. The other styles use variant 0 and pass SIM/NAO flags for the optional
            ' sections.
            If OpEstilo(0).Value Then
                If Trim(txQtdeMesUlt36.Text) <> "" Then
                    Report1.SetFormula("QtdeMesUlt36= " & "Picture ('" & Trim(txQtdeMesUlt36.Text) & "','X X')", 5)
                End If

                If ChkSelCmp(4).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("QtdMeses= 'NAO'", 6)
                Else
                    Report1.SetFormula("QtdMeses= 'SIM'", 6)
                End If

                If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                    Report1.SetFormula("ImpNomeFilial= '" & UCase(CRObsoletas.P_sParEmp500) & "'", 7)
                End If

                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrsgde", False, 1)
            Else
                If Trim(txQtdeMesUlt36.Text) <> "" Then
                    Report1.SetFormula("QtdeMesUlt36= " & "'" & Trim(txQtdeMesUlt36.Text) & "'", 5)
                End If

                If ChkSelCmp(4).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("QtdMeses= 'NAO'", 6)
                Else
                    Report1.SetFormula("QtdMeses= 'SIM'", 6)
                End If

                If ChkSelCmp(0).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("ImpCarimbo= 'NAO'", 7)
                Else
                    Report1.SetFormula("ImpCarimbo= 'SIM'", 7)
                End If

                If ChkSelCmp(1).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("ImpEndereco= 'NAO'", 8)
                Else
                    Report1.SetFormula("ImpEndereco= 'SIM'", 8)
                End If

                If ChkSelCmp(2).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("ImpAssinatura= 'NAO'", 9)
                Else
                    Report1.SetFormula("ImpAssinatura= 'SIM'", 9)
                End If

                If ChkSelCmp(3).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("ImpProtocolo= 'NAO'", 10)
                Else
                    Report1.SetFormula("ImpProtocolo= 'SIM'", 10)
                End If

                If CR77LibLogin.HSIS.CustomID = "CST0024" Then
                    Report1.SetFormula("ImpNomeFilial= '" & UCase(CRObsoletas.P_sParEmp500) & "'", 11)
                End If

                If chkGpsEsp.Value = VBRUN.CheckBoxConstants.vbChecked And Trim(txCodGRPS.Text) <> "" And OpEstilo(2).Value = True Then
                    Report1.SetFormula("NomeGPS= 'GPS: " & Replace(txCodGRPS.Text & "-" & lblGPS.Caption, "'", "''") & "'", 12)
                End If

                If ChkSelCmp(5).Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                    Report1.SetFormula("ImpProtocolo2= 'NAO'", 13)
                Else
                    Report1.SetFormula("ImpProtocolo2= 'SIM'", 13)
                End If

                Report1.ReportFileName = CR77Lib.CR_f76MontaNomeExterno("rrsgde", False, 0)

            End If


            lPasso = 24

            ' A false result from Action(1) shows the report's own error code and message,
            ' labelled with the step number.
            If Not Report1.Action(1) Then
                lPasso = 25
                iRetorno = CR77Lib.oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão Ln.: " & lPasso, 0)
                lPasso = 26
            End If

        End If

' Common exit: releases the recordset and restores the default mouse pointer.
L1:
        CR77Lib.CR_ReleaseObject(dseti)
        dseti = Nothing

        MousePointer = VBRUN.MousePointerConstants.vbDefault

        Exit Sub

L2:
        ' The handler's return decides the next step: 4 retries the failing statement, 5 continues
        ' after it, and anything else goes to cleanup.
        iRetorno = CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Impressão Requerimento Ln.: " & lPasso, 0)
        Select Case iRetorno
            Case 4
                Resume
            Case 5
                Resume Next
        End Select
        Resume L1

    End Sub

End Class
