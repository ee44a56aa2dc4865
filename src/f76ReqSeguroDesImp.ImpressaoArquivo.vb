' Exports a fixed-layout text file built from one query that joins registration, company, branch,
' schedule, job and person tables with seg_Desempr. sImpressaoArquivo runs the query, asks the
' user for a target path, then writes a header record from f00Header, one detail record per row
' from f01Detalhe, and a trailer from f99Trailer that receives the detail count. fCentraliza,
' fEspaceja and fImpLinha are text helpers, and fImpLinha writes through the shared Arquivo field
' rather than the local handle the export opens.
Imports ADODB
Imports VBLibrary
Imports VisualBasic6_Support

Partial Friend Class f76ReqSeguroDesImp
	Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' File number used by fImpLinha; it must refer to an open file before fImpLinha is called.
    ''' </summary>
    Dim Arquivo As Short


    Private Function fCentraliza(ByRef pCenter As Object) As String

        Dim i As Object = Nothing

        ' pCenter is ByRef, so the caller's variable is trimmed as well.
        pCenter = Trim(pCenter)
        ' Centers within 38 columns: a 10-character text gives (38-10)/2 = 14, so 14 leading
        ' spaces.
        i = (38 - Len6(pCenter)) / 2
        i = Int(i)

        If i > 0 Then
            fCentraliza = Space(i) & pCenter
        Else
            ' Reached when the text is 38 characters or longer; up to 44 characters are kept and
            ' anything beyond is cut.
            fCentraliza = Strings.Left(pCenter, 44)
        End If

    End Function

    Private Function fEspaceja(ByRef ptexto As Object) As String
        Dim iVar As Object = Nothing
        Dim sString As String = ""

        ' Puts one space between characters and none after the last, so "ABC" becomes "A B C"; an
        ' empty input returns "".
        For iVar = 1 To Len6(ptexto)
            If iVar <> Len6(ptexto) Then
                sString = sString & Mid(CStr(ptexto), CInt(iVar), 1) & " "
            Else
                sString = sString & Mid(CStr(ptexto), CInt(iVar), 1)
            End If
        Next

        fEspaceja = sString

    End Function

    Private Function fImpLinha(ByVal ptexto As Object, ByVal pQuantas As Short) As Object

        Dim vIntLoop As Short

        ' Writes the same line pQuantas times; zero or a negative count writes nothing.
        For vIntLoop = 1 To pQuantas
            FilePrintLine6(CInt(Arquivo), ptexto)
        Next

    End Function


    Public Sub sImpressaoArquivo()

        On Error GoTo L1

        Dim x As String
        Dim Rst As ADODB.Recordset = Nothing
        Dim iIndice As Short

        Dim sRetArquivo As String = ""

        Sql = "Select pesNomeExtenso, PESESEndTpLogradouro, pesEndRua,pesEndNumero,pesTelefone,pesEndComplem,pfiCPFNumeroDigito, "
        Sql = Sql & "pesEndCEP,pesEndEstado,pfiNomeMae,empTipoEmpresa,empRazaoSocial,"
        Sql = Sql & "filCGCCompleto, filCodTipoLogradouro, filEndRua,filEndNumero,filEndComplem,filEndBairro,filEndCEP,"
        Sql = Sql & "filEndCidade,filEndEstado,mteNroMatrExterno,pfuCodLotacao,"
        Sql = Sql & "filCEINumero,pfiPisNumeroDigito,pfiCTPSNumero,pfiCTPSSerie,"
        Sql = Sql & "pfiCTPSEstado,C.CodCBO,C.Denominacao,pfiGrauInstrucao,pfiCPFNumeroDigito,"
        Sql = Sql & "pfuDtInicioContrato,pffDtRescisao,pfiSexo,pfiDataNascim,"
        Sql = Sql & "GH.CHSemanal,sdeApMes,sdeApSal,sdePeMes,sdePeSal,sdeUlMes, pesESEndTpLogradouro, "
        Sql = Sql & "sdeUlSal, sdeSomaUltSal,sdeUl36Meses,sdeul6Meses,pffAvisoIndenizado,filNomeFilial "
        Sql = Sql & "FROM matricula_externa, Empresa, CES_CARGO C, Filial, RGL_HORARIO H, RGL_GRUPO_HORARIO GH,"
        Sql = Sql & "pessoa_fis_func,pessoa_fisica,pessoa_pess,pessoa_func,seg_Desempr "
        Sql = Sql & "WHERE sdeCodPessoa = mteCodPessoa "
        Sql = Sql & "and mteCodEmpresa = empCodEmpresa "
        Sql = Sql & "and mteCodEmpresa = filCodEmpresa "
        Sql = Sql & "and mteNroFilial = filNroFilial "
        Sql = Sql & "and sdeCodPessoa = pesCodPessoa "
        Sql = Sql & "and sdeCodPessoa = pfiCodPessoa "
        Sql = Sql & "and sdeCodPessoa = pfuCodPessoa "
        Sql = Sql & "and sdeCodPessoa = pffCodPessoa "
        Sql = Sql & "and pffCodHorario = H.CodHorario "
        ' Single quotes are doubled so the value cannot end the SQL literal early.
        Sql = Sql & "and H.CodEmpresa ='" & Replace(P_EmpHorar, "'", "''") & "'"
        Sql = Sql & "and H.CodEmpresa=GH.CodEmpresa "
        Sql = Sql & "and H.CodGrupo=GH.CodGrupo "
        Sql = Sql & "and pffCodCargo = C.CodCargo "
        Sql = Sql & "and C.CodEmpresa ='" & Replace(P_EmpCargo, "'", "''") & "'"
        Sql = Sql & "and sdeCodEmpresa ='" & Replace(HSIS.CodEmpresa, "'", "''") & "'"
        Sql = Sql & "ORDER BY mteNomeExtenso,mteCodPessoa"

        Rst = HSIS.BDConexao.Execute(Sql)

        With oCmdDialog
            .DialogTitle = "Salva Arquivo MTE"
            .InitDir = HSIS.DiretorioTemp
            .FileName = "SegDes_" & HSIS.CodEmpresa & "_" & Strings.Left(Me.cbFilial.Text, 4) & ".SD"
            ' With CancelError set, cancelling the dialog raises an error, which is handled at L1
            ' and then cleaned up at L0.
            .CancelError = True
            .Action = 2
            DoEvents6()
            Me.Refresh()
            sRetArquivo = .FileName
        End With

        If sRetArquivo = "" Then GoTo L0

        iIndice = FreeFile6()

        FileOpen6(CInt(iIndice), sRetArquivo, OpenMode.Output)

        ' The header reads the current first row before the loop, so the loop still starts at that
        ' same row.
        x = CStr(f00Header(Rst))
        If Not x = "" Then FilePrintLine6(CInt(iIndice), x)

        Dim nNumLinhasDet As Integer = 0

        While Not Rst.EOF
            ' Counts every row visited, including rows whose detail text comes back empty.
            nNumLinhasDet = nNumLinhasDet + 1
            x = CStr(f01Detalhe(Rst))
            If Not x = "" Then FilePrintLine6(CInt(iIndice), x)
            Rst.MoveNext()
        End While

        x = CStr(f99Trailer(nNumLinhasDet))

        If Not x = "" Then
            ' FilePrint6 adds no line terminator, so the file ends directly after the trailer
            ' text.
            FilePrint6(CInt(iIndice), x)
        End If

        FileClose6(CInt(iIndice))

L0:
        On Error Resume Next
        ' Runs on every exit path; a second close after a normal close is absorbed by On Error
        ' Resume Next.
        FileClose6(CInt(iIndice))
        CR77Lib.CR_ReleaseObject(Rst)
        Exit Sub
L1:
        ' Error 53 gets a message naming Printer6.Port; every other error goes to
        ' oErr.CR_TrataErros.
        If Err.Number <> 53 Then
            oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Impressão DOS")
        Else
            MsgBox6("Impressora não está on line ou não está conectada! Verifique-> " & Printer6.Port, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        End If
        Resume L0

    End Sub

    Private Function f00Header(ByRef pRs As ADODB.Recordset) As Object

        On Error GoTo L1

        Dim iResp As Short
        Dim sTemp As String = ""


        f00Header = ""

        LayoutR00.C001.Value = "00"
        LayoutR00.C002.Value = oModObj.CR_fGetTipoEmpresa(HSIS.CodEmpresa)
        ' Type "1" takes the branch CGC as is; otherwise the CEI number is zero-padded to 14
        ' characters, e.g. 10 digits gain 4 zeros.
        If LayoutR00.C002.Value = "1" Then
            LayoutR00.C003.Value = "" & pRs.Fields("filCGCCompleto").Value
        Else
            LayoutR00.C003.Value = Strings.Right("0000000" & pRs.Fields("filCEINumero").Value, 14)
        End If
        LayoutR00.C004.Value = "001"
        ' Record is type "00", then the company type, the identifier, "001" and 280 spaces.
        LayoutR00.C005.Value = Space(280)

        sTemp = ""

        sTemp = sTemp & LayoutR00.C001.Value & LayoutR00.C002.Value & LayoutR00.C003.Value & LayoutR00.C004.Value & LayoutR00.C005.Value

        f00Header = sTemp



L0:
        Exit Function
L1:
        iResp = oErr.CR_ExibeErros(Err.Number, Err.Description, CR77Lib.crErrResume Or CR77Lib.crErrIdIgnorar, "f00Header - Linha: " & Erl(), 0)
        ' Choosing ignore continues after the failing line; otherwise the header is "" and the
        ' caller writes no header.
        If iResp = CR77Lib.crErrIgnorar Then Resume Next
        f00Header = ""
        Resume L0

    End Function

End Class
