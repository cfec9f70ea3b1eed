' Maintains the field-assignment list (the Feldzuweisungen table on FB_CON_LieferantTabelle) for a
' supplier article import form. One handler rebuilds that list for the ARTIKEL and
' ARTIKELLIEFERANTEN targets. It then seeds default values and the mandatory, locked, hidden and
' inactive flags through a series of SQL updates, and reloads the grid. A bulk check walks every
' grid row by calling DgvFelder_CellClick directly and collects the rows whose preview label turns
' light pink; the mouse-wheel handler drives that same click handler. The bulk check needs a
' current row in LL19.LL_CurrentDataRow and raises the shared LupenFeldercheck flag while it runs,
' and the checkbox LostFocus handlers persist edits via FeldzuweisungSpeichern.
Imports combit.ListLabel19
Imports FirebirdSql.Data.FirebirdClient
Imports SellaTix.H
Imports SellaTix.UniCodeDefs
Imports SellaTix.Verwaltungen
Imports SellaTix.mdlBPNext
Imports SellaTix.mdlFBDatenbank
Imports SellaTix.mdlLLFX
Imports SellaTix.mdlPureComponents
Imports SellaTix.mdlSellaTix
Imports SellaTix.Prozeduren
Imports SellaTix.Funktionen

Partial Public Class FrmEinstLiefFelder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the field list and then overwrites defaults and flags with fixed values, so any
    ''' manual edits to these particular fields are replaced on each run.
    ''' </summary>
    Private Sub CmdFeldlisteAktualisieren_Click(sender As Object, e As EventArgs) Handles cmdFeldlisteAktualisieren.Click

        Dim AuswahlFelder As New List(Of String)

        ' The dialog only has Yes and No buttons, so comparing against No means only Yes
        ' continues; Button2 as the default makes Enter choose No.
        If MessageBox.Show("Soll die Feldliste aktualisiert werden?", "Feldliste aktualisieren?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.No Then
            Cursor.Current = Cursors.WaitCursor
            AuswahlFelder.Clear()
            AuswahlFelder.Add("ARTIKEL")
            AuswahlFelder.Add("ARTIKELLIEFERANTEN")
            ' When the rebuild returns False, none of the seeding updates, index creation or grid
            ' reload run, but the cursor is still restored below.
            If Feldzuweisungsliste_BP_aktualisieren(AuswahlFelder) Then

                Cursor.Current = Cursors.WaitCursor

                ' Every update matches on Feldname alone with no Zieltabelle filter, so a name
                ' that exists for both targets gets the same value in both, and a name with no row
                ' changes nothing. Vorgabe holds several kinds of text: quoted SQL literals,
                ' now(), Table:Key lookups such as Artikelart:Standardartikel, angle-bracket hints
                ' and question-mark prompts.
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'Lieferantenadressnummer' where Feldzuweisungen.Feldname='ADRNR';", FB_CON_LieferantTabelle)
                ' ADRNR is made mandatory here, but it is also hidden and set inactive further
                ' down.
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Pflicht='TRUE' where Feldzuweisungen.Feldname='ADRNR';", FB_CON_LieferantTabelle)
                ' Doubled quotes inside the SQL literal store the value with its quotes, so
                ' '''UL''' writes 'UL' including the single quotes, making the default itself a
                ' quoted literal.
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '''UL''' where Feldzuweisungen.Feldname='AENDBZR';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'now()' where Feldzuweisungen.Feldname='AENDDAT';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'Artikelart:Standardartikel' where Feldzuweisungen.Feldname='ARTIKELART';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'EKKALKSCHL:Standard_EkvomStandard_Lieferanten' where Feldzuweisungen.Feldname='EKKALKSCHL';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'EKROHSCHL:ErsterEkvomStandard_Lieferanten' where Feldzuweisungen.Feldname='EKROHSCHL';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<Artikelnummer>' where Feldzuweisungen.Feldname='ARTNR';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<Artikelnummer?>' where Feldzuweisungen.Feldname='HSTARTNR';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<Artikelnummer?>' where Feldzuweisungen.Feldname='STDBSTNR';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<Barcode>' where Feldzuweisungen.Feldname='BARCD';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<Bezeichnung>' where Feldzuweisungen.Feldname='BEZ1';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<Bezeichnung>' where Feldzuweisungen.Feldname='KUBEZ1';", FB_CON_LieferantTabelle)

                ' These indicator fields all receive the same 'setzen?' prompt.
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'setzen?' where Feldzuweisungen.Feldname='CHARGEKZ';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'setzen?' where Feldzuweisungen.Feldname='HISTKZ';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'setzen?' where Feldzuweisungen.Feldname='LAGKZ';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'setzen?' where Feldzuweisungen.Feldname='PROVKZ';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'setzen?' where Feldzuweisungen.Feldname='SERIENNRKZ';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'setzen?' where Feldzuweisungen.Feldname='SKTOKZ';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'setzen?' where Feldzuweisungen.Feldname='UMSKZ';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'setzen?' where Feldzuweisungen.Feldname='WSHOPKZ';", FB_CON_LieferantTabelle)

                ' The loop bound is inclusive, so a value of 3 covers VK0 through VK3, four price
                ' levels with two updates each; a negative value skips the loop entirely.
                For i = 0 To BPAnzahl_freigeschalteter_Preise
                    FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'setzen?' where Feldzuweisungen.Feldname='VK" & i.ToString & ".IKLSTKZ';", FB_CON_LieferantTabelle)
                    FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'Preisberechnung?' where Feldzuweisungen.Feldname='VK" & i.ToString & ".PREIS';", FB_CON_LieferantTabelle)
                Next

                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'Einheit?' where Feldzuweisungen.Feldname='EINH';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'Gewicht?' where Feldzuweisungen.Feldname='GEW';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'Lieferzeit?' where Feldzuweisungen.Feldname='LIEFZT';", FB_CON_LieferantTabelle)


                ' Purchase fields for the first purchase level EK0 get hints, and the derived and
                ' calculated purchase fields that follow get empty defaults.
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<üblicherweise 1>' where Feldzuweisungen.Feldname='EK0.MGE';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<üblicherweise das Gleiche wie bei der Artikelnummer>' where Feldzuweisungen.Feldname='EK0.BSTNR';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'now()' where Feldzuweisungen.Feldname='LTZEKDAT';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<üblicherweise 1>' where Feldzuweisungen.Feldname='PREISMGE';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<üblicherweise 1>' where Feldzuweisungen.Feldname='MINDBMGE';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<üblicherweise 1>' where Feldzuweisungen.Feldname='FOLDBMGE';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<Einkaufspreis>' where Feldzuweisungen.Feldname='EK0.PREIS';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='EK0.EFFEK';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='EK0.EFFEKL1';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='EKMITT';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='EKKALKVGB';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='EKKalk';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='EKRoh';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='EKRohVgb';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='STDPREIS';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='STDEFFEK';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '' where Feldzuweisungen.Feldname='STDEFFEKL1';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'now()' where Feldzuweisungen.Feldname='LTZEKDAT';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '''UL''' where Feldzuweisungen.Feldname='ERSTBZR';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'now()' where Feldzuweisungen.Feldname='ERSTDAT';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '0' where Feldzuweisungen.Feldname='STDEKNR';", FB_CON_LieferantTabelle)

                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '<Herstellerartikelnummer>' where Feldzuweisungen.Feldname='SUCHBEG';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'true' where Feldzuweisungen.Feldname='STDKZ';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = '''EUR''' where Feldzuweisungen.Feldname='WAEHR';", FB_CON_LieferantTabelle)
                ' The tax key default uses the same Table:Key lookup form as the Artikelart and
                ' EKKALKSCHL defaults.
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Vorgabe = 'Steuerschlüssel:Mehrwertsteuer19_' where Feldzuweisungen.Feldname='STSCHL';", FB_CON_LieferantTabelle)

                ' Only the ARTIKELLIEFERANTEN row of EINH is locked, so the ARTIKEL row keeps its
                ' 'Einheit?' prompt and stays editable.
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Gesperrt='True' where Feldzuweisungen.Feldname='EINH' and Zieltabelle='ARTIKELLIEFERANTEN';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Pflicht='False' where Feldzuweisungen.feldname='LIEFZT';", FB_CON_LieferantTabelle)
                ' upper() combined with Firebird's "starting with" prefix match makes this
                ' case-insensitive, so EKKalk, EKRoh, EK0.PREIS, EKKALKSCHL and EKROHSCHL all
                ' become optional.
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Pflicht='False' where upper(Feldzuweisungen.feldname) starting with 'EK';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen set invisible=1 where upper(Feldzuweisungen.feldname) starting with 'BILD';", FB_CON_LieferantTabelle)
                FBExecuteSQLNonQuery("Update Feldzuweisungen set invisible=1 where upper(Feldzuweisungen.feldname) ='STDKZ';", FB_CON_LieferantTabelle)
                ' These hiding updates must run before the three normalizing statements below,
                ' which set Unterschied to False and INAKTIV to True for every row with
                ' invisible=1.
                FBExecuteSQLNonQuery("Update Feldzuweisungen set invisible=1,inaktiv='True' where upper(Feldzuweisungen.feldname) ='ADRNR';", FB_CON_LieferantTabelle)

                'Unterschiede auf False setzen, wenn null
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Unterschied='False' where Feldzuweisungen.Unterschied is null;", FB_CON_LieferantTabelle)
                'invisible auf unterschied auf false
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set Unterschied='False' where Feldzuweisungen.invisible=1;", FB_CON_LieferantTabelle)
                'invisible auf inaktiv=True
                FBExecuteSQLNonQuery("Update Feldzuweisungen Set INAKTIV='True' where Feldzuweisungen.invisible=1;", FB_CON_LieferantTabelle)

                ' Indexes are built on the two flag columns that the normalization has just filled
                ' in.
                FBCreateTableFieldIndex("FELDZUWEISUNGEN", "INAKTIV", "F_INDEX01", False, FB_CON_LieferantTabelle)
                FBCreateTableFieldIndex("FELDZUWEISUNGEN", "UNTERSCHIED", "F_INDEX02", False, FB_CON_LieferantTabelle)

                ' The grid is reloaded so it shows the seeded values.
                DGVFuellen()
            End If

            ' Restored on every confirmed path, whether the rebuild succeeded or not.
            Cursor.Current = Cursors.Default

        End If
    End Sub


    ''' <summary>
    ''' Switches the grid, the option checkboxes, the preview label, the field-assignment text box
    ''' and the refresh button together, so the editing controls are never partly enabled.
    ''' </summary>
    Public Sub Felddarstellung(WirdDargestellt As Boolean)

        DGVFelder.Enabled = WirdDargestellt
        chkInaktiv.Enabled = WirdDargestellt
        chkFeldNoUpdate.Enabled = WirdDargestellt
        chkUnterschied.Enabled = WirdDargestellt
        cmdLL_FX.Enabled = WirdDargestellt
        lblVorschau.Enabled = WirdDargestellt
        txtFeldzuweisung.Enabled = WirdDargestellt
        cmdFeldlisteAktualisieren.Enabled = WirdDargestellt

    End Sub

    ''' <summary>
    ''' Alle Artikel prüfen und alle mit (nicht zugewiesenen) F-LL-Feldern in einer Messagebox anzeigen
    ''' </summary>
    Private Sub CmdCheckAllForErrors_Click(sender As Object, e As EventArgs) Handles cmdCheckAllForErrors.Click

        ' Collects the names of failing fields with no duplicates; it is sorted only when the
        ' report is built.
        Dim LLK_FL_Liste As New List(Of String)
        LLK_FL_Liste.Clear()

        ' Checking needs a data row to evaluate against, and that row is taken from the open
        ' preview window.
        If Not FrmVorschau.Visible Then
            MessageBox.Show("Kein gültiger Artikel ausgewählt - die Prüfung kann nicht erfolgen. Bitte Vorschau öffnen und einen Artikel markieren.")
            Exit Sub
        Else
            ' A missing row is fetched from the preview. Any exception is swallowed, and the
            ' second Nothing check turns that failure into a message.
            If IsNothing(LL19.LL_CurrentDataRow) Then
                Try
                    LL19.LL_CurrentDataRow = FrmVorschau.GetCurrentVorschauDataRow()
                Catch ex As Exception
                End Try
                If IsNothing(LL19.LL_CurrentDataRow) Then
                    MessageBox.Show("Bitte wählen Sie einen Eintrag aus der Vorschauliste aus.")
                    Exit Sub
                End If
            End If
        End If

        ' The progress bar maximum equals the row count, so each checked row advances it by
        ' exactly one.
        Dim PBox As New FrmFortschrittsanzeige
        PBox.lblFortschritt.Text = "Felder werden geprüft"
        PBox.PBarFortschritt.Minimum = 0
        PBox.PBarFortschritt.Maximum = DGVFelder.Rows.Count
        PBox.PBarFortschritt.Value = 0
        PBox.Visible = True
        ' Placed over txtLokaldateiFelder so it appears inside this form.
        PBox.Left = txtLokaldateiFelder.Left
        PBox.Top = txtLokaldateiFelder.Top
        PBox.BringToFront()
        PBox.Refresh()
        Cursor.Current = Cursors.WaitCursor

        ' Stays True for the whole simulated-click loop and is reset after it, whether or not the
        ' loop ends early.
        LupenFeldercheck = True

        Dim Fortschritt As Integer
        Fortschritt = 0


        ' An exception ends the loop silently. Rows after the failing one go unchecked, yet the
        ' report still claims success if nothing was collected before the failure.
        Try
            For i As Integer = 0 To DGVFelder.Rows.Count - 1
                ' Selects column 1 and calls the click handler directly, so lblVorschau and
                ' lblFeldname reflect this row before the colour test below.
                DGVFelder.Rows(i).Cells(1).Selected = True
                DgvFelder_CellClick(DGVFelder, New PureComponents.EntrySet.Lists.LightGrid.CellClickEventArgs(DGVFelder.Rows(i).Cells(1)))
                ' A row counts as faulty only when the click handler has coloured the preview
                ' exactly LightPink.
                If lblVorschau.Style.BackColor = Color.LightPink Then
                    If Not LLK_FL_Liste.Contains(lblFeldname.Text) Then
                        LLK_FL_Liste.Add(lblFeldname.Text)
                    End If
                End If
                Fortschritt += 1
                PBox.PBarFortschritt.Value = Fortschritt
            Next
        Catch ex As Exception
        End Try

        ' The grid is left on its last row, matching the last row the handler processed; an empty
        ' grid is left alone.
        If DGVFelder.Rows.Count > 0 Then
            DGVFelder.ScrollToRow(DGVFelder.Rows.Count - 1)
            DGVFelder.CurrentRow = DGVFelder.Rows(DGVFelder.Rows.Count - 1)
            DGVFelder.Refresh()
        End If

        PBox.Visible = False
        ' The progress form is disposed here and is not reused.
        PBox.Dispose()

        LupenFeldercheck = False
        Cursor.Current = Cursors.Default

        ' The failure list is sorted before output; for example, failures collected as PREIS then
        ' BEZ1 are listed as BEZ1 then PREIS, one per line.
        If LLK_FL_Liste.Count = 0 Then
            Meldung = "Alle Felder konnten zugewiesen werden."
        Else
            LLK_FL_Liste.Sort()
            Meldung = "Folgende Felder enthalten Fehler:" & vbNewLine
            For Each S In LLK_FL_Liste
                Meldung &= S & vbNewLine
            Next
        End If
        ' upper() makes 'True', 'TRUE' and 'true' all count. The warning is appended whether or
        ' not any field failed.
        If FBGetIntegerVALUE("SELECT COUNT(*) AS ANZ FROM feldzuweisungen where upper(unterschied)='TRUE';", FB_CON_LieferantTabelle) = 0 Then
            Meldung &= vbNewLine & "!! Bei keinem Feld ist der Haken gesetzt, dass es auf Unterschiede geprüft werden soll !!" & vbNewLine
        End If

        MessageBox.Show(Meldung)

    End Sub

    ''' <summary>
    ''' Scrolling also moves the preview, because the row returned by PureLightGridMouseScroll is
    ''' fed into the same click handler.
    ''' </summary>
    Private Sub DGVFelder_MouseWheel(sender As Object, e As MouseEventArgs) Handles DGVFelder.MouseWheel
        Dim RowIndex As Integer

        RowIndex = PureLightGridMouseScroll(e, DGVFelder)

        ' A negative index means no row was reached, and then nothing is clicked or repainted.
        If RowIndex >= 0 Then
            ' The handler receives Cells(1), so rows with a single cell are skipped to avoid an
            ' index error; the grid is still repainted.
            If DGVFelder.Rows(RowIndex).Cells.Count > 1 Then
                DgvFelder_CellClick(DGVFelder, New PureComponents.EntrySet.Lists.LightGrid.CellClickEventArgs(DGVFelder.Rows(RowIndex).Cells(1)))
            End If
            DGVFelder.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Each checkbox is saved when it loses focus rather than on each click, so a change is
    ''' persisted once focus moves elsewhere.
    ''' </summary>
    Private Sub Chkinaktiv_LostFocus(sender As Object, e As EventArgs) Handles chkInaktiv.LostFocus
        FeldzuweisungSpeichern()
    End Sub

    Private Sub ChkFeldNoUpdate_LostFocus(sender As Object, e As EventArgs) Handles chkFeldNoUpdate.LostFocus
        FeldzuweisungSpeichern()
    End Sub

    Private Sub ChkUnterschied_LostFocus(sender As Object, e As EventArgs) Handles chkUnterschied.LostFocus
        FeldzuweisungSpeichern()
    End Sub
End Class
