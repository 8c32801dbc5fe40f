Public Class ModNombreTests

    <Fact>
    Public Sub MontantEnLettres()
        Assert.Equal("mille deux cent cinquante-cinq euros et sept centimes ", ModNombre_Lettre.NombreToLettre(1255.07D, "euro", "centime"))
        Assert.Equal("un euro", ModNombre_Lettre.NombreToLettre(1D, "euro", "centime"))
    End Sub

End Class
