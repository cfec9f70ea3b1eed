Imports SellaTix.mdlFBDatenbank

Public Class ERPTests

    <Fact>
    Public Sub Anmeldung_oeffnet_die_ERP_Tabellen()
        Datenbank_Bereit()
        Assert.True(mdlBPNext.BPInitialisieren("Admin", "", "DEMO", "Demo GmbH", "NEXT"))
        Assert.True(mdlSellaTix.BPTabellen_Initialisieren())
        Assert.Equal("büro+ NEXT 25.1.7120", mdlBPNext.BPProgrammversion)
        Assert.Contains("artikel", mdlBPNext.BPTabelleInitialisiert_Lower)
        ' Enabled pictures and prices are read from the article table.
        Assert.Equal({3, 3}, {mdlBPNext.BPAnzahl_freigeschalteter_Artikelbilder, mdlBPNext.BPAnzahl_freigeschalteter_Preise})
    End Sub

    <Fact>
    Public Sub Falsches_Kennwort_wird_gemeldet_und_gibt_False()
        Datenbank_Bereit()
        Meldungen.Clear()
        Assert.False(mdlBPNext.BPInitialisieren("Admin", "falsch", "DEMO", "Demo GmbH", "NEXT"))
        Assert.Null(mdlBPNext.BPapp)
        Assert.True(Gemeldet("Die Anmeldung am büro+ ist fehlgeschlagen"))
    End Sub

    <Fact>
    Public Sub BPFelder_Pruefung_meldet_eine_geaenderte_Feldliste()
        Angemeldet()
        FBExecuteSQLNonQuery("Delete from BPFELDER")
        ' An empty BPFELDER is read in now and counts as matching.
        Assert.Equal("", BPFelder_Plausibelprüfung())
        Assert.Equal("", BPFelder_Plausibelprüfung())
        FBExecuteSQLNonQuery("Update BPFELDER set FELDLAENGE = 99 where FELDNAME = 'ARTNR'")
        Assert.Contains("ARTNR", BPFelder_Plausibelprüfung())
        BPFelder_TabelleAnlegen()
    End Sub

End Class
