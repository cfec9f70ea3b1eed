Imports SellaTix.mdlFBDatenbank

Public Class DatenbankTests

    <Fact>
    Public Sub Fehlender_Parameter_gibt_die_Vorgabe()
        Datenbank_Bereit()
        ' Each type has its own default for a name that was never written: "" for STRING, 0 for
        ' INTEGER and False for BOOLEAN.
        Assert.Equal("", FBGetProgrammParameter("GibtEsNicht", FBProgramParameterType.STRING))
        Assert.Equal(0, FBGetProgrammParameter("GibtEsNicht", FBProgramParameterType.INTEGER))
        Assert.Equal(False, FBGetProgrammParameter("GibtEsNicht", FBProgramParameterType.BOOLEAN))
        ' LIEFPARAMETER_CONVERT is read before the table exists.
        Assert.Equal("", FBGetProgrammParameter("LIEFPARAMETER_CONVERT", FBProgramParameterType.STRING, "LIEFPARAMETER"))
    End Sub

    <Fact>
    Public Sub FBCreateTableField_gibt_True_fuer_vorhandene_Spalte_und_legt_keine_Tabelle_an()
        Datenbank_Bereit()
        ' KUERZEL already exists in LIEFERANTEN, so the call returns True. The field of the
        ' missing LTABELLENFELDER table gives False, and the next assert checks that the table was
        ' not created as a side effect.
        Assert.True(FBCreateTableField("LIEFERANTEN", "KUERZEL", FBFeldtypen.TEXT, True, 20))
        Assert.False(FBCreateTableField("LTABELLENFELDER", "FELDNAME", FBFeldtypen.TEXT, True))
        Assert.False(FBExistsTable("LTABELLENFELDER"))
    End Sub

End Class
