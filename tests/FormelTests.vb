Imports SellaTix.LL19

Public Class FormelTests

    <Fact>
    Public Sub Feldzuweisung_ergibt_den_Wert_aus_der_Preislistenzeile()
        Angemeldet()
        Dim Preisliste As New DataTable("LIEFERANTPREIS")
        Preisliste.Columns.Add("ARTNR")
        Preisliste.Columns.Add("EK")
        LL.Fields.Clear()
        LL_Define_Fields_LastField = ""
        LL_Define_Fields("ALLEFELDER", True)
        LL_CurrentDataRow = Preisliste.Rows.Add("4711", "10,50")
        LL_Define_Vars()
        Assert.Equal("WT-4711", StringNOTDBNull(LL.EvaluateExpression("""WT-"" + ARTNR", False), ""))
        Assert.Equal(21.0, DoubleNOTDBNull(LL.EvaluateExpression("Val(EK) * 2", True), 0))
        Assert.Equal(5, IntegerNotDBNull(LL.EvaluateExpression("Artikelart:Variantenartikel", True), 0))
    End Sub

    <Fact>
    Public Sub Formel_nennt_ihre_Felder_ohne_Funktionen_und_Texte()
        Assert.Equal("ARTNR;Bez;Artikelart:Standardartikel", LL_Get_UsedIdentifierslist("""WT-"" + ARTNR + Left$(Bez, 3) + ""Bez"" + Artikelart:Standardartikel"))
    End Sub

End Class
