' Stand-in for the maker's CRObsoletas: older helpers the code still calls - the company
' parameter 500 text, a company list box filled with the companies the user may see (EMPRESA, and
' for a user below level 0 only those of his profiles: SIS_USUARIO_PERFIL, SIS_PERFIL_EMPRESA),
' clearing a flex grid, choosing a branch or person type in a combo, and the sunken outline drawn
' around a grid.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.CRObsoletas

    Public Module CRObsoletasGlobais

        ''' <summary>Company parameter 500 (read by MDILantalia through oFAD.CR_fGetParametrosSistema).</summary>
        Public P_sParEmp500 As String = ""

        ''' <summary>
        ''' Fills pLista with "code - name" of the companies user pUsuario (level pNivel) may see,
        ''' in code order, and selects company pCodEmpresa.
        ''' </summary>
        Public Sub CR_sCarregaEmpresasLstBox(ByVal pLista As Object, ByVal pUsuario As String, ByVal pNivel As Integer, ByVal pCodEmpresa As String)
            Dim rs As ADODB.Recordset
            If pNivel = 0 Then
                rs = CR77Lib.CR_fConsultaParam("SELECT empCodEmpresa, empRazaoSocial FROM EMPRESA ORDER BY empCodEmpresa")
            Else
                rs = CR77Lib.CR_fConsultaParam("SELECT DISTINCT E.empCodEmpresa, E.empRazaoSocial FROM (EMPRESA E INNER JOIN SIS_PERFIL_EMPRESA PE ON PE.CodEmpresa = E.empCodEmpresa) INNER JOIN SIS_USUARIO_PERFIL UP ON UP.CodPerfil = PE.CodPerfil WHERE UP.CodUsuario = ? ORDER BY E.empCodEmpresa", UCase(Trim(pUsuario & "")))
            End If
            pLista.Clear()
            Do While Not rs.EOF
                Dim sCod As String = CR77Lib.CR_fTexto(rs.Fields("empCodEmpresa").Value).Trim()
                pLista.AddItem(sCod & " - " & CR77Lib.CR_fTexto(rs.Fields("empRazaoSocial").Value).Trim())
                If sCod = Trim(pCodEmpresa & "") Then pLista.Selected(pLista.NewIndex) = True
                rs.MoveNext()
            Loop
            rs.Close()
        End Sub

        ''' <summary>Leaves a flex grid with its fixed rows and one empty row.</summary>
        Public Sub CR_sLimpaGrid(ByVal pGrid As Object)
            Dim iFixas As Integer = CInt(pGrid.FixedRows)
            pGrid.Rows = iFixas + 1
            For c As Integer = 0 To CInt(pGrid.Cols) - 1
                pGrid.TextMatrix(iFixas, c) = ""
            Next
        End Sub

        ''' <summary>Selects in pCombo the branch whose ItemData is pFilial (none when it is not listed).</summary>
        Public Sub CR_sSetCbFilial(ByVal pFilial As Short, ByVal pCombo As Object)
            For i As Integer = 0 To CInt(pCombo.ListCount) - 1
                If CInt(pCombo.ItemData(i)) = pFilial Then
                    pCombo.ListIndex = i
                    Exit Sub
                End If
            Next
            pCombo.ListIndex = -1
        End Sub

        ''' <summary>Index in pCombo of the "code-name" item of person type pTipo; -1 when it is not listed.</summary>
        Public Function CR_fSetTipoPess(ByVal pTipo As String, ByVal pCombo As Object) As Integer
            Dim sTipo As String = Trim(pTipo & "")
            For i As Integer = 0 To CInt(pCombo.ListCount) - 1
                Dim sItem As String = CStr(pCombo.List(i))
                Dim p As Integer = InStr(sItem, "-")
                Dim sCod As String = Trim(If(p > 0, Left(sItem, p - 1), sItem))
                If String.Equals(sCod, sTipo, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>Draws a sunken outline around pGrid on pForm.</summary>
        Public Sub CR_sOutline(ByVal pGrid As Object, ByVal pForm As Form)
            Dim ctl As Control = TryCast(pGrid, Control)
            If ctl Is Nothing OrElse pForm Is Nothing OrElse Not ctl.Visible Then Exit Sub
            Dim r As Rectangle = pForm.RectangleToClient(ctl.RectangleToScreen(ctl.ClientRectangle))
            r.Inflate(2, 2)
            Using g As Graphics = pForm.CreateGraphics()
                ControlPaint.DrawBorder3D(g, r, Border3DStyle.Sunken)
            End Using
        End Sub

    End Module

End Namespace
