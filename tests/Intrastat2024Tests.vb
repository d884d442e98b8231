Imports Intrastat2024

Public Class Intrastat2024Tests
    <Fact>
    Sub GestioneERRORERisposteSiEServerDatiNonInLinea()
        ' These are the same checks run against the Intrastat2024 GestioneERRORE: Yes returns Y,
        ' and HResult -2147467259 returns N after a single network-or-disk notice.
        Assert.Equal("Y", Rispondendo(DialogResult.Yes, Function() GestioneERRORE(5, "Prova", "Test")))
        Assert.Equal("N", Rispondendo(DialogResult.OK, Function() GestioneERRORE(-2147467259, "Rete", "Test")))
        Assert.Equal({"Errore di rete o disco"}, Titoli)
    End Sub
End Class
