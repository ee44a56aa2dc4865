Module CRLibMatric

    ''' <summary>
    ''' One TD_SelMatric shared by the whole program. All callers see the same value.
    ''' </summary>
    Public MATRIC As TD_SelMatric

    ''' <summary>
    ''' Starts a registration selector with the settings in MATRIC (register kind, person kind,
    ''' last situation, candidates, list button, frame title) and the session's company. False
    ''' when it cannot work (no open connection); the forms then close.
    ''' </summary>
    Public Function CR_fStartMATRIC(ByVal oMatr As CRSelMat80.CRMATR) As Boolean
        If oMatr Is Nothing Then Return False
        Return oMatr.CR_Inicia(MATRIC)
    End Function

End Module
