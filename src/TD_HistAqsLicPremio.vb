''' <summary>
''' Has no Antecip field, and its two dates are untyped, hence Object.
''' </summary>
Structure TD_HistAqsLicPremio
    Dim dtIniAqs
    Dim dtFimAqs
    Dim DirMax As Single
    Dim Saldo As Single
End Structure
