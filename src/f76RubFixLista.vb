' Lists the fixed rubric records of the current company in a five-column flex grid and lets the
' user pick one. On load it clears the shared F_REM selection fields, connects oRubFix to the
' database, draws the headers in row 0, then reads records with BuscaRFixExistentes and
' LeProximoRFix until Retorno is no longer zero. F_REM.F_sPLCodTab works both ways: a code already
' in it is passed to the search, and a click on a filled row writes the chosen code, order,
' vigência and Chave back into F_REM before the form unloads. On an error, or when the form is
' closed other than from code, F_sPLCodTab is emptied.
Partial Friend Class f76RubFixLista
    Inherits VBLibrary.VB6Form
    ''' <summary>
    ''' Holds the search filter and also the current record; each LeProximoRFix call replaces its
    ''' properties, so the loop reads every field before advancing.
    ''' </summary>
    Dim oRubFix As New o76RubricasFixas

    Private Sub Form_Load() Handles MyBase.Load
        '=========================================================================================================
        '= Rotina.......: Form_Load
        '= Finalidade...: Tratar o LOAD do form.
        '= Parametros...: Nenhum
        '= Retorno......: Nenhum
        '=-------------------------------------------------------------------------------------------------------
        '= Histórico
        '=   Data     Razão                                                            Versão
        '= ----------  ---------------------------------------------------------------  --------
        '= 06/01/2011  1) Acerto Migração                                               10.00.00
        '=             2) Variável Global de Versão alterada para não repetir Círculos 10.00.00
        '=             3) Alteração do Help Context Id - Array                         10.00.00
        '=========================================================================================================
        Dim iRub As Short
        Dim iRubNew As Short
        ' Keeps the last name looked up, so it can be reused for the rows that follow with the
        ' same code.
        Dim sRubrica As String

        CR77Lib.setaHelpContextID(Me)

        On Error GoTo Trata_Erro

        sRubrica = ""

        CR77LibView.CR_s76CenterForm((Me))
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass
        F_REM.F_sPLOrdem = ""
        F_REM.F_dPLVigencia = ""
        F_REM.F_sMatriz = ""
        'Acessando o Banco de Dados

        CR77LibLogin.SetaConexao(oRubFix.BD)
        Grid1.Width = Me.ScaleWidth
        Grid1.Height = Me.ScaleHeight - Grid1.Top - 240
        Grid1.Left = Me.ScaleLeft
        'Ajustando a quantidade de linhas da coluna
        Grid1.Rows = CInt(Grid1.Height / 235)
        Grid1.Cols = 5 'Número de colunas do grid.
        Grid1.ColWidth(0) = 800
        Grid1.ColWidth(1) = 800
        Grid1.ColWidth(2) = 2800
        Grid1.ColWidth(3) = 1300
        ' The last column gets what is left after 5910 twips, which is the 5700 of the first four
        ' columns plus 210 more.
        Grid1.ColWidth(4) = Grid1.Width - 5910
        ' Row 0 is the fixed header row, so these cells take FixedAlignment rather than
        ' ColAlignment.
        Grid1.Row = 0
        Grid1.Col = 0 '= Código
        Grid1.FixedAlignment(Grid1.Col) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Grid1.Text = "Cód."
        Grid1.Col = 1 '= Ordem
        Grid1.FixedAlignment(Grid1.Col) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Grid1.Text = "Ordem"
        Grid1.Col = 2 '= Descrição
        Grid1.FixedAlignment(Grid1.Col) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Grid1.Text = "Descrição"
        Grid1.Col = 3 '= Vigência
        Grid1.FixedAlignment(Grid1.Col) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Grid1.Text = "Vigência"
        Grid1.Col = 4 '= Matriz
        Grid1.FixedAlignment(Grid1.Col) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Grid1.Text = "Chave"
        With oRubFix
            .CriCodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            If F_REM.F_sPLCodTab <> "" Then
                ' CShort raises an error on non-numeric text, which sends control to Trata_Erro.
                .CodigoRubrica = CShort(F_REM.F_sPLCodTab)
            End If
            Call .BuscaRFixExistentes(CR77Lib.P_EmpRubrica)

            ' Starting at 0 forces a name lookup on the first record unless its code is 0. For the
            ' codes 5, 5, 7, names are looked up for 5 and 7 only, and the second 5 reuses
            ' sRubrica. Reuse only happens when equal codes come one after another.
            iRubNew = 0
            iRub = 1

            ' A Retorno of zero means a record is loaded; any other value ends the loop, and with
            ' no records the data rows stay blank.
            Do While .Retorno = 0
                Grid1.Row = iRub
                Grid1.Col = 0
                Grid1.Text = CStr(.CodigoRubrica)
                Grid1.Col = 1
                Grid1.Text = CStr(.NroRubSequencial)
                Grid1.Col = 2
                If .CodigoRubrica <> iRubNew Then
                    With CR77Lib.oModObj
                        .CR_CodEmpTabela = CR77Lib.P_EmpRubrica
                        sRubrica = .CR_fGetNomeRub(VBLibrary.VB6SpecialMethods.ByVal6(oRubFix.CodigoRubrica))
                    End With

                    Grid1.Text = sRubrica
                    iRubNew = .CodigoRubrica
                Else
                    Grid1.Text = sRubrica
                End If
                Grid1.Col = 3
                Grid1.ColAlignment(3) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                Grid1.Text = CStr(.DtInicioVigencia)
                Grid1.Col = 4
                Grid1.ColAlignment(4) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
                Grid1.Text = .MatrizAcesso
                Call .LeProximoRFix()
                iRub = iRub + 1
                ' This keeps one row past the last written row. With Rows = 20, writing row 19
                ' makes iRub 20, which is more than 19, so Rows becomes 21.
                If iRub > Grid1.Rows - 1 Then
                    Grid1.Rows = iRub + 1
                End If
            Loop
        End With
        ' Leaves the first data row selected as the current cell.
        Grid1.Row = 1
        Grid1.Col = 0
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        Exit Sub

Trata_Erro:
        ' Clearing F_sPLCodTab here means a failed load hands back no code; the form is then
        ' unloaded.
        CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Lista de Rubricas Fixas")
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault
        F_REM.F_sPLCodTab = ""
        VBLibrary.VB6Methods.Unload6(Me)
    End Sub

    ''' <summary>
    ''' An UnloadMode of 1 is an unload called from code, as in Grid1_Click, and it keeps the chosen
    ''' code. Other modes, such as closing the window, clear it.
    ''' </summary>
    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        '=========================================================================================================
        '= Rotina.......: Form_QueryUnload
        '= Finalidade...: Tratar o descarregamento do form.
        '= Parametros...: Nenhum
        '= Retorno......: Nenhum
        '=-------------------------------------------------------------------------------------------------------
        '= Histórico
        '=   Data     Razão                                                            Versão
        '= ----------  ---------------------------------------------------------------  --------
        '= 06/01/2011  1) Acerto Migração                                               10.00.00
        '=             2) Variável Global de Versão alterada para não repetir Círculos 10.00.00
        '=========================================================================================================
        If UnloadMode <> 1 Then F_REM.F_sPLCodTab = ""
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        '=========================================================================================================
        '= Rotina.......: Form_Unload
        '= Finalidade...: Tratar a saída do form.
        '= Parametros...: Nenhum
        '= Retorno......: Nenhum
        '=-------------------------------------------------------------------------------------------------------
        '= Histórico
        '=   Data     Razão                                                            Versão
        '= ----------  ---------------------------------------------------------------  --------
        '= 06/01/2011  1) Acerto Migração                                               10.00.00
        '=             2) Variável Global de Versão alterada para não repetir Círculos 10.00.00
        '=========================================================================================================
        On Error Resume Next
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbHourglass 'Ampulheta
        Me.MousePointer = VBLibrary.VBRUN.MousePointerConstants.vbDefault 'Volta a Seta
    End Sub

    Private Sub Grid1_Click() Handles Grid1.Click
        '=========================================================================================================
        '= Rotina.......: Grid1_Click
        '= Finalidade...: Tratar o click das linhas do grid.
        '= Parametros...: Nenhum
        '= Retorno......: Nenhum
        '=-------------------------------------------------------------------------------------------------------
        '= Histórico
        '=   Data     Razão                                                            Versão
        '= ----------  ---------------------------------------------------------------  --------
        '= 06/01/2011  1) Acerto Migração                                               10.00.00
        '=             2) Variável Global de Versão alterada para não repetir Círculos 10.00.00
        '=========================================================================================================
        If Grid1.Text = "" Then
        Else
            ' The blank check above uses the clicked cell, so the blank filler rows at the end of
            ' the grid are ignored. Column 2, the description, is not passed back.
            Grid1.Col = 0
            F_REM.F_sPLCodTab = Grid1.Text
            Grid1.Col = 1
            F_REM.F_sPLOrdem = Grid1.Text
            Grid1.Col = 3
            F_REM.F_dPLVigencia = Grid1.Text
            Grid1.Col = 4
            F_REM.F_sMatriz = Grid1.Text
            ' Unloading from code fires Form_QueryUnload with UnloadMode 1, so the selection just
            ' stored in F_REM stays in place.
            VBLibrary.VB6Methods.Unload6(Me)
        End If

    End Sub
End Class
