Module CRLibMatric

    ''' <summary>
    ''' One TD_SelMatric shared by the whole program. All callers see the same value.
    ''' </summary>
    Public MATRIC As TD_SelMatric

End Module
