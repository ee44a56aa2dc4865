''' <summary>
''' QHMes, QHSem, QHDia and DiasVT are Single and allow fractions; TpJornada and DiasVR are Short.
''' </summary>
Structure TD_CargaHoraria
    Dim QHMes As Single
    Dim QHSem As Single
    Dim QHDia As Single
    Dim TpJornada As Short
    Dim DiasVT As Single
    Dim DiasVR As Short
End Structure
