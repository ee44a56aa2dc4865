' Loads rubric and subgroup reference data from the database into the form's arrays, and the
' previous month's subgroup 3 total for one person. sCarregaRubricas and sCarregaSubGrupoRubricas
' first size their arrays with MAX queries, then index them directly by rubric and subgroup code.
' fCarregaSubGrupo grows vtSubGrupo row by row and sizes vtRubGrv from normalized grouping codes.
' The loaders share the vt arrays and clear some of them with ReDim without Preserve, so the
' routine that runs last decides what those arrays hold. Each routine reports database errors
' through oErr.CR_TrataErros and releases its recordset on exit.
#Region "Imports..."

Imports CR77Lib
Imports CR77LibLogin
Imports VB = Microsoft.VisualBasic
Imports System.Math
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class f77TermoRescisaoNewImp
    Inherits VBLibrary.VB6Form

    Private lCodPessoa As Integer
    Private iNroFilial As Short
    ''' <summary>
    ''' Indexed by subgroup code after fCarregaSubGrupo and by rubric code after sCarregaRubricas,
    ''' since each loader rebuilds it.
    ''' </summary>
    Private vtSubGrupo() As TD_SubGrupo
    ''' <summary>
    ''' Subgroup code by rubric code; each filled cell carries the multiply and divide factors
    ''' linking that rubric to that subgroup.
    ''' </summary>
    Private vtSubGrupoRubr(,) As TD_SubGrupoRubr
    Private vtRubGrv() As TD_RubGrava
    ''' <summary>
    ''' Maps a rubric code to its subgroup code; sCarregaRubricas maps each rubric to itself,
    ''' sCarregaSubGrupoRubricas to its subgroup in the chosen group.
    ''' </summary>
    Private vtRubricaSubGrupo() As Short
    Private compet_ant As Integer
    ''' <summary>
    ''' Group code injected into fGetVlrGfipFichaMesAnt's query, so it must be set before that call.
    ''' </summary>
    Private wgCodGrupo As Short
    ''' <summary>
    ''' Result of fGetVlrGfipFichaMesAnt, reset to 0 at the start of each call so it stays 0 when no
    ''' rows match.
    ''' </summary>
    Private RemMesAnt As Double

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public opGrupo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opAprRem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTermResc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

#Region "Rotinas de Carga..."

    ''' <summary>
    ''' Returns 0 on success and -1 after a database error; the amount itself comes back through
    ''' RemMesAnt, not the return value.
    ''' </summary>
    Private Function fGetVlrGfipFichaMesAnt(ByVal pCodPessoa As Integer, ByVal pCompAnt As Integer) As Short
        Dim wh As String = ""

        On Error GoTo Trata_Erro
        RemMesAnt = 0

        ' When HSIS.BDClasse is 4 the monetary column is cast to double before the factor
        ' arithmetic; otherwise it is multiplied directly.
        If HSIS.BDClasse = 4 Then
            wh = "SELECT grrCodSubGrupo, sum(Cast(finValorMonetario as double) * grrFatorMultipl / grrFatorDivisao)  AS VLR"
        Else
            wh = "SELECT grrCodSubGrupo, sum(finValorMonetario * grrFatorMultipl / grrFatorDivisao)  AS VLR"
        End If
        wh = wh & " FROM FICHAFINANC_HEADER,FICHAFINANC_DETALHE,GRUPAMENTO_RUBRICA"
        wh = wh & " WHERE fihCodPessoa=" & pCodPessoa
        wh = wh & " AND fihDataCompet=" & CStr(pCompAnt)
        ' Header and detail rows are matched on all six key columns, so only detail lines of that
        ' person's headers for the given competence are summed.
        wh = wh & " AND fihCodPessoa=finCodPessoa"
        wh = wh & " AND fihDataCompet=finDataCompet"
        wh = wh & " AND fihTipoFolha=finTipoFolha"
        wh = wh & " AND fihTipoFolhaSecund=finTipoFolhaSecund"
        wh = wh & " AND fihDtInicVigencia=finDtInicVigencia"
        wh = wh & " AND fihCaracFolha=finCaracFolha"
        wh = wh & " AND grrCodGrupo = " & CStr(wgCodGrupo)
        wh = wh & " AND grrCodigoRubrica = finCodigoRubrica"
        ' Rows of subgroups 3 and 4 are grouped and returned, each sum already weighted by
        ' multiplier over divisor per rubric.
        wh = wh & " AND (grrCodSubGrupo = 3 OR grrCOdSubGrupo = 4)"
        wh = wh & " GROUP BY grrCodSubGrupo"
        wh = wh & " ORDER BY grrCodSubGrupo"

        Dim dblValor As Double
        Dim rc As ADODB.Recordset

        rc = HSIS.BDConexao.Execute(wh)
        Do While Not rc.EOF
            dblValor = 0
            ' A NULL sum is read as 0 instead of raising an error.
            dblValor = If(IsDBNull(rc.Fields("Vlr").Value) = False, oLib.CR_fFormataValor(rc.Fields("Vlr").Value), 0)

            ' Only the subgroup 3 total is kept; the subgroup 4 row is read and passed over.
            If rc.Fields("grrcodsubgrupo").Value = 3 Then
                RemMesAnt = dblValor
            End If
            rc.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        Loop
        fGetVlrGfipFichaMesAnt = 0

Trata_Retorno:
        If Not rc Is Nothing Then rc.Close()
        rc = Nothing
        Exit Function
Trata_Erro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca Remuneração Mês Anterior")
        fGetVlrGfipFichaMesAnt = -1
        Resume Trata_Retorno
    End Function

    Private Function fCarregaSubGrupo(ByVal pCodGrupo As Short) As Boolean
        ' Função: Carrega TODOS os subgrupos de acordo com o código de grupo passado como parametro
        On Error GoTo Trata_Erro

        Dim wh As String
        Dim rc As ADODB.Recordset
        Dim i As Integer
        Dim MaiorCodAgrup As Integer = 0

        wh = "SELECT * FROM GRUPAMENTO WHERE gsgCodGrupo = " & CStr(pCodGrupo)
        ' Cuts the array back to one element before rows are loaded, keeping element 0.
        ReDim Preserve vtSubGrupo(0)
        wh = wh & " ORDER BY gsgCodSubGrupo"

        rc = HSIS.BDConexao.Execute(wh)

        If Not rc.EOF Then
            Do While Not rc.EOF
                ' Rows come in ascending subgroup order, so each Preserve grows the array up to
                ' the current code and keeps the entries already loaded.
                ReDim Preserve vtSubGrupo(rc.Fields("gsgCodSubGrupo").Value)
                With vtSubGrupo(rc.Fields("gsgCodSubGrupo").Value)
                    .Denom = rc.Fields("gsgDenomGrupamento").Value
                    .CodSubGrupo = rc.Fields("gsgCodSubGrupo").Value
                    .CodGrupamento = "" & rc.Fields("gsgCodGrupamento").Value


                    ' i stays 0 when the grouping code is NULL, blank or not numeric, and such
                    ' rows pass without a message.
                    i = 0
                    If Not IsDBNull(rc.Fields("gsgCodGrupamento").Value) Then
                        If Trim(rc.Fields("gsgCodGrupamento").Value) <> "" Then
                            If VBLibrary.VB6Methods.IsNumeric6(rc.Fields("gsgCodGrupamento").Value) Then
                                i = Val(VBLibrary.VB6Methods.Abs6(rc.Fields("gsgCodGrupamento").Value))
                                ' A numeric code of 0 or above 12000 (after Abs) stops the load
                                ' with False, before vtRubGrv is resized.
                                If i = 0 Or i > 12000 Then
                                    VBLibrary.VB6Methods.MsgBox6("O código de agrupamento do subgrupo " & rc.Fields("gsgCodSubGrupo").Value & " é inválido(" & i & ")", MsgBoxStyle.Critical, "Crítica")
                                    fCarregaSubGrupo = False
                                    GoTo Trata_Retorno
                                End If
                            End If
                        End If
                    End If

                    ' Normalizes the code to four digits: 12 becomes 1200, 345 becomes 3450, and
                    ' 1000 to 12000 stay unchanged.
                    If i < 100 Then
                        i = i * 100
                    ElseIf i < 1000 Then
                        i = i * 10
                    End If
                    If i > MaiorCodAgrup Then MaiorCodAgrup = i
                End With

                rc.MoveNext()
            Loop

        End If
        ' vtRubGrv is cleared and sized to the largest normalized code, e.g. 3450 when codes 12
        ' and 345 were read.
        ReDim vtRubGrv(MaiorCodAgrup)

        fCarregaSubGrupo = True

Trata_Retorno:
        CR77Lib.CR_ReleaseObject(rc)
        rc = Nothing
        Exit Function

Trata_Erro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Subgrupos")
        fCarregaSubGrupo = False
        Resume Trata_Retorno
    End Function

    Private Sub sCarregaRubricas()
        ' Função: Carrega todas as rubricas
        '           - array vtSubGrupo(cod.rubrica)

        Dim wh As String
        Dim rc As ADODB.Recordset
        ' Short holds codes up to 32767; a larger MAX would raise an overflow and land in
        ' Trata_Erro.
        Dim MaiorCodRub As Short

        On Error GoTo Trata_Erro

        ' Determina o índice do maior array a ser criado dos arrays
        wh = "SELECT MAX(rubCodigoRubrica) AS Rub"
        wh = wh & " FROM RUBRICA"

        rc = HSIS.BDConexao.Execute(wh)

        If Not rc.EOF Then
            If Not IsDBNull(rc.Fields("Rub").Value) Then
                MaiorCodRub = rc.Fields("Rub").Value
            Else
                MaiorCodRub = 0
            End If
        End If
        ' ReDim without Preserve clears all four arrays, discarding anything fCarregaSubGrupo or
        ' sCarregaSubGrupoRubricas loaded earlier; an empty RUBRICA table leaves each with the
        ' single index 0.
        ReDim vtSubGrupo(MaiorCodRub)
        ' Second dimension 0 leaves only column 0 per rubric until sCarregaSubGrupoRubricas
        ' rebuilds it.
        ReDim vtSubGrupoRubr(MaiorCodRub, 0)
        ReDim vtRubGrv(MaiorCodRub)
        ReDim vtRubricaSubGrupo(MaiorCodRub)

        wh = "SELECT * FROM RUBRICA ORDER BY rubCodigoRubrica ASC"
        rc.Close()

        rc = HSIS.BDConexao.Execute(wh)
        If Not rc.EOF Then
            Do While Not rc.EOF
                ' Each rubric is stored as its own subgroup, with the rubric code as both subgroup
                ' and grouping code.
                With vtSubGrupo(rc.Fields("rubCodigoRubrica").Value)
                    .CodSubGrupo = rc.Fields("rubCodigoRubrica").Value
                    .Denom = rc.Fields("rubDenominacao").Value
                    .CodGrupamento = rc.Fields("rubCodigoRubrica").Value
                End With

                ' Identity mapping: rubric 150 maps to 150.
                vtRubricaSubGrupo(rc.Fields("rubCodigoRubrica").Value) = _
                rc.Fields("rubCodigoRubrica").Value

                rc.MoveNext()
            Loop
        End If

Trata_Retorno:
        CR77Lib.CR_ReleaseObject(rc)
        rc = Nothing
        Exit Sub

Trata_Erro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga Rubricas")
        Resume Trata_Retorno
    End Sub

    Private Sub sCarregaSubGrupoRubricas(ByVal pCodGrupo As Short)
        ' Função: Carrega os subgrupos do grupo selecionado e o arrays das rubricas associadas a eles
        '           - array vtSubGrupoRubr(cod.subgrupo, cod.rubrica)
        '           - array vtRubricaSubGrupo(cod.rubrica)

        Dim wh As String
        Dim rc As ADODB.Recordset
        Dim MaiorCodRub As Short
        Dim MaiorCodSubGrupo As Short

        On Error GoTo Trata_Erro

        ' Determina os índices dos arrays a serem criados

        ' índice máximo das rubricas
        wh = "SELECT MAX(rubCodigoRubrica) AS Rub"
        wh = wh & " FROM RUBRICA"

        rc = HSIS.BDConexao.Execute(wh)

        If Not rc.EOF Then
            If Not IsDBNull(rc.Fields("Rub").Value) Then
                MaiorCodRub = rc.Fields("Rub").Value
            Else
                MaiorCodRub = 0
            End If
        End If

        ' índice máximo do vetor RubricaSubGrupo
        ReDim vtRubricaSubGrupo(MaiorCodRub)

        ' índice máximo dos subgrupos
        wh = "SELECT MAX(gsgCodSubGrupo) AS SbGrp"
        wh = wh & " FROM GRUPAMENTO"
        wh = wh & " WHERE gsgCodGrupo = " & CStr(pCodGrupo)
        rc.Close()
        rc = HSIS.BDConexao.Execute(wh)

        If Not rc.EOF Then
            If Not IsDBNull(rc.Fields("SbGrp").Value) Then
                MaiorCodSubGrupo = rc.Fields("SbGrp").Value
            Else
                MaiorCodSubGrupo = 0
            End If
        End If
        ' Sized to the group's largest subgroup code by the largest rubric code, e.g. (5, 900)
        ' gives 6 by 901 cells, most of them left empty.
        ReDim vtSubGrupoRubr(MaiorCodSubGrupo, MaiorCodRub)

        ' Seleciona todos os subgrupos do grupo
        ' e as rubricas associadas ao subgrupo
        ' e as adiciona no array dos subgrupos de rubricas vtSubGrupoRubr()
        wh = "SELECT * FROM GRUPAMENTO, GRUPAMENTO_RUBRICA"
        wh = wh & " WHERE  gsgCodGrupo = " & CStr(pCodGrupo)
        wh = wh & " AND gsgCodEmpresa=grrCodEmpresa"
        wh = wh & " AND gsgCodGrupo=grrCodGrupo"
        wh = wh & " AND gsgCodSubGrupo = grrCodSubGrupo"
        wh = wh & " ORDER BY gsgCodSubGrupo, grrCodigoRubrica ASC"
        rc.Close()

        rc = HSIS.BDConexao.Execute(wh)
        Do While Not rc.EOF
            With vtSubGrupoRubr(rc.Fields("gsgCodSubGrupo").Value, _
                                        rc.Fields("grrCodigoRubrica").Value)
                .CodSubGrupo = rc.Fields("gsgCodSubGrupo").Value
                .CodRubrica = rc.Fields("grrCodigoRubrica").Value
                .CodGrupamento = "" & rc.Fields("gsgCodGrupamento").Value
                .FtMult = oLib.CR_fFormataValor(rc.Fields("grrFatorMultipl").Value)
                .FtDivisao = oLib.CR_fFormataValor(rc.Fields("grrFatorDivisao").Value)
            End With

            ' If a rubric belongs to several subgroups of the group, the ORDER BY makes the
            ' highest subgroup code the last one written.
            vtRubricaSubGrupo(rc.Fields("grrCodigoRubrica").Value) = _
                rc.Fields("gsgCodSubGrupo").Value

            rc.MoveNext()
        Loop


Trata_Retorno:
        CR77Lib.CR_ReleaseObject(rc)
        rc = Nothing
        Exit Sub

Trata_Erro:
        oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Carga SubgruposRubricas")
        Resume Trata_Retorno
    End Sub

#End Region


End Class
