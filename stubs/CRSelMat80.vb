' Stand-in for the maker's registration/person selector control CRSelMat80 (CRMATR): the user
' types a registration number (or picks one from a list) and the control shows the person's name
' from the database (MATRICULA_EXTERNA with PESSOA_PESS, PESSOA_FUNC and TIPO_PESSOA), limited by
' the register kind, person kind and last situation that CRLibMatric.CR_fStartMATRIC copies from
' MATRIC; the choice is reported by Resposta(Status) and read through the CR_o* properties.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Linq
Imports System.Windows.Forms

Namespace Global.CRSelMat80

    ''' <summary>Register kind: 0 every register, 1 the staff (normal) register, 2 candidates included.</summary>
    Public Enum crEnumTipoCadastro
        crTodosCadastros = 0
        cr_TipoCad_Ambos = 0
        crCadastroGeral = 0
        CRI_sTodos = 0
        crSelMatAmbos = 0
        crTodos = 0
        EmpTodos = 0
        MTRTPCAD_TODOS = 0
        crValNaoTem = 0
        crFuncionario = 1
        Atual = 1
        PessoaCadastro = 1
        cadColaboradores = 1
        cadPESSOAL = 1
        CR_FOLHA = 1
        crCAD_ATIVO = 1
        crCadastroFuncionario = 1
        crCadFunci = 1
        crCadNormal = 1
        crCadPess = 1
        crColaborador = 1
        crEmpFunc = 1
        crFolha = 1
        crMATR_Pessoal = 1
        crMatricPessoas = 1
        crTBFunc = 1
        crVigentes = 1
        vbPessoa = 1
        crCandidato = 2
    End Enum

    ''' <summary>Person kind: 0 every kind, 1 natural persons (TIPO_PESSOA.tppTipoFisJur = 1).</summary>
    Public Enum crEnumTipoPessoa
        crTodasPessoas = 0
        crTodosTipoPessoa = 0
        TodasPessoas = 0
        cr_TipoPessoa_Ambos = 0
        CRI_sTodos = 0
        crMatricTodas = 0
        MTRPESTODAS = 0
        PessoaAmbos = 0
        vbFisJur = 0
        crEmbrancoFilialOrg = 0
        crCandidato = 0
        crFisica = 1
        fisica = 1
        CR_FISICA = 1
        crEhFisica = 1
        crPes_Fisica = 1
        crPessoa_Fisica = 1
        crPessoaFisica = 1
        crSelMatPessoaFisica = 1
        crPESSOA_FUNCIO = 1
        crTBFunc2 = 1
        pesColaborador = 1
        tpFUNC = 1
        crFuncionario = 1
    End Enum

    ''' <summary>Last situation: 0 any, 1 not dismissed (mteUltSituacao other than 3), 2 dismissed only.</summary>
    Public Enum crEnumUltimaSituacao
        crTodos = 0
        crTodas = 0
        TodasUltimaSituacao = 0
        crMATR_Todas = 0
        crMatricTodas = 0
        crNaoImportaSituacao = 0
        crNaoTrazNada = 0
        crSelMatTodas = 0
        crSemConsiderarUltimaSituacao = 0
        crSituacaoTodos = 0
        crTBTodasSit = 0
        crValNaoTem = 0
        DEMITIDOS_INCLUSIVE = 0
        Nenhuma = 0
        sitTodos = 0
        Todas = 0
        TODASSITUACOES = 0
        usTODAS = 0
        vbTodas = 0
        crSituacaoNaoDeslig = 1
        FiltradoAtivos = 1
        crAtiva = 1
        crAtivo = 1
        crUltSit_Ativo = 1
        FiltradoDesligados = 2
    End Enum

    ''' <summary>MATRIC.Candidato: 0 leaves candidates out.</summary>
    Public Enum crEnumCandidato
        crTBNao = 0
    End Enum

    ''' <summary>Selector settings the forms write without the enums' names.</summary>
    Public Module CRSelMatConstants
        Public Const CR_MATRICULA_EXTERNA As crEnumTipoCadastro = crEnumTipoCadastro.crTodosCadastros
        Public Const cr77Cad_Ativo As crEnumTipoCadastro = crEnumTipoCadastro.crCAD_ATIVO
        Public Const FISICA As crEnumTipoPessoa = crEnumTipoPessoa.crFisica
        Public Const cr77TpPessoa_Todas As crEnumTipoPessoa = crEnumTipoPessoa.crTodasPessoas
        Public Const CR_ULTMATR As crEnumUltimaSituacao = crEnumUltimaSituacao.crTodas
        Public Const cr77Situacao_Todas As crEnumUltimaSituacao = crEnumUltimaSituacao.crTodas
    End Module

    ''' <summary>The registration selector.</summary>
    Public Class CRMATR
        Inherits VBLibrary.VB6UserControl
        Implements ISupportInitialize

        Public Event Resposta(ByVal Status As Boolean)
        Public Event Erro(ByVal CodErro As Integer, ByVal Descricao As String, ByVal Onde As String, ByVal Tipo As Short)

        Private Const Onde As String = "Seleção de Matrícula"

        Private ReadOnly fraQuadro As New GroupBox
        Private ReadOnly lblMatricula As New Label
        Private ReadOnly txMatricula As New TextBox
        Private ReadOnly cmdBusca As New Button
        Private ReadOnly lblNome As New Label
        Private ReadOnly lblDetalhe As New Label

        ' Filters (CR_fStartMATRIC / CR_i*).
        Private mCadastro As Integer
        Private mPessoa As Integer
        Private mSituacao As Integer
        Private mCandidato As Integer
        Private mPermiteSelecao As Boolean = True
        Private mTpPessoaDefault As String = "*"
        Private mCodEmpresa As String = ""
        Private mBloqueado As Boolean
        Private mBackStyle As VBLibrary.VB6BackStyleConstants = VBLibrary.VB6BackStyleConstants.vbOpaque
        Private mInicializando As Boolean

        ' The chosen person: the columns of Consulta, as text.
        Private mLinha As DataRow
        Private mTextoMostrado As String = ""

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            fraQuadro.Dock = DockStyle.Fill
            fraQuadro.Text = "Colaborador"
            lblMatricula.Text = "Matrícula:"
            lblMatricula.AutoSize = True
            lblMatricula.Location = New Point(8, 22)
            txMatricula.Location = New Point(70, 18)
            txMatricula.Width = 80
            txMatricula.MaxLength = 10
            cmdBusca.Text = "..."
            cmdBusca.Location = New Point(153, 17)
            cmdBusca.Size = New Size(24, 22)
            lblNome.AutoSize = False
            lblNome.Location = New Point(183, 22)
            lblNome.Size = New Size(220, 16)
            lblNome.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
            lblDetalhe.AutoSize = False
            lblDetalhe.Location = New Point(8, 46)
            lblDetalhe.Size = New Size(395, 16)
            lblDetalhe.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
            fraQuadro.Controls.AddRange(New Control() {lblMatricula, txMatricula, cmdBusca, lblNome, lblDetalhe})
            Controls.Add(fraQuadro)
            Size = New Size(414, 76)
            AddHandler txMatricula.KeyPress, AddressOf TeclaMatricula
            AddHandler txMatricula.Leave, AddressOf SaiMatricula
            AddHandler cmdBusca.Click, AddressOf BuscaLista
        End Sub

        '--- Designer properties -------------------------------------------------------------

        ''' <summary>VB6 BackStyle: transparent shows the form through the control.</summary>
        Public Property BackStyle As VBLibrary.VB6BackStyleConstants
            Get
                Return mBackStyle
            End Get
            Set(value As VBLibrary.VB6BackStyleConstants)
                mBackStyle = value
                If value = VBLibrary.VB6BackStyleConstants.vbTransparent Then
                    BackColor = Color.Transparent
                    fraQuadro.BackColor = Color.Transparent
                Else
                    If BackColor = Color.Transparent Then BackColor = SystemColors.Control
                    fraQuadro.BackColor = BackColor
                End If
            End Set
        End Property

        ''' <summary>VB6 ScaleMode of the control's inner coordinates (this control works in pixels).</summary>
        Public Property ScaleMode As VBLibrary.VBRUN.ScaleModeConstants = VBLibrary.VBRUN.ScaleModeConstants.vbPixels

        '--- Settings ------------------------------------------------------------------------

        ''' <summary>Locks the selector: the registration can be neither typed nor picked.</summary>
        Public Property CR_iBloqueado As Boolean
            Get
                Return mBloqueado
            End Get
            Set(value As Boolean)
                mBloqueado = value
                AtualizaHabilitacao()
            End Set
        End Property

        ''' <summary>The last-situation filter (crEnumUltimaSituacao).</summary>
        Public Property CR_iModoSituacao As Integer
            Get
                Return mSituacao
            End Get
            Set(value As Integer)
                mSituacao = value
            End Set
        End Property

        ''' <summary>Person types offered: a comma list such as "01,03" ("*" marks all; "*" alone = every type).</summary>
        Public Property CR_iTpPessoaDefault As String
            Get
                Return mTpPessoaDefault
            End Get
            Set(value As String)
                mTpPessoaDefault = If(value, "")
            End Set
        End Property

        ''' <summary>The company whose registrations are listed (default: the session's).</summary>
        Public Property CR_iCodEmpresa As String
            Get
                Return mCodEmpresa
            End Get
            Set(value As String)
                mCodEmpresa = If(value, "")
            End Set
        End Property

        '--- The chosen person ---------------------------------------------------------------

        Public ReadOnly Property CR_oCodPessoa As Integer
            Get
                Return CInt(Numero(5))
            End Get
        End Property

        Public ReadOnly Property CR_oMatricula As Integer
            Get
                Return CInt(Numero(0))
            End Get
        End Property

        Public ReadOnly Property CR_oNomePessoa As String
            Get
                Return Valor(1)
            End Get
        End Property

        Public ReadOnly Property CR_oNroFilial As Short
            Get
                Return CShort(Numero(2))
            End Get
        End Property

        Public ReadOnly Property CR_oCodAgrupMatr As String
            Get
                Return Valor(3)
            End Get
        End Property

        Public ReadOnly Property CR_oTpPessoaCodigo As String
            Get
                Return Valor(4)
            End Get
        End Property

        Public ReadOnly Property CR_oUltimaSituacao As String
            Get
                Return Valor(6)
            End Get
        End Property

        Public ReadOnly Property CR_oCodLotacao As String
            Get
                Return Valor(7)
            End Get
        End Property

        ''' <summary>TIPO_PESSOA.tppTipoFisJur of the person's type (1 natural, 2 legal).</summary>
        Public ReadOnly Property CR_oTpPessoaFisica As Short
            Get
                Return CShort(Numero(8))
            End Get
        End Property

        ''' <summary>TIPO_PESSOA.tppPesFisCadastro of the person's type (register kind).</summary>
        Public ReadOnly Property CR_oTpPessoaCadastro As Short
            Get
                Return CShort(Numero(9))
            End Get
        End Property

        Private Function Valor(i As Integer) As String
            If mLinha Is Nothing Then Return ""
            Return CStr(mLinha(i))
        End Function

        Private Function Numero(i As Integer) As Double
            Dim d As Double
            If Double.TryParse(Valor(i).Trim(), d) Then Return d
            Return 0
        End Function

        '--- Actions -------------------------------------------------------------------------

        ''' <summary>Copies the filters of MATRIC and the session's company, and clears the selection.</summary>
        Friend Function CR_Inicia(ByRef oMatric As Global.Lantalia.TD_SelMatric) As Boolean
            mCadastro = CInt(oMatric.Cadastro)
            mPessoa = CInt(oMatric.Pessoa)
            mSituacao = CInt(oMatric.Situacao)
            mCandidato = oMatric.Candidato
            mPermiteSelecao = oMatric.PermiteSelecao
            fraQuadro.Text = If(String.IsNullOrEmpty(oMatric.TituloQuadro), "Colaborador", oMatric.TituloQuadro)
            mCodEmpresa = CR77LibLogin.HSIS.CodEmpresa
            CR_Reset()
            Dim cn As ADODB.Connection = Conexao()
            If cn Is Nothing OrElse cn.State <> ADODB.ObjectStateEnum.adStateOpen Then
                RaiseEvent Erro(-1, "Sem conexão com o banco de dados.", Onde, 1)
                Return False
            End If
            Return True
        End Function

        ''' <summary>Clears the chosen person without raising Resposta.</summary>
        Public Sub CR_Reset()
            mLinha = Nothing
            txMatricula.Text = ""
            mTextoMostrado = ""
            lblNome.Text = ""
            lblDetalhe.Text = ""
            AtualizaHabilitacao()
        End Sub

        ''' <summary>Chooses the person by code (first registration in the company): 0 and Resposta(True), or -1.</summary>
        Public Function CR_SetPessoa(ByVal CodPessoa As Integer) As Short
            Try
                Dim pars As New List(Of Object) From {Empresa(), CodPessoa}
                Dim t As DataTable = Consulta(" AND M.mteCodPessoa = ?", pars, True, False)
                If t.Rows.Count = 0 Then
                    CR_Reset()
                    Return -1
                End If
                Escolhida(t.Rows(0))
            Catch ex As Exception
                RaiseEvent Erro(ex.HResult, ex.Message, Onde, 1)
                Return -1
            End Try
            RaiseEvent Resposta(True)
            Return 0
        End Function

        ''' <summary>VB6 SetFocus: the registration box takes the focus.</summary>
        Public Sub SetFocus()
            If txMatricula.CanFocus Then txMatricula.Focus() Else Focus()
        End Sub

        Private Sub TeclaMatricula(sender As Object, e As KeyPressEventArgs)
            If e.KeyChar = ChrW(13) Then
                e.Handled = True
                BuscaDigitada()
            ElseIf Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
                e.Handled = True
            End If
        End Sub

        Private Sub SaiMatricula(sender As Object, e As EventArgs)
            If txMatricula.Text.Trim() <> mTextoMostrado Then BuscaDigitada()
        End Sub

        ''' <summary>Looks the typed registration up under the filters; several matches are offered in a list.</summary>
        Private Sub BuscaDigitada()
            Dim s As String = txMatricula.Text.Trim()
            If s = "" Then
                If mLinha IsNot Nothing Then CR_Reset() : RaiseEvent Resposta(False)
                Exit Sub
            End If
            Dim linha As DataRow = Nothing
            Try
                Dim nro As Integer = CInt(Val(s))
                Dim pars As New List(Of Object) From {Empresa(), nro}
                Dim t As DataTable = Consulta(" AND M.mteNroMatrExterno = ?", pars, True, True)
                If t.Rows.Count = 1 Then
                    linha = t.Rows(0)
                ElseIf t.Rows.Count > 1 Then
                    linha = Lista(" AND M.mteNroMatrExterno = ?", New List(Of Object) From {nro})
                    If linha Is Nothing Then Exit Sub
                End If
            Catch ex As Exception
                RaiseEvent Erro(ex.HResult, ex.Message, Onde, 1)
                Exit Sub
            End Try
            If linha Is Nothing Then
                mLinha = Nothing
                mTextoMostrado = s
                lblNome.Text = "Matrícula não encontrada"
                lblDetalhe.Text = ""
                RaiseEvent Resposta(False)
            Else
                Escolhida(linha)
                RaiseEvent Resposta(True)
            End If
        End Sub

        Private Sub BuscaLista(sender As Object, e As EventArgs)
            Dim linha As DataRow
            Try
                linha = Lista("", New List(Of Object))
            Catch ex As Exception
                RaiseEvent Erro(ex.HResult, ex.Message, Onde, 1)
                Exit Sub
            End Try
            If linha Is Nothing Then Exit Sub
            Escolhida(linha)
            RaiseEvent Resposta(True)
        End Sub

        ''' <summary>The pick list of registrations under the filters (plus condicao); the chosen row or Nothing.</summary>
        Private Function Lista(condicao As String, extras As List(Of Object)) As DataRow
            Dim titulos As String() = {"Matrícula", "Nome", "Filial", "Agrup.", "Tipo", "Pessoa", "Situação", "Lotação", "Fís./Jur.", "Cadastro"}
            Using pl As New CRPLst80.PL With {.Titulo = If(fraQuadro.Text <> "", fraQuadro.Text, "Matrículas"), .PermiteSelecao = True}
                Return pl.Escolhe(Function(porCodigo As Boolean)
                                      Dim pars As New List(Of Object) From {Empresa()}
                                      pars.AddRange(extras)
                                      Return Consulta(condicao, pars, False, True, porCodigo)
                                  End Function, True, True, titulos)
            End Using
        End Function

        Private Sub Escolhida(linha As DataRow)
            mLinha = linha
            mTextoMostrado = Valor(0).Trim()
            txMatricula.Text = mTextoMostrado
            lblNome.Text = Valor(1)
            lblDetalhe.Text = "Filial: " & Valor(2) & "   Agrup.: " & Valor(3) & "   Tipo: " & Valor(4) & "   Situação: " & Valor(6)
        End Sub

        ''' <summary>
        ''' The registrations of the company with the condition given (its ? values follow the
        ''' company in pars); with filtros, limited by the register kind, person kind, situation and
        ''' person types set. Columns: registration, name, branch, grouping, person type, person
        ''' code, last situation, lotação, tppTipoFisJur, tppPesFisCadastro.
        ''' </summary>
        Private Function Consulta(condicao As String, pars As List(Of Object), apenasCodigo As Boolean, filtros As Boolean, Optional porCodigo As Boolean = True) As DataTable
            Dim s As String = "SELECT M.mteNroMatrExterno, COALESCE(NULLIF(M.mteNomeExtenso, ''), P.pesNomeExtenso), M.mteNroFilial, M.mteCodAgrupMatr," &
                              " P.pesTipoPessoa, M.mteCodPessoa, M.mteUltSituacao, F.pfuCodLotacao, T.tppTipoFisJur, T.tppPesFisCadastro" &
                              " FROM MATRICULA_EXTERNA M" &
                              " LEFT JOIN PESSOA_PESS P ON P.pesCodPessoa = M.mteCodPessoa" &
                              " LEFT JOIN PESSOA_FUNC F ON F.pfuCodPessoa = M.mteCodPessoa" &
                              " LEFT JOIN TIPO_PESSOA T ON T.tppCodTipoPessoa = P.pesTipoPessoa" &
                              " WHERE M.mteCodEmpresa = ?" & condicao
            If filtros Then
                If mCandidato = 0 AndAlso mCadastro <> crEnumTipoCadastro.crCandidato Then s &= " AND (M.mteCandidato = 0 OR M.mteCandidato IS NULL)"
                If mCadastro = crEnumTipoCadastro.crFuncionario Then s &= " AND COALESCE(T.tppPesFisCadastro, 1) = 1"
                If mPessoa = crEnumTipoPessoa.crFisica Then s &= " AND COALESCE(T.tppTipoFisJur, 1) = 1"
                Dim sit As String = "TRIM(LEADING '0' FROM TRIM(COALESCE(M.mteUltSituacao, '')))"
                If mSituacao = crEnumUltimaSituacao.crAtivo Then s &= " AND " & sit & " <> '3'"
                If mSituacao = crEnumUltimaSituacao.FiltradoDesligados Then s &= " AND " & sit & " = '3'"
                Dim tipos As New List(Of String)
                Dim todos As Boolean = False
                For Each item As String In mTpPessoaDefault.Split(","c)
                    Dim tp As String = item.Replace("*", "").Trim()
                    If item.Trim() = "*" Then todos = True
                    If tp <> "" Then tipos.Add(tp)
                Next
                If Not todos AndAlso tipos.Count = 0 AndAlso mTpPessoaDefault.Contains("*") Then todos = True
                If Not todos AndAlso tipos.Count > 0 Then
                    s &= " AND P.pesTipoPessoa IN (" & String.Join(", ", Enumerable.Repeat("?", tipos.Count)) & ")"
                    pars.AddRange(tipos)
                End If
            End If
            s &= If(apenasCodigo OrElse porCodigo, " ORDER BY M.mteNroMatrExterno, M.mteNroFilial, M.mteCodAgrupMatr", " ORDER BY 2, M.mteNroMatrExterno")
            Return CRPLst80.CRPLstBD.Tabela(CRPLst80.CRPLstBD.Executa(Conexao(), s, pars))
        End Function

        Private Function Empresa() As String
            If mCodEmpresa <> "" Then Return mCodEmpresa
            Return CR77LibLogin.HSIS.CodEmpresa
        End Function

        Private Shared Function Conexao() As ADODB.Connection
            Return CR77LibLogin.HSIS.BDConexao
        End Function

        Private Sub AtualizaHabilitacao()
            txMatricula.Enabled = Not mBloqueado
            cmdBusca.Enabled = Not mBloqueado AndAlso mPermiteSelecao
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInicializando = True
            SuspendLayout()
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            mInicializando = False
            ResumeLayout()
        End Sub
    End Class

End Namespace
