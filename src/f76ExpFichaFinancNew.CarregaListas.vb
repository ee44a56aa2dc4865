' Fills the form's selection lists from the database and keeps the selections on its option
' controls consistent. The lotação, cargo and filial loaders read the companies checked in
' lstEmpresa, build a quoted, comma-separated list of their codes, and use it in an IN clause. The
' other loaders fill the list they are given. All loaders share the form-level fields EmpSel, Sql
' and dsetaux, so one must finish before another starts. Click handlers keep groups of check boxes
' exclusive and clear every selection in a list.
Imports VB6 = VBLibrary
Imports VBLibrary.VB6Methods

Partial Friend Class f76ExpFichaFinancNew
	Inherits VB6.VB6Form

    '
    '
    Public WithEvents LblCargos As VB6.VB6Label
    ''' <summary>
    ''' The caption is set by sListaLotacao to match the format of the lines it adds, with or
    ''' without the company code.
    ''' </summary>
    Public WithEvents LblLotacao As VB6.VB6Label
    ''' <summary>
    ''' Only cleared here, by cmdDesTodos_Click.
    ''' </summary>
    Public WithEvents lstTpFolha As VB6.VB6CheckedListBox
    ''' <summary>
    ''' Filled by sCarregaTime and cleared by cmdDesmTimeTodos_Click.
    ''' </summary>
    Public WithEvents lstTime As VB6.VB6CheckedListBox
    ''' <summary>
    ''' Filled by sCarregaCodRecebimento and cleared by cmdDesmCodRecebTodos_Click.
    ''' </summary>
    Public WithEvents lstCodReceb As VB6.VB6CheckedListBox
    '
    Private Sub sListaLotacao()
        '
        On Error GoTo Trata_Erro
        '
        Dim f As Short
        ' Holds the result codes from CR_Msg and CR_TrataErros; only the value 5 from the error
        ' handler changes the flow.
        Dim pErro As Short
        '
        If Not CR77Lib.P_EmpLotac = "000" Then
            EmpSel = ""
            LblLotacao.Caption = "Empresa - Código - Descrição"

            For f = 0 To lstEmpresa.ListCount - 1
                If lstEmpresa.Selected(f) = True Then
                    ' Text returns the current item, so ListIndex is moved to each checked item
                    ' before its code is read. This leaves the list pointing at the last checked
                    ' item.
                    lstEmpresa.ListIndex = f
                    ' The code is the trimmed text before the first "-", with quotes doubled for
                    ' SQL. Checking "001 - Alpha" and "002 - Beta" gives "'001','002',". An item
                    ' with no "-" makes the length -1, which Strings.Left rejects, so control
                    ' jumps to Trata_Erro.
                    EmpSel = EmpSel & "'" & Replace(Trim(Strings.Left(CType(lstEmpresa, ListBox).Text, InStr(1, CType(lstEmpresa, ListBox).Text, "-") - 1)), "'", "''") & "',"
                End If
            Next
            ' With no company checked, the user gets message 816 and is sent back to tab 0. The
            ' lotação list keeps its old contents because Clear comes later.
            If EmpSel = "" Then
                pErro = CR77Lib.oErr.CR_Msg(816, 16, "Crítica")
                SSTab1.Tab = 0
                Exit Sub
            Else
                ' Drops the trailing comma, turning "'001','002'," into "'001','002'".
                EmpSel = Strings.Left(EmpSel, Len6(EmpSel) - 1)
            End If
        Else
            LblLotacao.Caption = "Código - Descrição"
            EmpSel = "'" & Replace(CR77Lib.P_EmpLotac, "'", "''") & "'"
        End If
        lstLotac.Clear()
        Sql = "SELECT lotCodEmpresa, lotCodlotacao, lotDenominacao FROM LOTACAO"
        Sql = Sql & " WHERE lotCodEmpresa in (" & EmpSel & ")"
        Sql = Sql & " ORDER BY lotCodEmpresa, lotCodLotacao ASC"
        '
        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
        '
        While dsetaux.EOF = False
            If Not CR77Lib.P_EmpLotac = "000" Then
                ' The code is padded or cut to 17 characters so the descriptions line up. Code
                ' "12" becomes "12" plus 15 spaces, giving "001 - 12               - Name".
                lstLotac.AddItem(dsetaux.Fields("lotCodEmpresa").Value & " - " & Strings.Left(Trim(CStr(dsetaux.Fields("lotCodlotacao").Value)) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value)
            Else
                lstLotac.AddItem(Strings.Left(Trim(CStr(dsetaux.Fields("lotCodlotacao").Value)) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value)
            End If
            dsetaux.MoveNext()
        End While

' Reached both after the loop ends and from the error handler, so the recordset is closed on
' either path.
Trata_Sai:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If
        dsetaux = Nothing
        Exit Sub

Trata_Erro:
        pErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Lotações")
        ' Code 5 resumes at the statement after the one that failed; any other code abandons the
        ' load through Trata_Sai.
        If pErro = 5 Then Resume Next
        Resume Trata_Sai

    End Sub
    ''' <summary>
    ''' Works like sListaLotacao, but for cargos and the P_EmpCargo setting. Only rows with
    ''' Habilitado=0 are listed, and codes are padded or cut to 8 characters.
    ''' </summary>
    Private Sub sListaCargo()
        '
        On Error GoTo Trata_Erro
        '
        Dim f As Short
        Dim pErro As Short
        '
        If Not CR77Lib.P_EmpCargo = "000" Then
            EmpSel = ""
            LblCargos.Caption = "Empresa - Código - Descrição"
            '
            For f = 0 To lstEmpresa.ListCount - 1
                If lstEmpresa.Selected(f) = True Then
                    ' Required so that Text returns this item's text rather than the text of the
                    ' previously current item.
                    lstEmpresa.ListIndex = f
                    EmpSel = EmpSel & "'" & Replace(Trim(Strings.Left(CType(lstEmpresa, ListBox).Text, InStr(1, CType(lstEmpresa, ListBox).Text, "-") - 1)), "'", "''") & "',"
                End If
            Next
            If EmpSel = "" Then
                pErro = CR77Lib.oErr.CR_Msg(816, 16, "Crítica")
                SSTab1.Tab = 0
                Exit Sub
            Else
                EmpSel = Strings.Left(EmpSel, Len6(EmpSel) - 1)
            End If
        Else
            LblCargos.Caption = "Código - Descrição"
            EmpSel = "'" & Replace(CR77Lib.P_EmpCargo, "'", "''") & "'"
        End If
        lstCargo.Clear()
        Sql = "Select CodEmpresa, CodCargo, Denominacao From CES_CARGO"
        ' Only cargos flagged Habilitado=0 are listed.
        Sql = Sql & " Where CodEmpresa in (" & EmpSel & ") AND Habilitado=0"
        Sql = Sql & " Order by CodEmpresa, CodCargo ASC"
        '
        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
        '
        While dsetaux.EOF = False
            If Not CR77Lib.P_EmpCargo = "000" Then
                lstCargo.AddItem(dsetaux.Fields("CodEmpresa").Value & " - " & Strings.Left(Trim(CStr(dsetaux.Fields("CodCargo").Value)) & Space(8), 8) & " - " & dsetaux.Fields("Denominacao").Value)
            Else
                lstCargo.AddItem(Strings.Left(Trim(CStr(dsetaux.Fields("CodCargo").Value)) & Space(8), 8) & " - " & dsetaux.Fields("Denominacao").Value)
            End If
            dsetaux.MoveNext()
        End While

Trata_Sai:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If
        dsetaux = Nothing
        Exit Sub

Trata_Erro:
        pErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Cargos")
        If pErro = 5 Then Resume Next
        Resume Trata_Sai

    End Sub
    Private Sub sListaFilial()
        '
        On Error GoTo Trata_Erro
        '
        Dim f As Short
        Dim pErro As Short
        '
        EmpSel = ""
        For f = 0 To lstEmpresa.ListCount - 1
            ' When CR_TipoRestricao is 2 or more, every company in lstEmpresa is included, checked
            ' or not.
            If lstEmpresa.Selected(f) = True Or CR77Lib.oModObj.CR_TipoRestricao >= 2 Then
                lstEmpresa.ListIndex = f
                EmpSel = EmpSel & "'" & Replace(Trim(Strings.Left(CType(lstEmpresa, ListBox).Text, InStr(1, CType(lstEmpresa, ListBox).Text, "-") - 1)), "'", "''") & "',"
            End If
        Next

        If EmpSel = "" Then
            pErro = CR77Lib.oErr.CR_Msg(816, 16, "Crítica")
            SSTab1.Tab = 0
            Exit Sub
        Else
            EmpSel = Strings.Left(EmpSel, Len6(EmpSel) - 1)
        End If
        lstFilial.Clear()
        Sql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "
        ' A user whose UsrNivel is above zero under a restriction type above 1 sees only filiais
        ' linked, through SIS_PERFIL_FILIAL, to a profile held in SIS_USUARIO_PERFIL. The user
        ' name is upper-cased before it is compared.
        If CR77LibLogin.HSIS.UsrNivel > 0 And CR77Lib.oModObj.CR_TipoRestricao > 1 Then
            Sql = Sql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            Sql = Sql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            Sql = Sql & " AND F.filNroFilial = PF.NroFilial"
            Sql = Sql & " AND F.filCodEmpresa  in (" & EmpSel & ")"
            ' Filiais with filHabilitado 0 or null count as enabled.
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            Sql = Sql & " AND PF.CodPerfil IN "
            Sql = Sql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            Sql = Sql & " WHERE UP.CodUsuario='" & Replace(UCase(CR77LibLogin.HSIS.UsrNome), "'", "''") & "')"
        Else
            Sql = Sql & " FROM FILIAL F"
            Sql = Sql & " WHERE F.filCodEmpresa  in (" & EmpSel & ")"
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
        End If
        Sql = Sql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
        '
        While dsetaux.EOF = False

            ' The branch number is left-padded with zeros to four digits: 7 gives "00007", and
            ' Right keeps "0007". Numbers longer than four digits keep only their last four.
            lstFilial.AddItem(dsetaux.Fields("FilCodEmpresa").Value & " - " & Strings.Right("0000" & dsetaux.Fields("FilNroFilial").Value, 4) & " - " & dsetaux.Fields("filNomeFilial").Value)

            dsetaux.MoveNext()
        End While

Trata_Sai:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If
        dsetaux = Nothing
        Exit Sub

Trata_Erro:
        pErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        If pErro = 5 Then Resume Next
        Resume Trata_Sai

    End Sub
    ''' <summary>
    ''' Fills the list passed in with every SITUACAO row as "code - description". No ORDER BY is
    ''' used, so rows come in the order the database returns them.
    ''' </summary>
    Private Sub sCarregaSituacao(ByRef pCboSit As VB6.VB6CheckedListBox)
        '
        On Error GoTo Trata_Erro
        '
        Dim pErro As Short
        '
        pCboSit.Clear()
        '
        Sql = "Select * From SITUACAO"
        '
        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
        '
        While dsetaux.EOF = False
            pCboSit.AddItem(dsetaux.Fields("cadCodDetAssunto").Value & " - " & dsetaux.Fields("cadDenominacao").Value)
            dsetaux.MoveNext()
        End While

Trata_Sai:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If
        dsetaux = Nothing
        Exit Sub

Trata_Erro:
        pErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Situação")
        If pErro = 5 Then Resume Next
        Resume Trata_Sai
    End Sub
    ''' <summary>
    ''' Same pattern as sCarregaSituacao, reading MAOOBRA into the list passed in.
    ''' </summary>
    Private Sub sCarregaMaoObra(ByRef pCboMO As VB6.VB6CheckedListBox)
        '
        On Error GoTo Trata_Erro
        '
        Dim pErro As Short
        '
        pCboMO.Clear()
        '
        Sql = "Select * From MAOOBRA"
        '
        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
        '
        While dsetaux.EOF = False
            pCboMO.AddItem(dsetaux.Fields("cadCodDetAssunto").Value & " - " & dsetaux.Fields("cadDenominacao").Value)
            dsetaux.MoveNext()
        End While

Trata_Sai:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If
        dsetaux = Nothing
        Exit Sub

Trata_Erro:
        pErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Mão de Obra")
        If pErro = 5 Then Resume Next
        Resume Trata_Sai
    End Sub
    ''' <summary>
    ''' Same pattern, reading CODRECEB into the list passed in.
    ''' </summary>
    Private Sub sCarregaCodRecebimento(ByRef pCboCodRec As VB6.VB6CheckedListBox)
        '
        On Error GoTo Trata_Erro
        '
        Dim pErro As Short
        '
        pCboCodRec.Clear()
        '
        Sql = "Select * From CODRECEB"
        '
        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
        '
        While dsetaux.EOF = False
            pCboCodRec.AddItem(dsetaux.Fields("cadCodDetAssunto").Value & " - " & dsetaux.Fields("cadDenominacao").Value)
            dsetaux.MoveNext()
        End While

Trata_Sai:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If
        dsetaux = Nothing
        Exit Sub

Trata_Erro:
        pErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Código de Recebimento")
        If pErro = 5 Then Resume Next
        Resume Trata_Sai

    End Sub
    ''' <summary>
    ''' Lists only teams whose Habilitado is 0 or null, as "CodTime - Denominacao".
    ''' </summary>
    Private Sub sCarregaTime(ByRef pCboTime As VB6.VB6CheckedListBox)
        '
        On Error GoTo Trata_Erro
        '
        Dim pErro As Short
        '
        pCboTime.Clear()
        '
        Sql = "Select * From PROJETO_TIME WHERE (Habilitado = 0 OR Habilitado Is Null)"
        '
        dsetaux = CR77LibLogin.HSIS.BDConexao.Execute(Sql)
        '
        While dsetaux.EOF = False
            pCboTime.AddItem(dsetaux.Fields("CodTime").Value & " - " & dsetaux.Fields("Denominacao").Value)
            dsetaux.MoveNext()
        End While

Trata_Sai:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If
        dsetaux = Nothing
        Exit Sub

Trata_Erro:
        pErro = CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Time")
        If pErro = 5 Then Resume Next
        Resume Trata_Sai

    End Sub
    Private Sub chkDesprezaFilial_Click() Handles chkDesprezaFilial.Click
        ' Ignoring filial and ignoring lotação are exclusive. Checking one clears the other, and
        ' unchecking leaves both off.
        If chkDesprezaFilial.Value = 1 Then
            chkDesprezaLotacao.Value = 0
        End If
    End Sub
    Private Sub chkDesprezaLotacao_Click() Handles chkDesprezaLotacao.Click
        If chkDesprezaLotacao.Value = 1 Then
            chkDesprezaFilial.Value = 0
        End If
    End Sub
    Private Sub chkQuebraE_Click() Handles chkQuebraE.Click
        ' The four quebra check boxes act as one choice. Checking one clears the other three.
        If chkQuebraE.Value = 1 Then
            chkQuebraEFL.Value = 0
            chkQuebraEF.Value = 0
            chkQuebraEFG.Value = 0
        End If
        ' If the user unchecks the active box, leaving none checked, EFL is checked again. At
        ' least one break level is always selected.
        If chkQuebraEFL.Value = 0 And chkQuebraEF.Value = 0 And chkQuebraE.Value = 0 And chkQuebraEFG.Value = 0 Then
            chkQuebraEFL.Value = 1
        End If
    End Sub
    Private Sub chkQuebraEF_Click() Handles chkQuebraEF.Click
        If chkQuebraEF.Value = 1 Then
            chkQuebraEFL.Value = 0
            chkQuebraE.Value = 0
            chkQuebraEFG.Value = 0
        End If
        ' Same rule: with no quebra option checked, EFL becomes the default.
        If chkQuebraEFL.Value = 0 And chkQuebraEF.Value = 0 And chkQuebraE.Value = 0 And chkQuebraEFG.Value = 0 Then
            chkQuebraEFL.Value = 1
        End If
    End Sub
    Private Sub chkQuebraEFG_Click() Handles chkQuebraEFG.Click
        If chkQuebraEFG.Value = 1 Then
            chkQuebraEFL.Value = 0
            chkQuebraE.Value = 0
            chkQuebraEF.Value = 0
        End If
        ' Keeps at least one quebra option on, falling back to EFL.
        If chkQuebraEFL.Value = 0 And chkQuebraEF.Value = 0 And chkQuebraE.Value = 0 And chkQuebraEFG.Value = 0 Then
            chkQuebraEFL.Value = 1
        End If
    End Sub
    Private Sub chkQuebraEFL_Click() Handles chkQuebraEFL.Click
        If chkQuebraEFL.Value = 1 Then
            chkQuebraEF.Value = 0
            chkQuebraE.Value = 0
            chkQuebraEFG.Value = 0
        End If
        ' Unchecking EFL itself turns it straight back on, so it can only be turned off by
        ' checking another option.
        If chkQuebraEFL.Value = 0 And chkQuebraEF.Value = 0 And chkQuebraE.Value = 0 And chkQuebraEFG.Value = 0 Then
            chkQuebraEFL.Value = 1
        End If
    End Sub
    Private Sub cmdDesmCodRecebTodos_Click() Handles cmdDesmCodRecebTodos.Click
        Dim f As Short
        '
        For f = 0 To lstCodReceb.ListCount - 1
            lstCodReceb.Selected(f) = False
        Next
    End Sub
    Private Sub cmdDesmCrgTodos_Click() Handles cmdDesmCrgTodos.Click
        Dim f As Short
        '
        For f = 0 To lstCargo.ListCount - 1
            lstCargo.Selected(f) = False
        Next
    End Sub
    Private Sub cmdDesmEmpTodos_Click() Handles cmdDesmEmpTodos.Click
        Dim f As Short

        ' Unchecking every company means the next lotação, cargo or filial load (when restriction
        ' does not select all companies) shows message 816.
        For f = 0 To lstEmpresa.ListCount - 1
            lstEmpresa.Selected(f) = False
        Next
    End Sub
    Private Sub cmdDesmFilTodos_Click() Handles cmdDesmFilTodos.Click
        Dim f As Short

        ' Clears each filial selection.
        For f = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(f) = False
        Next
    End Sub
    Private Sub cmdDesmLotacTodos_Click() Handles cmdDesmLotacTodos.Click
        Dim f As Short

        ' Clears each lotação selection.
        For f = 0 To lstLotac.ListCount - 1
            lstLotac.Selected(f) = False
        Next
    End Sub
    Private Sub cmdDesMO_Click() Handles cmdDesMO.Click
        Dim f As Short
        '

        For f = 0 To LstMO.ListCount - 1
            LstMO.Selected(f) = False
        Next f
    End Sub
    Private Sub CmdDesmSit_Click() Handles CmdDesmSit.Click
        Dim f As Short
        '
        For f = 0 To LstSit.ListCount - 1
            LstSit.Selected(f) = False
        Next
    End Sub
    Private Sub cmdDesmTimeTodos_Click() Handles cmdDesmTimeTodos.Click
        Dim f As Short
        '
        For f = 0 To lstTime.ListCount - 1
            lstTime.Selected(f) = False
        Next
    End Sub
    Private Sub cmdDesmTpPess_Click() Handles cmdDesmTpPess.Click
        Dim f As Short

        ' Clears each selection in lstTpPess.
        For f = 0 To lstTpPess.ListCount - 1
            lstTpPess.Selected(f) = False
        Next
    End Sub
    Private Sub cmdDesTodos_Click() Handles CmdDesTodos.Click
        Dim f As Short

        ' Clears each selection in lstTpFolha.
        For f = 0 To lstTpFolha.ListCount - 1
            lstTpFolha.Selected(f) = False
        Next
    End Sub
End Class
