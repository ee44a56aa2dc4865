''' <summary>
''' Contract for a string cipher: Cifrar and Decifrar each have a one-argument form and a form that
''' also takes a chave string.
''' </summary>
Interface ISimple3Des
    Function Cifrar(ByVal plaintext As String) As String
    Function Decifrar(ByVal encryptedtext As String) As String

    Function Cifrar(ByVal texto As String, ByVal chave As String) As String
    Function Decifrar(ByVal texto As String, ByVal chave As String) As String
End Interface
