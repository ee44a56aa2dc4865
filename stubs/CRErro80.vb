' Stand-in for the maker's error manager CRErro80 (class CRGerenciadorDeErros, the type of
' CR77Lib.oErr, and its enums). The maker's message table is not available: a numbered message is
' shown as its number with the title the caller gives, an error with its number and the text the
' caller passes, through VBLibrary's MsgBox6, and the user's answer is returned. CR_TrataErros
' also answers, for a message without buttons, which kind of error it was (a read past the end of
' a recordset, a timeout), which the callers test to resume. Mode smtSilenciosa of CR_ExibeErros
' shows the error in a small window that does not wait, closed by CR_HideStaticMsg.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.CRErro80

    Public Enum crEnumTypeOfMessage
        crError = 16
    End Enum

    Public Enum enumCRNivelErro
        CRErro16 = 16
    End Enum

    Public Class CRGerenciadorDeErros

        Private mJanelaEstatica As Form
        Private mTextoEstatico As String = ""

        ''' <summary>Shows message number pNumero with the caller's style and title; returns the answer.</summary>
        Public Function CR_Msg(ByVal pNumero As Integer, ByVal pEstilo As Integer, ByVal pTitulo As String) As Short
            Return CShort(CR77Lib.CR_fMsgBoxCR("Mensagem nº " & pNumero & ".", pEstilo, pTitulo))
        End Function

        ''' <summary>
        ''' Shows an error: its code and the text given (or, with no text, the message number),
        ''' titled with where it happened. pTipo = smtSilenciosa shows it without waiting and
        ''' returns 0; otherwise the user's answer is returned.
        ''' </summary>
        Public Function CR_ExibeErros(ByVal pCodigo As Integer, ByVal pTexto As String, ByVal pEstilo As Integer, ByVal pOnde As String, Optional ByVal pTipo As Integer = 0) As Short
            Dim sTexto As String = fMontaTexto(pCodigo, pTexto)
            System.Diagnostics.Trace.WriteLine("CR_ExibeErros [" & pOnde & "] " & sTexto)
            If pTipo = Global.Lantalia.o76Constantes.smtSilenciosa Then
                sMostraEstatica(sTexto, pOnde)
                Return 0
            End If
            Return CShort(CR77Lib.CR_fMsgBoxCR(sTexto, pEstilo, pOnde))
        End Function

        ''' <summary>
        ''' Shows a run-time error (number, text, style, where) and returns the user's answer. When
        ''' the style offers no choice, the answer is the kind of error: crErroRecordsetEOF for a
        ''' read with no current row, crErroTimeOut for a timeout; otherwise the OK answer.
        ''' </summary>
        Public Function CR_TrataErros(ByVal pCodigo As Integer, ByVal pTexto As String, ByVal pEstilo As Integer, ByVal pOnde As String) As Short
            Dim sTexto As String = fMontaTexto(pCodigo, pTexto)
            System.Diagnostics.Trace.WriteLine("CR_TrataErros [" & pOnde & "] " & sTexto)
            Dim iResp As Integer = CR77Lib.CR_fMsgBoxCR(sTexto, pEstilo, pOnde)
            If (CR77Lib.CR_fEstiloMsg(pEstilo) And 7) = 0 Then
                If pCodigo = CR77Lib.crEnumErro.crErroRecordsetEOF Then Return CShort(CR77Lib.crEnumErro.crErroRecordsetEOF)
                ' -2147217871 is ADO's "timeout expired" (0x80040E31).
                If pCodigo = CR77Lib.crEnumErro.crErroTimeOut OrElse pCodigo = -2147217871 Then Return CShort(CR77Lib.crEnumErro.crErroTimeOut)
            End If
            Return CShort(iResp)
        End Function

        ''' <summary>Closes the window of a silent message (with a text, only if it shows that text).</summary>
        Public Sub CR_HideStaticMsg(ByVal pTexto As String)
            If mJanelaEstatica Is Nothing OrElse mJanelaEstatica.IsDisposed Then
                mJanelaEstatica = Nothing
                Exit Sub
            End If
            If pTexto <> "" AndAlso mTextoEstatico.IndexOf(pTexto, StringComparison.OrdinalIgnoreCase) < 0 Then Exit Sub
            mJanelaEstatica.Close()
            mJanelaEstatica.Dispose()
            mJanelaEstatica = Nothing
            mTextoEstatico = ""
        End Sub

        Private Shared Function fMontaTexto(ByVal pCodigo As Integer, ByVal pTexto As String) As String
            If Trim(pTexto & "") = "" Then
                Return "Mensagem nº " & pCodigo & "."
            End If
            Return "Erro nº " & pCodigo & ":" & vbNewLine & pTexto
        End Function

        Private Sub sMostraEstatica(ByVal pTexto As String, ByVal pTitulo As String)
            If mJanelaEstatica Is Nothing OrElse mJanelaEstatica.IsDisposed Then
                mJanelaEstatica = New Form With {
                    .FormBorderStyle = FormBorderStyle.FixedToolWindow,
                    .StartPosition = FormStartPosition.CenterScreen,
                    .ShowInTaskbar = False,
                    .TopMost = True,
                    .Size = New Size(420, 140)
                }
                mJanelaEstatica.Controls.Add(New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Name = "lblTexto"})
            End If
            mTextoEstatico = pTexto
            mJanelaEstatica.Text = pTitulo
            mJanelaEstatica.Controls("lblTexto").Text = pTexto
            mJanelaEstatica.Show()
            mJanelaEstatica.Refresh()
        End Sub

    End Class

End Namespace
