' Loads the INSS bracket table for the current company, using the newest effective date that does
' not come after vtDtInicVigencia(1), and falls back to company code "000" when the company has no
' rows. Each bracket's tbfValorSoma, in tbfNroFaixa order, goes into PercFx1 to PercFx5, and
' NroFaixas counts the brackets. vtDtInicVigencia must be filled before fBuscaTabINSS runs.
Imports VB = Microsoft.VisualBasic
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class f76ResumosImpNew3
    Inherits VBLibrary.VB6Form

#Region "Variaveis Privadas"
    Dim llCompetencia As Integer
    Dim vtCodFolha() As String
    Dim vtCompetencia() As Integer, vtDtInicVigencia() As Object, vtDtFimVigencia() As Object
    Dim vtTpFol() As Short, vtCaracFolha() As Short
    Dim nroPrm As Short
    Dim nroPrmCC As Short

    'Tabela de INSS
    Dim NroFaixas As Short, PercFx1 As Single, PercFx2 As Single, PercFx3 As Single
    ''' <summary>
    ''' NroFaixas counts every row of the newest table, so it can exceed 5 even though only the
    ''' first five values are kept.
    ''' </summary>
    Dim PercFx4 As Single, PercFx5 As Single

    ' PE

    'Grupo de itens alvo
    Dim wgCodGrupo As Short
#End Region

    Public Function fBuscaTabINSS() As Short
        ' 45945
        On Error GoTo Trata_Erro

Inicio:
        Dim RdoTab As ADODB.Recordset
        Dim Sql As String = ""
        Dim sEmpresa As String = ""

        ' Resetting first keeps repeated calls from adding to earlier counts and leaves zeros when
        ' no table is found.
        NroFaixas = 0
        PercFx1 = 0
        PercFx2 = 0
        PercFx3 = 0
        PercFx4 = 0
        PercFx5 = 0

        Dim DtInicioMaiorVigente As Object = Nothing
        sEmpresa = HSIS.CodEmpresa

        Do
            Sql = "SELECT * FROM TABELA_FAIXA  "
            Sql = Sql & " WHERE tbfCodEmpresa='" & sEmpresa & "' "
            Sql = Sql & " AND tbfCodTabela='INSS'"
            Sql = Sql & " AND tbfDtInicVigencia<=" & oLib.CR_FormatData(vtDtInicVigencia(1), HSIS.BDClasse)  '#65347
            ' Newest date first lets the first row set the effective date, and ascending bracket
            ' numbers map rows to PercFx1, PercFx2 and so on.
            Sql = Sql & " ORDER BY tbfDtInicVigencia DESC, tbfNroFaixa ASC"

            'GERAR PAR B, D
            RdoTab = HSIS.BDConexao.Execute(Sql, , 0)

            If Not RdoTab.EOF Then
                DtInicioMaiorVigente = RdoTab.Fields("tbfDtInicVigencia").Value 'Captura a maior data de vigencia
                While Not RdoTab.EOF
                    ' With rows dated 2023 and 2022, only the 2023 rows are counted; the older
                    ' rows are read but skipped.
                    If RdoTab.Fields("tbfDtInicVigencia").Value = DtInicioMaiorVigente Then
                        NroFaixas = NroFaixas + 1
                        Select Case NroFaixas
                            Case 1
                                PercFx1 = oLib.CR_fFormataValor(RdoTab.Fields("tbfValorSoma").Value)
                            Case 2
                                PercFx2 = oLib.CR_fFormataValor(RdoTab.Fields("tbfValorSoma").Value)
                            Case 3
                                PercFx3 = oLib.CR_fFormataValor(RdoTab.Fields("tbfValorSoma").Value)
                            Case 4
                                PercFx4 = oLib.CR_fFormataValor(RdoTab.Fields("tbfValorSoma").Value)
                            Case 5
                                PercFx5 = oLib.CR_fFormataValor(RdoTab.Fields("tbfValorSoma").Value)
                        End Select
                    End If
                    RdoTab.MoveNext()
                End While
                Exit Do
            Else
                ' A miss for the company's own code retries with the shared code "000". A miss for
                ' "000" leaves the loop with NroFaixas at 0 and every PercFx at 0.
                If sEmpresa = HSIS.CodEmpresa AndAlso sEmpresa <> "000" Then
                    ' The empty recordset is released before it is replaced by the retry query.
                    CR77Lib.CR_ReleaseObject(RdoTab)
                    sEmpresa = "000"
                Else
                    Exit Do
                End If
            End If
        Loop

Final:
        ' RdoTab is still Nothing if an error occurred before Execute.
        If Not RdoTab Is Nothing Then
            RdoTab.Close()
        End If
        RdoTab = Nothing
        Exit Function

Trata_Erro:
        I_MaqRTErro = -1
        ' Code 5 resumes after the failing statement; any other code goes to Final so the
        ' recordset is closed.
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString, 0, "Busca Tab INSS")
            Case 5 : Resume Next
        End Select
        Resume Final

    End Function

End Class
