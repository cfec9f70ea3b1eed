Imports SellaTix.mdlFBDatenbank
Imports PC = PureComponents.EntrySet.Controls

Public Class AllgemeinTests

    ''' <summary>A settings form as the program builds them: PureComponents fields on two register pages, some in a panel.</summary>
    Private Function Einstellungsformular() As Form
        ' Fields sit at different depths (directly on the first register page, inside a panel on
        ' the second page), so saving and loading have to reach nested containers and not only the
        ' form's own controls.
        Dim Frm As New Form, Register As New PC.TabControl, Seite1 As New PC.TabPage, Seite2 As New PC.TabPage
        Dim Rahmen As New Panel With {.Name = "pnlRahmen"}
        Register.Pages.AddRange({Seite1, Seite2})
        Frm.Controls.Add(Register)
        ' The asserts below read each value under the control name without its txt, combo, chk or
        ' nud prefix, upper-cased: txtFormText is stored as FORMTEXT.
        Seite1.Controls.Add(New PC.EditBox With {.Name = "txtFormText"})
        Seite1.Controls.Add(New PC.EditBox With {.Name = "txtFormKennwort", .PasswordChar = "*"c})
        Seite1.Controls.Add(New PC.ComboBox With {.Name = "comboFormAuswahl"})
        Seite2.Controls.Add(Rahmen)
        Rahmen.Controls.Add(New PC.CheckBox With {.Name = "chkFormSchalter"})
        Rahmen.Controls.Add(New PC.SpinEditBox With {.Name = "nudFormAnzahl"})
        ' The tag INDIREKT marks a field that the test expects to be neither written to
        ' APPPARAMETER nor filled on load.
        Rahmen.Controls.Add(New PC.EditBox With {.Name = "txtFormIndirekt", .Tag = "INDIREKT"})
        Return Frm
    End Function

    Private Function Feld(Frm As Form, Name As String) As Object
        ' Find with True searches all nested children, and (0) throws when no control has that
        ' name. The result is typed Object, so callers set Text, Checked or Value late-bound,
        ' without a cast.
        Return Frm.Controls.Find(Name, True)(0)
    End Function

    <Fact>
    Public Sub Formularfelder_werden_als_Parameterzeilen_gespeichert_und_geladen()
        Datenbank_Bereit()
        Dim Frm = Einstellungsformular()
        Feld(Frm, "txtFormText").Text = "Wert 1"
        Feld(Frm, "txtFormKennwort").Text = "geheim"
        Feld(Frm, "comboFormAuswahl").Text = "AKTUELL"
        Feld(Frm, "chkFormSchalter").Checked = True
        Feld(Frm, "nudFormAnzahl").Value = 7
        Feld(Frm, "txtFormIndirekt").Text = "nicht speichern"
        Pure_Formularfelder_Schreiben(Frm, "APPPARAMETER")
        ' The column name is pasted into the SQL text, while the parameter name goes in as @W0.
        Dim Wert = Function(Spalte As String, Name As String) Abfragen("Select " & Spalte & " from APPPARAMETER where PARANAME=@W0", Nothing, Name)
        Assert.Equal("Wert 1", Wert("STRINGVALUE", "FORMTEXT"))
        Assert.Equal("AKTUELL", Wert("STRINGVALUE", "FORMAUSWAHL"))
        ' The password is checked through FBGetProgrammParameter with the PASSWORD type rather
        ' than by reading a column directly.
        Assert.Equal("geheim", FBGetProgrammParameter("FormKennwort", FBProgramParameterType.PASSWORD))
        Assert.Equal("True", Wert("BOOLVALUE", "FORMSCHALTER"))
        Assert.Equal("7", Wert("INTVALUE", "FORMANZAHL"))
        ' An empty result here means the test expects no APPPARAMETER row for FORMINDIREKT.
        Assert.Equal("", Wert("PARANAME", "FORMINDIREKT"))

        ' A fresh form makes sure the loaded values come from the table and not from controls left
        ' over from writing.
        Dim Neu = Einstellungsformular()
        Pure_Formularfelder_Laden(Neu, "APPPARAMETER")
        Assert.Equal({"Wert 1", "geheim", "AKTUELL", ""}, {"txtFormText", "txtFormKennwort", "comboFormAuswahl", "txtFormIndirekt"}.Select(Function(n) CStr(Feld(Neu, n).Text)))
        Assert.True(Feld(Neu, "chkFormSchalter").Checked)
        ' The spin field's Value is expected back as the Decimal 7.
        Assert.Equal(7D, Feld(Neu, "nudFormAnzahl").Value)
    End Sub

End Class
