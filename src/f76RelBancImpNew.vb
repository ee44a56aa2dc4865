' Loads person types and lotações from the database into the form's lists, and turns the user's
' checked rows back into codes held in form-level arrays. The loaders write each row as
' fixed-width text. The fSel functions cut codes back out of that text by position or at the first
' "-", so both sides must agree on the layout. For lotações, chkEmissaoGeral and
' CR77Lib.P_EmpLotac pick the layout: a "(ccc)  " company prefix appears only when general
' emission is checked and P_EmpLotac is not "000". The selection arrays are filled from index 1,
' and slot 0 stays empty.
Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Friend Partial Class f76RelBancImpNew
    Inherits VB6Form

    Private vrBancoCx As Short '02/03/2005
    Private vtBancos() As String
    Private dset As ADODB.Recordset
    ''' <summary>
    ''' Both list loaders share this recordset. Each one closes and releases it at its label 1,
    ''' whether its loop ends normally or its error handler resumes there.
    ''' </summary>
    Private dsetaux As ADODB.Recordset
    ''' <summary>
    ''' vEmpFilial and vFilial are parallel arrays: entry j of each describes the same checked
    ''' filial row. vEmpLotacao and vLotacao below pair up the same way.
    ''' </summary>
    Private vEmpFilial() As String
    Private vFilial() As Short
    Private vEmpLotacao() As String
    Private vLotacao() As String
    ''' <summary>
    ''' Holds the codes of the checked person types from index 1 on. fSelTpPess leaves only the
    ''' empty slot 0 when nothing is checked.
    ''' </summary>
    Private vTpPess() As String
    Private iCodGrupoBancos As Short

#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    Public OptAb As VB6ControlArray(Of VB6OptionButton)
    Public OpSA As VB6ControlArray(Of VB6OptionButton)
    Public OpSAGr As VB6ControlArray(Of VB6OptionButton)
    Public opResGr As VB6ControlArray(Of VB6OptionButton)
    Public cmdPLst As VB6ControlArray(Of VB6CommandButton)
    Public opEmissaoDARF As VB6ControlArray(Of VB6OptionButton)
    Public opTpBanco As VB6ControlArray(Of VB6OptionButton)
    Public opRes As VB6ControlArray(Of VB6OptionButton)
    Public opPgCx As VB6ControlArray(Of VB6OptionButton)
    Public opSelDatas As VB6ControlArray(Of VB6OptionButton)
    Public WithEvents chkEmissaoGeral As VB6CheckBox
    Public WithEvents lstFilial As VB6CheckedListBox
    Public WithEvents lstLotac As VB6CheckedListBox
#End Region

    'Função que irá carregar a listbox lstTpPess
    Private Sub sListaTpPess()
        On Error GoTo TrataErro

        lstTpPess.Clear()

        Sql = "Select * from TIPO_PESSOA Order by tppCodTipoPessoa ASC"

        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)

        While Not dsetaux.EOF
            ' Each entry reads "code - denomination", the layout that fSelTpPess splits at the
            ' first "-".
            lstTpPess.AddItem(dsetaux.Fields("tppCodTipoPessoa").Value & " - " & dsetaux.Fields("tppDenominacao").Value)
            dsetaux.MoveNext()
        End While

1:
        ' This point is reached after the loop or through Resume 1 from the handler. The Nothing
        ' test stops Close from running on a recordset that was never assigned.
        If dsetaux Is Nothing Then
        Else
            dsetaux.Close()
        End If
        dsetaux = Nothing

        Exit Sub

TrataErro:
        Dim objErro As Short

        objErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Tipos de Pessoas")

        ' A handler result of 5 resumes at the statement after the one that failed. Any other
        ' result jumps to label 1, so the recordset still gets closed.
        Select Case objErro
            Case 5
                Resume Next

            Case Else
                Resume 1
        End Select
    End Sub

    'Pega os tps de pessoas selecionados
    Private Function fSelTpPess()

        Dim i As Short
        Dim j As Short

        j = 0
        ' Shrinks the array back to slot 0 on every call, which drops any earlier selection.
        ReDim Preserve vTpPess(j)
        DescrTpPes = ""
        If Not lstTpPess.SelCount > 0 Then Exit Function
        For i = 0 To lstTpPess.ListCount - 1
            If lstTpPess.Selected(i) Then
                j = j + 1
                ReDim Preserve vTpPess(j)
                ' For "12 - Name", InStr finds "-" at position 4, Mid takes "12 ", and Trim gives
                ' "12".
                vTpPess(j) = Trim(Mid((lstTpPess.List(i)), 1, InStr(lstTpPess.List(i), "-") - 1))
                ' Builds the caption text: for example, checked codes 1 and 3 give "Tipos de
                ' Pessoa: 1,3".
                If DescrTpPes = "" Then
                    DescrTpPes = "Tipos de Pessoa: " & vTpPess(j)
                Else
                    DescrTpPes = DescrTpPes & "," & vTpPess(j)
                End If
            End If
        Next i

        Exit Function

    End Function

    ' Função que irá preencher o array vLotacao() com cod lotação
    '  e vEmpLotacao() com cod empresa
    ' (caso selecione Lotação de todas empresas)
    Private Function fSelLotacao()
        Dim i As Short
        Dim j As Short

        j = 0
        ' Both arrays shrink back to slot 0 together, so their indexes stay aligned.
        ReDim Preserve vLotacao(j)
        ReDim Preserve vEmpLotacao(j)

        If lstLotac.SelCount > 0 Then
            For i = 0 To (lstLotac.ListCount - 1)
                If lstLotac.Selected(i) = True Then
                    j = j + 1
                    ReDim Preserve vLotacao(j)
                    ReDim Preserve vEmpLotacao(j)
                    ' With general emission unchecked or P_EmpLotac "000", sListaLotacao lists
                    ' only rows of company P_EmpLotac without a prefix. The company is therefore
                    ' fixed and the code is the text before the first "-".
                    If chkEmissaoGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Or CR77Lib.P_EmpLotac = "000" Then
                        vEmpLotacao(j) = CR77Lib.P_EmpLotac & ""
                        vLotacao(j) = Trim(Mid((lstLotac.List(i)), 1, InStr(lstLotac.List(i), "-") - 1))
                    Else
                        ' Prefixed rows look like "(001)  code...": characters 2 to 4 hold the
                        ' company, and the code field after the prefix is trimmed of its padding.
                        vEmpLotacao(j) = Trim(Mid((lstLotac.List(i)), 2, 3))
                        vLotacao(j) = Trim(Mid((lstLotac.List(i)), 7, 17))
                    End If
                End If
            Next i
        End If
    End Function

    'Pega as filiais dos funcionários selecionados
    Private Function fSelFilial()
        Dim i As Short
        Dim j As Short

        j = 0
        ReDim Preserve vFilial(j)
        ReDim Preserve vEmpFilial(j)
        If lstFilial.SelCount > 0 Then
            For i = 0 To (lstFilial.ListCount - 1)
                If lstFilial.Selected(i) = True Then
                    j = j + 1
                    ReDim Preserve vFilial(j)
                    ReDim Preserve vEmpFilial(j)
                    ' When unchecked, the company is the logged-in one and the filial is the first
                    ' four characters. When checked, characters 2 to 4 give the company and
                    ' characters 8 to 11 give the filial. CShort raises an error on non-numeric
                    ' text, and this function has no handler of its own.
                    If chkEmissaoGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then
                        vEmpFilial(j) = CR77LibLogin.HSIS.CodEmpresa
                        vFilial(j) = CShort(Mid((lstFilial.List(i)), 1, 4))
                    Else
                        vEmpFilial(j) = Trim(Mid((lstFilial.List(i)), 2, 3))
                        vFilial(j) = CShort(Mid((lstFilial.List(i)), 8, 4))
                    End If
                End If
            Next i
        End If

    End Function

    ' Função que irá carregar a listBox lstLotac
    Private Sub sListaLotacao()
        On Error GoTo TrataErro

        Dim cmdLotacao As New ADODB.Command

        lstLotac.Clear()

        Sql = "SELECT lotCodEmpresa,lotCodlotacao, lotDenominacao FROM LOTACAO"

        ' Filters to one company unless general emission is checked with a company other than
        ' "000". The value is bound as a parameter, and & "" turns Nothing into an empty string.
        If chkEmissaoGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Or CR77Lib.P_EmpLotac = "000" Then '21/11/2006 - inclusão do teste de P_EmpLota $$
            Sql = Sql & " WHERE lotCodEmpresa = ?"  ' - botão "Geral de Filial" não permitirá selecionar empresa,logo será a empresa logada.
            cmdLotacao.Parameters.Append(cmdLotacao.CreateParameter("lotCodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 50, CR77Lib.P_EmpLotac & ""))
        End If
        ' Sorting by company first keeps the prefixed rows grouped by company.
        Sql = Sql & " ORDER BY lotCodEmpresa, lotCodLotacao ASC"

        cmdLotacao.ActiveConnection = CR77LibLogin.HSIS.BDConexao
        cmdLotacao.CommandText = Sql
        dsetaux = cmdLotacao.Execute()

        While Not dsetaux.EOF
            If chkEmissaoGeral.Value = VBRUN.CheckBoxConstants.vbUnchecked Then '21/11/2006 - Inclusão de chkEmissaoGeral.value='Unchecked' $$
                ' The code is trimmed and then padded or cut to 17 characters, so the " - "
                ' separator sits in the same column on every row.
                lstLotac.AddItem(Strings.Left(Trim(dsetaux.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value)
            Else
                ' With "000" the query was already filtered to one company, so rows stay
                ' unprefixed to match the parsing in fSelLotacao.
                If CR77Lib.P_EmpLotac <> "000" Then
                    lstLotac.AddItem("(" & Strings.Left(dsetaux.Fields("lotCodEmpresa").Value & Space(3), 3) & ")  " & Strings.Left(Trim(dsetaux.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value)
                Else
                    lstLotac.AddItem(Strings.Left(Trim(dsetaux.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value)
                End If
            End If
            dsetaux.MoveNext()
        End While

1:
        If dsetaux Is Nothing Then
        Else
            dsetaux.Close()
        End If
        dsetaux = Nothing

        Exit Sub

TrataErro:
        Dim objErro As Short

        objErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Lotações")

        ' Same rule as the person-type loader: 5 continues after the failing statement, and any
        ' other result goes to the cleanup at label 1.
        Select Case objErro
            Case 5
                Resume Next

            Case Else
                Resume 1
        End Select
    End Sub

End Class
