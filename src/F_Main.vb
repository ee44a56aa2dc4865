Option Strict Off
Option Explicit On

Imports ADODB

Imports Microsoft.Win32
Imports System.Security
Module F_Main

    Public oREMObj As New oREMLib
    Public gsCommand As String


    Public Sub Main()

        ' Any failing statement below is skipped and execution carries on with the next one, so a
        ' bad argument or an out-of-range index leaves that login field unchanged.
        On Error Resume Next

        VisualBasic6_Support.EnsureVB6LibraryInitialization()

        ' This must run before any form or control is created to take effect.
        Application.EnableVisualStyles()

        CR77LibLogin.HSIS.NroModulo = ModCodigo.[REM]
        CR77LibLogin.HSIS.NroChaveModKey = 0

        'INICIALIZACAO DA VERSAO
        CR77LibLogin.HSIS.VERSAO = CStr(My.Application.Info.Version.Major) & "." & CStr(My.Application.Info.Version.Minor)

        Dim aCommand() As String

        ' This gives the array one empty element, so UBound is 0 when no separator is found and
        ' the arguments are not read.
        ReDim aCommand(0)

        ' Command() returns the arguments after the program name as one string.
        gsCommand = Interaction.Command()

        ' Backslash wins: if both separators appear, only backslash splits.
        If (InStr(gsCommand, "\") > 0) Then

            aCommand = gsCommand.Split("\"c)

        ElseIf (InStr(gsCommand, "/") > 0) Then

            aCommand = gsCommand.Split("/"c)

        End If

        If Not IsNothing(aCommand) Then

            ' For "\SRC\3\USR\2" the split yields "", "SRC", "3", "USR", "2", and element 0 is
            ' ignored. UBound > 0 only guarantees index 1, so with fewer parts the later
            ' assignments fail and are skipped.
            If UBound(aCommand) > 0 Then

                CR77LibLogin.HConexLoginAtivo.FonteDados = aCommand(1) & ""

                ' The leading "0" turns an empty part into 0, and "3" becomes "03", giving 3.
                CR77LibLogin.HConexLoginAtivo.NroEstacao = CShort("0" & aCommand(2))

                CR77LibLogin.HConexLoginAtivo.UserID = aCommand(3) & ""

                CR77LibLogin.HConexLoginAtivo.UsrNivel = CShort("0" & aCommand(4))

            End If

        End If

        'BUSCA INFORMACOES DE CONFIGURACAO PARA O SISTEMA
        'AJUSTES REALIZADOS NO PASSO 1 BUSCA CONFIG BASEADO NO ARQ INI
        If Not CR77LibConfig.CR_f77BuscaConfiguracao() Then

        ElseIf Not CR77Lib.CR_f77AbreConexao(0, False, 0, False, "", "") Then
            'EFETUA CONEXAO COM O BANCO A SER UTILIZADO

        ElseIf Not CR77LibLogin.CR_f77Login(False, False, "") Then
            'REALIZA O LOGIN DO USUARIO

        ElseIf Not CR77Lib.CR_f77VerificaLicenca(0, 0) Then
            'VERIFICA A LICENCA
        ElseIf CR77Lib.CR_f77BootUp() Then
            'INICIALIZA O SISTEMA
            Dim TesteMDI As MDILantalia
            ' Reached only if settings load, the connection opens, login and licence checks pass
            ' and boot-up returns True, in that order. The first False ends Main with no window.
            TesteMDI = MDILantalia
            TesteMDI.Show()
            ' As in VB6, the program lives while the main window is loaded: its message loop runs
            ' until the window is unloaded (QueryUnload and Unload run on its closing).
            Application.Run(TesteMDI)
        End If

    End Sub
End Module


''' <summary>
''' Shared fields hold one value for the type, not one per record, so every TD_RegMov sees the same
''' CodEmp, TpPessoa, CodFolha, Lotac and CCusto. Only the fields without Shared are per instance.
''' </summary>
Structure TD_RegMov
    Public NroMat As Integer 'Numero da matricula

    Public NroFilial As Short 'Numero da filial

    Public Compet As Integer 'Competencia de pagto

    Public DtIniVig As Object 'Data inicio vigencia

    Public DtFimVig As Object 'Data final de vigencia

    Public Rubrica As Short 'Rubrica do movimento

    Public DtLanc As Object 'Data de lan‡amento

    Public Refer As Double

    Public Valor As Double

    Public Shared CodEmp As New FixedString(3)

    Public Shared TpPessoa As New FixedString(2)

    Public Shared CodFolha As New FixedString(4)

    Public Shared Lotac As New FixedString(17)

    Public Shared CCusto As New FixedString(17)
End Structure

'Vetores de registros
Structure TD_RegPis
    ''' <summary>
    ''' Fixed text widths total 143 characters, and VlrBenef is a Double with no fixed width.
    ''' </summary>
    Public Shared TipoRegistro As New FixedString(1)
    Public Shared Fill1 As New FixedString(11)
    Public Shared Filial As New FixedString(14)
    Public Shared Fill2 As New FixedString(1)
    Public Shared PisAtivo As New FixedString(11)
    Public Shared PisSFG As New FixedString(11)
    Public Shared Fill3 As New FixedString(10)
    Public Shared Nome As New FixedString(40)
    Public Shared Fill4 As New FixedString(23)
    Public Shared Situacao As New FixedString(1)
    Public Shared TipoBenef As New FixedString(1)
    Public Shared Fill5 As New FixedString(19)

    Public VlrBenef As Double
End Structure

'***************************************************************************
' VARIAVEIS PARA MONTAGEM DO ARQUIVO PIS
'***************************************************************************

Structure LayoutR00
    ''' <summary>
    ''' Widths 2+1+14+3+280 make a 300-character record, the same length as LayoutR01 and LayoutR99,
    ''' so a width change must be offset in the filler.
    ''' </summary>
    Public Shared C001 As New FixedString(2)
    Public Shared C002 As New FixedString(1)
    Public Shared C003 As New FixedString(14)
    Public Shared C004 As New FixedString(Len("LAY"))
    Public Shared C005 As New FixedString(280)  ' + 50 (CNPJ)
End Structure

' ******************************************
'       LAYOUT REGISTRO TIPO 01
' ******************************************
Structure LayoutR01
    ''' <summary>
    ''' Widths total 300, and C031 is trailing filler that absorbs any change to the other fields.
    ''' </summary>
    Public Shared C001 As New FixedString(2)      ' Tipo de Registro='01'
    Public Shared C002 As New FixedString(11)     ' Numero de Inscricao da Empregadora
    Public Shared C003 As New FixedString(40)     ' Razao Social
    Public Shared C004 As New FixedString(40)     ' Endereco
    Public Shared C005 As New FixedString(16)     ' Historico
    Public Shared C006 As New FixedString(8)      ' CEP=FILLER
    Public Shared C007 As New FixedString(2)      ' Cod. Est. da Federacao
    Public Shared C008 As New FixedString(2)      ' Cod. Est. Class. Agencia
    Public Shared C009 As New FixedString(9)      ' Cod.Agencia Bancar.Mantenedora FILLER
    Public Shared C010 As New FixedString(40)     ' Nome da Mantenedora FILLER
    Public Shared C011 As New FixedString(11)     ' Numero de Inscricao da Mantenedora
    Public Shared C012 As New FixedString(8)      ' CEP da Mantenedora
    Public Shared C013 As New FixedString(5)      ' Numero Local Movto - Agencia Bancaria
    Public Shared C014 As New FixedString(2)      ' Cod.Est.Feder.Local do Movto
    Public Shared C015 As New FixedString(6)      ' Respons.Operadora
    Public Shared C016 As New FixedString(8)      ' Data Mvto/Geracao Final
    Public Shared C017 As New FixedString(8)      ' Data Credito PAT
    Public Shared C018 As New FixedString(1)      ' Tipo Remessa FILLER
    Public Shared C019 As New FixedString(2)      ' Qtd. de Bases de Cotizacao
    Public Shared C020 As New FixedString(8)      ' Data da Base ('YYYY.MM')
    Public Shared C021 As New FixedString(2)      ' Modalidade ('31')
    Public Shared C022 As New FixedString(10)     ' Valor do Credito
    Public Shared C023 As New FixedString(10)     ' Contrapart. Valor Empregada
    Public Shared C024 As New FixedString(10)     ' Contrapart. Valor Empregado
    Public Shared C025 As New FixedString(2)      ' Cod. Unidade Faturamento
    Public Shared C026 As New FixedString(1)      ' Tipo Logradouro da Filiada - FILLER
    Public Shared C027 As New FixedString(1)      ' Inscricao da Filial - FILLER
    Public Shared C028 As New FixedString(3)      ' Local deTrabalho - FILLER
    Public Shared C029 As New FixedString(4)      ' FILLER
    Public Shared C030 As New FixedString(1)      ' Cod Emitente Reg 01 p/ RET '2'/'1'
    Public Shared C031 As New FixedString(27)     ' FILLER
End Structure
' *********************************************
'         LAYOUT DO REGISTRO TIPO 99
' *********************************************
Structure LayoutR99
    ''' <summary>
    ''' 2+5+293 = 300 characters, matching the other record types.
    ''' </summary>
    Public Shared C001 As New FixedString(2)      ' Tipo de Registro="99"
    Public Shared C002 As New FixedString(5)      ' Qtd. de Trab.Incluidos no Movimento
    Public Shared C003 As New FixedString(293)    ' FILLER
End Structure

''' <summary>
''' As in the other layouts, the fields are Shared, so there is one copy per type and filling a
''' second record overwrites the first.
''' </summary>
Structure LayOutLoteNIT
    ''' <summary>
    ''' Widths total 513, matching the column ranges 029-541 in the field comments; keep both in
    ''' step when a width changes.
    ''' </summary>
    Public Shared C001 As New FixedString(1)      ' (029-029)TIPO INSCRICAO - 1=CPF 2=CNPJ
    Public Shared C002 As New FixedString(14)     ' (030-043)CPF/CGC
    Public Shared C003 As New FixedString(40)     ' (044-083)NOME PESSOA FISICA/EMPRESA
    Public Shared C004 As New FixedString(1)      ' (084-084)SITUACAO TRABALHO - ZERO
    Public Shared C005 As New FixedString(8)      ' (085-092)DATA AFASTAMENTO - FILLER
    Public Shared C006 As New FixedString(4)      ' (093-096)CODIGO AFASTAMENTO
    Public Shared C007 As New FixedString(1)      ' (097-097)INDICATIVO LOCALIZACAO
    Public Shared C008 As New FixedString(70)     ' (098-167)LOGRADOURO
    Public Shared C009 As New FixedString(8)      ' (168-175)CEP
    Public Shared C010 As New FixedString(70)     ' (176-245)LOCALIDADE
    Public Shared C011 As New FixedString(70)     ' (246-315)MUNICIPIO
    Public Shared C012 As New FixedString(4)      ' (316-319)UNIDADE DA FEDERACAO
    Public Shared C013 As New FixedString(11)     ' (320-330)PIS-PESSOA FISICA
    Public Shared C014 As New FixedString(7)      ' (331-337)MAT.TRAB.SIST.PESSOAL
    Public Shared C015 As New FixedString(5)      ' (338-342)MAT.TRAB.SIST.EMPRESA
    Public Shared C016 As New FixedString(2)      ' (343-344)UNIDADE DA FEDERACAO - DOC.TRAB
    Public Shared C017 As New FixedString(8)      ' (345-352)NRO.DOCUM.TRAB
    Public Shared C018 As New FixedString(8)      ' (353-360)DATA ADMISSAO - MV3
    Public Shared C019 As New FixedString(1)      ' (361-361)TIPO ADMISSAO - MV3
    Public Shared C020 As New FixedString(3)      ' (362-364)RUBRICA A COMPUTAR
    Public Shared C021 As New FixedString(40)     ' (365-404)DESCRICAO RUBR.A COMPUTAR
    Public Shared C022 As New FixedString(5)      ' (405-409)ESTABELECIMENTO NOVO ATO 04
    Public Shared C023 As New FixedString(7)      ' (410-416)CNPJ NOVO-ANO 04
    Public Shared C024 As New FixedString(40)     ' (417-456)RAZAO SOCIAL NOVA - ANO 04
    Public Shared C025 As New FixedString(6)      ' (457-462)CNAE NOVO - ANO 04
    Public Shared C026 As New FixedString(2)      ' (463-464)RISCO NOVO A/B/C - ANO 05
    Public Shared C027 As New FixedString(16)     ' (465-480)NUMERO DOCUMENTO EMP ANTER
    Public Shared C028 As New FixedString(8)      ' (481-488)DT ADMIS EMP ANTER-EFEITO JUROS
    Public Shared C029 As New FixedString(35)     ' (489-523)NOME DO SINDICATO REPRESENTANTE
    Public Shared C030 As New FixedString(9)      ' (524-532)REGISTRO SINDICATO
    Public Shared C031 As New FixedString(9)      ' (533-541)FILLER - NAO CONFORTO
End Structure
