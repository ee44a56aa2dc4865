' Stand-in for the maker's toolbar control CRToolBar80 (CRTBAR): a toolbar docked at the top of
' its form whose buttons are VBLibrary.VB6Button objects with the keys the forms' Clicado handlers
' switch on. Button numbers, as the forms' literal calls show them (CR_ClicaBotao(3) after an
' insert, (4) to edit, (6) to save, (7) to undo, (1) to leave): 1 SAI, 3 INCLUI, 4 EDITA, 5 EXCLUI,
' 6 SALVA, 7 CANCELA, 8 SELECT, 9 IMPRIME. CR_SetBarra takes one digit per button from INCLUI to
' IMPRIME (0 hidden, 1 enabled, 2 shown but disabled); SAI is always there.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.CRToolBar80

    ''' <summary>
    ''' The toolbar's buttons. Every spelling the forms use has the number of the button it acts
    ''' on in those forms (TBB_GRAVA and crToolBotGrava are toggled on the only button their forms
    ''' show and handle, EXCLUI; crTBDesfazer, crTBConfirma and cprTBValida are the button the
    ''' forms click after "Salva os dados?").
    ''' </summary>
    Public Enum crEnumTBBotoes
        ' INCLUI
        crTBIncluir = 3
        crTBInclui = 3
        crBtnINCLUI = 3
        ' EDITA
        crTBBotaoEDITA = 4
        crTBEdita = 4
        ToolEDITA = 4
        crBtnEDITA = 4
        crTBAlterar = 4
        ED = 4
        crTbConfig = 4
        crtbConsulta = 4
        crTBConsOK = 4
        crToolExibe = 4
        tbAbre = 4
        CRTBFolhas = 4
        CRTBVIS = 4
        ' EXCLUI
        crTBBotaoEXCLUI = 5
        ToolEXCLUI = 5
        crTBExclui = 5
        crtbExcluir = 5
        TBB_GRAVA = 5
        crToolBotGrava = 5
        ' SALVA
        crTBConfirma = 6
        cprTBValida = 6
        crBOTSALVAR = 6
        crSalva = 6
        crTbSalva = 6
        tbGrava = 6
        tbSalvar = 6
        crEnumGravar = 6
        TBbtnExecutar = 6
        toolNeuProximo = 6
        tbToolBarToolsSetupParams = 6
        ' CANCELA
        crBtnCANCELA = 7
        crCancela = 7
        crBTBotaoCancelar = 7
        tbCancela = 7
        crTbCancela = 7
        tbCancelar = 7
        crBotaoLimpa = 7
        crBOTDESFAZER = 7
        tbDESFAZ = 7
        CRTBESC = 7
        CRTBNenhum = 7
        ' IMPRIME
        crTBBotaoIMPRIME = 9
        ToolIMPRIME = 9
        crTBIMPRIME = 9
        tbIMPRIME = 9
        crtbOk = 9
    End Enum

    ''' <summary>A button's state: 1 enabled, 2 shown but disabled (the digits of CR_SetBarra).</summary>
    Public Enum crEnumTBBotaoStatus
        crTBHabilitado = 1
        AtivaBotao = 1
        crTBBotaoStatusHabilitado = 1
        tbLIBERADO = 1
        crTB_HABILITADO = 1
        crToolBotHabilitado = 1
        TBB_LIGADO = 1
        crTBBotaoStatusDesabilitado = 2
        DesativaBotao = 2
        TBB_DESLIGADO = 2
        crTBDesabilitado = 2
        crToolBotDesabilitado = 2
        crTB_DESABILITADO = 2
    End Enum

    ''' <summary>Button and state constants the forms write without the enum's name.</summary>
    Public Module CRToolBarConstantes
        Public Const CRTBTNADD As crEnumTBBotoes = crEnumTBBotoes.crTbSalva
        Public Const CRTBTNEDT As crEnumTBBotoes = crEnumTBBotoes.crTBEdita
        Public Const crTBEditar As crEnumTBBotoes = crEnumTBBotoes.crTBEdita
        Public Const CRTBTNDEL As crEnumTBBotoes = crEnumTBBotoes.crTBExclui
        Public Const crTBSalvar As crEnumTBBotoes = crEnumTBBotoes.crTbSalva
        Public Const crBotaoSalva As crEnumTBBotoes = crEnumTBBotoes.crTbSalva
        Public Const crTBDesfazer As crEnumTBBotoes = crEnumTBBotoes.crTbSalva
        Public Const crTBCancelarEdicao As crEnumTBBotoes = crEnumTBBotoes.crTbCancela
        Public Const crBotaoCancela As crEnumTBBotoes = crEnumTBBotoes.crTbCancela
        Public Const crHabilitado As crEnumTBBotaoStatus = crEnumTBBotaoStatus.crTBHabilitado
        Public Const crStatusENABLED As crEnumTBBotaoStatus = crEnumTBBotaoStatus.crTBHabilitado
        Public Const crStatusDISABLED As crEnumTBBotaoStatus = crEnumTBBotaoStatus.crTBDesabilitado
    End Module

    ''' <summary>The form toolbar: a ToolStrip inside a VB6 user control.</summary>
    Public Class CRTBAR
        Inherits VBLibrary.VB6UserControl
        Implements ISupportInitialize

        Public Event Clicado(ByVal Button As VBLibrary.VB6Button)

        Private Const BotaoSai As Integer = 1
        Private Const PrimeiroBotaoBarra As Integer = 3
        Private Const UltimoBotao As Integer = 9

        Private ReadOnly mBarra As ToolStrip
        ' Indexed by button number (1 to 9); number 2 is the separator between SAI and the rest.
        Private ReadOnly mItens(UltimoBotao) As ToolStripButton
        Private ReadOnly mBotoes(UltimoBotao) As VBLibrary.VB6Button
        Private ReadOnly mStatus(UltimoBotao) As Integer
        Private mSeparador As ToolStripSeparator
        Private mPermiteSelecao As Boolean
        Private mMostraTitulo As Boolean = True
        Private mInicializando As Boolean

        Public Sub New()
            MyBase.New()
            mBarra = New ToolStrip With {
                .Dock = DockStyle.Fill,
                .GripStyle = ToolStripGripStyle.Hidden,
                .ImageScalingSize = New Size(16, 16),
                .ShowItemToolTips = True,
                .Name = "tbBarra"}
            ' The order on screen: the record buttons, then the selection and print buttons, SAI last.
            CriaBotao(3, "INCLUI", "Incluir", "+", Color.SeaGreen)
            CriaBotao(4, "EDITA", "Editar", "E", Color.SteelBlue)
            CriaBotao(5, "EXCLUI", "Excluir", "X", Color.Firebrick)
            CriaBotao(6, "SALVA", "Salvar", "S", Color.DarkGreen)
            CriaBotao(7, "CANCELA", "Cancelar", "C", Color.DarkOrange)
            CriaBotao(8, "SELECT", "Selecionar", "V", Color.DarkCyan)
            CriaBotao(9, "IMPRIME", "Imprimir", "P", Color.DimGray)
            mSeparador = New ToolStripSeparator
            mBarra.Items.Add(mSeparador)
            CriaBotao(BotaoSai, "SAI", "Sair", "<", Color.Maroon)
            mStatus(BotaoSai) = 1
            Controls.Add(mBarra)
            Height = 39
            AtualizaBarra()
        End Sub

        Private Sub CriaBotao(nro As Integer, chave As String, titulo As String, simbolo As String, cor As Color)
            Dim it As New ToolStripButton(titulo) With {
                .Name = "tb" & chave,
                .ToolTipText = titulo,
                .Image = DesenhaIcone(simbolo, cor),
                .TextImageRelation = TextImageRelation.ImageAboveText,
                .Tag = "Key" & ChrW(13) & chave & ChrW(10)}
            ' A disabled or hidden button raises nothing (Mono's PerformClick does not check it).
            AddHandler it.Click, Sub(sender As Object, e As EventArgs)
                                     If it.Enabled AndAlso it.Available Then RaiseEvent Clicado(mBotoes(nro))
                                 End Sub
            mItens(nro) = it
            mBotoes(nro) = New VBLibrary.VB6Button(it)
            mBarra.Items.Add(it)
        End Sub

        Private Shared Function DesenhaIcone(simbolo As String, cor As Color) As Image
            Dim bmp As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(bmp), pincel As New SolidBrush(cor), f As New Font("Microsoft Sans Serif", 8.0!, FontStyle.Bold)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.FillEllipse(pincel, 0, 0, 15, 15)
                Dim sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                g.DrawString(simbolo, f, Brushes.White, New RectangleF(0, 0, 16, 16), sf)
            End Using
            Return bmp
        End Function

        ''' <summary>One digit per button from INCLUI to IMPRIME: 0 hidden, 1 enabled, 2 disabled; missing digits hide.</summary>
        Public Sub CR_SetBarra(ByVal sBarra As String)
            Dim s As String = If(sBarra, "")
            For nro As Integer = PrimeiroBotaoBarra To UltimoBotao
                Dim pos As Integer = nro - PrimeiroBotaoBarra
                Dim d As Integer = 0
                If pos < s.Length AndAlso Char.IsDigit(s(pos)) Then d = AscW(s(pos)) - AscW("0"c)
                mStatus(nro) = If(d = 1 OrElse d = 2, d, 0)
            Next
            AtualizaBarra()
        End Sub

        ''' <summary>Sets one button's state (crEnumTBBotaoStatus: 1 enabled, 2 disabled, 0 hidden).</summary>
        Public Sub CR_SetBotao(ByVal Botao As Integer, ByVal Status As Integer)
            If Not BotaoValido(Botao) OrElse Botao = BotaoSai Then Exit Sub
            mStatus(Botao) = If(Status = 1 OrElse Status = 2, Status, 0)
            AtualizaBarra()
        End Sub

        ''' <summary>True when the button is shown and enabled.</summary>
        Public Function CR_BotaoAtivo(ByVal Botao As Integer) As Boolean
            If Not BotaoValido(Botao) Then Return False
            Return mStatus(Botao) = 1 AndAlso (Botao <> 8 OrElse mPermiteSelecao)
        End Function

        ''' <summary>Presses a button from code: raises Clicado with that button.</summary>
        Public Sub CR_ClicaBotao(ByVal Botao As Integer)
            If Not BotaoValido(Botao) Then Exit Sub
            RaiseEvent Clicado(mBotoes(Botao))
        End Sub

        ''' <summary>Shows the buttons' captions under their icons, or the icons alone.</summary>
        Public Sub CR_MostraTitulo(ByVal Mostra As Boolean)
            mMostraTitulo = Mostra
            AtualizaBarra()
        End Sub

        ''' <summary>Selection mode: the SELECT button exists only while this is True.</summary>
        Public Property CR_PermiteSelecao As Boolean
            Get
                Return mPermiteSelecao
            End Get
            Set(value As Boolean)
                mPermiteSelecao = value
                AtualizaBarra()
            End Set
        End Property

        Private Function BotaoValido(nro As Integer) As Boolean
            Return nro >= 1 AndAlso nro <= UltimoBotao AndAlso mItens(nro) IsNot Nothing
        End Function

        Private Sub AtualizaBarra()
            If mInicializando Then Exit Sub
            mBarra.SuspendLayout()
            For nro As Integer = 1 To UltimoBotao
                Dim it As ToolStripButton = mItens(nro)
                If it Is Nothing Then Continue For
                Dim st As Integer = mStatus(nro)
                If nro = 8 AndAlso Not mPermiteSelecao Then st = 0
                it.Visible = st <> 0
                it.Enabled = st = 1
                it.DisplayStyle = If(mMostraTitulo, ToolStripItemDisplayStyle.ImageAndText, ToolStripItemDisplayStyle.Image)
            Next
            Dim algum As Boolean = False
            For nro As Integer = PrimeiroBotaoBarra To UltimoBotao
                If mItens(nro).Available Then algum = True
            Next
            mSeparador.Visible = algum
            mBarra.ResumeLayout()
        End Sub

        Private Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInicializando = True
        End Sub

        Private Sub EndInit() Implements ISupportInitialize.EndInit
            mInicializando = False
            AtualizaBarra()
        End Sub
    End Class

End Namespace
