Option Strict Off
Option Explicit On

Imports VBLibrary

''' <summary>
''' Movimento › Importação Convênio CEF/PIS: reads the file the bank returns for the PIS agreement
''' (record layout TD_RegPis: type 1, branch CNPJ 13-26, PIS 28-38, PIS of the FGTS account 39-49,
''' name 60-99, situation 123, benefit type 124 and, from 144, the benefit value in cents) and
''' writes the benefit of each person found by PIS number as a movement entry (MOVIMENTO) of the
''' rubric chosen in the payroll selected in the main window (PC_*). PIS numbers with no person in
''' the company are listed.
''' </summary>
Friend Class f76MovPisImporta
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Created with the form, given its connection in Form_Load and reused for every saved record
    ''' in cmdImporta_Click. Each record sets all of its properties before Salva, so no value
    ''' carries over from the previous person.
    ''' </summary>
    Private oMovim As New o76Movimento

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        Me.ObjectIsInitializing = False
    End Sub

    ''' <summary>
    ''' The dialog opens on the path already typed. If the user cancels, txArqPis keeps its text.
    ''' </summary>
    Private Sub cmdArquivo_Click() Handles cmdArquivo.Click
        Using dlg As New System.Windows.Forms.OpenFileDialog
            dlg.Title = "Arquivo de retorno do convênio CEF/PIS"
            dlg.Filter = "Arquivos de retorno (*.ret;*.txt)|*.ret;*.txt|Todos os arquivos (*.*)|*.*"
            dlg.FileName = txArqPis.Text
            If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then txArqPis.Text = dlg.FileName
        End Using
    End Sub

    ''' <summary>
    ''' lblRubrica also serves as validation. cmdImporta_Click rejects any rubric whose label is
    ''' blank, including a numeric code for which CR_fGetRubNome returns an empty name. A numeric
    ''' code above 32767 makes CShort raise an overflow here.
    ''' </summary>
    Private Sub txCodRub_Change() Handles txCodRub.Change
        If VB6Methods.IsNumeric6(txCodRub.Text) Then
            lblRubrica.Caption = oModObj.CR_fGetRubNome(P_EmpRubrica, CShort(Val(txCodRub.Text)))
        Else
            lblRubrica.Caption = ""
        End If
    End Sub

    ''' <summary>
    ''' The checks run before any file is opened, and the first one that fails exits. Each data line
    ''' then either becomes a MOVIMENTO entry for the person whose PIS matches or is listed in
    ''' lstNaoEncontrados.
    ''' </summary>
    Private Sub cmdImporta_Click() Handles cmdImporta.Click
        ' -1 means no file is open, so TrataErro closes only a file this call actually opened.
        Dim iArq As Integer = -1
        Dim sLinha As String
        Dim sPis As String
        Dim sNome As String
        Dim dValor As Double
        Dim rs As ADODB.Recordset
        ' lLidos counts only lines with a nonzero PIS and a positive value. It equals lImportados
        ' plus lNaoEnc, except when a failed Salva stops the run: that record is counted as read
        ' but in neither of the other two.
        Dim lLidos, lImportados, lNaoEnc As Integer

        '--- Críticas
        If PC_fFolhaFechada Then
            oErr.CR_Msg(462, 16, "Import. Mov. Conv. CEF/PIS")
            Exit Sub
        End If
        If Trim(PC_sTpFolha) = "" Then
            oErr.CR_Msg(42, 16, "Crítica")
            Exit Sub
        End If
        If Trim(txArqPis.Text) = "" Or Not System.IO.File.Exists(txArqPis.Text) Then
            VB6Methods.MsgBox6("Arquivo de retorno não encontrado!", MsgBoxStyle.Critical, "Crítica")
            txArqPis.SetFocus()
            Exit Sub
        End If
        If Not VB6Methods.IsNumeric6(txCodRub.Text) OrElse Trim(lblRubrica.Caption) = "" Then
            oErr.CR_Msg(93, 16, "Crítica")
            txCodRub.SetFocus()
            Exit Sub
        End If
        If Trim(txIdProc.Text) = "" Then
            oErr.CR_Msg(24, 16, "Crítica: identificação")
            txIdProc.SetFocus()
            Exit Sub
        End If

        On Error GoTo TrataErro
        Me.MousePointer = VBRUN.MousePointerConstants.vbHourglass
        ' Cleared on every run, so the list shows only the misses of this file.
        lstNaoEncontrados.Clear()

        iArq = VB6FileMethods.FreeFile6(0)
        VB6FileMethods.FileOpen6(iArq, txArqPis.Text, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Do While Not VB6FileMethods.EOF6(iArq)
            sLinha = VB6FileMethods.FileLineInput6(iArq)
            ' Header and trailer lines carry no PIS number and no value.
            If Len(sLinha) < 124 Then Continue Do
            TD_RegPis.TipoRegistro.Value = Mid(sLinha, 1, 1)
            TD_RegPis.Filial.Value = Mid(sLinha, 13, 14)
            TD_RegPis.PisAtivo.Value = Mid(sLinha, 28, 11)
            TD_RegPis.PisSFG.Value = Mid(sLinha, 39, 11)
            TD_RegPis.Nome.Value = Mid(sLinha, 60, 40)
            TD_RegPis.Situacao.Value = Mid(sLinha, 123, 1)
            TD_RegPis.TipoBenef.Value = Mid(sLinha, 124, 1)
            ' The value runs from column 144 to the end of the line. A line of 124 to 143
            ' characters gives empty text, fValor returns 0, and the line is skipped below.
            dValor = fValor(Mid(sLinha, 144))

            ' Val of an all-zero or blank PIS is 0, and in that case the PIS of the FGTS account
            ' is tried instead.
            sPis = fDigitos(TD_RegPis.PisAtivo.Value)
            If Val(sPis) = 0 Then sPis = fDigitos(TD_RegPis.PisSFG.Value)
            If Val(sPis) = 0 Or dValor <= 0 Then Continue Do
            lLidos += 1
            sNome = Trim(TD_RegPis.Nome.Value)

            ' Rows come ordered by mteNroMatrExterno, and only the first is used. A PIS shared by
            ' several registrations is therefore posted once, to the lowest registration.
            rs = fBuscaPessoa(sPis)
            If rs.EOF Then
                lNaoEnc += 1
                lstNaoEncontrados.AddItem(sPis & " - " & sNome & " - " & VB6Methods.Format6(dValor, "#,##0.00", 0, 0))
            Else
                With oMovim
                    .CodEmpresa = HSIS.CodEmpresa
                    .CodPessoa = CInt(rs.Fields("mteCodPessoa").Value)
                    .TipoFolha = Trim(PC_sTpFolApr)
                    .TipoFolhaSecund = Trim(PC_sTpFolha)
                    .DataCompetencia = PC_lCompetencia
                    .DtInicVigencial = PC_dDtIniVig
                    .DtFimVigencia = PC_dDtFimVig
                    .CodRubrica = CShort(Val(txCodRub.Text))
                    .NroSequencial = 0
                    .DtLancamento = VB6Methods.Format6(Today, "dd/mm/yyyy", 0, 0)
                    ' Concatenating with "" turns a Null from the LEFT JOIN into an empty string,
                    ' so a person with no PESSOA_FUNC row still saves. Val then gives 0 for the
                    ' numeric fields.
                    .CodLotacao = Trim("" & rs.Fields("pfuCodLotacao").Value)
                    .CodCentroCusto = ""
                    .NroMatrExterno = CInt(Val("" & rs.Fields("mteNroMatrExterno").Value))
                    .NroFilial = CShort(Val("" & rs.Fields("mteNroFilial").Value))
                    .Valor = dValor
                    .Referencia = 0
                    .NroRegistro = 0
                    .IdentProces = Trim(txIdProc.Text)
                    ' 20 spaces followed by the user name. When the reserve size is 30, only the
                    ' last 10 characters of the name are kept, so "ADMINISTRADOR" becomes
                    ' "INISTRADOR".
                    If F_REM.vSizeMovReserva = 30 Then .Reserva = Space(20) & Strings.Right(HSIS.UsrNome, 10) Else .Reserva = Space(20) & HSIS.UsrNome
                    .SomaMovim = False
                    .Salva()
                    ' A nonzero Retorno stops the whole import. rs is closed here because the jump
                    ' skips the Close after the If. Fim still closes the file and reports the
                    ' records saved so far.
                    If .Retorno <> 0 Then
                        rs.Close()
                        GoTo Fim
                    End If
                End With
                lImportados += 1
            End If
            rs.Close()
        Loop

Fim:
        VB6FileMethods.FileClose6(iArq)
        iArq = -1
        lblTotais.Caption = "Lidos: " & lLidos & "   Importados: " & lImportados & "   Não encontrados: " & lNaoEnc
        oAudit.CR_Registra("Importação Convênio CEF/PIS: " & txIdProc.Text & " (" & lImportados & " lançamentos)")
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        VB6Methods.MsgBox6("Importação concluída!" & vbCrLf & lblTotais.Caption, MsgBoxStyle.Information, "Importação Convênio CEF/PIS")
        Exit Sub

' Nothing is resumed from here. The totals label is not refreshed and no audit entry is written.
TrataErro:
        If iArq <> -1 Then VB6FileMethods.FileClose6(iArq)
        iArq = -1
        Me.MousePointer = VBRUN.MousePointerConstants.vbDefault
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Importação Convênio CEF/PIS")
    End Sub

    ''' <summary>Person of the company whose PIS (digits only) is pPis.</summary>
    Private Function fBuscaPessoa(ByVal pPis As String) As ADODB.Recordset
        ' The ? markers are bound in the order the parameters are appended: company first, then
        ' PIS.
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = HSIS.BDConexao
        ' Dots, dashes and spaces are stripped from the stored PIS so it compares with the
        ' digits-only argument. Only non-candidate registrations of the current company match.
        cmd.CommandText = "SELECT mteCodPessoa, mteNroFilial, mteNroMatrExterno, pfuCodLotacao" & _
            " FROM PESSOA_FISICA INNER JOIN MATRICULA_EXTERNA ON mteCodPessoa = pfiCodPessoa AND mteCodEmpresa = ? AND mteCandidato = 0" & _
            " LEFT JOIN PESSOA_FUNC ON pfuCodPessoa = pfiCodPessoa" & _
            " WHERE REPLACE(REPLACE(REPLACE(pfiPISNumeroDigito, '.', ''), '-', ''), ' ', '') = ?" & _
            " ORDER BY mteNroMatrExterno"
        cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 3, HSIS.CodEmpresa))
        cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 11, pPis))
        Return cmd.Execute()
    End Function

    ''' <summary>
    ''' Keeps only digit characters and returns "" for text with none. For example, "123.45678.90-1"
    ''' gives "12345678901".
    ''' </summary>
    Private Function fDigitos(ByVal pTexto As String) As String
        Dim s As New System.Text.StringBuilder
        For Each c As Char In pTexto
            If Char.IsDigit(c) Then s.Append(c)
        Next
        Return s.ToString()
    End Function

    ''' <summary>Benefit value: digits only are cents; with a separator, the decimal part follows it.</summary>
    Private Function fValor(ByVal pTexto As String) As Double
        Dim s As String = Trim(pTexto)
        Dim iSep As Integer
        If s = "" Then Return 0
        ' LastIndexOf gives -1 when a character is absent, so Max picks whichever separator is
        ' rightmost. For "1.234,56" the comma is chosen: "1234" and "56" give 1234.56.
        ' "0000012345" has no separator and gives 123.45. Val always reads the dot as the decimal
        ' point.
        iSep = Math.Max(s.LastIndexOf(","c), s.LastIndexOf("."c))
        If iSep < 0 Then Return Val(fDigitos(s)) / 100
        Return Val(fDigitos(s.Substring(0, iSep)) & "." & fDigitos(s.Substring(iSep + 1)))
    End Function

    ''' <summary>
    ''' Only the exit button is handled.
    ''' </summary>
    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        Select Case Button.Key
            Case "SAI"
                VB6Methods.Unload6(Me)
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)
        CR_s76CenterForm(Me)
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000000")

        With oMovim
            ' oMovim gets its connection here, before any import can call Salva.
            SetaConexao(.BD)
            .TipoBanco = HSIS.BDClasse
        End With

        ' A competence of 202403 is shown as "2024/03".
        lblFolha.Caption = VB6Methods.Format6(PC_sTpFolha, "0#\.0#", 0, 0) & " - " & PC_sNomeFolha & "  Compet.: " & VB6Methods.Format6(PC_lCompetencia, "####\/0#", 0, 0)
        lblRubrica.Caption = ""
        lblTotais.Caption = ""
    End Sub

    ''' <summary>
    ''' Errors are ignored so the form can always close.
    ''' </summary>
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        On Error Resume Next
        oMovim = Nothing
    End Sub

End Class
