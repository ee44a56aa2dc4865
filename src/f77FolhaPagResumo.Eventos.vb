' Event handlers for a payroll summary report form that collects filter choices and starts
' printing. Form_Load binds the report object and connections, fills the company, branch, lotação,
' cargo, GPS and person-type lists, decides whether the time tab is shown, and builds the quote
' grid header. Select-all and clear-all buttons set every item of one list. cmdPLst_Click
' configures the PL1 pick list and sets an hourglass pointer; the result comes back through
' PL1_Change, or PL1_TrapError on failure, and both restore the pointer. The list loaders share
' the form-level fields Sql, EmpSel and dsetaux, and I_ProcGeracaoAtivo is incremented on load and
' decremented on unload.
Imports CRRelMgr80
Imports CR_URLCheck.URLCheck

Partial Class f77FolhaPagResumo
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Clears the selection of every cargo item; the other cmdDesm handlers below do the same for
    ''' their own list and, unlike the select-all handlers, keep the list visible meanwhile.
    ''' </summary>
    Private Sub cmdDesmCrgTodos_Click() Handles cmdDesmCrgTodos.Click
        Dim i As Short

        For i = 0 To lstCargo.ListCount - 1
            lstCargo.Selected(i) = False
        Next

    End Sub

    Private Sub cmdDesmEmpTodos_Click() Handles cmdDesmEmpTodos.Click
        Dim i As Short

        For i = 0 To lstEmpresa.ListCount - 1
            lstEmpresa.Selected(i) = False
        Next

    End Sub

    Private Sub cmdDesmFilTodos_Click() Handles cmdDesmFilTodos.Click
        Dim i As Short

        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = False
        Next

    End Sub

    Private Sub cmdDesmGPSTodos_Click() Handles cmdDesmGPSTodos.Click
        Dim i As Short

        For i = 0 To lstGPS.ListCount - 1
            lstGPS.Selected(i) = False
        Next

    End Sub

    Private Sub cmdDesmTimeTodos_Click() Handles cmdDesmTimeTodos.Click
        Dim i As Short

        For i = 0 To lstTime.ListCount - 1
            lstTime.Selected(i) = False
        Next

    End Sub

    Private Sub cmdDesmLotacTodos_Click() Handles cmdDesmLotacTodos.Click
        Dim i As Short

        For i = 0 To lstLotac.ListCount - 1
            lstLotac.Selected(i) = False
        Next

    End Sub

    Private Sub cmdDesmTpPess_Click() Handles cmdDesmTpPess.Click
        Dim i As Short

        For i = 0 To lstTpPess.ListCount - 1
            lstTpPess.Selected(i) = False
        Next

    End Sub

    ''' <summary>
    ''' Sets the hourglass pointer, which is reset only in PL1_Change or PL1_TrapError. Index
    ''' selects the pick-list setup; an Index outside 0 to 4 matches no case, so Ativa runs with
    ''' whatever values PL1 already holds.
    ''' </summary>
    Private Sub cmdPLst_Click(ByRef Index As Short)
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        PL1.DBClasse = HSIS.BDClasse

        SetaConexao(PL1.DBConexao)
        ' PL1_Change receives this value back as Indice and uses it to decide which fields to
        ' fill.
        PL1.Indice = Index

        Select Case Index

            ' Indexes 0 and 3 open the same lotação list, filtered to enabled rows of the company
            ' in P_EmpLotac, with single quotes doubled before the code is embedded in the SQL.
            Case 0, 3
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crIndefinido
                PL1.Titulo = "Lotação"
                PL1.Campo1 = "lotCodLotacao"
                PL1.Campo2 = "lotDenominacao"
                PL1.Sql = "LOTACAO WHERE lotCodEmpresa='" & Replace(P_EmpLotac, "'", "''") & "' AND lotHabilitado=0"
                PL1.SqlOrdCod = "ORDER BY lotCodLotacao ASC"
                PL1.SqlOrdAlfa = "ORDER BY lotDenominacao ASC"

            Case 1
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crIndefinido
                PL1.Titulo = "Estrutura Lotação"
                PL1.Campo1 = "eslLotacaoNroSeql"
                PL1.Campo2 = "eslLotacaoDenominacao"
                PL1.Sql = "ESTRUTURA_LOTACAO"
                PL1.SqlOrdCod = "ORDER BY eslLotacaoNroSeql ASC"
                PL1.SqlOrdAlfa = "ORDER BY eslLotacaoDenominacao ASC"

            Case 2
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crIndefinido
                PL1.Titulo = "Indic. Econômicos"
                PL1.Campo1 = "iecCodIndicEconomico"
                PL1.Campo2 = "iecDenominacao"
                PL1.Sql = "INDIC_ECONOMICO"
                ' Only a code ordering is set for indicators.
                PL1.SqlOrdCod = "ORDER BY iecCodIndicEconomico ASC"

            Case 4
                PL1.Tipo = CRPLst80.crEnumTipoPickList.crIndefinido
                PL1.Titulo = "Grps"
                PL1.Campo1 = "grpCodGRPS"
                PL1.Campo2 = "grpDenominacao"
                ' Rows whose grpHabilitado is null count as enabled, as do rows where it is 0.
                PL1.Sql = "GPRS WHERE grpCodEmpresa='" & Replace(HSIS.CodEmpresa, "'", "''") & "' AND (grpHabilitado = 0 OR grpHabilitado Is Null)"
                PL1.SqlOrdCod = "ORDER BY grpCodGRPS ASC"
                PL1.SqlOrdAlfa = "ORDER BY grpDenominacao ASC"

        End Select

        PL1.Ativa()

    End Sub

    ''' <summary>
    ''' The list is hidden while every item is selected and is shown again once the loop ends; the
    ''' other select-all handlers follow the same pattern.
    ''' </summary>
    Private Sub cmdSelCrgTodos_Click() Handles cmdSelCrgTodos.Click
        Dim i As Short

        lstCargo.Visible = False

        For i = 0 To lstCargo.ListCount - 1
            lstCargo.Selected(i) = True
        Next

        lstCargo.Visible = True

    End Sub

    Private Sub cmdSelEmpTodos_Click() Handles cmdSelEmpTodos.Click
        Dim i As Short

        lstEmpresa.Visible = False

        For i = 0 To lstEmpresa.ListCount - 1
            lstEmpresa.Selected(i) = True
        Next

        lstEmpresa.Visible = True

    End Sub

    Private Sub cmdSelFilTodos_Click() Handles cmdSelFilTodos.Click
        Dim i As Short

        lstFilial.Visible = False

        For i = 0 To lstFilial.ListCount - 1
            lstFilial.Selected(i) = True
        Next

        lstFilial.Visible = True

    End Sub

    Private Sub cmdSelGPSTodos_Click() Handles cmdSelGPSTodos.Click
        Dim i As Short

        lstGPS.Visible = False

        For i = 0 To lstGPS.ListCount - 1
            lstGPS.Selected(i) = True
        Next

        lstGPS.Visible = True

    End Sub

    Private Sub cmdSelLotacTodos_Click() Handles cmdSelLotacTodos.Click
        Dim i As Short

        lstLotac.Visible = False

        For i = 0 To lstLotac.ListCount - 1
            lstLotac.Selected(i) = True
        Next

        lstLotac.Visible = True

    End Sub

    Private Sub cmdSelTimeTodos_Click() Handles cmdSelTimeTodos.Click
        Dim i As Short

        lstTime.Visible = False

        For i = 0 To lstTime.ListCount - 1
            lstTime.Selected(i) = True
        Next

        lstTime.Visible = True

    End Sub

    Private Sub cmdSelTpPess_Click() Handles cmdSelTpPess.Click
        Dim i As Short

        lstTpPess.Visible = False

        For i = 0 To lstTpPess.ListCount - 1
            lstTpPess.Selected(i) = True
        Next

        lstTpPess.Visible = True

    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        ' Any error raised while unloading or printing is ignored; only the SAI and IMPRIME keys
        ' cause any action.
        On Error Resume Next
        Select Case Button.Key

            Case "SAI"
                VBLibrary.VB6Methods.Unload6(Me)

            Case "IMPRIME"
                sImprime()

            Case Else
                ' Nada

        End Select

    End Sub

    Private Sub Form_Activate() Handles Me.Activate

    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        Dim Resp        As String
        Dim PacRelTime  As Short
        Dim i           As Short

        setaHelpContextID(Me)

        Icon = FMDI.Icon
        CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
        CRTBAR1.CR_SetBarra("0000001")

        ' The report object gets the same database class and connection setup as the pick list.
        oFolRes.BDClasse = HSIS.BDClasse
        SetaConexao(oFolRes.BDConexao)

        Me.Top = 200
        Me.Left = 200

        ' Reset here and set to 1 by lstEmpresa_Click, so it records whether the user has clicked
        ' the company list since the form loaded.
        iSelEmpresa = 0

        lstEmpresa.Clear()
        ' Must run before the lotação and cargo loaders, which build their company filter from the
        ' items selected in lstEmpresa.
        CR_sCarregaEmpresasLstBox(lstEmpresa, HSIS.UsrNome, HSIS.UsrNivel, HSIS.CodEmpresa)
        sListaFilial()

        ' i is passed ByRef as pHab; 0 limits the lotação, cargo and GPS lists to enabled rows
        ' (flag 0 or null).
        i = 0
        sListaLotacao(i)

        i = 0
        sListaCargo(i)

        i = 0
        sListaGPS(i)

        sListaTpPess()

        ' Reads module option 6/13 into Resp; a trimmed "1" or "2" maps to 1 or 2, and any other
        ' value, including blank, maps to 0.
        oFAD.CR_fGetOpcaoModulo(6, 13, Resp)
        If Trim(Resp) = "1" Then
            PacRelTime = 1
        ElseIf Trim(Resp) = "2" Then
            PacRelTime = 2
        Else
            PacRelTime = 0
        End If

        ' The time tab (index 7) and the option button opRes(4) are hidden unless both
        ' I_PacRelTime and the option read above are nonzero; only then is the time list loaded.
        If I_PacRelTime = 0 Or PacRelTime = 0 Then
            SSTab1.TabVisible(7) = False
            opRes(4).Visible = False
        Else
            sCarregaTime(lstTime)
        End If

        'CotaçãoDólar
        grCot.Rows = ((grCot.Height / 235))
        grCot.Cols = 7
        ' Column 0 has width 0, so it is hidden, yet grCot_Click still reads it to tell filled
        ' rows from empty ones.
        grCot.set_ColWidth(0, 0)
        grCot.set_ColWidth(1, 700)
        grCot.set_ColWidth(2, 3960)
        grCot.set_ColWidth(3, 375)
        grCot.set_ColWidth(4, 1100)
        grCot.set_ColWidth(5, 1100)
        grCot.set_ColWidth(6, 895)

        grCot.set_FixedAlignment(0, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        grCot.set_FixedAlignment(1, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        grCot.set_FixedAlignment(2, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        grCot.set_FixedAlignment(3, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        grCot.set_FixedAlignment(4, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        grCot.set_FixedAlignment(5, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)
        grCot.set_FixedAlignment(6, VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignCenterCenter)

        grCot.Row = 0
        grCot.Col = 0
        grCot.Text = "Empresa"
        grCot.Col = 1
        grCot.Text = "Folha"
        grCot.Col = 2
        grCot.Text = "Denominação"
        grCot.Col = 3
        ' Column 3 holds the tick picture that grCot_Click toggles.
        grCot.Text = "?"
        grCot.Col = 4
        grCot.Text = "Inic. Vig."
        grCot.Col = 5
        grCot.Text = "Fim Vig."
        grCot.Col = 6
        grCot.Text = "Carac."

        ' -------- Autorização Global
        oSegMgr.CR_Restricao()

        ' A new report manager is created on each load, and the preview is set up with the form
        ' caption.
        Report1 = New CRGerenciadorRelatorios

        CR_s77SetRPreviewDim(Report1, Me.Caption)

        ' Counts how many of these generation forms are open; Form_Unload decrements it.
        I_ProcGeracaoAtivo += 1

    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles Me.Unload
        ' Errors are ignored so the counter decrement at the end still runs even if clearing an
        ' array fails.
        On Error Resume Next

        VBLibrary.VB6ArrayMethods.Erase6(vtProv)
        VBLibrary.VB6ArrayMethods.Erase6(vtDesc)
        VBLibrary.VB6ArrayMethods.Erase6(vtAxBs)

        VBLibrary.VB6ArrayMethods.ClearArray6(vtLot)
        VBLibrary.VB6ArrayMethods.ClearArray6(vtFil)
        VBLibrary.VB6ArrayMethods.ClearArray6(vtEmp)

        I_ProcGeracaoAtivo -= 1
    End Sub

    ''' <summary>
    ''' Works on the row the user clicked. A row with an empty column 0 is ignored; otherwise the
    ''' tick in column 3 is toggled by comparing the cell picture with picOk.Picture by reference.
    ''' </summary>
    Private Sub grCot_Click() Handles grCot.Click
        Dim i As Short, c As Short


        grCot.Col = 0
        If grCot.Text = "" Then
            Exit Sub
        End If
        grCot.Col = 3
        If grCot.CellPicture Is picOk.Picture Then
            grCot.CellPicture = VBLibrary.VB6Methods.LoadPicture6()
        Else
            grCot.CellPicture = picOk.Picture
        End If
        c = 0

        ' Counts ticked data rows from row 1; this loop leaves the grid's current row at the last
        ' row.
        For i = 1 To grCot.Rows - 1
            grCot.Row = i
            grCot.Col = 3
            If grCot.CellPicture Is picOk.Picture Then
                c = c + 1
            End If
        Next i

        ' With two or more rows ticked, for example c = 2, message 272 is shown, but the ticks are
        ' left in place.
        If c > 1 Then
            oErr.CR_Msg(272, 16, "Crítica")
        End If

    End Sub

    Private Sub lstEmpresa_Click() Handles lstEmpresa.Click
        iSelEmpresa = 1
    End Sub

    Private Sub opRes_Click(ByRef Index As Short)
        ' PDF export can be chosen only when option 3 is selected; for any other option the
        ' checkbox is disabled and cleared, so an earlier PDF choice is not carried over.
        If opRes(3).Value = True Then
            FramePDF.Enabled = True
            ChkExpPDF.Enabled = True
        Else
            FramePDF.Enabled = False
            ChkExpPDF.Enabled = False
            ChkExpPDF.Value = 0
        End If
    End Sub

    Private Sub PL1_Change(ByVal Indice As Short, ByVal Status As Boolean) Handles PL1.Change

        ' Status False clears the fields tied to indexes 1 and 2 and disables cmdCotacao; indexes
        ' 0, 3 and 4 change nothing in either branch.
        If Status = False Then
            Select Case Indice
                Case 0 ' Lotações

                Case 1 ' Est Lotaç
                    nroPrm = 0
                    txSubDvLot.Text = ""
                Case 2 ' Indic Econ
                    txCodIndic.Text = ""
                    txNomeIndic.Text = ""
                    cmdCotacao.Enabled = False
                    txeDataCotac.Text = ""
                    txValorCotac.Text = ""
                    txMultiplCotac.Text = ""
                    txDivisCotac.Text = ""
                Case 3 ' Lotações 2

                Case 4 ' Grps

            End Select
        Else
            Select Case Indice
                Case 0 ' Lotações

                Case 1 ' Est Lotaç
                    ' nroPrm keeps the first returned value (the structure sequence number), and
                    ' the text box shows the second.
                    nroPrm = PL1.Retorno1
                    txSubDvLot.Text = PL1.Retorno2
                Case 2 ' Indic Econ
                    txCodIndic.Text = PL1.Retorno1
                    txNomeIndic.Text = PL1.Retorno2
                    ' The quote button stays enabled only while an indicator is chosen.
                    cmdCotacao.Enabled = True

                Case 3 ' Lotações 2

                Case 4 ' Grps

            End Select
        End If

        ' Restores the pointer set to hourglass in cmdPLst_Click.
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    Private Sub PL1_TrapError(ByVal Tipo As Short, ByVal CodErro As Integer, ByVal Descricao As String, ByVal OndeOcorreu As String) Handles PL1.TrapError
        ' Reports the pick-list error as critical and restores the pointer, because PL1_Change may
        ' not follow.
        oErr.CR_TrataErros(CodErro, Descricao, vbCritical, "Picklist")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
    End Sub

    ''' <summary>
    ''' Fills lstTpPess with "code - denomination" items ordered by code. On error, CR_TrataErros
    ''' decides the path: a return of 5 resumes at the statement after the failing one, and any
    ''' other value jumps to ErrProc. The recordset is closed at ErrProc on both normal and error
    ''' exits.
    ''' </summary>
    Private Sub sListaTpPess()
        Dim ErrNr As Short
        On Error GoTo ErrTrata

        lstTpPess.Clear()

        Sql = "Select * from TIPO_PESSOA Order by tppCodTipoPessoa ASC"

repete:

        dsetaux = HSIS.BDConexao.Execute(Sql, , 0)

        While Not dsetaux.EOF
            lstTpPess.AddItem(dsetaux.Fields("tppCodTipoPessoa").Value & " - " & dsetaux.Fields("tppDenominacao").Value)

            dsetaux.MoveNext()
        End While

ErrProc:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If

        dsetaux = Nothing
        Exit Sub
ErrTrata:
        ErrNr = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Tipos de Pessoas")

        If ErrNr = 5 Then
            Resume Next
        Else
            Resume ErrProc
        End If

    End Sub

    ''' <summary>
    ''' When P_EmpLotac is not "000", the filter is built from the companies selected in lstEmpresa
    ''' and each item is prefixed with its company; when it is "000", the filter is that single
    ''' quoted value and items show only code and description.
    ''' </summary>
    Private Sub sListaLotacao(ByRef pHab As Short)
        Dim ErrNr As Short
        On Error GoTo ErrTrata

        Dim j As Short

        If P_EmpLotac <> "000" Then
            EmpSel = ""
            LblLotacao.Caption = "Empresa - Código - Descrição"

            For j = 0 To lstEmpresa.ListCount - 1
                If lstEmpresa.Selected(j) = True Then
                    ' Setting ListIndex makes lstEmpresa.Text return item j; the code is the
                    ' trimmed text before the first hyphen, so "001 - Matriz" adds "'001',".
                    lstEmpresa.ListIndex = j

                    EmpSel = EmpSel & "'" & Replace(Trim(Strings.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"
                End If
            Next

            ' With no company selected, the list is left as it was, message 816 is shown and tab 0
            ' is brought forward.
            If EmpSel = "" Then
                oErr.CR_Msg(816, 16, "Crítica")
                SSTab1.Tab = 0
                Exit Sub
            Else
                ' Drops the trailing comma: "'001','002'," becomes "'001','002'" for the IN
                ' clause.
                EmpSel = Strings.Left(EmpSel, VBLibrary.VB6Methods.Len6(EmpSel) - 1)
            End If

        Else
            LblLotacao.Caption = "Código - Descrição"
            EmpSel = "'" & Replace(P_EmpLotac, "'", "''") & "'"
        End If

        lstLotac.Clear()
        Sql = "SELECT lotCodEmpresa, lotCodlotacao, lotDenominacao FROM LOTACAO"
        Sql = Sql & " WHERE lotCodEmpresa  in (" & EmpSel & ") "

        ' pHab 0 keeps only enabled lotações, counting a null flag as enabled; any other value
        ' lists all of them.
        If pHab = 0 Then
            Sql = Sql & " And (lotHabilitado = 0 or lotHabilitado is Null)"
        End If

        Sql = Sql & " ORDER BY lotCodEmpresa, lotCodLotacao ASC"
repete:


        dsetaux = HSIS.BDConexao.Execute(Sql, , 0)

        While Not dsetaux.EOF

            If P_EmpLotac <> "000" Then
                ' The code is trimmed and then padded or cut to 17 characters so descriptions line
                ' up; "L1" becomes "L1" followed by 15 spaces.
                lstLotac.AddItem(dsetaux.Fields("lotCodEmpresa").Value & " - " & Strings.Left(Trim(dsetaux.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value)
            Else
                lstLotac.AddItem(Strings.Left(Trim(dsetaux.Fields("lotCodlotacao").Value) & Space(17), 17) & " - " & dsetaux.Fields("lotDenominacao").Value)
            End If
            dsetaux.MoveNext()
        End While

ErrProc:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If

        dsetaux = Nothing
        Exit Sub
ErrTrata:
        ErrNr = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Lotações")

        If ErrNr = 5 Then
            Resume Next
        Else
            Resume ErrProc
        End If

    End Sub

    ''' <summary>
    ''' Mirrors sListaLotacao for cargos, using P_EmpCargo, table CES_CARGO, the Habilitado flag and
    ''' an 8-character code column; it shares the same error flow.
    ''' </summary>
    Private Sub sListaCargo(ByRef pHab As Short)
        Dim ErrNr As Short
        On Error GoTo ErrTrata

        Dim j As Short

        If P_EmpCargo <> "000" Then
            EmpSel = ""
            LblCargos.Caption = "Empresa - Código - Descrição"

            For j = 0 To lstEmpresa.ListCount - 1
                If lstEmpresa.Selected(j) = True Then
                    lstEmpresa.ListIndex = j

                    EmpSel = EmpSel & "'" & Replace(Trim(Strings.Left(lstEmpresa.Text, InStr(1, lstEmpresa.Text, "-") - 1)), "'", "''") & "',"
                End If
            Next

            If EmpSel = "" Then
                oErr.CR_Msg(816, 16, "Crítica")
                SSTab1.Tab = 0
                Exit Sub
            Else
                EmpSel = Strings.Left(EmpSel, VBLibrary.VB6Methods.Len6(EmpSel) - 1)
            End If

        Else
            LblCargos.Caption = "Código - Descrição"
            EmpSel = "'" & Replace(P_EmpCargo, "'", "''") & "'"
        End If

        lstCargo.Clear()

        Sql = "Select CodEmpresa, CodCargo, Denominacao From CES_CARGO"
        Sql = Sql & " Where CodEmpresa in (" & EmpSel & ") "

        If pHab = 0 Then
            Sql = Sql & " AND (Habilitado = 0 or Habilitado is Null)"
        End If

        Sql = Sql & " Order by CodEmpresa, CodCargo ASC"

repete:
        dsetaux = HSIS.BDConexao.Execute(Sql, , 0)

        While Not dsetaux.EOF
            If P_EmpCargo <> "000" Then
                ' Codes are padded or cut to 8 characters, so "12" becomes "12" plus 6 spaces
                ' before " - ".
                lstCargo.AddItem(dsetaux.Fields("CodEmpresa").Value & " - " & Strings.Left(Trim(dsetaux.Fields("CodCargo").Value) & Space(8), 8) & " - " & dsetaux.Fields("Denominacao").Value)
            Else
                lstCargo.AddItem(Strings.Left(Trim(dsetaux.Fields("CodCargo").Value) & Space(8), 8) & " - " & dsetaux.Fields("Denominacao").Value)
            End If
            dsetaux.MoveNext()
        End While

ErrProc:
        If Not dsetaux Is Nothing Then
            dsetaux.Close()
        End If

        dsetaux = Nothing
        Exit Sub
ErrTrata:
        ErrNr = oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Carrega Cargos")

        If ErrNr = 5 Then
            Resume Next
        Else
            Resume ErrProc
        End If

    End Sub

End Class
