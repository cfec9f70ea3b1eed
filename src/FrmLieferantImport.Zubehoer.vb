' Imports supplier accessory links on a BackgroundWorker and shows its progress on the form.
' DoWork reads the configured field references and flag expressions, then walks the rows of the
' FBDataset table ZUBEHOER. For each row it looks up the accessory and the main article in
' BPArtikel, marks the main article as having accessories, and appends the main/accessory pair to
' BPArtikelZusaetze if that pair is not there yet. One reused BGWProgress value travels through
' ReportProgress, and ProgressChanged routes it by Art to the progress bar, its label or the
' status grid. RunWorkerCompleted empties the imported table and records the outcome in
' BGWZubehör_Status, and a button copies the start parameter to the clipboard.
Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the worker thread. Setup failures set e.Cancel and return at once. Per-row problems
    ''' are logged and jump to weiter_mit_naechstem_Satz, so one bad row does not stop the import. A
    ''' full pass sets e.Result to 100, which RunWorkerCompleted reads as success.
    ''' </summary>
    Private Sub BGWZubehoer_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGWZubehoer.DoWork

        ' The same BGWProgress value is reused for every report, so fields such as Meldung keep
        ' what an earlier report set; the progress-bar label later shows the Meldung from the
        ' start report.
        Dim BPFortschritt As BGWProgress = Nothing

        Dim B As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim progcount As Integer = 0
        Dim rekordcount As Integer
        Dim strHauptArtikelnummer As String
        Dim strZubehoerArtikelnummer As String

        'Mit gewünschtem Kürzel vor der Lieferantenartikelnummer
        Dim LiefKuerzel = lblLiefKuerzel.Text
        ' True means article numbers are looked up exactly as read; False means LiefKuerzel and a
        ' hyphen are put in front of both numbers before each lookup.
        Dim blnKeinKuerzelGewuenscht As Boolean

        'mit gewünschtem Kürzel vor der Lieferantenartikelnummer?
        If KeinKuerzelgewuenscht(LiefKuerzel) = True Then
            'es soll kein Kürzel vor der Lieferantenartikelnummer stehen
            blnKeinKuerzelGewuenscht = True
        Else
            blnKeinKuerzelGewuenscht = False
        End If

        ' An empty reference would make every row unreadable, so the run is cancelled before the
        ' input file is read, and RunWorkerCompleted then reports Abbruch.
        Dim strHauptartikelnummerVerweis = FBGetProgrammParameter("LokaldateiZubehoerHartnr", FBProgramParameterType.String, "LIEFPARAMETER", FB_CON_LieferantTabelle).ToString
        If strHauptartikelnummerVerweis.Length = 0 Then
            Meldung = "Da stimmt was nicht mit der Zuordnung der Zubehörtabelle zur " & BPProgrammversion & " Datenbank. (Feld für Hauptartikelnummerverweis ist leer)"
            MessageBox.Show(Meldung)
            Protokoll.WriteErrorEntry("BGWZubehör: " & Meldung)
            e.Cancel = True
            Exit Sub
        End If

        Dim strZubehoerArtikelnummerverweis = FBGetProgrammParameter("LokaldateiZubehoerArtnr", FBProgramParameterType.String, "LIEFPARAMETER", FB_CON_LieferantTabelle).ToString
        If strZubehoerArtikelnummerverweis.Length = 0 Then
            Meldung = "Da stimmt was nicht mit der Zuordnung der Zubehörtabelle zur " & BPProgrammversion & " Datenbank. (Feld für Artikelnummerverweis ist leer)"
            MessageBox.Show(Meldung)
            Protokoll.WriteErrorEntry("BGWZubehör: " & Meldung)
            e.Cancel = True
            Exit Sub
        End If
        ' Unlike the checks above, this failure reaches the status grid through ReportProgress
        ' with Art DGVSTATUSMELDUNG instead of a message box, and then the run is cancelled.
        If Not Sylvan_Dateieinlesen(GetQuelldateiCSVIWerte("ZUBEHOER", "ZUBEHOER")) = True Then
            Meldung = "Es gab einen Fehler beim Einlesen der Dokumentedatei. Bitte prüfen Sie das in den Einstellungen des Lieferanten."
            BPFortschritt.Art = BGWProgressArt.DGVSTATUSMELDUNG
            BPFortschritt.DGVStatusmeldung = Meldung
            BPFortschritt.Counter = progcount
            B.ReportProgress(0, BPFortschritt)
            Protokoll.WriteErrorEntry(Meldung)

            e.Cancel = True
            Exit Sub
        End If

        ' These optional expressions are evaluated per row, and only for newly appended accessory
        ' entries; an empty string leaves the matching column of BPArtikelZusaetze untouched.
        Dim strFaktEkKz As String = FBGetProgrammParameter("ZubehoerFaktEkKz", FBProgramParameterType.String, "LIEFPARAMETER", FB_CON_LieferantTabelle).ToString
        Dim blnFaktEkKz As Boolean

        Dim strFaktVkKz As String = FBGetProgrammParameter("ZubehoerFaktVkKz", FBProgramParameterType.String, "LIEFPARAMETER", FB_CON_LieferantTabelle).ToString
        Dim blnFaktVkKz As Boolean

        Dim strVgbEinfKz As String = FBGetProgrammParameter("ZubehoerVgbEinfKz", FBProgramParameterType.String, "LIEFPARAMETER", FB_CON_LieferantTabelle).ToString
        Dim blnVgbEinfKz As Boolean

        Dim strFaktAbfKz As String = FBGetProgrammParameter("ZubehoerFaktAbfKz", FBProgramParameterType.String, "LIEFPARAMETER", FB_CON_LieferantTabelle).ToString
        Dim blnFaktAbfKz As Boolean

        Dim strGruppenbezeichnung As String = FBGetProgrammParameter("ZubehoerGrpBez", FBProgramParameterType.String, "LIEFPARAMETER", FB_CON_LieferantTabelle).ToString


        ' The row count is fixed here and is the denominator of every percentage below; an empty
        ' table skips the loop, so the division is never reached with zero.
        rekordcount = FBDataset.Tables("ZUBEHOER").Rows.Count
        BPFortschritt.Art = BGWProgressArt.MELDUNG
        BPFortschritt.Meldung = "Zubehör wird eingelesen"
        BPFortschritt.Counter = progcount
        BPFortschritt.Rekordanzahl = rekordcount
        B.ReportProgress(0, BPFortschritt)

        'Nach ArtikelNummer sortieren
        BPArtikel.Indices("Nr").Select()
        BPArtikelZusaetze.Indices("ARTNR").Select()

        LL.Fields.Clear()
        LL_Define_Fields_LastField = ""
        LL_Define_Fields("ALLEFELDER", True)

        Protokoll.WriteEntry("Start der großen Schleife", 999)

        ' LL_CurrentDataRow is the loop variable itself, and LL_Define_Vars is called for each row
        ' before any of the evaluations below.
        For Each LL_CurrentDataRow In FBDataset.Tables("ZUBEHOER").Rows

            LL_Define_Vars()

            ' Hauptartikelnummer  
            strHauptArtikelnummer = ""
            Dim strGrpBezTemp As String
            Try
                ' The configured reference is passed to LL.EvaluateExpression and the result
                ' converted with CStr; an exception logs its message and skips the row.
                strHauptArtikelnummer = CStr(LL.EvaluateExpression(strHauptartikelnummerVerweis, False))
            Catch ex As Exception
                Meldung = "(ZubehörHauptartikelNr): " & vbCrLf & ex.Message
                Protokoll.WriteErrorEntry(Meldung)
                GoTo weiter_mit_naechstem_Satz
            End Try
            ' Adjustment happens before the empty check and before the prefix, so a number that
            ' adjusts to an empty string is skipped, and the prefix alone never passes as a
            ' number.
            strHauptArtikelnummer = BPArtikelnummerAnpassen(strHauptArtikelnummer)
            If strHauptArtikelnummer = "" Then
                Meldung = "Keine Zubehör Hauptartikelnummer gefunden."
                Protokoll.WriteEntryProcedure(Meldung, 999)
                GoTo weiter_mit_naechstem_Satz
            End If
            'Wunsch umsetzen, dass der Lieferantenartikel so angepasst wird wie der internen Artikel
            If Not blnKeinKuerzelGewuenscht Then strHauptArtikelnummer = LiefKuerzel & "-" & strHauptArtikelnummer
            Protokoll.WriteEntry("Hauptartikelnummer: " & strHauptArtikelnummer, 999)

            ' Zubehörartikelnummer  
            strZubehoerArtikelnummer = ""

            Try
                strZubehoerArtikelnummer = CStr(LL.EvaluateExpression(strZubehoerArtikelnummerverweis, False))
            Catch ex As Exception
                Meldung = "(ZubehörartikelNr): " & vbCrLf & ex.Message
                Protokoll.WriteErrorEntry(Meldung)
                GoTo weiter_mit_naechstem_Satz
            End Try

            strZubehoerArtikelnummer = BPArtikelnummerAnpassen(strZubehoerArtikelnummer)
            ' Logged before the check, so an empty accessory number also shows up in the log.
            Protokoll.WriteEntry("Zubehörartikelnummer: " & strZubehoerArtikelnummer, 999)
            If strZubehoerArtikelnummer = "" Then
                Meldung = "Keine Zubehörartikelnummer gefunden."
                Protokoll.WriteEntryProcedure(Meldung, 999)
                GoTo weiter_mit_naechstem_Satz
            End If
            'Wunsch umsetzen, dass der Lieferantenartikel so angepasst wird wie der internen Artikel
            If Not blnKeinKuerzelGewuenscht Then strZubehoerArtikelnummer = LiefKuerzel & "-" & strZubehoerArtikelnummer

            'gibt es den Zubehörartikel?
            If BPArtikel.IsRanged Then BPArtikel.CancelRange()
            BPArtikel.First()
            BPArtikel.SetKey()
            BPArtikel.Fields("ARTNR").AsString = strZubehoerArtikelnummer
            If BPArtikel.GotoKey = False Then
                Meldung = strZubehoerArtikelnummer & " - Den Zubehärartikel gibt es nicht."
                Protokoll.WriteEntry("BGWZubehör: " & Meldung, 999)
                GoTo weiter_mit_naechstem_Satz
            End If

            Protokoll.WriteEntry("Der Zubehörartikel wurde gefunden.", 10)

            'gibt es den Hauptartikel?
            If BPArtikel.IsRanged Then BPArtikel.CancelRange()
            BPArtikel.First()
            BPArtikel.SetKey()
            BPArtikel.Fields("ARTNR").AsString = strHauptArtikelnummer
            If BPArtikel.GotoKey = False Then
                Meldung = strHauptArtikelnummer & " - Den Hauptartikel gibt es nicht."
                Protokoll.WriteEntry("BGWZubehör: " & Meldung, 999)
                GoTo weiter_mit_naechstem_Satz
            Else
                Protokoll.WriteEntry("Der Hauptartikel: " & strHauptArtikelnummer & " wurde gefunden", 10)
            End If

            'KZ Zubehör vorhanden
            If Not BooleanNotDBnull(BPArtikel.Fields("ZUSAETZEKZ").Value, False) Then
                'Haken setzen
                Try
                    ' A null flag counts as False and is written. A main article that is already
                    ' flagged gets no Edit or Post. If Edit or Post fails, the change is cancelled
                    ' and the row skipped, so no accessory entry is created for an unflagged main
                    ' article.
                    BPArtikel.Edit()
                Catch ex2 As Exception
                    BPArtikel.Cancel()
                    GoTo weiter_mit_naechstem_Satz
                End Try
                BPArtikel.Fields("ZUSAETZEKZ").Value = True
                Try
                    BPArtikel.Post()
                Catch ex As Exception
                    BPArtikel.Cancel()
                    Protokoll.WriteErrorEntry("BGWZubehör: Kennzeichen beim Hauptartikel " & strHauptArtikelnummer & " konnte nicht gespeichert werden: " & ex.Message)
                    GoTo weiter_mit_naechstem_Satz
                End Try

            End If

            ' Reached both when the flag was just saved and when it was already set.
            Protokoll.WriteEntry("Beim Hauptartikel wurde der Haken gesetzt, dass dieser Zubehör hat", 10)

            ' Zubehörtabelle
            If BPArtikelZusaetze.IsRanged Then BPArtikelZusaetze.CancelRange()
            BPArtikelZusaetze.SetKey()
            BPArtikelZusaetze.Fields("ZArtNr").AsString = strHauptArtikelnummer
            BPArtikelZusaetze.Fields("ArtNr").AsString = strZubehoerArtikelnummer
            'Wenn gefunden, dann braucht nicht neu geschrieben werden
            'wenn nicht gefunden, dann neu eingeben
            If BPArtikelZusaetze.GotoKey = False Then
                Try
                    ' If Append fails, the record is cancelled and the row skipped, so no
                    ' half-open insert stays pending for the next row.
                    BPArtikelZusaetze.Append()
                Catch ex As Exception
                    BPArtikelZusaetze.Cancel()
                    Protokoll.WriteErrorEntry("BGWZubehör: Zubehöreintrag " & strHauptArtikelnummer & " / " & strZubehoerArtikelnummer & " konnte nicht angelegt werden: " & ex.Message)
                    GoTo weiter_mit_naechstem_Satz
                End Try
                Protokoll.WriteEntry("Zubehörtabelle steht für Editierung nun bereit", 10)

                BPArtikelZusaetze_ARTNR.Text = strZubehoerArtikelnummer
                BPArtikelZusaetze_ZARTNR.Text = strHauptArtikelnummer

                ' Every new entry starts with quantity 1.
                BPArtikelZusaetze_MGE.Text = "1"
                'Weil Hauptartikel auch die Einheit für Zubehör genutzt wird
                BPArtikelZusaetze_EINH.Text = StringNOTDBNull(BPARTIKEL_EINH.Text, "")
                'Leztmöglicher Zugriff, sonst kommt eine Fehlermeldung durch LL
                BPArtikelZusaetze_VgbEinfKz.Value = 0

                'ÜberLeisten Logik
                If strFaktEkKz <> "" Then
                    ' Each flag expression is evaluated and converted with CBool. A failure is
                    ' only logged, so the record is still posted without that flag taken from the
                    ' file.
                    Try
                        blnFaktEkKz = CBool(LL.EvaluateExpression(strFaktEkKz, True))
                        BPArtikelZusaetze.Fields("FaktEkKz").Value = blnFaktEkKz
                    Catch ex3 As Exception
                        Protokoll.WriteErrorEntry("Beim Versuch herauszufinden, ob FaktEkKz true oder false ist gab es einen Fehler: " & ex3.Message)
                    End Try
                End If

                'ÜberLeisten Logik
                If strFaktVkKz <> "" Then
                    Try
                        blnFaktVkKz = CBool(LL.EvaluateExpression(strFaktVkKz, True))
                        BPArtikelZusaetze.Fields("FaktVkKz").Value = blnFaktVkKz
                    Catch ex3 As Exception
                        Protokoll.WriteErrorEntry("Beim Versuch herauszufinden, ob FaktVkKz true oder false ist gab es einen Fehler: " & ex3.Message)
                    End Try
                End If

                'ÜberLeisten Logik
                If strVgbEinfKz <> "" Then
                    ' VgbEinfKz was already set to 0 above, so it stays 0 when this expression is
                    ' empty or fails.
                    Try
                        blnVgbEinfKz = CBool(LL.EvaluateExpression(strVgbEinfKz, True))
                        BPArtikelZusaetze.Fields("VgbEinfKz").Value = blnVgbEinfKz
                    Catch ex3 As Exception
                        Protokoll.WriteErrorEntry("Beim Versuch herauszufinden, ob VgbEinfKz true oder false ist gab es einen Fehler: " & ex3.Message)
                    End Try
                End If

                'ÜberLeisten Logik
                If strFaktAbfKz <> "" Then
                    Try
                        blnFaktAbfKz = CBool(LL.EvaluateExpression(strFaktAbfKz, True))
                        BPArtikelZusaetze.Fields("FaktAbfKz").Value = blnFaktAbfKz
                    Catch ex3 As Exception
                        Protokoll.WriteErrorEntry("Beim Versuch herauszufinden, ob FaktAbfKz true oder false ist gab es einen Fehler: " & ex3.Message)
                    End Try
                End If


                'ÜberLeisten Logik
                If strGruppenbezeichnung <> "" Then
                    ' StringNOTDBNull turns a null result into an empty string before it is stored
                    ' as GrpBez.
                    Try
                        strGrpBezTemp = StringNOTDBNull(LL.EvaluateExpression(strGruppenbezeichnung, True), "")
                        BPArtikelZusaetze.Fields("GrpBez").Value = strGrpBezTemp
                    Catch ex3 As Exception
                        Protokoll.WriteErrorEntry("Beim Versuch herauszufinden, welchen Inhalt die Gruppenbezeichnung bekommen soll gab es einen Fehler: " & ex3.Message)
                    End Try
                End If

                'Zubehörinhalte posten
                Try
                    ' Posting writes all values set since Append. On failure the insert is
                    ' cancelled and logged, while the main article keeps the flag that was already
                    ' saved.
                    BPArtikelZusaetze.Post()
                Catch ex As Exception
                    BPArtikelZusaetze.Cancel()
                    Protokoll.WriteErrorEntry("BGWZubehör: Zubehöreintrag " & strHauptArtikelnummer & " / " & strZubehoerArtikelnummer & " konnte nicht gespeichert werden: " & ex.Message)
                    GoTo weiter_mit_naechstem_Satz
                End Try

                Protokoll.WriteEntry("Alle Einträge für diesen Artikel erledigt.", 10)


            End If

' Every row passes here, skipped or not, so progcount reaches rekordcount and the bar ends at 100.
' Example: row 3 of 8 gives 300/8 = 37.5, which CInt rounds to 38; row 1 of 8 gives 12.5, which
' rounds to the even 12.
weiter_mit_naechstem_Satz:
            'Hochzählen 'Fortschrittsanzeige
            progcount += 1
            BPFortschritt.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            BPFortschritt.Counter = progcount
            BPFortschritt.Rekordanzahl = rekordcount
            B.ReportProgress(CInt((progcount * 100) / rekordcount), BPFortschritt)
            ' Cancellation is checked only here, once per row, after that row's changes have been
            ' posted or abandoned.
            If B.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If

        Next ' nächstes Product
        ' RunWorkerCompleted counts exactly 100 as full success.
        e.Result = 100
    End Sub

    '   ReportProgress übernimmt die Anzeige
    '   ReportProgress({Progress}, {ProgressState})
    Private Sub BGWZubehoer_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BGWZubehoer.ProgressChanged

        ' UserState carries the BGWProgress from DoWork, and its Art decides which control gets
        ' the report.
        Dim BPFortschritt As BGWProgress = CType(e.UserState, BGWProgress)

        Select Case BPFortschritt.Art

            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                ' In these single-line Ifs the Refresh after the colon belongs to the If, so the
                ' form is repainted only when a control is made visible.
                If PBar1.Visible = False Then PBar1.Visible = True : Refresh()
                If lblPBar1.Visible = False Then lblPBar1.Visible = True : Refresh()
                If lblPBar2.Visible = True Then lblPBar2.Visible = False
                If PBar2.Visible = True Then PBar2.Visible = False

                Try
                    ' Values outside the bar's Minimum to Maximum range throw; the empty Catch
                    ' keeps the import running and leaves the bar unchanged.
                    PBar1.Value = e.ProgressPercentage
                Catch ex As Exception
                End Try
                ' The label changes only for the first nine rows, every tenth row and the last
                ' one; with 250 rows it changes at 1 to 9, then 10, 20 and so on up to 250.
                If BPFortschritt.Counter Mod 10 = 0 Or
             BPFortschritt.Counter < 10 Or
             BPFortschritt.Counter = BPFortschritt.Rekordanzahl Then
                    lblPBar1.Text = BPFortschritt.Meldung & " " & BPFortschritt.Counter & "/" &
                                      BPFortschritt.Rekordanzahl
                End If

            Case BGWProgressArt.FEHLER
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, BPFortschritt.Meldung)
            Case BGWProgressArt.DGVSTATUSMELDUNG
                ' Used by DoWork when the input file cannot be read, and shown in red.
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, BPFortschritt.DGVStatusmeldung)
            Case BGWProgressArt.MELDUNG
                ' Start messages go to the grid in green, into the log at level 999 and onto the
                ' bar label.
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, BPFortschritt.Meldung)
                Protokoll.WriteEntry(BPFortschritt.Meldung, 999)
                lblPBar1.Text = BPFortschritt.Meldung
                lblPBar1.Visible = True

                Refresh()
        End Select

    End Sub

    Private Sub BGWZubehoer_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGWZubehoer.RunWorkerCompleted

        ' Runs after DoWork ends on any path. The imported rows are cleared and the table disposed
        ' whatever the outcome, and errors from either step are ignored.
        PBar1.Visible = False
        lblPBar1.Visible = False

        'Leeren des Datasets
        Try
            If Not IsNothing(FBDataset.Tables("ZUBEHOER")) Then FBDataset.Tables("ZUBEHOER").Clear()
        Catch ex As Exception
        End Try

        Try
            If Not IsNothing(FBDataset.Tables("ZUBEHOER")) Then FBDataset.Tables("ZUBEHOER").Dispose()
        Catch ex As Exception
        End Try


        'Bei eventuellem Fehler
        If Not e.Error Is Nothing Then

            ' An exception that escaped DoWork arrives here. The grid gets only this first
            ' sentence; message, stack trace, source and inner exception are added afterwards for
            ' the log and the message box.
            Meldung = "Ein Fehler ist bei BGWZubehör aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.PRED, Meldung)
            Meldung &= vbCrLf
            Meldung = Meldung & "Message: " & e.Error.Message & vbCrLf
            Meldung = Meldung & "Stacktrace: " & e.Error.StackTrace.ToString & vbCrLf
            Meldung = Meldung & "Source: " & e.Error.Source & vbCrLf
            If Not IsNothing(e.Error.InnerException) Then
                Meldung = Meldung & "InnerException: " & e.Error.InnerException.ToString & vbCrLf
            End If
            Protokoll.WriteErrorEntry("BGWZubehoer_RunWorkerCompleted: " & Meldung)

            'Protokoll öffnen
            Protokollordneröffnen()

            'Infofeld
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
            ' Each outcome sets BGWZubehör_Status: ABBRUCH for an error or cancellation, and
            ' FERTIG only for a result of 100.
            BGWZubehör_Status = BGW_Status.ABBRUCH

            'Bei Ausbruch
        ElseIf e.Cancelled = True Then

            ' Reached when DoWork set e.Cancel, after a failed setup check or a cancellation
            ' request. e.Result is read only in the last branch, because the property throws for a
            ' run that was cancelled or failed.
            Meldung = "Abbruch"
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, Meldung)
            BGWZubehör_Status = BGW_Status.ABBRUCH

        Else
            ' Was rückgemeldet werden soll, steht in
            ' e.Result, hier als 100% an Cancel übergeben
            If CInt(e.Result) = 100 Then
                ' ohne cancel (dann kein Protokoll erstellen)
                Meldung = "Zubehör komplett eingelesen."
                Protokoll.WriteEntry("BGWZubehoer_RunWorkerCompleted: " & Meldung, 999)
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, Meldung)
                BGWZubehör_Status = BGW_Status.FERTIG
            Else
                ' Any other result is handled like an error: red entry, log folder opened, message
                ' box and ABBRUCH.
                Meldung = "Ein Fehler ist bei BGWZubehör aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, Meldung)
                Protokollordneröffnen()
                MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
                BGWZubehör_Status = BGW_Status.ABBRUCH
            End If
        End If
    End Sub


    ''' <summary>
    ''' Copies the start parameter shown on the form to the clipboard and always reports the outcome
    ''' in an information box; a clipboard exception only changes the message.
    ''' </summary>
    Private Sub CmdZwischenablage_Click(sender As Object, e As EventArgs) Handles CmdZwischenablage.Click
        Try
            ' Mid from position 27 drops the heading and its line break, the first 26 characters
            ' of the label. A shorter text gives an empty string.
            My.Computer.Clipboard.SetText(Mid(lblStartparameter.Text, 27))
            Meldung = "Der Aufrufparameter wurde in die Zwischenablage kopiert."
        Catch ex As Exception
            Meldung = "Der Aufrufparameter konnte nicht in die Zwischenablage kopiert werden."
        End Try
        MessageBox.Show(Meldung, "HINWEIS", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
    End Sub

End Class
