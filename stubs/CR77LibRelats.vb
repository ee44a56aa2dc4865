' Stand-in for the maker's report helper library CR77LibRelats: it sets the title and the size of
' the preview window of a report manager (CRRelMgr80.CRGerenciadorRelatorios, itself a stand-in
' that shows the report request as text).
Option Strict Off
Option Explicit On

Namespace Global.CR77LibRelats

    Public Module modCR77LibRelats

        ''' <summary>
        ''' The preview of pRelatorio gets the title pTitulo and covers the client area of the
        ''' program's MDI window (the screen's working area when there is none).
        ''' </summary>
        Public Sub CR_s77SetRPreviewDim(ByVal pRelatorio As CRRelMgr80.CRGerenciadorRelatorios, ByVal pTitulo As String)
            If pRelatorio Is Nothing Then Return
            pRelatorio.TituloJanela = If(pTitulo, "")

            Dim area As System.Drawing.Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
            For Each frm As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms
                If frm.IsMdiContainer AndAlso frm.Visible AndAlso frm.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
                    area = frm.RectangleToScreen(frm.ClientRectangle)
                    Exit For
                End If
            Next
            pRelatorio.DimensaoJanela = area
        End Sub

    End Module

End Namespace
