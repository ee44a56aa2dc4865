' Prints the TIPOFOLHA report for the company in P_EmpTpFolha, run from the toolbar. When opRel(0)
' is chosen, sImprime first rebuilds the TIPOFOLHA_RELAT work table from four link tables and then
' opens report "rrtpfv". Otherwise it opens "rrtpfr", which also filters on P_EmpRubrica. When
' optOpc(1) is chosen, both the rebuild and the report are limited to the code typed in
' f76FolhasCadastro.txeTpFolha. Form_Load must create Report1 before any print.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VBFCN = Microsoft.VisualBasic.VbStrConv
Imports VBLibrary 'DLL VB6.0
Imports ADODB

Imports CRCnxMgr80
Imports CRLib80
Imports CRDater80
Imports CRErro80
Imports CRRelMgr80
Imports CRToolBar80

Partial Class f76TipoFolhaImp  'Impressao   Codigo Grupo Digitavel


  'Relatorio
  Private Report1 As New CRGerenciadorRelatorios

#Region "Windows Form Designer generated code "

''' <summary>
''' Builds the designer controls, then groups the option buttons into the opRel and optOpc arrays
''' that sImprime reads by index.
''' </summary>
<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponents()

End Sub

<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
    ObjectIsInitializing = True
    InitializeComponent()
    opRel = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRel_000, opRel_001})
    optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001})
    ObjectIsInitializing = False
End Sub

#End Region 

'Duplica apostrofos para uso em literais SQL
Private Function SqlTexto(ByVal valor As Object) As String
    ' Concatenating with "" turns Nothing or null into text before quotes are doubled, so D'Agua
    ' becomes D''Agua.
    Return Replace("" & valor, "'", "''")
End Function

Private Sub sImprime()
Dim lErrNum As Short
Dim codFolha As String = ""
Dim PosNome As Short
Dim qtde As Short
Dim sql As String = ""
Dim sSelection As String = ""
Dim R1 As ADODB.Recordset

On Error GoTo TrataErro
' The hourglass is reset on both the normal exit and the Trilha error exit.
MousePointer = VBRUN.MousePointerConstants.vbHourglass

'Associa a Conexao a Este Relatorio!
Report1.LogOnServer(CR_oRegConexao.FonteDados, CR_oRegConexao.UserID, CR_oRegConexao.UserPWD)

codFolha = CRLib80.CRBiblioteca.GetTextBoxValue(f76FolhasCadastro.txeTpFolha)

' Only the first dot is removed, so "12.34" becomes "1234" but "1.2.3" becomes "12.3".
If InStr(codFolha, ".") <> 0 Then
  PosNome = InStr(codFolha, ".")
  codFolha = VB.Left(codFolha, PosNome - 1) & Mid(codFolha, PosNome + 1)
End If

  If opRel(0).Value = True Then

    ' Every row for this company is deleted, even when optOpc limits the run to one code, so the
    ' table holds only rows from this run.
    sql = "DELETE FROM TIPOFOLHA_RELAT WHERE"
    sql = sql & " tfrCodEmpresa='" & SqlTexto(P_EmpTpFolha) & "'"
    HSIS.BDConexao.Execute(sql)

    sql = "SELECT *"
    sql = sql & " FROM TIPOFOLHA_TIPOPESSOA, TIPO_PESSOA"
    sql = sql & " WHERE "
    sql = sql & " ttpCodEmpresa='" & SqlTexto(P_EmpTpFolha) & "'"
    sql = sql & " AND ttpTipoPessoa=tppCodTipoPessoa"
    ' With optOpc(1), only links for the typed code are copied. Otherwise links for every code of
    ' the company are copied.
    If optOpc(1).Value = True Then sql = sql & " AND ttpTipoFolha='" & SqlTexto(codFolha) & "'"
    sql = sql & " ORDER BY ttpTipoPessoa ASC"
    R1 = HSIS.BDConexao.Execute(sql, , 0)
    ' The counter restarts for each group, so tfrNroOcorr numbers rows 1, 2, 3 and so on within
    ' its group.
    qtde = 0
    Do While Not R1.EOF
      sql = "INSERT INTO TIPOFOLHA_RELAT"
      sql = sql & "(tfrCodEmpresa,tfrTipoFolha,tfrNroVinc,tfrNroOcorr,"
      sql = sql & "tfrCodVinculo,tfrDescricaoVinculo) VALUES ("
      sql = sql & "'" & SqlTexto(R1.Fields("ttpCodEmpresa").Value) & "',"
      sql = sql & "'" & SqlTexto(R1.Fields("ttpTipoFolha").Value) & "',"
      ' tfrNroVinc marks the source group: 1 for person types here, then 2, 3 and 4 in the blocks
      ' below.
      sql = sql & "1,"
      qtde = qtde + 1
      sql = sql & qtde & ","
      sql = sql & "'" & SqlTexto(R1.Fields("ttpTipoPessoa").Value) & "',"
      ' The description is cut to 30 characters before it is stored.
      sql = sql & "'" & SqlTexto(VB.Left(R1.Fields("tppDenominacao").Value, 30)) & "')"
      HSIS.BDConexao.Execute(sql)
      R1.MoveNext()
      ' Lets the form repaint during the first and usually longest copy. The later loops do not
      ' yield.
      VB6Methods.DoEvents6()
    Loop
    
    sql = "SELECT *"
    sql = sql & " FROM TIPOFOLHA_TIPOSALARIO, TIPOSAL"
    sql = sql & " WHERE "
    sql = sql & " ttsCodEmpresa='" & SqlTexto(P_EmpTpFolha) & "'"
    sql = sql & " AND ttsTipoSalario=cadCodDetAssunto"
    If optOpc(1).Value = True Then sql = sql & " AND ttsTipoFolha='" & SqlTexto(codFolha) & "'"
    sql = sql & " ORDER BY ttsTipoSalario ASC"
    ' The previous recordset is closed before R1 is reused for the next query.
    R1.Close()
    R1 = Nothing
    R1 = HSIS.BDConexao.Execute(sql, , 0)
    qtde = 0
    Do While Not R1.EOF
      sql = "INSERT INTO TIPOFOLHA_RELAT"
      sql = sql & "(tfrCodEmpresa,tfrTipoFolha,tfrNroVinc,tfrNroOcorr,"
      sql = sql & "tfrCodVinculo,tfrDescricaoVinculo) VALUES ("
      sql = sql & "'" & SqlTexto(R1.Fields("ttsCodEmpresa").Value) & "',"
      sql = sql & "'" & SqlTexto(R1.Fields("ttsTipoFolha").Value) & "',"
      sql = sql & "2,"
      qtde = qtde + 1
      sql = sql & qtde & ","
      sql = sql & "'" & SqlTexto(R1.Fields("ttsTipoSalario").Value) & "',"
      sql = sql & "'" & SqlTexto(VB.Left(R1.Fields("cadDenominacao").Value, 30)) & "')"
      HSIS.BDConexao.Execute(sql)
      R1.MoveNext()
    Loop

    sql = "SELECT *"
    sql = sql & " FROM TIPOFOLHA_CODRECEB, CODRECEB"
    sql = sql & " WHERE "
    sql = sql & " ttcCodEmpresa='" & SqlTexto(P_EmpTpFolha) & "'"
    sql = sql & " AND ttcCodrecebimento=cadCodDetAssunto"
    If optOpc(1).Value = True Then sql = sql & " AND ttcTipoFolha='" & SqlTexto(codFolha) & "'"
    sql = sql & " ORDER BY ttcCodRecebimento ASC"
    R1.Close()
    R1 = Nothing
    R1 = HSIS.BDConexao.Execute(sql, , 0)
    qtde = 0
    Do While Not R1.EOF
      sql = "INSERT INTO TIPOFOLHA_RELAT"
      sql = sql & "(tfrCodEmpresa,tfrTipoFolha,tfrNroVinc,tfrNroOcorr,"
      sql = sql & "tfrCodVinculo,tfrDescricaoVinculo) VALUES ("
      sql = sql & "'" & SqlTexto(R1.Fields("ttcCodEmpresa").Value) & "',"
      sql = sql & "'" & SqlTexto(R1.Fields("ttcTipoFolha").Value) & "',"
      sql = sql & "3,"
      qtde = qtde + 1
      sql = sql & qtde & ","
      sql = sql & "'" & SqlTexto(R1.Fields("ttcCodRecebimento").Value) & "',"
      sql = sql & "'" & SqlTexto(VB.Left(R1.Fields("cadDenominacao").Value, 30)) & "')"
      HSIS.BDConexao.Execute(sql)
      R1.MoveNext()
    Loop

    sql = "SELECT *"
    sql = sql & " FROM TIPOFOLHA_SITUACAO, SITUACAO"
    sql = sql & " WHERE "
    sql = sql & " tttCodEmpresa='" & SqlTexto(P_EmpTpFolha) & "'"
    sql = sql & " AND tttTipoSituacao=cadCodDetAssunto"
    If optOpc(1).Value = True Then sql = sql & " AND tttTipoFolha='" & SqlTexto(codFolha) & "'"
    sql = sql & " ORDER BY tttTipoSituacao ASC"
    R1.Close()
    R1 = Nothing
    R1 = HSIS.BDConexao.Execute(sql, , 0)
    qtde = 0
    Do While Not R1.EOF
      sql = "INSERT INTO TIPOFOLHA_RELAT"
      sql = sql & "(tfrCodEmpresa,tfrTipoFolha,tfrNroVinc,tfrNroOcorr,"
      sql = sql & "tfrCodVinculo,tfrDescricaoVinculo) VALUES ("
      sql = sql & "'" & SqlTexto(R1.Fields("tttCodEmpresa").Value) & "',"
      sql = sql & "'" & SqlTexto(R1.Fields("tttTipoFolha").Value) & "',"
      sql = sql & "4,"
      qtde = qtde + 1
      sql = sql & qtde & ","
      sql = sql & "'" & SqlTexto(R1.Fields("tttTipoSituacao").Value) & "',"
      sql = sql & "'" & SqlTexto(VB.Left(R1.Fields("cadDenominacao").Value, 30)) & "')"
      HSIS.BDConexao.Execute(sql)
      R1.MoveNext()
    Loop
  End If
  
  ' Record-selection formula in the report library's {Table.Field} syntax, always limited to the
  ' current company.
  sSelection = "{TIPOFOLHA.tflCodEmpresa} = '" & SqlTexto(P_EmpTpFolha) & "'"
  If opRel(0).Value = True Then
    Report1.ReportFileName = CR_f76MontaNomeExterno("rrtpfv", False, 0)
  Else
    ' Rubric rows match when their company is empty or equals P_EmpRubrica.
    sSelection = sSelection & " AND {RUBRICA.rubcodempresa} in ['', '" & SqlTexto(P_EmpRubrica) & "']"
    Report1.ReportFileName = CR_f76MontaNomeExterno("rrtpfr", False, 0)
  End If
  ' Uses the dotless code, matching the codes written during the rebuild.
  If optOpc(1).Value = True Then sSelection = sSelection & " AND {TIPOFOLHA.tflCodFolha} = '" & codFolha & "'"
  Report1.SelectionFormula = sSelection
  Report1.SetFormula("NomEmpr= '" & SqlTexto(HSIS.NomeEmpresa) & "'", 1)
  ' Action(1) returns False on failure, and the library's own code and message are then shown.
  If Report1.Action(1) = False Then
      lErrNum = oErr.CR_ExibeErros(Report1.CodErro, Report1.MsgErro, 16, "Impressão", 0)
  End If

' Clears the last open recordset. R1 stays Nothing when the rebuild branch was skipped.
If R1 IsNot Nothing Then R1.Close()
R1 = Nothing
MousePointer = VBRUN.MousePointerConstants.vbDefault
Exit Sub

TrataErro:

' CR_TrataErros decides how to go on. A result of 5 resumes at the next statement, and any other
' result jumps to the Trilha cleanup.
lErrNum = oErr.CR_TrataErros(VB.Err.Number, ErrorToString(), 0, "Exibição da Tela")

If lErrNum = 5 Then Resume Next
    
Resume Trilha

Trilha:
  ' Same cleanup as the normal exit, so the recordset and cursor are not left behind after an
  ' error.
  If R1 IsNot Nothing Then R1.Close()
  R1 = Nothing
  sql = ""
  MousePointer = VBRUN.MousePointerConstants.vbDefault
  Exit Sub

End Sub

''' <summary>
''' Dispatches toolbar buttons by key: "SAI" unloads the form and "IMPRIME" runs sImprime. Other
''' keys do nothing.
''' </summary>
Private Sub CRTBAR1_Clicado(ByVal Button As VB6Button) Handles CRTBAR1.Clicado

Dim lErrNum As Short

On Error GoTo Errtrap

Select Case Button.Key

  Case "SAI"
    VB6Methods.Unload6(Me)
    
  Case "IMPRIME"
    Call sImprime()

End Select

Exit Sub

Errtrap:

' Only errors raised here are shown. sImprime handles its own errors.
lErrNum = oErr.CR_ExibeErros(Err.Number, Err.Description, 16, "Operação", 0)

End Sub


''' <summary>
''' Centres the form, sets up the toolbar and creates a fresh Report1 with its preview title before
''' any print can run.
''' </summary>
Private Sub Form_Load() Handles MyBase.Load

Call setaHelpContextID(Me)
Call CR_s76CenterForm(Me)

CRTBAR1.CR_MostraTitulo(HSIS.MostraTituloTBar)
CRTBAR1.CR_SetBarra("0000001")

'Configura Objeto RelMgr
Report1 = New CRGerenciadorRelatorios()
Call CR_s77SetRPreviewDim(Report1, "Cadastro de Folhas e Procedimentos")

End Sub


Private Sub Form_Unload(ByRef Cancel As Short) Handles MyBase.Unload

End Sub
End Class
