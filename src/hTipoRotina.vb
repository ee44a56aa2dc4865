''' <summary>
''' Numbers each routine kind explicitly from 1 to 24, so a default zero value matches no member.
''' Because the values are fixed, they don't depend on declaration order, and the enum's underlying
''' type is Integer by default.
''' </summary>
Public Enum hTipoRotina
    h1DadosPessoaisDefFisico = 1
    h2DadosPessoaisEndereco = 2
    h3DadosPessoaisFoto = 3
    h4CurCurso = 4
    h5CurEscolaridade = 5
    h6CurExperiencia = 6
    h7CurHistProfissional = 7
    h8CurDivPalestras = 8
    h9CurOutrasExper = 9
    h10CurIdiomas = 10
    h11ProgFerias = 11
    h12ReqPessoal = 12
    h13SolicMov = 13
    h14SolicResc = 14
    h15SolicVaga = 15
    h16SolicAltSal = 16
    h17SolicAltHor = 17
    h18SolicADCMetas = 18
    h19SolicAdto13 = 19
    h20SolicDepend = 20
    h21SolicBenef = 21
    h22SolicTrein = 22
    h23DadosPessoaisEstCivil = 23
    h24AltMarcacoesPontoEquipe = 24
End Enum
