' Shows the folha codes for the rubric currently open in f76RubricaEditaESocial30 and lets the
' user tick or untick each one, then rewrites that rubric's links when the form closes. Form_Load
' fills Grid1 from oRub and marks column 2 with picOK for linked rows. Grid1_Click toggles that
' mark and sets lfModificou. Form_QueryUnload may clear that flag, and Form_Unload then clears the
' old links and saves the ticked rows inside one transaction.
Partial Friend Class f76RubricaVincFolha
    Inherits VBLibrary.VB6Form

    ''' <summary>
    ''' Set only by the CANCELA button, so that QueryUnload discards pending changes.
    ''' </summary>
    Dim lfCancela As Boolean
    Dim lfModificou As Boolean
    ''' <summary>
    ''' Shared by Form_Load, which reads the list, and Form_Unload, which rewrites it.
    ''' </summary>
    Dim oRub As New o76Rubricas

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        MyBase.ObjectIsInitializing = False
    End Sub

    Private Sub CRTBAR1_Clicado(ByVal Button As VBLibrary.VB6Button) Handles CRTBAR1.Clicado
        On Error Resume Next

        ' CANCELA sets lfCancela before unloading, so QueryUnload clears lfModificou and
        ' Form_Unload saves nothing.
        Select Case Button.Key
        Case "SAI"
            VBLibrary.VB6Methods.Unload6(Me)
        Case "CANCELA"
            CRTBAR1.CR_SetBarra("00002")
            lfCancela = True
            VBLibrary.VB6Methods.Unload6(Me)
        End Select
    End Sub

    Private Sub Form_Load() Handles MyBase.Load
        setaHelpContextID(Me)

        On Error GoTo L1
        CR_s76CenterForm(Me)
        CRTBAR1.CR_SetBarra("00001")

        SetaConexao(oRub.BD)
        oRub.TipoBanco = HSIS.BDClasse
        stBar_Control.Width = Me.Width / 15 - 1

        ' Panel 1 holds the rubric code used as the key both when loading and when saving.
        stBar_Panel1.Text = f76RubricaEditaESocial30.txCodRub.Text
        stBar_Panel2.Text = f76RubricaEditaESocial30.txDenom.Text

        lfCancela = False
        lfModificou = False

        ' Starting row count comes from the grid height; a height of 2350 gives 10 rows, with row
        ' 0 as the header.
        Grid1.Rows = Grid1.Height / 235
        Grid1.Cols = 3
        Grid1.ColWidth(0) = 1045
        Grid1.ColWidth(1) = 3800
        Grid1.ColWidth(2) = 800
        Grid1.FixedAlignment(0) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Grid1.FixedAlignment(1) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom
        Grid1.FixedAlignment(2) = VBLibrary.MSFlexGridLib.AlignmentSettings.flexAlignLeftBottom

        Grid1.Row = 0
        Grid1.Col = 0
        Grid1.Text = "Folha"
        Grid1.Col = 1
        Grid1.Text = "Descrição"
        Grid1.Col = 2
        Grid1.Text = "Vínculo"

        With oRub
            .CodEmpresa = P_EmpTpFolha
            .CodigoRubrica = stBar_Panel1.Text
            ' MontaSetTfr opens the record set, and LeProximoTfr advances it until Retorno becomes
            ' nonzero.
            .MontaSetTfr()

            Dim i As Short = 1
            Do While .Retorno = 0
                Grid1.Row = i
                Grid1.Col = 0
                Grid1.Text = .CodFolha
                Grid1.Col = 1
                Grid1.Text = .DenomRotina
                Grid1.Col = 2
                ' The comparison is numeric, so panel text "0012" matches a code of 12.
                If .CodigoRubrica = Val(stBar_Panel1.Text) Then
                    Grid1.CellPicture = picOK.Picture
                Else
                    Grid1.CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
                End If

                i = i + 1
                ' The grid grows one row ahead of need. With Rows at 10, after the ninth record i
                ' is 10, so Rows becomes 11.
                If i > Grid1.Rows - 1 Then Grid1.Rows = i + 1

                .LeProximoTfr()
            Loop

            ' An i still equal to 1 means no record was read.
            If i = 1 Then
                Grid1.Row = 1
                Grid1.Col = 0
                Grid1.Text = "<tabela vazia>"
            End If
        End With

L0:
        Grid1.Row = 1
        Grid1.Col = 0
        Exit Sub

L1:
        ' After the error is shown, Resume L0 still leaves row 1, column 0 selected.
        oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Exibição da Tela", 0)
        Resume L0
    End Sub

    Private Sub Form_QueryUnload(ByRef Cancel As Short, ByRef UnloadMode As Short) Handles MyBase.QueryUnload
        If lfCancela Then
            lfModificou = False
        Else
            If lfModificou Then
                ' Any answer other than 6 clears lfModificou, so Form_Unload skips saving. Cancel
                ' is never set here.
                If oErr.CR_Msg(192, 36, "Vinculação de Rubricas") <> 6 Then
                    lfModificou = False
                End If
            End If
        End If
    End Sub

    Private Sub Form_Resize() Handles MyBase.Resize
        If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
            ' Width stays fixed while height is free. A form height of 5000 gives a grid height of
            ' 3630.
            If Me.Width <> 6135 Then Me.Width = 6135
            Grid1.Height = Me.Height - 1370
        End If
    End Sub

    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload
        Dim cod_folha As String = ""
        Dim ok As Short

        If lfModificou Then
            On Error GoTo L1

            ' Without the privilege, the form closes and the changes are lost.
            If Not CR_f76ChecaUsrPriv(F_REM.F_Priv.CadRubr, CRSegMgr80.crEnumPrivilegios.PrivAlter, 0) Then Exit Sub

            Dim nFim As Short = Grid1.Rows - 1
            ' With Rows at 11, nFim is 10 and each row adds 10 to the progress.
            Dim nPerc As Single = 100 / nFim
            ok = 0

            With oProgresso
                .CR_iPermiteInterromper = False
                .CR_iTituloJanela = "Processando"
                .CR_SetProgresso("Removendo vínculos anteriores...", 0)
            End With

            Dim msg As String = ""
            With oRub

                .CodEmpresa = P_EmpTpFolha
                .CodigoRubrica = stBar_Panel1.Text
                ' No transaction is opened when BDClasse is 2. Setting ok to -1 lets L2 know a
                ' rollback is due.
                If HSIS.BDClasse <> 2 Then HSIS.BDConexao.BeginTrans()
                ok = -1

                ' Existing links are cleared first, and only the ticked rows are written back.
                .LimpaTfr()

                Dim i As Short
                For i = 1 To nFim
                    Grid1.Row = i
                    Grid1.Col = 2
                    ' The check is by reference to the same picOK.Picture object that Form_Load
                    ' and Grid1_Click assign.
                    If Grid1.CellPicture Is picOK.Picture Then
                        Grid1.Col = 0
                        cod_folha = Trim(Grid1.Text)
                        .CodFolha = cod_folha
                        .SalvaVincFolha()
                        msg = msg & cod_folha & " "
                        If .Retorno Then GoTo L2
                    End If
                    oProgresso.CR_SetProgresso("Efetivando...", i * nPerc)
                Next i
            End With
            If HSIS.BDClasse <> 2 Then HSIS.BDConexao.CommitTrans()
            ' Resetting ok after the commit stops any later path to L2 from rolling back.
            ok = 0

            ' The audit entry lists the saved folha codes, separated by spaces.
            oAudit.CR_Registra("Habilitação de Rubrica para Folha/Rubrica: " & stBar_Panel1.Text & " - " & msg)
        End If

L0:
        oProgresso.CR_Termina()
        Exit Sub

L1:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Efetivação")
        Resume L2

L2:
        ' Cancel = -1 keeps the form open after a failed save, and L0 then closes the progress
        ' window.
        If ok Then If HSIS.BDClasse <> 2 Then HSIS.BDConexao.RollbackTrans()
        Cancel = -1
        GoTo L0

    End Sub

    Private Sub Grid1_Click() Handles Grid1.Click
        With Grid1
            .Col = 0
            ' Rows with an empty code are ignored. The selection is then widened across columns 0
            ' to 2.
            If .Text = "" Then Exit Sub
            .Col = 2
            If .CellPicture Is picOK.Picture Then
                .CellPicture = VBLibrary.VB6Methods.LoadPicture6(Nothing, Nothing, Nothing, Nothing, Nothing)
            Else
                .CellPicture = picOK.Picture
            End If
            lfModificou = True
            Grid1.Col = 0
            Grid1.ColSel = 2
        End With
    End Sub

End Class
