' Builds the type-10 record of a GRRF export as fixed-width fields, taking identity and address
' data either from the head company or from a branch, and passing every free-text value through
' fElimMaiEsp. That function reduces text to uppercase unaccented letters, digits and single
' spaces. Errors go to a shared handler that can retry, skip or abandon.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = VBLibrary.VB6Methods
Imports VBLibrary

Partial Friend Class f77Grrf
    Inherits VB6Form

#Region "Fields"

#End Region

#Region "Methods"
    Function fElimMaiEsp(ByVal ptexto As String) As String

        Dim contador As Short
        Dim ascii As String
        Dim psAscii As String
        Dim pstexto As String

        pstexto = ""
        ascii = ""
        psAscii = ""
        contador = 1
        ' Walks the trimmed input one character at a time. Mid returns "" past the end, which ends
        ' the loop.
        Do Until Mid(Trim(ptexto), contador, 1) = ""
            ' Uppercasing first lets lowercase accented letters match the uppercase cases below.
            ascii = UCase(Mid(Trim(ptexto), contador, 1))
            psAscii = UCase(Mid(Trim(ptexto), contador, 1))

            Select Case ascii
                Case "Á", "À", "Ä", "Ã", "Â"
                    pstexto = pstexto & "A"
                    psAscii = "A"
                Case "Ç"
                    pstexto = pstexto & "C"
                    psAscii = "C"
                Case "É", "Ë", "È", "Ê"
                    pstexto = pstexto & "E"
                    psAscii = "E"
                Case "Í", "Ï", "Ì", "Î"
                    pstexto = pstexto & "I"
                    psAscii = "I"
                Case "Ñ"
                    pstexto = pstexto & "N"
                    psAscii = "N"
                Case "Ó", "Ö", "Ò", "Ô", "Õ"
                    pstexto = pstexto & "O"
                    psAscii = "O"
                Case "Ú", "Ü", "Ù", "Û"
                    pstexto = pstexto & "U"
                    psAscii = "U"
                Case Else
                    ' Codes 65–90 are A–Z and 48–57 are digits. Any other character becomes one
                    ' separator space. Example: " São  Paulo-SP " gives "SAO PAULO SP".
                    If Asc(psAscii) >= 65 And Asc(psAscii) <= 90 Then
                        pstexto = pstexto & ascii
                    ElseIf Asc(psAscii) >= 48 And Asc(psAscii) <= 57 Then
                        pstexto = pstexto & ascii
                    ElseIf Asc(psAscii) = 32 Then ' código para espaço
                        ' Collapses runs of spaces into one.
                        If VB.Right(pstexto, 1) <> " " Then
                            pstexto = pstexto & ascii
                        End If
                    ElseIf VB.Right(pstexto, 1) <> " " Then
                        pstexto = pstexto & " "
                    End If
            End Select
            contador = contador + 1
        Loop
        fElimMaiEsp = pstexto

    End Function


    ''' <summary>
    ''' Returns 0 on success, because the Short default is never overwritten, and -1 when the error
    ''' handler does not resume.
    ''' </summary>
    Private Function fGeraReg10I() As Short

        Dim vNomeEmpresa As String

        On Error GoTo TrataErro

        vNomeEmpresa = ""

        With New TD_Grrf10
            ' Every field is first set to its blank width. The widths sum to 360 characters,
            ' ending in "*".
            .grr10TpReg.Value = "10"
            .grr10TpInscr.Value = Space(1)
            .grr10NrInscr.Value = Space(14)
            .grr10Fill1.Value = Space(36)
            .grr10NoEmp.Value = Space(40)
            .grr10Lograd.Value = Space(50)
            .grr10Bairro.Value = Space(20)
            .grr10CdCep.Value = Space(8)
            .grr10Cidade.Value = Space(20)
            .grr10UF.Value = Space(2)
            .grr10Telef.Value = Space(12)
            .grr10AtvEc.Value = Space(7)
            .grr10Simples.Value = Space(1)
            .grr10FPAS.Value = Space(3)
            .grr10Fill2.Value = Space(143)
            .grr10FinalLin.Value = "*"

            .grr10TpReg.Value = "10"

            ' With option 0 the head company's data is used. When chkGlobal is checked, the name
            ' is looked up by the company code in dsetgro instead of being taken from HSIS.
            If opTpProc(0).Value Then '--Matriz da empresa
                .grr10TpInscr.Value = tipo_inscr
                If chkGlobal.Value = 0 Then
                    .grr10NoEmp.Value = fElimMaiEsp(HSIS.NomeEmpresa)
                Else
                    vNomeEmpresa = oModObj.CR_fBuscaEmpNome(dsetgro.Fields("grtCodEmpresa").Value)
                    .grr10NoEmp.Value = fElimMaiEsp(vNomeEmpresa)
                End If
            Else '--Demais filiais
                .grr10TpInscr.Value = tipoFilial
                .grr10NoEmp.Value = fElimMaiEsp(NomeFilial)
            End If
            ' Left-pads with zeros to 14 digits, so "12345" becomes "00000000012345". A longer
            ' value keeps only its rightmost 14 characters.
            .grr10NrInscr.Value = VB.Right("00000000000000" & inscr_empr, 14)
            .grr10Fill1.Value = VB6.String6(36, "0")
            ' Empty parts leave double spaces, which fElimMaiEsp collapses. Trim drops any space
            ' left at the end.
            .grr10Lograd.Value = fElimMaiEsp(rua & " " & numero & " " & complem)
            .grr10Bairro.Value = fElimMaiEsp(bairro)
            .grr10CdCep.Value = cep
            .grr10Cidade.Value = fElimMaiEsp(cidade)
            .grr10UF.Value = estado
            .grr10Telef.Value = telefone
            ' Right-aligns the code in 7 characters, so "4711" becomes "   4711".
            .grr10AtvEc.Value = VB.Right("       " & cod_ativ, 7)
            .grr10Simples.Value = simples
            .grr10FPAS.Value = dsetgro.Fields("grpCodFPAS").Value
            .grr10Fill2.Value = Space(143)
            .grr10FinalLin.Value = "*"
        End With

        Exit Function

TrataErro:
        ' Retry re-runs the failing line and Ignore continues with the next one. Any other answer
        ' falls through to -1.
        Select Case oErr.CR_TrataErros(Err.Number, ErrorToString(), 0, "Geração grrf - Reg 10I")
            Case vbRetry
                Resume
            Case vbIgnore
                Resume Next
        End Select

        fGeraReg10I = -1

    End Function

#End Region

End Class
