''' <summary>
''' Checks French spelling of amounts by ModNombre_Lettre.NombreToLettre, with currency and subunit
''' names, plurals and hyphens, and the integer ModNombre.FaireEntier gives for a lone minus sign.
''' </summary>
Public Class ModNombreTests

    <Fact>
    Public Sub MontantEnLettres()
        ' Spelt-out centimes leave a trailing space; whole amounts such as 1 and 81 end without
        ' one.
        Assert.Equal("mille deux cent cinquante-cinq euros et sept centimes ", ModNombre_Lettre.NombreToLettre(1255.07D, "euro", "centime"))
        Assert.Equal("un euro", ModNombre_Lettre.NombreToLettre(1D, "euro", "centime"))
        Assert.Equal("un euro et cinquante centimes ", ModNombre_Lettre.NombreToLettre(1.5D, "euro", "centime"))
        Assert.Equal("quatre-vingt-un euros", ModNombre_Lettre.NombreToLettre(81D, "euro", "centime"))
        Assert.Equal("deux cent mille euros", ModNombre_Lettre.NombreToLettre(200000D, "euro", "centime"))
    End Sub

    ' Un signe moins seul passe IsNombre sans être un nombre : l'entier vaut 0.
    <Fact>
    Public Sub EntierDUnTexteQuiNEstPasUnNombre()
        Assert.Equal(0, ModNombre.FaireEntier("-"))
    End Sub

End Class
