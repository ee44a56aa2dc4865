' Shows the TIPOFOLHA_APROPR rows for the current company and sheet type, joined with PARAMCALC,
' and hands the clicked row back through shared F_REM fields. On load it fills the status bar from
' fields of the open f76SelFolhaEditaESocial30 form, sets up the grid headers, runs a
' parameterized query and writes one grid row per record. FF_sTpFolApr is cleared first, so it
' stays empty unless a row is clicked. The recordset is kept in a field so that unload can close
' it.
Option Strict Off
Option Explicit On

Imports VBLibrary

Partial Friend Class f76SelFolhaListaAprop
    Inherits VBLibrary.VB6Form
	
    Private dset As ADODB.Recordset

    Private Sub Form_Load() Handles MyBase.Load

		Dim lRow As Short
		Dim sSql As String
		Dim oCmd As ADODB.Command

		CR77Lib.setaHelpContextID((Me))
		sSql = ""
		On Error GoTo Trata_Erro
        ' MontaBarraStatus
        stBar_Control.Width = (Width / 15) - 1
        stBar_Panel1.Text = VB6Methods.Format6(My.Forms.f76SelFolhaEditaESocial30.txeTpFolha.Text, "0#\.0#", 0, 0)
        stBar_Panel2.Text = My.Forms.f76SelFolhaEditaESocial30.txNomeFol.Text
        stBar_Panel3.Text = VB6Methods.Format6(My.Forms.f76SelFolhaEditaESocial30.txeCompet.Text, "####/0#", 0, 0)

        ' MontaFlexGrid
        F_REM.FF_sTpFolApr = ""
        ' Starts with as many rows as fit at 235 per row, so a height of 2350 gives 10 rows. The
        ' fill loop adds rows when there are more records.
        Grid1.Rows = (Grid1.Height / 235)
        Grid1.Cols = 5
        Grid1.set_ColWidth(0, 800)
        Grid1.set_ColWidth(1, 2400)
        Grid1.set_ColWidth(2, 1230)
        Grid1.set_ColWidth(3, 1230)
        ' The payment date column has zero width, so it is hidden, but the click handler still
        ' reads it.
        Grid1.set_ColWidth(4, 0)

        Grid1.Row = 0

        Grid1.Col = 0
        Grid1.Text = "Folha"

        Grid1.Col = 1
        Grid1.Text = "Descrição"

        Grid1.Col = 2
        Grid1.Text = "Inic. Vig."

        Grid1.Col = 3
        Grid1.Text = "Fim Vig."

        Grid1.Col = 4
        Grid1.Text = "Dt.Pagto."

        ' Monta SQL
        sSql = "SELECT * FROM PARAMCALC P, TIPOFOLHA_APROPR A WHERE P.pclCodEmpresa=?"

        sSql = sSql & " AND A.tpaCodFolha=?"

        sSql = sSql & " AND P.pclCodFolha=A.tpaCodFolhaAprop"

        sSql = sSql & " AND P.pclValidFolha=0"

		' Only sheet type 4 filters on F_REM's characteristic value. Every other type keeps only
		' rows whose characteristic is 0.
		If F_REM.F_pclTipoFolha = 4 Then
			sSql = sSql & " AND P.pclCaracFolha=" & CStr(F_REM.F_pclCaracFolha)
		Else
			sSql = sSql & " AND P.pclCaracFolha=0"
		End If

		sSql = sSql & " ORDER BY  P.pclDtinicVigencia DESC, P.pclCodFolha ASC"

		oCmd = New ADODB.Command
		oCmd.ActiveConnection = CR77LibLogin.HSIS.BDConexao
		oCmd.CommandText = sSql
		' Parameters bind in the order of the ? markers, company first and then sheet type. A size
		' of at least 1 keeps an empty value valid.
		oCmd.Parameters.Append(oCmd.CreateParameter("CodEmpresa", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(CR77LibLogin.HSIS.CodEmpresa)), 1), CStr(CR77LibLogin.HSIS.CodEmpresa)))
		oCmd.Parameters.Append(oCmd.CreateParameter("TpFolha", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(F_REM.F_sTpFolha)), 1), CStr(F_REM.F_sTpFolha)))
		dset = oCmd.Execute()

        ' preenche
        lRow = 1
        Do While Not dset.EOF

            Grid1.Row = lRow

            Grid1.Col = 0
            Grid1.Text = dset.Fields("tpaCodFolhaAprop").Value

            Grid1.Col = 1
            Grid1.Text = CR77Lib.oModObj.CR_fGetNomeFolha(CR77Lib.P_EmpTpFolha, CStr(dset.Fields("tpaCodFolhaAprop").Value))

            Grid1.Col = 2
            Grid1.Text = dset.Fields("pclDtInicVigencia").Value

            Grid1.Col = 3
            Grid1.Text = dset.Fields("pclDtFimVigencia").Value

            Grid1.Col = 4
            Grid1.Text = dset.Fields("pclDataPagto").Value

            lRow = lRow + 1
            ' Keeps one spare row past the data. With 10 rows, writing row 9 makes lRow 10, which
            ' is greater than 9, so Rows becomes 11.
            If lRow > Grid1.Rows - 1 Then
                Grid1.Rows = (lRow + 1)
            End If

            dset.MoveNext()
            VB6Methods.DoEvents6()
        Loop

        Grid1.Row = 1
        Grid1.Col = 0
        Exit Sub
' Any failure shows the error and closes the form, leaving FF_sTpFolApr empty.
Trata_Erro:
		CR77Lib.oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Folhas Apropriadoras", 0)
        VB6Methods.Unload6(Me)
    End Sub
	
    Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

        On Error Resume Next

        If Not dset Is Nothing Then
            dset.Close()
        End If
        dset = Nothing
    End Sub
	
	
	Private Sub Grid1_Click() Handles Grid1.Click

        Grid1.Col = 0
        ' A click on a row with no code does nothing, and the form stays open.
        If Grid1.Text <> "" Then
            F_REM.FF_sTpFolApr = Grid1.Text

            Grid1.Col = 2
            F_REM.F_dDtIniVig = Grid1.Text

            Grid1.Col = 3
            F_REM.F_dDtFimVig = Grid1.Text

            Grid1.Col = 4
            F_REM.F_dDtPagto = Grid1.Text

            VB6Methods.Unload6(Me)
        End If
    End Sub

End Class
