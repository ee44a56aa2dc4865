''' <summary>
''' Each note describes the field above it, not below. C001, C007, C011 and C017 have none.
''' </summary>
Structure TD_ImpComerProd
    Dim C001 As String

    Dim C002 As String
    'codigo seção
    Dim C003 As String
    'descrição seção
    Dim C004 As String
    'codigo departamento
    Dim C005 As String
    'descrição departamento
    Dim C006 As String
    'complemento
    Dim C007 As String
    Dim C008 As String
    'codigo categoria
    Dim C009 As String
    'descrição categoria
    Dim C010 As String
    'complemento
    Dim C011 As String
    Dim C012 As String
    'codigo secao
    Dim C013 As String
    'descrição secao
    Dim C014 As String
    'codigo área
    Dim C015 As String
    'descrição área
    Dim C016 As String
    'complemento
    Dim C017 As String
    Dim C018 As String
    'codigo regional
    Dim C019 As String
    'descrição regional
End Structure
