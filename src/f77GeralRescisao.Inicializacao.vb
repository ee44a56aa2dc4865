' Holds the report state objects for this form and builds its control arrays at construction. It
' also maps payroll item codes to descriptions. fGetVlrGfipFichaMesAnt sums one person's
' prior-month payroll values by subgroup and stores the subgroup 3 total in RemMesAnt. Its Short
' result only signals status, 0 on success or -1 on error.
Imports System.Text.RegularExpressions
Imports ADODB

Partial Friend Class f77GeralRescisao
    Inherits VBLibrary.VB6Form

    Private cod_ativ As String = ""
    '04/11/1998 - Introdução de variáveis
    Private Sql As String = ""
    Private CgcMask As String = ""
    Private CgcFormat As String = ""
    Private inscr_empr As String = ""
    Private semdCodRelat As String = ""
    Private oEstCUs As New oEstrCmpUsr()
    Private oTRH As New o77TermRescHeader()
    Private oTRD As New o77TermRescDetalhe()

    '11/04/2002
    'Variável para passar para os informes de rendimentos
    Private sArea As String = ""

    Private sCodAgrupMatr As String = ""

    Private Report1 As New CRRelMgr80.CRGerenciadorRelatorios()

#Region "Métodos do Windows Form"

    ''' <summary>
    ''' InitializeComponent must run first, because the control arrays wrap the controls it creates.
    ''' Array indexes follow the listed order, not the name suffixes, so cmdPLst index 0 is
    ''' cmdPLst_003.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub InitializeComponents()
        MyBase.ObjectIsInitializing = True
        InitializeComponent()
        Frame1 = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6Frame)(New VBLibrary.VB6Frame() {Frame1_002, Frame1_000})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_003, cmdPLst_004, cmdPLst_002, cmdPLst_000, cmdPLst_001, cmdPLst_009})
        opTpRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpRel_000, opTpRel_001})
        opImpTrctTermo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opImpTrctTermo_002, opImpTrctTermo_001, opImpTrctTermo_000})
        opTermoQH = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTermoQH_002, opTermoQH_001, opTermoQH_000})
        opGrupo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opGrupo_000, opGrupo_001})
        opTermResc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTermResc_001, opTermResc_000})
        opAprRem = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opAprRem_003, opAprRem_002, opAprRem_004, opAprRem_005, opAprRem_000, opAprRem_001})
        optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_002, optOpc_001, optOpc_000})
        ChkSelCmp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CheckBox)(New VBLibrary.VB6CheckBox() {ChkSelCmp_001, ChkSelCmp_002, ChkSelCmp_003, ChkSelCmp_000, ChkSelCmp_004, ChkSelCmp_005})
        OpEstilo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {OpEstilo_004, OpEstilo_003, OpEstilo_000, OpEstilo_001, OpEstilo_002})
        MyBase.ObjectIsInitializing = False
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Any code not listed, such as 1050, returns an empty string. 1141 returns "IRRF".
    ''' </summary>
    Private Function fGeraNomeDesc(ByVal pCodRubrica) As String
        fGeraNomeDesc = ""
        Select Case pCodRubrica
            Case 1000
                fGeraNomeDesc = "Pensão Alimentícia"
            Case 1010
                fGeraNomeDesc = "Adiantamento Salarial"
            Case 1020
                fGeraNomeDesc = "Adiantamento de 13º Salário"
            Case 1030
                fGeraNomeDesc = "Aviso-Prévio Indenizado"
            Case 1121
                fGeraNomeDesc = "Previdência Social"
            Case 1122
                fGeraNomeDesc = "Previdência Social 13º Salário"
            Case 1141
                fGeraNomeDesc = "IRRF"
            Case 1142
                fGeraNomeDesc = "IRRF sobre 13º Salário"
        End Select
    End Function

    Private Function fGetVlrGfipFichaMesAnt(ByVal pCodPessoa As Object, ByVal pCompAnt As Integer) As Short
        'Modelo VMD
        '05/06/2008
        'Função que retorna o total de remuneração da GFIP do mês anterior retroativa
        Dim Sql As String = ""
        Dim rsServ As ADODB.Recordset
        Dim impFolha As Double

        On Error GoTo Trata_Erro

        ' Reset first, so the value stays 0 when the query returns no rows or fails.
        RemMesAnt = 0

        ' For BDClasse 4 the value is cast to double before scaling by grrFatorMultipl /
        ' grrFatorDivisao.
        If CR77LibLogin.HSIS.BDClasse = 4 Then
            Sql = "SELECT grrCodSubGrupo, sum(Cast(finValorMonetario as double) * grrFatorMultipl / grrFatorDivisao)  AS VLR"
        Else
            Sql = "SELECT grrCodSubGrupo, sum(finValorMonetario * grrFatorMultipl / grrFatorDivisao)  AS VLR"
        End If
        Sql = Sql & " FROM FICHAFINANC_HEADER,FICHAFINANC_DETALHE,GRUPAMENTO_RUBRICA"
        Sql = Sql & " WHERE fihCodPessoa=" & pCodPessoa
        Sql = Sql & " AND fihDataCompet=" & pCompAnt
        Sql = Sql & " AND fihCodPessoa=finCodPessoa"
        Sql = Sql & " AND fihDataCompet=finDataCompet"
        Sql = Sql & " AND fihTipoFolha=finTipoFolha"
        Sql = Sql & " AND fihTipoFolhaSecund=finTipoFolhaSecund"
        Sql = Sql & " AND fihDtInicVigencia=finDtInicVigencia"
        Sql = Sql & " AND fihCaracFolha=finCaracFolha"
        Sql = Sql & " AND grrCodGrupo = " & wgCodGrupo
        Sql = Sql & " AND grrCodigoRubrica = finCodigoRubrica"
        ' Grouping on subgroups 3 and 4 yields at most two rows, ordered 3 then 4.
        Sql = Sql & " AND (grrCodSubGrupo = 3 OR grrCOdSubGrupo = 4)"
        Sql = Sql & " GROUP BY grrCodSubGrupo"
        Sql = Sql & " ORDER BY grrCodSubGrupo"

        rsServ = CR77LibLogin.HSIS.BDConexao.Execute(Sql, , 0)
        Do While Not rsServ.EOF
            impFolha = 0
            ' A NULL sum is treated as 0.
            impFolha = If(Not IsDBNull(rsServ.Fields("Vlr").Value), CR77Lib.oLib.CR_fFormataValor(rsServ.Fields("Vlr").Value), 0)

            ' Only the subgroup 3 row sets RemMesAnt; a subgroup 4 row has no effect.
            Select Case rsServ.Fields("grrcodsubgrupo").Value
                Case 3
                    RemMesAnt = impFolha
            End Select

            rsServ.MoveNext()
            VBLibrary.VB6Methods.DoEvents6()
        Loop

        fGetVlrGfipFichaMesAnt = 0
' Reached on success and through Resume after an error, so the recordset is closed on both paths.
Finaliza:
        If Not (rsServ Is Nothing) Then rsServ.Close()
        rsServ = Nothing

        Exit Function
Trata_Erro:
        ' Reports the error under the caption "Busca Remuneração Mês Anterior", then returns -1.
        Call CR77Lib.oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Busca Remuneração Mês Anterior")
        fGetVlrGfipFichaMesAnt = -1
        Resume Finaliza
    End Function

End Class
