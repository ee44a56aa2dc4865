' Stand-in for the maker's SQL dialect translator CRSql80 (class CRSql, the type of CR77Lib.oSQL).
' CR_Traduz turns the program's neutral SQL text into SQL for the database class in
' CR77LibLogin.HSIS.BDClasse: $[text] is a string literal, %n an integer, #n a decimal (a
' pt-BR comma is read as the decimal point), @date a date literal (written by
' CR77Lib.oLib.CR_FormatData), and a column followed by @ or NULL is the outer-join marker of a
' LEFT JOIN condition, which the ANSI join already expresses, so the marker is dropped.
' Quoted literals '...' are copied untouched. The result is in CR_SQLGerado; on a malformed
' marker CR_Traduz returns False, CR_MsgErro says why and CR_SQLGerado keeps the text given.
Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.CRSql80

    Public Class CRSql

        Private mSQLGerado As String = ""
        Private mMsgErro As String = ""

        ' Words after which NULL is a value or part of IS [NOT] NULL, never an outer-join mark.
        Private Shared ReadOnly mPalavrasChave As String() = {"IS", "NOT", "AND", "OR", "SET", "VALUES", "SELECT", "THEN", "ELSE", "WHEN", "CASE", "BY", "AS", "IN", "LIKE", "ON", "WHERE", "DEFAULT", "DISTINCT", "NULL", "FROM", "JOIN", "HAVING", "RETURN", "TO", "WITH"}

        Private Shared ReadOnly mReData As New Regex("\G\s*(\d{1,2}/\d{1,2}/\d{2,4}(\s+\d{1,2}:\d{2}(:\d{2})?)?|\d{4}-\d{1,2}-\d{1,2}([ T]\d{1,2}:\d{2}(:\d{2})?)?)", RegexOptions.Compiled)
        Private Shared ReadOnly mReNumero As New Regex("\G\s*([-+]?\d+)(?:([.,])(\d+))?([eE][-+]?\d+)?", RegexOptions.Compiled)
        Private Shared ReadOnly mReInteiro As New Regex("\G\s*([-+]?\d+)", RegexOptions.Compiled)

        ''' <summary>The SQL text written by the last CR_Traduz (the text given, when it failed).</summary>
        Public ReadOnly Property CR_SQLGerado() As String
            Get
                Return mSQLGerado
            End Get
        End Property

        ''' <summary>Why the last CR_Traduz failed; empty after a success.</summary>
        Public ReadOnly Property CR_MsgErro() As String
            Get
                Return mMsgErro
            End Get
        End Property

        ''' <summary>
        ''' Translates pSQL. Callers pass False or True as the second argument; their texts do not
        ''' show what the flag changed, and both are translated alike.
        ''' </summary>
        Public Function CR_Traduz(ByVal pSQL As String, Optional ByVal pFlag As Boolean = False) As Boolean
            Dim sFonte As String = If(pSQL, "")
            Dim sb As New StringBuilder(sFonte.Length + 32)
            Dim i As Integer = 0
            Dim n As Integer = sFonte.Length
            Dim sUltimaPalavra As String = ""   ' last word copied, upper case; "" after a symbol
            Dim iClasse As Integer = CInt(CR77LibLogin.HSIS.BDClasse)

            mMsgErro = ""
            Try
                Do While i < n
                    Dim c As Char = sFonte(i)
                    Select Case c
                        Case "'"c
                            Dim j As Integer = i + 1
                            Do
                                If j >= n Then Return fFalha("Literal iniciado na posição " & (i + 1) & " não foi fechado.", sFonte)
                                If sFonte(j) = "'"c Then
                                    If j + 1 < n AndAlso sFonte(j + 1) = "'"c Then
                                        j += 2
                                        Continue Do
                                    End If
                                    Exit Do
                                End If
                                j += 1
                            Loop
                            sb.Append(sFonte, i, j - i + 1)
                            i = j + 1
                            sUltimaPalavra = ""

                        Case "$"c
                            If i + 1 < n AndAlso sFonte(i + 1) = "["c Then
                                Dim iFim As Integer = sFonte.IndexOf("]"c, i + 2)
                                If iFim < 0 Then Return fFalha("Marcador $[ na posição " & (i + 1) & " sem o ] que o fecha.", sFonte)
                                Dim sTexto As String = sFonte.Substring(i + 2, iFim - i - 2)
                                sb.Append("'").Append(sTexto.Replace("'", "''")).Append("'")
                                i = iFim + 1
                            Else
                                sb.Append(c)
                                i += 1
                            End If
                            sUltimaPalavra = ""

                        Case "%"c
                            Dim m As Match = mReInteiro.Match(sFonte, i + 1)
                            If m.Success Then
                                sb.Append(fSemSinalMais(m.Groups(1).Value))
                                i += 1 + m.Length
                            ElseIf fValorAusente(sFonte, i + 1) Then
                                sb.Append("NULL")
                                i += 1
                            Else
                                Return fFalha("Marcador % na posição " & (i + 1) & " não é seguido de um número inteiro.", sFonte)
                            End If
                            sUltimaPalavra = ""

                        Case "#"c
                            Dim m As Match = mReNumero.Match(sFonte, i + 1)
                            If m.Success Then
                                Dim sNum As String = fSemSinalMais(m.Groups(1).Value)
                                If m.Groups(3).Success Then sNum &= "." & m.Groups(3).Value
                                If m.Groups(4).Success Then sNum &= m.Groups(4).Value
                                sb.Append(sNum)
                                i += 1 + m.Length
                            ElseIf fValorAusente(sFonte, i + 1) Then
                                sb.Append("NULL")
                                i += 1
                            Else
                                Return fFalha("Marcador # na posição " & (i + 1) & " não é seguido de um número.", sFonte)
                            End If
                            sUltimaPalavra = ""

                        Case "@"c
                            If i > 0 AndAlso (Char.IsLetterOrDigit(sFonte(i - 1)) OrElse sFonte(i - 1) = "_"c OrElse sFonte(i - 1) = "]"c) Then
                                ' col@ : outer-join side of a LEFT JOIN condition.
                                i += 1
                            Else
                                Dim k As Integer = i + 1
                                Do While k < n AndAlso sFonte(k) = " "c
                                    k += 1
                                Loop
                                If k < n AndAlso sFonte(k) = "'"c Then
                                    ' A literal already written (by CR_FormatData): read its date back.
                                    Dim iFim As Integer = sFonte.IndexOf("'"c, k + 1)
                                    If iFim < 0 Then Return fFalha("Literal de data após @ na posição " & (i + 1) & " não foi fechado.", sFonte)
                                    sb.Append(CR77Lib.oLib.CR_FormatData(sFonte.Substring(k + 1, iFim - k - 1), iClasse))
                                    i = iFim + 1
                                Else
                                    Dim m As Match = mReData.Match(sFonte, i + 1)
                                    If m.Success AndAlso CR77Lib.oLib.CR_fIsDate(m.Groups(1).Value) Then
                                        sb.Append(CR77Lib.oLib.CR_FormatData(m.Groups(1).Value, iClasse))
                                        i += 1 + m.Length
                                    ElseIf fValorAusente(sFonte, i + 1) Then
                                        sb.Append("NULL")
                                        i += 1
                                    Else
                                        Return fFalha("Marcador @ na posição " & (i + 1) & " não é seguido de uma data válida.", sFonte)
                                    End If
                                End If
                            End If
                            sUltimaPalavra = ""

                        Case Else
                            If Char.IsLetter(c) OrElse c = "_"c Then
                                Dim j As Integer = i
                                Do While j < n AndAlso (Char.IsLetterOrDigit(sFonte(j)) OrElse sFonte(j) = "_"c OrElse sFonte(j) = "."c)
                                    j += 1
                                Loop
                                Dim sPalavra As String = sFonte.Substring(i, j - i)
                                If String.Equals(sPalavra, "NULL", StringComparison.OrdinalIgnoreCase) AndAlso fMarcaJuncao(sUltimaPalavra, sFonte, j) Then
                                    ' "col NULL" : outer-join side of a LEFT JOIN condition.
                                    sUltimaPalavra = ""
                                Else
                                    sb.Append(sPalavra)
                                    sUltimaPalavra = sPalavra.ToUpperInvariant()
                                End If
                                i = j
                            Else
                                sb.Append(c)
                                If Not Char.IsWhiteSpace(c) Then sUltimaPalavra = ""
                                i += 1
                            End If
                    End Select
                Loop
            Catch ex As Exception
                Return fFalha(ex.Message, sFonte)
            End Try

            mSQLGerado = sb.ToString()
            Return True
        End Function

        Private Function fFalha(ByVal pMsg As String, ByVal pSQL As String) As Boolean
            mMsgErro = "CR_Traduz: " & pMsg
            mSQLGerado = pSQL
            Return False
        End Function

        Private Shared Function fSemSinalMais(ByVal s As String) As String
            Return If(s.StartsWith("+"), s.Substring(1), s)
        End Function

        ' A marker with nothing after it (end, comma or closing parenthesis) stands for a value
        ' the caller left empty.
        Private Shared Function fValorAusente(ByVal s As String, ByVal pPos As Integer) As Boolean
            Dim k As Integer = pPos
            Do While k < s.Length AndAlso s(k) = " "c
                k += 1
            Loop
            Return k >= s.Length OrElse s(k) = ","c OrElse s(k) = ")"c
        End Function

        ' NULL right after a column name and before "=", AND, OR, ")" or the end is the
        ' outer-join mark; after a keyword or a symbol it is the NULL value.
        Private Shared Function fMarcaJuncao(ByVal pAnterior As String, ByVal s As String, ByVal pPos As Integer) As Boolean
            If pAnterior = "" OrElse Array.IndexOf(mPalavrasChave, pAnterior) >= 0 Then Return False
            Dim k As Integer = pPos
            Do While k < s.Length AndAlso Char.IsWhiteSpace(s(k))
                k += 1
            Loop
            If k >= s.Length Then Return True
            If s(k) = "="c OrElse s(k) = ")"c Then Return True
            Dim sResto As String = s.Substring(k).ToUpperInvariant()
            Return Regex.IsMatch(sResto, "^(AND|OR)\b")
        End Function

    End Class

    ''' <summary>f77GeralRescisao's Form_Load reads CRSql80.FMDI.Icon: the same main window as CR77LibView.FMDI.</summary>
    Public Module CRSql80Globais
        Public ReadOnly Property FMDI() As Object
            Get
                Return CR77LibView.FMDI
            End Get
        End Property
    End Module

End Namespace
