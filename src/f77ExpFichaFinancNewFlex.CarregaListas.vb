' Fills the form's pick lists from database tables and keeps two groups of option checkboxes
' consistent. The loaders for person types, lotações, cargos and filiais fill fixed lists, while
' the situação, mão de obra, recebimento and time loaders fill whichever checked list box they are
' given. Every loader writes its query to the shared Sql variable, opens it into the shared
' DSetAux, adds one "code - description" line per row and closes DSetAux at a cleanup label.
' Calling one loader from inside another would therefore overwrite and close the outer recordset.
' The lotação, cargo and filial loaders first build EmpSel, a quoted, comma-separated list for an
' SQL IN clause, from the companies selected in lstEmpresa, while sReMontagemListBox swaps the
' single selected item of lstCampos(1) with its neighbour.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBLibrary

Partial Friend Class f77ExpFichaFinancNewFlex
    Inherits VBLibrary.VB6Form

    '-----------------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------------

    '---------------------------------------------------------------------------------------
    '- SUB PARA ATUALIZAR A LISTBOX INFERIOR
    '---------------------------------------------------------------------------------------
    Private Sub sListaTpPess()

        ' Refills lstTpPess from TIPO_PESSOA in code order, one "code - denominação" line per row.
        ' Any runtime error jumps to Erro_Carrega, which decides whether to continue or go to
        ' cleanup.
        On Error GoTo Erro_Carrega

        Dim iCodErro As Short

        ' Clearing first means repeated calls replace the list rather than append to it.
        lstTpPess.Clear()

        Sql = "Select * from TIPO_PESSOA Order by tppCodTipoPessoa ASC"
        DSetAux = HSIS.BDConexao.Execute(Sql, , 0)

        Do While DSetAux.EOF = False

            lstTpPess.AddItem(DSetAux.Fields.Item("tppCodTipoPessoa").Value & " - " & DSetAux.Fields.Item("tppDenominacao").Value) 'cód do tipo de pessoa

            DSetAux.MoveNext()
        Loop

' Reached both after the loop ends and from the error handler, so the recordset is closed on
' either path; the Nothing test covers the case where no recordset is held.
FinalizaCarga:
        '----------------------
        If DSetAux Is Nothing = False Then DSetAux.Close()
        DSetAux = Nothing
        '----------------------
        Exit Sub
Erro_Carrega:
        ' The error goes to oErr.CR_TrataErros with a context label. When it returns 5, Resume
        ' Next continues with the statement after the one that failed, and any other value
        ' abandons the load and jumps to cleanup.
        iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Tipos de Pessoas")
        If iCodErro = 5 Then
            Resume Next
        End If
        Resume FinalizaCarga

    End Sub

    '---------------------------------------------------------------------------------------
    '- SUB PARA REMOVENDO ITENS DO ARRAY DA LISTBOX
    '---------------------------------------------------------------------------------------
    Private Sub sReMontagemListBox(ByRef pTipo As Short)

        ' Moves the one selected item of lstCampos(1) up (pTipo 0) or down (pTipo 1) by swapping
        ' it with its neighbour. Any other pTipo, or a selection count other than one, leaves the
        ' list unchanged. Item text and ItemData are kept in parallel arrays so each item's data
        ' travels with it.
        Dim sAux As String
        Dim iAux As Integer
        Dim i, j As Short
        Dim sVtCampos() As String
        Dim iVtCampos() As Integer
        Dim fMovimentoOk As Boolean

        sAux = ""

        If lstCampos.Item(1).SelCount = 1 Then

            ReDim sVtCampos(0)
            ReDim iVtCampos(0)

            ' Snapshots every item text and ItemData into the arrays, growing both by one slot per
            ' item, so index i in the arrays matches index i in the list.
            j = lstCampos.Item(1).ListCount - 1
            For i = 0 To j
                ReDim Preserve sVtCampos(i)
                ReDim Preserve iVtCampos(i)
                sVtCampos(i) = lstCampos.Item(1).List(i)
                iVtCampos(i) = lstCampos.Item(1).ItemData(i)
            Next

            j = lstCampos.Item(1).ListCount - 1
            fMovimentoOk = False

            For i = 0 To j
                If lstCampos.Item(1).Selected(i) Then

                    ' Exit For stops at the selected item, so only one swap happens; the first or
                    ' last item cannot move past its end and then nothing changes. Example: list
                    ' A, B, C with B selected; pTipo 0 swaps indexes 1 and 0 giving B, A, C, and
                    ' pTipo 1 swaps indexes 1 and 2 giving A, C, B.
                    Select Case pTipo

                        Case 0 'Subir
                            'Préviamente verifica se não é o mais alto
                            If i <> 0 Then
                                sAux = sVtCampos(i - 1)
                                iAux = iVtCampos(i - 1)

                                sVtCampos(i - 1) = sVtCampos(i)
                                iVtCampos(i - 1) = iVtCampos(i)

                                sVtCampos(i) = sAux
                                iVtCampos(i) = iAux

                                fMovimentoOk = True
                                Exit For
                            End If

                        Case 1 'Descer
                            'Préviamente verifica se não é o mais baixo
                            If i < j Then
                                sAux = sVtCampos(i + 1)
                                iAux = iVtCampos(i + 1)

                                sVtCampos(i + 1) = sVtCampos(i)
                                iVtCampos(i + 1) = iVtCampos(i)

                                sVtCampos(i) = sAux
                                iVtCampos(i) = iAux

                                fMovimentoOk = True
                                Exit For
                            End If

                    End Select

                End If

            Next

            'Move os itens para Listbox apartir do Array
            If fMovimentoOk Then

                ' The list is rebuilt only after a successful swap. ItemData is reassigned through
                ' NewIndex, the index AddItem just used, so each text gets back its own data
                ' value.
                lstCampos.Item(1).Clear()

                j = VB6ArrayMethods.UBound6(sVtCampos, 1)
                For i = 0 To j

                    lstCampos.Item(1).AddItem(sVtCampos(i))
                    lstCampos.Item(1).ItemData(lstCampos.Item(1).NewIndex) = iVtCampos(i)

                Next

            End If
        End If

    End Sub

    '---------------------------------------------------------------------------------------
    '- SUB PARA ATUALIZAR A LISTBOX INFERIOR
    '---------------------------------------------------------------------------------------
    Private Sub sListaLotacao()

        ' Refills lstLotac with LOTACAO rows whose lotHabilitado is exactly 0 (Null rows are left
        ' out, unlike the filial query), for the companies in EmpSel.
        On Error GoTo Erro_Carrega

        Dim iEmp As Short
        Dim iCodErro As Short

        'Coloca o codigo da filial nos itenns da lista para utilizar na proxima clausula
        '-------------------------------------------------------------------------------
        If P_EmpLotac <> "000" Then
            ' With P_EmpLotac other than "000", the company codes come from the lstEmpresa
            ' selection and each line starts with its company code. With "000", EmpSel holds only
            ' that value and the lines omit the company.
            EmpSel = ""
            LblLotacao.Caption = "Empresa - Código - Descrição"
            For iEmp = 0 To lstEmpresa.ListCount - 1
                If lstEmpresa.Selected(iEmp) Then
                    lstEmpresa.ListIndex = iEmp
                    ' Setting ListIndex makes lstEmpresa.Text return this item; the code is the
                    ' trimmed text before its first hyphen, with single quotes doubled for SQL.
                    ' Example: selected "12 - Matriz" and "15 - Sul" build "'12','15',".
                    EmpSel = EmpSel & "'" & Replace(Trim(VB.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"
                End If
            Next ' (I Tinham filial selecionadas)
            ' With no company selected the user gets message 816, the form returns to tab 0, and
            ' the method exits before lstLotac.Clear, so the previous list stays.
            If EmpSel = "" Then
                iCodErro = oErr.CR_Msg(816, 16, "Crítica")
                SSTab1.Tab = 0
                Exit Sub
            End If

            ' Drops the trailing comma: "'12','15'," becomes "'12','15'".
            EmpSel = VB.Left(EmpSel, VB6Methods.Len6(EmpSel) - 1)

        Else

            LblLotacao.Caption = "Código - Descrição"
            EmpSel = "'" & Replace(P_EmpLotac, "'", "''") & "'"

        End If

        '--------------------------------------------------------------------
        lstLotac.Clear()

        Sql = "SELECT lotCodEmpresa, lotCodlotacao, lotDenominacao FROM LOTACAO"
        Sql = Sql & " WHERE lotCodEmpresa  in (" & EmpSel & ") AND lotHabilitado=0"
        Sql = Sql & " ORDER BY lotCodEmpresa, lotCodLotacao ASC"

        DSetAux = HSIS.BDConexao.Execute(Sql, , 0)

        Do While DSetAux.EOF = False

            If P_EmpLotac <> "000" Then
                ' The code is trimmed, then padded with spaces or cut to exactly 17 characters so
                ' descriptions line up: "A12" gets 14 trailing spaces, and a 20-character code
                ' loses its last 3.
                lstLotac.AddItem(CStr(DSetAux.Fields.Item("lotCodEmpresa").Value & " - " & VB.Left(Trim(DSetAux.Fields.Item("lotCodlotacao").Value) & Space(17), 17) & " - " & DSetAux.Fields.Item("lotDenominacao").Value))
            Else
                lstLotac.AddItem(CStr(VB.Left(Trim(DSetAux.Fields.Item("lotCodlotacao").Value) & Space(17), 17) & " - " & DSetAux.Fields.Item("lotDenominacao").Value))
            End If
            DSetAux.MoveNext()
        Loop

FinalizaCarga:
        '----------------------
        If DSetAux Is Nothing = False Then DSetAux.Close()
        DSetAux = Nothing
        '----------------------
        Exit Sub
Erro_Carrega:
        iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Lotações")
        If iCodErro = 5 Then
            Resume Next
        End If
        Resume FinalizaCarga

    End Sub

    '---------------------------------------------------------------------------------------
    '- SUB PARA ATUALIZAR A LISTBOX INFERIOR
    '---------------------------------------------------------------------------------------
    Private Sub sListaCargo()

        ' Same flow as sListaLotacao, driven by P_EmpCargo and LblCargos, reading CES_CARGO rows
        ' whose Habilitado is exactly 0.
        On Error GoTo Erro_Carrega

        Dim iEmp As Short
        Dim iCodErro As Short

        'Coloca o codigo da filial nos itenns da lista para utilizar na proxima clausula
        '-------------------------------------------------------------------------------
        If P_EmpCargo <> "000" Then
            EmpSel = ""
            LblCargos.Caption = "Empresa - Código - Descrição"
            For iEmp = 0 To lstEmpresa.ListCount - 1
                If lstEmpresa.Selected(iEmp) Then
                    lstEmpresa.ListIndex = iEmp
                    EmpSel = EmpSel & "'" & Replace(Trim(VB.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"
                End If
            Next ' (I Tinham filial selecionadas)

            ' Same empty-selection handling as for lotações: message 816, tab 0, and lstCargo left
            ' as it was.
            If EmpSel = "" Then
                iCodErro = oErr.CR_Msg(816, 16, "Crítica")
                SSTab1.Tab = 0
                Exit Sub
            End If

            EmpSel = VB.Left(EmpSel, VB6Methods.Len6(EmpSel) - 1)

        Else

            LblCargos.Caption = "Código - Descrição"
            EmpSel = "'" & Replace(P_EmpCargo, "'", "''") & "'"

        End If

        '--------------------------------------------------------------------
        lstCargo.Clear()


        Sql = "Select CodEmpresa, CodCargo, Denominacao"
        Sql = Sql & " From CES_CARGO Where "
        Sql = Sql & "CodEmpresa in (" & EmpSel & ")"

        Sql = Sql & " AND "
        Sql = Sql & "Habilitado=0"
        Sql = Sql & " Order by CodEmpresa, CodCargo ASC"

        DSetAux = HSIS.BDConexao.Execute(Sql, , 0)

        Do While DSetAux.EOF = False

            If P_EmpCargo <> "000" Then
                ' Cargo codes are padded or cut to 8 characters; for example "C7" becomes "C7"
                ' followed by 6 spaces.
                lstCargo.AddItem(CStr(DSetAux.Fields.Item("CodEmpresa").Value & " - " & VB.Left(Trim(DSetAux.Fields.Item("CodCargo").Value) & Space(8), 8) & " - " & DSetAux.Fields.Item("Denominacao").Value))
            Else
                lstCargo.AddItem(CStr(VB.Left(Trim(DSetAux.Fields.Item("CodCargo").Value) & Space(8), 8) & " - " & DSetAux.Fields.Item("Denominacao").Value))
            End If

            DSetAux.MoveNext()
        Loop

FinalizaCarga:
        '----------------------
        If DSetAux Is Nothing = False Then DSetAux.Close()
        DSetAux = Nothing
        '----------------------
        Exit Sub
Erro_Carrega:
        iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Cargos")
        If iCodErro = 5 Then
            Resume Next
        End If
        Resume FinalizaCarga

    End Sub

    '---------------------------------------------------------------------------------------
    '- SUB PARA ATUALIZAR A LISTBOX INFERIOR
    '---------------------------------------------------------------------------------------
    Private Sub sListaFilial()

        ' Refills lstFilial with filial rows for the companies in EmpSel, restricted to the user's
        ' profiles when required. Unlike the other two company-based loaders it has no
        ' single-company branch and does not read a P_ value.
        On Error GoTo Erro_Carrega

        Dim iEmp As Short
        Dim iCodErro As Short

        'Coloca o codigo da filial nos itenns da lista para utilizar na proxima clausula
        '-------------------------------------------------------------------------------

        EmpSel = ""
        For iEmp = 0 To lstEmpresa.ListCount - 1
            ' When oModObj.CR_TipoRestricao is 2 or more, every lstEmpresa item goes into EmpSel
            ' whether selected or not, so at that level the empty-selection message appears only
            ' if lstEmpresa has no items.
            If lstEmpresa.Selected(iEmp) Or oModObj.CR_TipoRestricao >= 2 Then
                lstEmpresa.ListIndex = iEmp
                EmpSel = EmpSel & "'" & Replace(Trim(VB.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"
            End If
        Next 'iEmp 	'(I Tinham filial selecionadas)

        If EmpSel = "" Then
            iCodErro = oErr.CR_Msg(816, 16, "Crítica")
            SSTab1.Tab = 0
            Exit Sub
        End If

        EmpSel = VB.Left(EmpSel, VB6Methods.Len6(EmpSel) - 1)

        '-----------------------------------------------------------------
        lstFilial.Clear()


        'Monta a Select -------------------------------------------------
        Sql = "SELECT DISTINCT F.filCodEmpresa,F.filNroFilial,F.filNomeFilial "


        ' For a user with UsrNivel above 0 under a restriction level above 1, the join to
        ' SIS_PERFIL_FILIAL keeps only filiais linked to a profile held by the user, matched on
        ' the upper-cased user name. DISTINCT stops a filial linked to several of those profiles
        ' from being listed more than once.
        If HSIS.UsrNivel > 0 And oModObj.CR_TipoRestricao > 1 Then
            'Select de Restrição por Grupo de usuário
            Sql = Sql & " FROM FILIAL F,SIS_PERFIL_FILIAL PF"
            Sql = Sql & " WHERE F.filCodEmpresa = PF.CodEmpresa"
            Sql = Sql & " AND F.filNroFilial = PF.NroFilial"

            Sql = Sql & " AND F.filCodEmpresa  in (" & EmpSel & ")"
            ' Unlike the lotação and cargo queries, a Null filHabilitado counts the same as 0
            ' here.
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "
            Sql = Sql & " AND PF.CodPerfil IN "
            Sql = Sql & " (SELECT UP.CodPerfil FROM SIS_USUARIO_PERFIL UP"
            Sql = Sql & " WHERE UP.CodUsuario='" & Replace(UCase(HSIS.UsrNome), "'", "''") & "')"

            '---------------------------------------------------------------------

        Else
            'Select de empresas sem restrição
            '-----------------------------------------------------------------
            Sql = Sql & " FROM FILIAL F"
            Sql = Sql & " WHERE F.filCodEmpresa  in (" & EmpSel & ")"
            Sql = Sql & " AND (F.filHabilitado = 0 OR F.filHabilitado Is Null) "

        End If
        '--------------------------------------------------------------------

        Sql = Sql & " ORDER BY F.filCodEmpresa, F.filNroFilial ASC"

        DSetAux = HSIS.BDConexao.Execute(Sql, , 0)
        Do While DSetAux.EOF = False

            ' Filial numbers are zero-padded to four digits: 7 becomes "0007", while 12345 keeps
            ' only its last four digits, "2345".
            lstFilial.AddItem(CStr(DSetAux.Fields.Item("filCodEmpresa").Value & " - " & VB.Right("0000" & DSetAux.Fields.Item("FilNroFilial").Value, 4) & " - " & DSetAux.Fields.Item("filNomeFilial").Value))

            DSetAux.MoveNext()
        Loop


Final:

        '----------------------
        If DSetAux Is Nothing = False Then DSetAux.Close()
        DSetAux = Nothing
        '----------------------
        Exit Sub
Erro_Carrega:
        ' On any result other than 5 the load stops at Final, and the rows already added to
        ' lstFilial before the error stay in the list.
        iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Filiais")
        If iCodErro = 5 Then
            Resume Next
        End If
        Resume Final

    End Sub

    ''' <summary>
    ''' Clears the given checked list box and fills it with every SITUACAO row ordered by
    ''' cadCodDetAssunto, as "code - denominação". Taking the box as a parameter lets callers fill
    ''' any such control; no enabled-flag filter is applied.
    ''' </summary>
    Private Sub sCarregaSituacao(ByRef pCboSit As VBLibrary.VB6CheckedListBox)

        On Error GoTo Erro_Carrega

        Dim iCodErro As Short

        '----------------------
        pCboSit.Clear()
        '----------------------

        'Monta a Select -------------------------------------------------

        Sql = "Select * From SITUACAO "
        Sql = Sql & "  Order by cadCodDetAssunto ASC"

        DSetAux = HSIS.BDConexao.Execute(Sql, , 0)
        Do While DSetAux.EOF = False

            pCboSit.AddItem(CStr(DSetAux.Fields.Item("cadCodDetAssunto").Value & " - " & DSetAux.Fields.Item("cadDenominacao").Value))
            DSetAux.MoveNext()

        Loop

Final:

        '----------------------
        If DSetAux Is Nothing = False Then DSetAux.Close()
        DSetAux = Nothing
        '----------------------
        Exit Sub
Erro_Carrega:
        iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Situação")
        If iCodErro = 5 Then
            Resume Next
        End If
        Resume Final

    End Sub

    ''' <summary>
    ''' Same pattern as sCarregaSituacao, reading MAOOBRA, which has the same cadCodDetAssunto and
    ''' cadDenominacao columns.
    ''' </summary>
    Private Sub sCarregaMaoObra(ByRef pCboMO As VBLibrary.VB6CheckedListBox)

        On Error GoTo Erro_Carrega

        Dim iCodErro As Short

        '----------------------
        pCboMO.Clear()
        '----------------------

        'Monta a Select -------------------------------------------------
        Sql = "Select * From MAOOBRA "
        Sql = Sql & "  Order by cadCodDetAssunto ASC"

        DSetAux = HSIS.BDConexao.Execute(Sql, , 0)

        Do While DSetAux.EOF = False

            pCboMO.AddItem(CStr(DSetAux.Fields.Item("cadCodDetAssunto").Value & " - " & DSetAux.Fields.Item("cadDenominacao").Value))

            DSetAux.MoveNext()

        Loop

Final:

        '----------------------
        If DSetAux Is Nothing = False Then DSetAux.Close()
        DSetAux = Nothing
        '----------------------
        Exit Sub
Erro_Carrega:
        iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Mão de Obra")
        If iCodErro = 5 Then
            Resume Next
        End If
        Resume Final

    End Sub

    ''' <summary>
    ''' Same pattern again for CODRECEB, again without any enabled-flag filter.
    ''' </summary>
    Private Sub sCarregaCodRecebimento(ByRef pCboCodRec As VBLibrary.VB6CheckedListBox)

        On Error GoTo Erro_Carrega

        Dim iCodErro As Short

        '----------------------
        pCboCodRec.Clear()
        '----------------------

        'Monta a Select -------------------------------------------------
        Sql = "Select * From CODRECEB "
        Sql = Sql & " Order by cadCodDetAssunto ASC"

        DSetAux = HSIS.BDConexao.Execute(Sql, , 0)

        Do While DSetAux.EOF = False

            pCboCodRec.AddItem(CStr(DSetAux.Fields.Item("cadCodDetAssunto").Value & " - " & DSetAux.Fields.Item("cadDenominacao").Value))

            DSetAux.MoveNext()

        Loop

Final:

        '----------------------
        If DSetAux Is Nothing = False Then DSetAux.Close()
        DSetAux = Nothing
        '----------------------
        Exit Sub
Erro_Carrega:
        iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Código de Recebimento")
        If iCodErro = 5 Then
            Resume Next
        End If
        Resume Final

    End Sub

    ''' <summary>
    ''' Fills the given box from PROJETO_TIME, keeping rows whose Habilitado is 0 or Null, ordered
    ''' by codTime, with CodTime and Denominacao as the line text.
    ''' </summary>
    Private Sub sCarregaTime(ByRef pCboTime As VBLibrary.VB6CheckedListBox)

        On Error GoTo Erro_Carrega

        Dim iCodErro As Short

        '----------------------
        pCboTime.Clear()
        '----------------------

        'Monta a Select -------------------------------------------------
        Sql = "Select * From PROJETO_TIME "

        Sql = Sql & "WHERE (Habilitado = 0 OR Habilitado Is Null)"
        Sql = Sql & " Order by codTime ASC"

        DSetAux = HSIS.BDConexao.Execute(Sql, , 0)

        Do While DSetAux.EOF = False

            pCboTime.AddItem(CStr(DSetAux.Fields.Item("CodTime").Value & " - " & DSetAux.Fields.Item("Denominacao").Value))

            DSetAux.MoveNext()

        Loop

Final:

        '----------------------
        If DSetAux Is Nothing = False Then DSetAux.Close()
        DSetAux = Nothing
        '----------------------
        Exit Sub
Erro_Carrega:
        iCodErro = oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carrega Time")
        If iCodErro = 5 Then
            Resume Next
        End If
        Resume Final

    End Sub

    ''' <summary>
    ''' chkDesprezaFilial and chkDesprezaLotacao cannot both end up checked: checking either clears
    ''' the other, while unchecking either changes nothing.
    ''' </summary>
    Private Sub chkDesprezaFilial_Click() Handles chkDesprezaFilial.Click

        If chkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbChecked Then chkDesprezaLotacao.Value = VBRUN.CheckBoxConstants.vbUnchecked

    End Sub

    Private Sub chkDesprezaLotacao_Click() Handles chkDesprezaLotacao.Click

        If chkDesprezaLotacao.Value = VBRUN.CheckBoxConstants.vbChecked Then chkDesprezaFilial.Value = VBRUN.CheckBoxConstants.vbUnchecked

    End Sub

    ''' <summary>
    ''' The five chkQuebra boxes act as a single-choice group: checking one clears the other four.
    ''' If the click leaves all five unchecked, for example by unchecking the one that was set,
    ''' chkQuebraEFL is checked again as the default, so at least one box is on when the handler
    ''' ends.
    ''' </summary>
    Private Sub chkQuebraE_Click() Handles chkQuebraE.Click

        If chkQuebraE.Value = VBRUN.CheckBoxConstants.vbChecked Then
            chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If

        If chkQuebraEFL.Value = 0 And chkQuebraEF.Value = 0 And chkQuebraE.Value = 0 And chkQuebraEFG.Value = 0 And chkQuebraEFT.Value = 0 Then
            chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked
        End If

    End Sub

    ''' <summary>
    ''' Same rule as chkQuebraE_Click, with chkQuebraEF as the box that keeps its check.
    ''' </summary>
    Private Sub chkQuebraEF_Click() Handles chkQuebraEF.Click

        If chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbChecked Then
            chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraE.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If

        If chkQuebraEFL.Value = 0 And chkQuebraEF.Value = 0 And chkQuebraE.Value = 0 And chkQuebraEFG.Value = 0 And chkQuebraEFT.Value = 0 Then
            chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked
        End If

    End Sub

    ''' <summary>
    ''' Same rule again, with chkQuebraEFG keeping its check and chkQuebraEFL as the fallback.
    ''' </summary>
    Private Sub chkQuebraEFG_Click() Handles chkQuebraEFG.Click

        If chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbChecked Then
            chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraE.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If

        If chkQuebraEFL.Value = 0 And chkQuebraEF.Value = 0 And chkQuebraE.Value = 0 And chkQuebraEFG.Value = 0 And chkQuebraEFT.Value = 0 Then
            chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked
        End If

    End Sub

    ''' <summary>
    ''' Tests against 1, the value of vbChecked, where the other handlers in the group use the
    ''' constant; the behaviour is the same.
    ''' </summary>
    Private Sub chkQuebraEFL_Click() Handles chkQuebraEFL.Click

        If chkQuebraEFL.Value = 1 Then
            chkQuebraEF.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraE.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraEFG.Value = VBRUN.CheckBoxConstants.vbUnchecked
            chkQuebraEFT.Value = VBRUN.CheckBoxConstants.vbUnchecked
        End If

        If chkQuebraEFL.Value = 0 And chkQuebraEF.Value = 0 And chkQuebraE.Value = 0 And chkQuebraEFG.Value = 0 And chkQuebraEFT.Value = 0 Then
            chkQuebraEFL.Value = VBRUN.CheckBoxConstants.vbChecked
        End If

    End Sub

End Class
