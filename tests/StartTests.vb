Imports SellaTix.mdlAllgemein
Imports SellaTix.mdlFBDatenbank

Public Class StartTests

    <Fact>
    Public Sub Erster_Start_legt_Hauptdatenbank_und_Lieferantenvorlage_an()
        Datenbank_Bereit()
        Assert.True(IO.File.Exists(CommonAppDataFolder & "\Datenbank\SellaTix.FDB"))
        Assert.True(IO.File.Exists(CommonAppDataFolder & "\DATENBANK\BLANKOLIEFERANT.FDB"))
        Assert.True(FBExistsTable("LIEFERANTEN"))
        Assert.True(FBExistsTable("APPPARAMETER"))
    End Sub

End Class
