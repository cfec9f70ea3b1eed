Imports SellaTix.mdlFBDatenbank

Public Class ERPTests

    <Fact>
    Public Sub Falsches_Kennwort_wird_gemeldet_und_gibt_False()
        Datenbank_Bereit()
        ' The collected messages are cleared so that Gemeldet sees only the ones raised by this
        ' login attempt.
        Meldungen.Clear()
        Assert.False(mdlBPNext.BPInitialisieren("Admin", "falsch", "DEMO", "Demo GmbH", "NEXT"))
        ' A failed login must leave BPapp unset.
        Assert.Null(mdlBPNext.BPapp)
        Assert.True(Gemeldet("Die Anmeldung am büro+ ist fehlgeschlagen"))
    End Sub

    <Fact>
    Public Sub BPFelder_Pruefung_meldet_eine_geaenderte_Feldliste()
        Angemeldet()
        FBExecuteSQLNonQuery("Delete from BPFELDER")
        ' An empty BPFELDER is read in now and counts as matching.
        Assert.Equal("", BPFelder_Plausibelprüfung())
        ' The second call checks the list that the first call read in.
        Assert.Equal("", BPFelder_Plausibelprüfung())
        ' Changing FELDLAENGE of ARTNR to 99 must make the check report ARTNR.
        Abfragen("Update BPFELDER set FELDLAENGE = @W0 where FELDNAME = @W1", Nothing, 99, "ARTNR")
        Assert.Contains("ARTNR", BPFelder_Plausibelprüfung())
        BPFelder_TabelleAnlegen()
    End Sub

End Class
