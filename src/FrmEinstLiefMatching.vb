' A settings form for matching suppliers, built around two hidden text boxes that hold keywords
' and a set of radio buttons that mirror them. On load, the form calls Pure_Formularfelder_Laden
' and only then reads txtMatchingKalkulation and txtMatchingPreisgleichheit to check the matching
' radio buttons. Each radio click writes its keyword back into the text box, and closing passes
' the whole form to Pure_Formularfelder_Schreiben with the same key and connection.
' MatchingTabDarstellen sets which controls are enabled from the checkboxes and always disables
' the four field combos, which only the refresh button enables again. Choosing a field looks up
' its mapped import field in ltabellenfelder and shows it in the matching label.
Imports PureComponents.EntrySet
Imports PureComponents.EntrySet.Controls


Public Class FrmEinstLiefMatching
    Private Sub CmdMatchingRefresh_Click(sender As Object, e As EventArgs) Handles cmdMatchingRefresh.Click
        ' Runs the same lookup as the four SelectedIndexChanged handlers for all four slots at
        ' once, without the index check. For example, with "BARCD" chosen the query filters on
        ' bpfeldname='BARCD' and the label shows "= " followed by the returned import field. The
        ' "-----" placeholder or an empty text counts as no field, and the label is blanked.
        Dim sSQL As String

        'Match 1
        If ComboMatchingMasterFeld1.Text <> "-----" And ComboMatchingMasterFeld1.Text <> "" Then

            ' Single quotes are doubled so that any combo text keeps the SQL string literal
            ' closed.
            sSQL = "Select LTabellenfelder.importfeld from ltabellenfelder where ltabellenfelder.bpfeldname='" & Replace(ComboMatchingMasterFeld1.Text, "'", "''") & "';"
            lblMatchingMasterGleich1.Text = "= " & FBGetOneStringValue(sSQL, "", FB_CON_LieferantTabelle)
        Else
            lblMatchingMasterGleich1.Text = ""
        End If
        'Match 2
        If ComboMatchingMasterFeld2.Text <> "-----" And ComboMatchingMasterFeld2.Text <> "" Then

            sSQL = "Select LTabellenfelder.importfeld from ltabellenfelder where ltabellenfelder.bpfeldname='" & Replace(ComboMatchingMasterFeld2.Text, "'", "''") & "';"
            lblMatchingMasterGleich2.Text = "= " & FBGetOneStringValue(sSQL, "", FB_CON_LieferantTabelle)
        Else
            lblMatchingMasterGleich2.Text = ""
        End If
        'Match 3
        If ComboMatchingMasterFeld3.Text <> "-----" And ComboMatchingMasterFeld3.Text <> "" Then

            sSQL = "Select LTabellenfelder.importfeld from ltabellenfelder where ltabellenfelder.bpfeldname='" & Replace(ComboMatchingMasterFeld3.Text, "'", "''") & "';"
            lblMatchingMasterGleich3.Text = "= " & FBGetOneStringValue(sSQL, "", FB_CON_LieferantTabelle)
        Else
            lblMatchingMasterGleich3.Text = ""
        End If
        'Match 4
        If ComboMatchingMasterFeld4.Text <> "-----" And ComboMatchingMasterFeld4.Text <> "" Then

            sSQL = "Select LTabellenfelder.importfeld from ltabellenfelder where ltabellenfelder.bpfeldname='" & Replace(ComboMatchingMasterFeld4.Text, "'", "''") & "';"
            lblMatchingMasterGleich4.Text = "= " & FBGetOneStringValue(sSQL, "", FB_CON_LieferantTabelle)
        Else
            lblMatchingMasterGleich4.Text = ""
        End If
        ' These four lines are the only place in this form that enables the field combos, because
        ' every MatchingTabDarstellen call disables them.
        ComboMatchingMasterFeld1.Enabled = True
        ComboMatchingMasterFeld2.Enabled = True
        ComboMatchingMasterFeld3.Enabled = True
        ComboMatchingMasterFeld4.Enabled = True
    End Sub

    Private Sub FrmEinstLiefMatching_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Uses the same "LIEFPARAMETER" key and connection as the load call, so what is written
        ' here is what the next load reads.
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
    End Sub

    Private Sub FrmEinstLiefMatching_Load(sender As Object, e As EventArgs) Handles Me.Load

        Pure_Formularfelder_Laden(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)

        ' Runs after the form fields are loaded, so the enabled state follows the loaded checkbox
        ' values rather than the designer defaults.
        MatchingTabDarstellen(chkMatchingAktiv.Checked)
        ' Fills the LIEFERANTEN table of FBDataset, which the loop below reads.
        FBFillDataset("LIEFERANTEN", 20, "", "", "", Nothing, Nothing)
        ComboMatchingMaster.Items.Clear()
        For Each Satz As DataRow In FBDataset.Tables("LIEFERANTEN").Rows
            ' The current supplier is left out, so it can't be chosen as its own master. Entries
            ' look like "KUERZEL - LIEFERANTNAME".
            If Not CStr(Satz("LIEFERANTNAME")) = AktuellerLieferantName Then
                ComboMatchingMaster.Items.Add(Satz("KUERZEL").ToString & " - " & Satz("LIEFERANTNAME").ToString)
            End If
        Next
        lblMatchingMasterGleich1.Text = ""
        lblMatchingMasterGleich2.Text = ""
        lblMatchingMasterGleich3.Text = ""
        lblMatchingMasterGleich4.Text = ""
        ComboMatchingMasterFeld1.Items.Clear()
        ComboMatchingMasterFeld2.Items.Clear()
        ComboMatchingMasterFeld3.Items.Clear()
        ComboMatchingMasterFeld4.Items.Clear()
        ' "-----" is the first entry in every field combo and acts as "no field", which the lookup
        ' code checks for and skips.
        ComboMatchingMasterFeld1.Items.Add("-----")
        ComboMatchingMasterFeld2.Items.Add("-----")
        ComboMatchingMasterFeld3.Items.Add("-----")
        ComboMatchingMasterFeld4.Items.Add("-----")
        ComboMatchingMasterFeld1.Items.Add("BARCD")
        ComboMatchingMasterFeld1.Items.Add("HSTARTNR")
        ComboMatchingMasterFeld2.Items.Add("BARCD")
        ComboMatchingMasterFeld2.Items.Add("HSTARTNR")
        ComboMatchingMasterFeld3.Items.Add("BARCD")
        ComboMatchingMasterFeld3.Items.Add("HSTARTNR")
        ComboMatchingMasterFeld4.Items.Add("BARCD")
        ComboMatchingMasterFeld4.Items.Add("HSTARTNR")
        ' Probes SEL1 to SEL50 on BPArtikel. A name is added to all four combos only if reading
        ' its Text does not throw. The value goes into Meldung just to force that read, and the
        ' empty Catch skips missing fields.
        For i As Integer = 1 To 50
            Try
                Meldung = BPArtikel.Fields("SEL" & i.ToString).Text
                ComboMatchingMasterFeld1.Items.Add("SEL" & i.ToString)
                ComboMatchingMasterFeld2.Items.Add("SEL" & i.ToString)
                ComboMatchingMasterFeld3.Items.Add("SEL" & i.ToString)
                ComboMatchingMasterFeld4.Items.Add("SEL" & i.ToString)
            Catch ex As Exception
            End Try
        Next
        ' Every radio button is cleared first, so a keyword the Select doesn't know, or an empty
        ' one, leaves none of them checked.
        RadMatchingMaster.Checked = False
        RadMatchingAktuellerLieferant.Checked = False
        RadMatchingGuenstigster.Checked = False
        RadMatchingTeuerster.Checked = False
        RadMatchingUnveraendert.Checked = False

        ' Maps the stored keyword back to its radio button, the reverse of what the Click handlers
        ' below write.
        Select Case txtMatchingKalkulation.Text
            Case "MASTER" : RadMatchingMaster.Checked = True
            Case "AKTUELL" : RadMatchingAktuellerLieferant.Checked = True
            Case "GUENSTIGSTER" : RadMatchingGuenstigster.Checked = True
            Case "TEUERSTER" : RadMatchingTeuerster.Checked = True
            Case "UNVERAENDERT" : RadMatchingUnveraendert.Checked = True
        End Select
        RadMatchingPreisgleichAktuell.Checked = False
        RadMatchingPreisgleichUnveraendert.Checked = False
        Select Case txtMatchingPreisgleichheit.Text
            Case "UNVERAENDERT" : RadMatchingPreisgleichUnveraendert.Checked = True
            Case "AKTUELL" : RadMatchingPreisgleichAktuell.Checked = True
        End Select
        ' Both "current supplier" options show AktuellerLieferantName, so the user sees which
        ' supplier the choice refers to.
        RadMatchingPreisgleichAktuell.Text = "aktueller Lieferant (" & AktuellerLieferantName & ")"
        RadMatchingAktuellerLieferant.Text = "aktueller Lieferant (" & AktuellerLieferantName & ")"

        ' When IsIde returns False, the two keyword text boxes are shrunk to zero size. They stay
        ' on the form and keep their text, so loading, saving and the radio logic still work.
        If Not IsIde() Then
            txtMatchingPreisgleichheit.Size = New Size(0, 0)
            txtMatchingKalkulation.Size = New Size(0, 0)
        End If

    End Sub

    ''' <summary>
    ''' Both checkbox handlers pass chkMatchingAktiv.Checked. Changing the "without master" box only
    ''' changes whether the master combo is enabled.
    ''' </summary>
    Private Sub ChkMatchingAktiv_CheckedChanged(sender As Object, e As EventArgs) Handles chkMatchingAktiv.CheckedChanged
        MatchingTabDarstellen(chkMatchingAktiv.Checked)
    End Sub

    Private Sub ChkMatchingOhneMaster_CheckedChanged(sender As Object, e As EventArgs) Handles chkMatchingOhneMaster.CheckedChanged
        MatchingTabDarstellen(chkMatchingAktiv.Checked)
    End Sub
    ''' <summary>
    ''' The master label and combo are enabled only when Darstellen is True and
    ''' chkMatchingOhneMaster is unchecked. The new-match checkbox and both group boxes simply
    ''' follow Darstellen. The four field combos are disabled in every case.
    ''' </summary>
    Sub MatchingTabDarstellen(Darstellen As Boolean)
        If Darstellen Then
            If chkMatchingOhneMaster.Checked = True Then
                lblMatchingMaster.Enabled = False
                ComboMatchingMaster.Enabled = False
            Else
                lblMatchingMaster.Enabled = True
                ComboMatchingMaster.Enabled = True
            End If
        Else
            lblMatchingMaster.Enabled = False
            ComboMatchingMaster.Enabled = False
        End If
        ComboMatchingMasterFeld1.Enabled = False
        ComboMatchingMasterFeld2.Enabled = False
        ComboMatchingMasterFeld3.Enabled = False
        ComboMatchingMasterFeld4.Enabled = False
        chkMatchingNeuMatch.Enabled = Darstellen
        grpBoxMatchingPreisgleichheit.Enabled = Darstellen
        grpBoxMatchingStandardlieferant.Enabled = Darstellen
    End Sub

    ''' <summary>
    ''' The warning label is shared by all four field combos. It is hidden first, so it only ever
    ''' reflects the combo changed last.
    ''' </summary>
    Private Sub ComboMatchingMasterFeld1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboMatchingMasterFeld1.SelectedIndexChanged
        Dim sSQL As String
        lblMatchingHinweis.Visible = False
        If ComboMatchingMasterFeld1.Text <> "-----" And ComboMatchingMasterFeld1.Text <> "" Then
            sSQL = "Select LTabellenfelder.importfeld from ltabellenfelder where ltabellenfelder.bpfeldname='" & Replace(ComboMatchingMasterFeld1.Text, "'", "''") & "';"
            lblMatchingMasterGleich1.Text = "= " & FBGetOneStringValue(sSQL, "", FB_CON_LieferantTabelle)
            ' Only SEL fields and HSTARTNR are checked for an index on the ARTIKEL table, and
            ' BARCD never is. ToUpper makes "sel5" count the same as "SEL5". For example, choosing
            ' SEL3 without an enabled index shows the warning naming SEL3 and BPProgrammversion.
            If ComboMatchingMasterFeld1.Text.ToUpper.StartsWith("SEL") Or ComboMatchingMasterFeld1.Text.ToUpper = "HSTARTNR" Then
                If Not BPIstIndexFreigeschaltet(BPTabellenname_Auswahl.ARTIKEL, ComboMatchingMasterFeld1.Text) Then
                    lblMatchingHinweis.Text = "ACHTUNG ! - Bei dem ausgewählten Feld: " & ComboMatchingMasterFeld1.Text & " ist kein INDEX im " & BPProgrammversion & " freigeschaltet. Ohne Index wird es nicht funktionieren."
                    lblMatchingHinweis.Visible = True
                End If
            End If
        Else
            lblMatchingMasterGleich1.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same lookup and index warning as the first slot, for combo 2 and label 2.
    ''' </summary>
    Private Sub ComboMatchingMasterFeld2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboMatchingMasterFeld2.SelectedIndexChanged
        Dim sSQL As String
        lblMatchingHinweis.Visible = False
        If ComboMatchingMasterFeld2.Text <> "-----" And ComboMatchingMasterFeld2.Text <> "" Then
            sSQL = "Select LTabellenfelder.importfeld from ltabellenfelder where ltabellenfelder.bpfeldname='" & Replace(ComboMatchingMasterFeld2.Text, "'", "''") & "';"
            lblMatchingMasterGleich2.Text = "= " & FBGetOneStringValue(sSQL, "", FB_CON_LieferantTabelle)
            If ComboMatchingMasterFeld2.Text.ToUpper.StartsWith("SEL") Or ComboMatchingMasterFeld2.Text.ToUpper = "HSTARTNR" Then
                If Not BPIstIndexFreigeschaltet(BPTabellenname_Auswahl.ARTIKEL, ComboMatchingMasterFeld2.Text) Then
                    lblMatchingHinweis.Text = "ACHTUNG ! - Bei dem ausgewählten Feld: " & ComboMatchingMasterFeld2.Text & " ist kein INDEX im " & BPProgrammversion & " freigeschaltet. Ohne Index wird es nicht funktionieren."
                    lblMatchingHinweis.Visible = True
                End If
            End If
        Else
            lblMatchingMasterGleich2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same lookup and index warning as the first slot, for combo 3 and label 3.
    ''' </summary>
    Private Sub ComboMatchingMasterFeld3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboMatchingMasterFeld3.SelectedIndexChanged
        Dim sSQL As String
        lblMatchingHinweis.Visible = False
        If ComboMatchingMasterFeld3.Text <> "-----" And ComboMatchingMasterFeld3.Text <> "" Then
            sSQL = "Select LTabellenfelder.importfeld from ltabellenfelder where ltabellenfelder.bpfeldname='" & Replace(ComboMatchingMasterFeld3.Text, "'", "''") & "';"
            lblMatchingMasterGleich3.Text = "= " & FBGetOneStringValue(sSQL, "", FB_CON_LieferantTabelle)
            If ComboMatchingMasterFeld3.Text.ToUpper.StartsWith("SEL") Or ComboMatchingMasterFeld3.Text.ToUpper = "HSTARTNR" Then
                If Not BPIstIndexFreigeschaltet(BPTabellenname_Auswahl.ARTIKEL, ComboMatchingMasterFeld3.Text) Then
                    lblMatchingHinweis.Text = "ACHTUNG ! - Bei dem ausgewählten Feld: " & ComboMatchingMasterFeld3.Text & " ist kein INDEX im " & BPProgrammversion & " freigeschaltet. Ohne Index wird es nicht funktionieren."
                    lblMatchingHinweis.Visible = True
                End If
            End If
        Else
            lblMatchingMasterGleich3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same lookup and index warning as the first slot, for combo 4 and label 4.
    ''' </summary>
    Private Sub ComboMatchingMasterFeld4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboMatchingMasterFeld4.SelectedIndexChanged
        Dim sSQL As String
        lblMatchingHinweis.Visible = False
        If ComboMatchingMasterFeld4.Text <> "-----" And ComboMatchingMasterFeld4.Text <> "" Then
            sSQL = "Select LTabellenfelder.importfeld from ltabellenfelder where ltabellenfelder.bpfeldname='" & Replace(ComboMatchingMasterFeld4.Text, "'", "''") & "';"
            lblMatchingMasterGleich4.Text = "= " & FBGetOneStringValue(sSQL, "", FB_CON_LieferantTabelle)
            If ComboMatchingMasterFeld4.Text.ToUpper.StartsWith("SEL") Or ComboMatchingMasterFeld4.Text.ToUpper = "HSTARTNR" Then
                If Not BPIstIndexFreigeschaltet(BPTabellenname_Auswahl.ARTIKEL, ComboMatchingMasterFeld4.Text) Then
                    lblMatchingHinweis.Text = "ACHTUNG ! - Bei dem ausgewählten Feld: " & ComboMatchingMasterFeld4.Text & " ist kein INDEX im " & BPProgrammversion & " freigeschaltet. Ohne Index wird es nicht funktionieren."
                    lblMatchingHinweis.Visible = True
                End If
            End If
        Else
            lblMatchingMasterGleich4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each of the five calculation radios stores its keyword in txtMatchingKalkulation and clears
    ''' the other four explicitly. The text box, not the radio state, is what Load reads back
    ''' through its Select Case.
    ''' </summary>
    Private Sub RadMatchingMaster_Click(sender As Object, e As EventArgs) Handles RadMatchingMaster.Click
        txtMatchingKalkulation.Text = "MASTER"
        RadMatchingAktuellerLieferant.Checked = False
        RadMatchingGuenstigster.Checked = False
        RadMatchingTeuerster.Checked = False
        RadMatchingUnveraendert.Checked = False
    End Sub

    ''' <summary>
    ''' Stores "AKTUELL", the keyword that Load maps back to this radio.
    ''' </summary>
    Private Sub RadMatchingAktuellerLieferant_Click(sender As Object, e As EventArgs) Handles RadMatchingAktuellerLieferant.Click
        txtMatchingKalkulation.Text = "AKTUELL"
        RadMatchingMaster.Checked = False
        RadMatchingGuenstigster.Checked = False
        RadMatchingTeuerster.Checked = False
        RadMatchingUnveraendert.Checked = False
    End Sub


    ''' <summary>
    ''' Stores "GUENSTIGSTER", the keyword that Load maps back to this radio.
    ''' </summary>
    Private Sub RadMatchingGuenstigster_Click(sender As Object, e As EventArgs) Handles RadMatchingGuenstigster.Click
        txtMatchingKalkulation.Text = "GUENSTIGSTER"
        RadMatchingMaster.Checked = False
        RadMatchingAktuellerLieferant.Checked = False
        RadMatchingTeuerster.Checked = False
        RadMatchingUnveraendert.Checked = False
    End Sub

    ''' <summary>
    ''' Stores "TEUERSTER", the keyword that Load maps back to this radio.
    ''' </summary>
    Private Sub RadMatchingTeuerster_Click(sender As Object, e As EventArgs) Handles RadMatchingTeuerster.Click
        txtMatchingKalkulation.Text = "TEUERSTER"
        RadMatchingMaster.Checked = False
        RadMatchingAktuellerLieferant.Checked = False
        RadMatchingGuenstigster.Checked = False
        RadMatchingUnveraendert.Checked = False
    End Sub

    ''' <summary>
    ''' Stores "UNVERAENDERT", the keyword that Load maps back to this radio.
    ''' </summary>
    Private Sub RadMatchingUnveraendert_Click(sender As Object, e As EventArgs) Handles RadMatchingUnveraendert.Click
        txtMatchingKalkulation.Text = "UNVERAENDERT"
        RadMatchingMaster.Checked = False
        RadMatchingAktuellerLieferant.Checked = False
        RadMatchingGuenstigster.Checked = False
        RadMatchingTeuerster.Checked = False
    End Sub
    ''' <summary>
    ''' The two price-equality radios work the same way with txtMatchingPreisgleichheit, each
    ''' clearing the other one.
    ''' </summary>
    Private Sub RadMatchingPreisgleichAktuell_Click(sender As Object, e As EventArgs) Handles RadMatchingPreisgleichAktuell.Click
        txtMatchingPreisgleichheit.Text = "AKTUELL"
        RadMatchingPreisgleichUnveraendert.Checked = False
    End Sub

    ''' <summary>
    ''' Stores "UNVERAENDERT", the second keyword that Load checks for price equality.
    ''' </summary>
    Private Sub RadMatchingPreisgleichUnveraendert_Click(sender As Object, e As EventArgs) Handles RadMatchingPreisgleichUnveraendert.Click
        txtMatchingPreisgleichheit.Text = "UNVERAENDERT"
        RadMatchingPreisgleichAktuell.Checked = False
    End Sub

End Class
