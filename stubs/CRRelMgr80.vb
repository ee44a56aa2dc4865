' Stand-in for the maker's report manager CRRelMgr80, which wraps the outside report engine
' (Crystal Reports) and its .rpt files; neither exists here and the renderer is not rebuilt.
' CRGerenciadorRelatorios keeps what a report form sets (report file, logon, selection formula,
' formulas per sub-report, sub-reports, destination, export file and format). Action(1) and
' Exporta write that whole request as a plain text file into the reports folder of the settings
' (Lantalia.ini [Relatorios] Pasta); Action(1) to the screen also shows the text in a plain
' window (CRGerenciadorRelatorios.ExibeJanela = False keeps it from showing, for tests), and an
' export to a file also writes the text in PrintFileName. CodErro/MsgErro tell a failure.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Namespace Global.CRRelMgr80

    ''' <summary>Output destination. 0 (the default) is the preview window on the screen.</summary>
    Public Enum crExpDestinationType
        crDestinationFile = 1
        crEDTDiskFile = 1
        crExpDestinationFile = 1
        edtFile = 1
    End Enum

    ''' <summary>Export format.</summary>
    Public Enum crExpFormatType
        crETPdf = 1
        efPortableDocFormat = 1
        crFTASCIIDelim = 2
        crFTTextoCSV = 3
    End Enum

    ''' <summary>A sub-report with its own record selection (SeletionFormula is spelled so by the callers).</summary>
    Public Class CRSubRelatorio
        Public Property Nome As String = ""
        Public Property SeletionFormula As String = ""
    End Class

    Public Class CRGerenciadorRelatorios

        ''' <summary>False keeps Action(1) from opening the preview window (the request file is still written).</summary>
        Public Shared Property ExibeJanela As Boolean = True
        ''' <summary>Full path of the last request file written by any report manager.</summary>
        Public Shared ReadOnly Property UltimoArquivo As String
            Get
                Return mUltimoArquivo
            End Get
        End Property

        Private Shared mUltimoArquivo As String = ""
        Private Shared mContador As Integer

        ' Settings of the main report ("") and of each sub-report named by SubreportToChange.
        Private Class Configuracao
            Public Selecao As String = ""
            Public Formulas As New List(Of KeyValuePair(Of Integer, String))
            Public FonteDados As String
            Public Usuario As String
        End Class

        Private ReadOnly mConfig As New Dictionary(Of String, Configuracao)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly mSubRelatorios As New List(Of CRSubRelatorio)
        Private mSubAtual As String = ""
        Private mReportFileName As String = ""
        Private mDestination As Integer
        Private mPrintFileName As String = ""
        Private mPrintFormatType As Integer
        Private mPrintFileType As Integer
        Private mCodErro As Integer
        Private mMsgErro As String = ""

        ''' <summary>Title of the preview window (CR77LibRelats.CR_s77SetRPreviewDim).</summary>
        Friend Property TituloJanela As String = ""
        ''' <summary>Position and size of the preview window (CR77LibRelats.CR_s77SetRPreviewDim).</summary>
        Friend Property DimensaoJanela As System.Drawing.Rectangle

        Private Function Atual() As Configuracao
            Dim c As Configuracao = Nothing
            If Not mConfig.TryGetValue(mSubAtual, c) Then
                c = New Configuracao
                mConfig(mSubAtual) = c
            End If
            Return c
        End Function

        ''' <summary>Path of the .rpt file (as CR_f76MontaNomeExterno built it).</summary>
        Public Property ReportFileName As String
            Get
                Return mReportFileName
            End Get
            Set(value As String)
                mReportFileName = If(value, "")
            End Set
        End Property

        ''' <summary>Sub-report that the following SelectionFormula, SetFormula and LogOnServer apply to ("" = main report).</summary>
        Public Property SubreportToChange As String
            Get
                Return mSubAtual
            End Get
            Set(value As String)
                mSubAtual = If(value, "").Trim()
            End Set
        End Property

        ''' <summary>Record-selection formula of the current (sub-)report.</summary>
        Public Property SelectionFormula As String
            Get
                Return Atual().Selecao
            End Get
            Set(value As String)
                Atual().Selecao = If(value, "")
            End Set
        End Property

        ''' <summary>Database logon of the current (sub-)report. The password is not kept.</summary>
        Public Sub LogOnServer(ByVal FonteDados As Object, ByVal Usuario As Object, ByVal Senha As Object)
            Dim c = Atual()
            c.FonteDados = If(FonteDados Is Nothing, "", CStr(FonteDados))
            c.Usuario = If(Usuario Is Nothing, "", CStr(Usuario))
        End Sub

        ''' <summary>
        ''' Sets a report formula "Nome= valor" of the current (sub-)report. With an index the formula
        ''' takes that slot (an empty text clears it); without one it replaces the formula of the same name.
        ''' </summary>
        Public Sub SetFormula(ByVal Formula As Object, Optional ByVal Indice As Integer = -1)
            Dim texto As String = If(Formula Is Nothing, "", CStr(Formula))
            Dim lista = Atual().Formulas
            If Indice >= 0 Then
                lista.RemoveAll(Function(f) f.Key = Indice)
                If texto.Trim() = "" Then Return
            Else
                If texto.Trim() = "" Then Return
                Dim nome As String = NomeFormula(texto)
                lista.RemoveAll(Function(f) f.Key < 0 AndAlso String.Equals(NomeFormula(f.Value), nome, StringComparison.OrdinalIgnoreCase))
            End If
            lista.Add(New KeyValuePair(Of Integer, String)(Indice, texto))
        End Sub

        Private Shared Function NomeFormula(ByVal texto As String) As String
            Dim p As Integer = texto.IndexOf("="c)
            Return If(p < 0, texto, texto.Substring(0, p)).Trim()
        End Function

        Public Sub AddSubRelatorio(ByVal SubRelatorio As CRSubRelatorio)
            If SubRelatorio Is Nothing Then Return
            mSubRelatorios.RemoveAll(Function(s) String.Equals(s.Nome, SubRelatorio.Nome, StringComparison.OrdinalIgnoreCase))
            mSubRelatorios.Add(SubRelatorio)
        End Sub

        ''' <summary>Forgets the sub-reports added and the settings made for sub-reports.</summary>
        Public Sub ClearSubRelatorios()
            mSubRelatorios.Clear()
            For Each k In New List(Of String)(mConfig.Keys)
                If k <> "" Then mConfig.Remove(k)
            Next
        End Sub

        ''' <summary>Sub-reports in the .rpt file. No report files exist, so there are none.</summary>
        Public Function GetNSubreports() As Integer
            Return 0
        End Function

        ''' <summary>Name of sub-report n of the .rpt file; "" since the report has none.</summary>
        Public Function GetNthSubreportName(ByVal Indice As Integer) As String
            Return ""
        End Function

        Public Property Destination As Integer
            Get
                Return mDestination
            End Get
            Set(value As Integer)
                mDestination = value
            End Set
        End Property

        Public Property PrintFileName As String
            Get
                Return mPrintFileName
            End Get
            Set(value As String)
                mPrintFileName = If(value, "")
            End Set
        End Property

        Public Property PrintFormatType As Integer
            Get
                Return mPrintFormatType
            End Get
            Set(value As Integer)
                mPrintFormatType = value
            End Set
        End Property

        Public Property PrintFileType As Integer
            Get
                Return mPrintFileType
            End Get
            Set(value As Integer)
                mPrintFileType = value
            End Set
        End Property

        ''' <summary>Code of the last failure (0 = none).</summary>
        Public ReadOnly Property CodErro As Integer
            Get
                Return mCodErro
            End Get
        End Property

        Public ReadOnly Property MsgErro As String
            Get
                Return mMsgErro
            End Get
        End Property

        ''' <summary>
        ''' Action(n) runs the report (1 in most forms; the integrated-document forms number their
        ''' documents 2 to 4): the request is written to the reports folder and, for the screen
        ''' destination, shown in a window; for a file destination it is also written to
        ''' PrintFileName. False on failure (CodErro/MsgErro).
        ''' </summary>
        Public Function Action(ByVal Acao As Integer) As Boolean
            If Acao < 1 Then Return Falha(4, "Ação " & Acao & " inválida para o gerenciador de relatórios.")
            Dim texto As String = Nothing
            If Not GravaRequisicao(If(mDestination = 0, "Impressão (tela)", "Impressão") & If(Acao <> 1, ", ação " & Acao, ""), texto) Then Return False
            If mDestination <> 0 Then Return GravaDestino(texto)
            If ExibeJanela Then MostraJanela(texto)
            Return True
        End Function

        ''' <summary>Exports to PrintFileName in PrintFormatType without the preview (the request text is the content).</summary>
        Public Function Exporta(ByVal Exibe As Boolean) As Boolean
            Dim texto As String = Nothing
            If Not GravaRequisicao("Exportação", texto) Then Return False
            If Not GravaDestino(texto) Then Return False
            If Exibe AndAlso ExibeJanela Then MostraJanela(texto)
            Return True
        End Function

        Private Function Falha(ByVal codigo As Integer, ByVal mensagem As String) As Boolean
            mCodErro = codigo
            mMsgErro = mensagem
            Return False
        End Function

        Private Function NomeRelatorio() As String
            Dim n As String = mReportFileName.Replace("\"c, "/"c).Trim()
            n = n.Substring(n.LastIndexOf("/"c) + 1)
            If n.EndsWith(".rpt", StringComparison.OrdinalIgnoreCase) Then n = n.Substring(0, n.Length - 4)
            Return n
        End Function

        Private Shared Function CaminhoLocal(ByVal caminho As String) As String
            If Path.DirectorySeparatorChar = "/"c Then Return caminho.Replace("\"c, "/"c)
            Return caminho
        End Function

        ''' <summary>Reports folder of the settings; a relative folder is taken from the exe folder.</summary>
        Private Shared Function PastaRelatorios() As String
            Dim pasta As String = If(CR77Lib.CR_oRegConexao.PastaRelatorios, "").Trim()
            If pasta = "" Then Return ""
            pasta = CaminhoLocal(pasta)
            If Not Path.IsPathRooted(pasta) Then pasta = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, pasta)
            Return pasta
        End Function

        Private Function GravaRequisicao(ByVal operacao As String, ByRef texto As String) As Boolean
            mCodErro = 0
            mMsgErro = ""
            Dim nome As String = NomeRelatorio()
            If nome = "" Then Return Falha(1, "Nome do relatório não informado.")

            Dim pasta As String = PastaRelatorios()
            If pasta = "" Then Return Falha(2, "Pasta de relatórios não configurada ([Relatorios] Pasta em Lantalia.ini).")

            texto = TextoRequisicao(nome, operacao)
            Dim arquivo As String = ""
            Try
                pasta = CaminhoLocal(pasta)
                Directory.CreateDirectory(pasta)
                SyncLock GetType(CRGerenciadorRelatorios)
                    Do
                        mContador += 1
                        arquivo = Path.Combine(pasta, nome & "_" & Now.ToString("yyyyMMdd_HHmmss_fff") & "_" & mContador.ToString("0000") & ".txt")
                    Loop While File.Exists(arquivo)
                    File.WriteAllText(arquivo, texto, Encoding.UTF8)
                    mUltimoArquivo = arquivo
                End SyncLock
            Catch ex As Exception
                Return Falha(3, "Não foi possível gravar a requisição do relatório em '" & pasta & "': " & ex.Message)
            End Try
            Return True
        End Function

        Private Function GravaDestino(ByVal texto As String) As Boolean
            If mPrintFileName.Trim() = "" Then Return Falha(5, "Arquivo de destino da exportação não informado.")
            Dim arquivo As String = CaminhoLocal(mPrintFileName)
            Try
                Dim pasta As String = Path.GetDirectoryName(arquivo)
                If Not String.IsNullOrEmpty(pasta) Then Directory.CreateDirectory(pasta)
                File.WriteAllText(arquivo, texto, Encoding.UTF8)
            Catch ex As Exception
                Return Falha(3, "Não foi possível gravar o arquivo '" & mPrintFileName & "': " & ex.Message)
            End Try
            Return True
        End Function

        Private Shared Function NomeDestino(ByVal d As Integer) As String
            Select Case d
                Case 0 : Return "Tela"
                Case crExpDestinationType.crEDTDiskFile : Return "Arquivo"
                Case Else : Return "Destino " & d
            End Select
        End Function

        Private Shared Function NomeFormato(ByVal f As Integer) As String
            Select Case f
                Case 0 : Return "(padrão)"
                Case crExpFormatType.crETPdf : Return "PDF"
                Case crExpFormatType.crFTASCIIDelim : Return "Texto delimitado"
                Case crExpFormatType.crFTTextoCSV : Return "CSV"
                Case Else : Return "Formato " & f
            End Select
        End Function

        Private Function TextoRequisicao(ByVal nome As String, ByVal operacao As String) As String
            Dim sb As New StringBuilder
            sb.AppendLine("Relatório: " & nome)
            sb.AppendLine("Arquivo do relatório: " & mReportFileName)
            sb.AppendLine("Operação: " & operacao)
            sb.AppendLine("Data: " & Now.ToString("dd/MM/yyyy HH:mm:ss"))
            If TituloJanela <> "" Then sb.AppendLine("Título: " & TituloJanela)
            sb.AppendLine("Destino: " & NomeDestino(mDestination))
            If mPrintFileName <> "" Then sb.AppendLine("Arquivo de saída: " & mPrintFileName)
            If mPrintFormatType <> 0 Then sb.AppendLine("Formato: " & NomeFormato(mPrintFormatType))
            If mPrintFileType <> 0 Then sb.AppendLine("Tipo de arquivo: " & mPrintFileType)
            EscreveConfig(sb, ConfigPrincipal(), "")
            sb.AppendLine("Sub-relatórios:")
            If mSubRelatorios.Count = 0 AndAlso mConfig.Count <= 1 Then sb.AppendLine("  (nenhum)")
            For Each s In mSubRelatorios
                sb.AppendLine("  Sub-relatório: " & s.Nome)
                sb.AppendLine("    Fórmula de seleção: " & s.SeletionFormula)
            Next
            For Each k In mConfig.Keys
                If k <> "" Then
                    sb.AppendLine("  Alterações do sub-relatório: " & k)
                    EscreveConfig(sb, mConfig(k), "    ")
                End If
            Next
            Return sb.ToString()
        End Function

        Private Function ConfigPrincipal() As Configuracao
            Dim c As Configuracao = Nothing
            If mConfig.TryGetValue("", c) Then Return c
            Return New Configuracao
        End Function

        Private Shared Sub EscreveConfig(ByVal sb As StringBuilder, ByVal c As Configuracao, ByVal recuo As String)
            If c.FonteDados IsNot Nothing Then sb.AppendLine(recuo & "Conexão: fonte de dados '" & c.FonteDados & "', usuário '" & c.Usuario & "'")
            sb.AppendLine(recuo & "Fórmula de seleção: " & c.Selecao)
            sb.AppendLine(recuo & "Fórmulas:")
            If c.Formulas.Count = 0 Then sb.AppendLine(recuo & "  (nenhuma)")
            ' Indexed formulas in index order, then the named ones in the order they were set.
            Dim lista As List(Of KeyValuePair(Of Integer, String)) = c.Formulas.FindAll(Function(f) f.Key >= 0)
            lista.Sort(Function(a, b) a.Key.CompareTo(b.Key))
            lista.AddRange(c.Formulas.FindAll(Function(f) f.Key < 0))
            For Each f In lista
                Dim p As Integer = f.Value.IndexOf("="c)
                Dim nome As String = If(p < 0, f.Value, f.Value.Substring(0, p)).Trim()
                Dim valor As String = If(p < 0, "", f.Value.Substring(p + 1)).Trim()
                sb.AppendLine(recuo & "  " & If(f.Key >= 0, "[" & f.Key & "] ", "") & nome & " = " & valor)
            Next
        End Sub

        Private Sub MostraJanela(ByVal texto As String)
            Dim frm As New System.Windows.Forms.Form With {
                .Text = If(TituloJanela <> "", TituloJanela, NomeRelatorio()),
                .StartPosition = System.Windows.Forms.FormStartPosition.Manual,
                .ShowInTaskbar = False}
            If DimensaoJanela.Width > 0 AndAlso DimensaoJanela.Height > 0 Then
                frm.Bounds = DimensaoJanela
            Else
                frm.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                frm.Size = New System.Drawing.Size(800, 600)
            End If
            Dim caixa As New System.Windows.Forms.TextBox With {
                .Multiline = True,
                .ReadOnly = True,
                .ScrollBars = System.Windows.Forms.ScrollBars.Both,
                .WordWrap = False,
                .Dock = System.Windows.Forms.DockStyle.Fill,
                .Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9.0F),
                .Text = texto.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)}
            frm.Controls.Add(caixa)
            frm.Show()
        End Sub
    End Class

End Namespace
