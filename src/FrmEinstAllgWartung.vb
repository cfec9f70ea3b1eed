' A maintenance form that runs two jobs and shares its status label and progress bar between them.
' The delete job asks the user to confirm a backup and loads the supplier table. It then starts a
' BackgroundWorker that walks the BPArtikel cursor and unblocks and deletes articles blocked for
' at least the number of days in nudLoeschtage. The worker sends BGWProgress messages to the
' ProgressChanged handler, and RunWorkerCompleted reports the outcome, while the click handler
' pumps messages until the worker finishes. The compaction job runs on the UI thread and compacts
' each supplier database in turn, skipping databases that still hold old tables and stopping at
' the first failure.
Imports System.Collections
Imports System.ComponentModel
Imports FirebirdSql.Data.FirebirdClient
Imports PureComponents.EntrySet

Public Class FrmEinstAllgWartung

    ''' <summary>
    ''' The label, bar and cancel button stay hidden until a job makes them visible.
    ''' </summary>
    Private Sub FrmEinstAllgWartung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblStatus.Visible = False
        Me.pBarFortschritt.Visible = False
        Me.cmdAbbruch.Visible = False
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, with the day count in e.Argument. An article is deleted only if
    ''' it passes every check in turn: its number contains "-", the prefix is a known supplier
    ''' abbreviation, GSPKZ is true, the block date plus Tage is not in the future, and GSPINFO does
    ''' not mark it as a piece-list article. Every rejected article is only logged.
    ''' </summary>
    Private Sub BGWGesperrteLoeschen_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs) Handles BGWGesperrteLoeschen.DoWork
        Dim bgwp As BGWProgress = Nothing

        ' e.Argument is the Double returned by Val, so non-numeric text arrives as 0. Tage 0 then
        ' accepts every blocked article whose block date is not in the future.
        Dim Tage As Integer = CInt(e.Argument)

        Dim RS As String
        Dim Lieferantenkuerzel As String

        Dim iCounter As Integer = 0

        'Jetzt ein Objekt festlegen, das das Ergebnis aufnimmt, ob es ein Lieferant, der mit SelvoLio konvertiert wurde, handelt. 
        Dim Lieferanten As New Hashtable

        'Lieferantenkuerzel aufnehmen, um sie mit den Artikelnummern vergleichen zu können.
        For Each r As DataRow In FBDataset.Tables("Lieferanten").Rows
            ' Keys are upper-cased supplier abbreviations. Hashtable.Add throws on a duplicate
            ' key, so two suppliers whose abbreviations differ only in case end the worker, and
            ' the error reaches RunWorkerCompleted as e.Error.
            Lieferanten.Add(r.Item("Kuerzel").ToString.ToUpper, r.Item("Lieferantname").ToString.ToUpper)
        Next

        Dim BGW As BackgroundWorker = DirectCast(sender, BackgroundWorker)
        'Größe des Forstschritts aufnehmen, um anhand der Schleifendurchläufe den %-Wert zu berechnen
        Dim Size As Integer = BPArtikel.RecordCount
        'Header darüber
        bgwp.Art = BGWProgressArt.MELDUNG
        bgwp.Counter = 0
        bgwp.Rekordanzahl = Size
        BGW.ReportProgress(0, bgwp)

        'Der Artikel soll gelöscht werden, wenn er bereits 'Tage' Tage gesperrt ist.
        BPArtikel.First()
        ' Starts at the first record and stops at Eof. Size was read before any deletion and stays
        ' fixed as the divisor for the percentage.
        While Not BPArtikel.Eof
            ' Reset for each article; it decides below whether the cursor must be advanced.
            Dim Geloescht As Boolean = False
            iCounter += 1
            'Artikelnummer ermitteln.
            RS = StringNOTDBNull(BPArtikel.Fields("ARTNR").Text, "")
            ' Ist es überhaupt ein SellaTix-Artikel?
            If InStr(RS, "-") = 0 Then ' Die Artikelnummer hat kein ArtNrTrenner - es kann also kein Lieferantenartikel sein.
                ' An article number without "-" is left unchanged.
                Meldung = RS & " ist kein SellaTix Artikel."
                Protokoll.WriteEntry("BGWGesperrteLoeschen: " & Meldung, ProtokollEreignisTyp.Info)
            Else
                'Jetzt das Kuerzel ermitteln. InStr sucht das ArtNrTrenner in der Artikelnummer.
                Lieferantenkuerzel = Microsoft.VisualBasic.Left(RS, InStr(RS, "-") - 1)
                ' The prefix is the text before the first "-", so "ABC-12345" gives "ABC". The
                ' Hashtable lookup is case-sensitive against upper-cased keys, so only an
                ' upper-case prefix can match.
                If Not Lieferanten.ContainsKey(Lieferantenkuerzel) Then ' Das kann man auch so abfragen, denn das Ergebnis ist sowieso Boolean.
                    Meldung = RS & " ist kein SellaTix Artikel."
                    Protokoll.WriteEntry("BGWGesperrteLoeschen: " & Meldung, ProtokollEreignisTyp.Info)
                Else
                    ' Jetzt ist sicher, dass es ein ul-Artikel ist.
                    If Not BooleanNotDBnull(BPArtikel.Fields("GSPKZ").Value, False) Then ' Ist der Datensatz überhaupt Gesperrt? Hier nicht sichern.
                        ' A NULL GSPKZ counts as False, so such articles are skipped here as well.
                        Meldung = RS & " ist nicht gesperrt."
                        Protokoll.WriteEntry("BGWGesperrteLoeschen: " & Meldung, ProtokollEreignisTyp.Info)

                    Else
                        ' Jetzt ermitteln, ob 'Tage' Tage verstrichen sind, seit der Artikel gesperrt wurde.

                        If DateAdd(DateInterval.Day, Tage, DateNOTDBNull(BPArtikel.Fields("GSPDAT").Value, New Date(1900, 1, 1))) > Now Then
                            ' A missing GSPDAT defaults to 1 January 1900, so a blocked article
                            ' without a date always counts as old enough. With Tage 30 and a block
                            ' on 1 March, the article qualifies from 31 March at the same time of
                            ' day.
                            Meldung = RS & " ist nicht lange genug gesperrt."
                            Protokoll.WriteEntry("BGWGesperrteLoeschen: " & Meldung, ProtokollEreignisTyp.Info)
                        Else
                            ' Ist es ein Stücklistenartikel zu einem Hauptartikel? Dann sollte er nicht gelöscht werden?
                            If InStr(UCase(StringNOTDBNull(BPArtikel.Fields("GSPINFO").Text, "")), "STÜCKLISTENARTIKEL") > 0 Then ' Das ist der Sperrtext des Stücklistenartikels im BP
                                ' Es wird nicht gelöscht, denn der Datensatz bleibt erstmal als Summenposten bestehen.
                                Meldung = RS & " ist ein Stücklistenartikel zu einem Hauptartikel - der Artikel kann nicht gelöscht werden."
                                ' The text may appear anywhere in GSPINFO, because the match runs
                                ' on the upper-cased field.
                                Protokoll.WriteEntry("BGWGesperrteLoeschen: " & Meldung, ProtokollEreignisTyp.Info)
                            Else
                                ' Artikel wurde länger als 'Tage' Tage gesperrt. Jetzt die Löschprüfung simulieren: 
                                ' Der Artikel wird als 'nicht mehr gesperrt' eingetragen.
                                ' Nur so lässt er sich überhaupt aus dem BP entfernen.

                                ' Versuch den Datensatz zu bearbeiten.
                                BPArtikel.Edit()

                                ' This Edit/Post pair is not inside a Try. An exception here ends
                                ' the whole worker and shows up as e.Error.
                                BPArtikel.Fields("GSPKZ").Value = False

                                BPArtikel.Post()

                                ' The cleared GSPKZ flag is already posted at this point. An
                                ' article whose Delete then fails is blocked again in the Catch.
                                Try
                                    ' A failure of this Edit is only logged and the edit
                                    ' discarded, and the Delete below is still attempted.
                                    BPArtikel.Edit()
                                Catch ex As Exception
                                    ' Kann der Datensatz nicht editiert werden? Dann ist es vielleicht ein Stücklistenartikel? Dann einfach ignorieren.
                                    BPArtikel.Cancel()
                                    Meldung = "Es gab Probleme den Datensatz vom Artikel: " & RS &
                                  " zu editieren: " & ex.Message
                                    Protokoll.WriteEntry("BGWGesperrteLoeschen: " & Meldung, ProtokollEreignisTyp.Info)
                                End Try

                                Try
                                    ' A refusal by Delete surfaces as an exception and is handled
                                    ' in the Catch, so one undeletable article does not stop the
                                    ' run.
                                    BPArtikel.Delete()
                                    Meldung = RS & " wurde gelöscht."
                                    Protokoll.WriteEntry("BGWGesperrteLoeschen: " & Meldung, ProtokollEreignisTyp.Info)
                                    Geloescht = True
                                Catch ex As Exception

                                    ' Cancel drops the failed operation before the record is
                                    ' edited again. Only GSPKZ is restored and GSPDAT is left
                                    ' untouched, so the article qualifies again on the next run.
                                    BPArtikel.Cancel()
                                    Meldung = "Es gab Probleme den Datensatz vom Artikel: " & RS &
                                  " zu löschen: " & ex.Message
                                    Protokoll.WriteEntry("BGWGesperrteLoeschen: " & Meldung, ProtokollEreignisTyp.Info)
                                    ' The article stays, so it is blocked again.
                                    BPArtikel.Edit()
                                    BPArtikel.Fields("GSPKZ").Value = True
                                    BPArtikel.Post()
                                End Try
                            End If
                        End If
                    End If
                End If
            End If

            ' After a deletion Next is skipped, because the loop relies on Delete leaving the
            ' cursor on the following record. Calling Next there as well would pass over one
            ' article unchecked.
            If Not Geloescht Then BPArtikel.Next()

            ' Progress goes out every 10 articles to limit cross-thread messages. With Size 200,
            ' iCounter 50 gives 25 %. Rekordanzahl is re-read here and shrinks as articles are
            ' deleted, while the percentage keeps using the fixed Size.
            If iCounter Mod 10 = 0 Then
                bgwp.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                bgwp.Counter = iCounter
                bgwp.Rekordanzahl = BPArtikel.RecordCount
                BGW.ReportProgress(CInt(iCounter * 100 / Size), bgwp)
            End If

            ' Cancellation is checked only after the current article has been fully handled and
            ' the cursor moved. e.Cancel sends RunWorkerCompleted into its Cancelled branch, and
            ' e.Result stays unset.
            If BGW.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
        End While
        ' The first final report forces the bar to 100, and the second carries the summary text.
        ' Size in that text is the article count before any deletion.
        bgwp.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
        bgwp.Counter = iCounter
        bgwp.Rekordanzahl = BPArtikel.RecordCount
        BGW.ReportProgress(100, bgwp)
        bgwp.Art = BGWProgressArt.MELDUNG
        bgwp.Meldung = Size & " Artikel geprüft - FERTIG."
        BGW.ReportProgress(100, bgwp)
        ' RunWorkerCompleted treats exactly 100 as the success marker.
        e.Result = 100
    End Sub


    ''' <summary>
    ''' Runs on the UI thread. MELDUNG only replaces the label text, while FORTSCHRITTSANZEIGE first
    ''' makes the bar and label visible and then updates them.
    ''' </summary>
    Private Sub BGWGesperrteLoeschen_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BGWGesperrteLoeschen.ProgressChanged
        'Nachrichten dieser Art bearbeiten
        Dim bgwp As BGWProgress = DirectCast(e.UserState, BGWProgress)

        Select Case bgwp.Art

            Case BGWProgressArt.MELDUNG
                Me.lblStatus.Text = bgwp.Meldung
                Me.Refresh()

            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                If Not Me.pBarFortschritt.Visible Then
                    Me.pBarFortschritt.Visible = True
                    Me.Refresh()
                End If
                If Not Me.lblStatus.Visible Then
                    Me.lblStatus.Visible = True
                    Me.Refresh()
                End If

                ' Or evaluates all three tests. The final report passes only if Counter is a
                ' multiple of 10 or equals the current Rekordanzahl. For example, after 205 checks
                ' and 5 deletions the counts are 205 and 200, so the label and bar keep the
                ' previous values.
                If bgwp.Counter Mod 10 = 0 Or bgwp.Counter = 1 Or bgwp.Counter = bgwp.Rekordanzahl Then
                    Me.lblStatus.Text = "Artikel werden geprüft: " & bgwp.Counter & "/" & bgwp.Rekordanzahl
                    Me.pBarFortschritt.Value = e.ProgressPercentage
                End If

                Exit Select


        End Select

    End Sub

    ''' <summary>
    ''' e.Error must be tested before e.Result, and e.Cancelled must be tested before it too.
    ''' Reading Result throws when the worker failed or was cancelled.
    ''' </summary>
    Private Sub BGWGesperrteLoeschen_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BGWGesperrteLoeschen.RunWorkerCompleted
        Me.cmdAbbruch.Visible = False
        If e.Error IsNot Nothing Then
            Meldung = "Ein Fehler ist beim Sperren von Datensätzen aufgetreten. Bitte wiederholen Sie den Vorgang mit PROTOKOLL und mailen das Protokoll zur Überprüfung an Allerex." & vbNewLine
            Meldung &= e.Error.Message
            MessageBox.Show(Meldung, "FEHLER",
                            MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Protokoll.WriteErrorEntry("frmWartung: " & Meldung)
            Me.lblStatus.Text = "Fehler..."
        ElseIf e.Cancelled = True Then
            Protokoll.WriteEntry("frmWartung: ABBRUCH", ProtokollEreignisTyp.Info)
            Me.lblStatus.Text = "Abbruch..."
        Else
            ' Any completed run that did not set Result to 100 is treated as an error.
            If CInt(e.Result) = 100 Then
                Protokoll.WriteEntry("frmWartung: FERTIG", ProtokollEreignisTyp.Info)
            Else
                Meldung = "Ein Fehler ist beim Sperren von Datensätzen aufgetreten. Bitte wiederholen Sie den Vorgang mit PROTOKOLL und mailen das Protokoll zur Überprüfung an Allerex." & vbNewLine
                Meldung &= e.Error.Message
                MessageBox.Show(Meldung, "FEHLER",
                                MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Protokoll.WriteErrorEntry("frmWartung: " & Meldung)
                Me.lblStatus.Text = "Fehler..."
            End If
        End If
    End Sub

    ''' <summary>
    ''' CancelAsync only sets CancellationPending. The worker stops after it finishes the article it
    ''' is working on.
    ''' </summary>
    Private Sub CmdAbbruch_Click(sender As Object, e As EventArgs) Handles cmdAbbruch.Click
        If BGWGesperrteLoeschen.IsBusy Then BGWGesperrteLoeschen.CancelAsync()
    End Sub

    ''' <summary>
    ''' The IsBusy guard keeps a second worker from starting. The backup question defaults to No.
    ''' </summary>
    Private Sub CmdGesperrteLoeschen_Click(sender As Object, e As EventArgs) Handles cmdGesperrteLoeschen.Click
        If BGWGesperrteLoeschen.IsBusy Then Exit Sub
        Meldung = "Diese Routine löscht Datensätze im " & BPProgrammversion & " die seit mehr als " & Me.nudLoeschtage.Text & " Tagen gesperrt sind." & vbNewLine
        Meldung &= "Dabei wird geprüft, ob der Artikel tatsächlich löschbar ist - also ob er beispielsweise noch auf Lager ist oder Umsatz hat." & vbNewLine
        Meldung &= "Nur, wenn der Artikel manuell im " & BPProgrammversion & " löschbar wäre, dann wird er auch hier gelöscht." & vbNewLine
        Meldung &= "Haben Sie eine aktuelle Datensicherung?" & vbNewLine
        If MessageBox.Show(Meldung, "Datensicherung vorhanden? ",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Meldung = "Bitte erstellen Sie zunächst eine Datensicherung."
            MessageBox.Show(Meldung, "Datensicherung erstellen!", MessageBoxButtons.OK, MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        Protokoll.WriteEntry("GESPERRTE_LÖSCHEN: Es wurde bestätigt, dass eine Datensicherung vorhanden ist.",
                             ProtokollEreignisTyp.Info)

        Me.cmdAbbruch.Visible = True
        ' The supplier table must be loaded before the worker starts, because the worker reads
        ' FBDataset.Tables("Lieferanten") to build its abbreviation lookup.
        FBFillDataset("Lieferanten", 20, "", "", "", Nothing, Nothing)
        Me.pBarFortschritt.Minimum = 0
        Me.pBarFortschritt.Maximum = 100
        ' The day count is passed as Val of the box text, so "30" becomes 30.0. The DoEvents loop
        ' keeps ProgressChanged and the cancel button working, yet this handler returns only after
        ' the worker has finished.
        BGWGesperrteLoeschen.RunWorkerAsync(Val(nudLoeschtage.Text))
        While BGWGesperrteLoeschen.IsBusy
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Runs only when the DBZUGRIFFSART parameter, upper-cased, equals "EMBEDDED". Otherwise the
    ''' user is told to use GBAK and nothing is compacted.
    ''' </summary>
    Private Sub CmdDBCompact_Click(sender As Object, e As EventArgs) Handles cmdDBCompact.Click
        If Not CStr(FBGetProgrammParameter("DBZUGRIFFSART", FBProgramParameterType.[STRING], "APPPARAMETER", Nothing)).ToUpper = "EMBEDDED" Then
            Meldung =
                "Diese Funktion klappt nur, wenn man den Datenbankzugriff über die integrierte Datenbanklösung herstellt." &
                vbNewLine
            Meldung &=
                " Mit dem Tool GBAK.EXE können Sie die Datenbank sichern und anschließend rücksichern, wenn der Firebird Server keinen Zugriff auf die Datenbank hat."
            MessageBox.Show(Meldung, "Nur mit integriertem Datenbankzugriff möglich.", MessageBoxButtons.OK,
                            MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        Meldung = "Sollen wirklich alle Datenbanken komprimiert werden? - Dieser Vorgang kann einige Minuten dauern und kann nicht unterbrochen werden?" &
                  vbNewLine
        Meldung &=
            "Wenn Sie einzelne Lieferantendatenbanken komprimieren wollen, dann können Sie dies bei den Lieferanteneinstellungen machen."
        ' With Programmstartparameter.Compact set, OrElse skips the question. Otherwise any answer
        ' except No proceeds.
        If Programmstartparameter.Compact OrElse MessageBox.Show(Meldung, "Alle komprimieren?",
                                                                 MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                                                 MessageBoxDefaultButton.Button2) <> DialogResult.No Then
            Cursor.Current = Cursors.WaitCursor
            Dim RS As String
            Dim Zaehler As Integer = 0
            FBFillDataset("Lieferanten", 20, "", "", "", Nothing, Nothing)
            Me.pBarFortschritt.Visible = True
            Me.pBarFortschritt.Minimum = 0
            ' The bar maximum is the supplier count, and each supplier, skipped or not, advances
            ' it by one.
            Me.pBarFortschritt.Maximum = FBDataset.Tables("Lieferanten").Rows.Count
            Me.lblStatus.Text = ""
            Me.lblStatus.Visible = True
            For Each dr As DataRow In FBDataset.Tables("Lieferanten").Rows
                Dim Ueberspringen As Boolean = False
                Meldung = "Datenbank: " & dr.Item("Datenbankpfad").ToString & " wird komprimiert."
                Me.lblStatus.Text = dr.Item("Lieferantname").ToString & " wird komprimiert."

                ' If the supplier database cannot be opened, the old-table checks are skipped and
                ' compaction is still attempted. Because the checks use ElseIf, only the first old
                ' table found is reported. These message boxes appear even when
                ' Programmstartparameter.Compact is set.
                If FBLieferantTabelleOeffnen(CInt(dr.Item("ID"))) Then
                    ' Prüfen, ob die Datenbank noch alte Tabellen enthält. Wenn ja, dann zuerst konvertieren.
                    If FBExistsTable("IMPORTARTIKEL", FB_CON_LieferantTabelle) Then
                        MessageBox.Show(dr.Item("Lieferantname").ToString &
                                        ": In der Lieferantendatenbank gibt es die Tabelle 'IMPORTARTIKEL' - das deutet darauf hin, dass dieser Lieferant noch nicht für UL3 konvertiert wurde. Das bitte zunächst erledigen.")
                        Ueberspringen = True
                    ElseIf FBExistsTable("BPARTIKEL", FB_CON_LieferantTabelle) Then
                        MessageBox.Show(dr.Item("Lieferantname").ToString &
                                        ": In der Lieferantendatenbank gibt es die Tabelle 'BPARTIKEL' - das deutet darauf hin, dass dieser Lieferant noch nicht für UL3 konvertiert wurde. Das bitte zunächst erledigen.")
                        Ueberspringen = True
                    ElseIf FBExistsTable("LKALKULATION", FB_CON_LieferantTabelle) Then
                        MessageBox.Show(dr.Item("Lieferantname").ToString &
                                        ": In der Lieferantendatenbank gibt es die Tabelle 'LKALKULATION' - das deutet darauf hin, dass dieser Lieferant noch nicht für UL3 konvertiert wurde. Das bitte zunächst erledigen.")
                        Ueberspringen = True
                    ElseIf FBExistsTable("LTABELLENFELDER", FB_CON_LieferantTabelle) Then
                        MessageBox.Show(dr.Item("Lieferantname").ToString &
                                        ": In der Lieferantendatenbank gibt es die Tabelle 'LTABELLENFELDER' - das deutet darauf hin, dass dieser Lieferant noch nicht für UL3 konvertiert wurde. Das bitte zunächst erledigen.")
                        Ueberspringen = True
                    End If
                End If
                If Not Ueberspringen Then
                    ' The supplier connection opened for the table check is released before the
                    ' file is compacted.
                    If Not IsNothing(FB_CON_LieferantTabelle) Then FB_CON_LieferantTabelle.Dispose()
                    ' The backup file is the database path plus ".FBK". Any return other than
                    ' "-----" is treated as error text and aborts the remaining suppliers, while
                    ' databases already compacted stay compacted.
                    RS = FBCompact_alt_nicht_mehr_verwenden(dr.Item("Datenbankpfad").ToString,
                                                            CStr(dr.Item("Datenbankpfad")) & ".FBK")
                    If RS <> "-----" Then
                        ' Damit ist ein Wert zu erkennen, der keine korrespondierende Datenbank hat. 
                        Meldung = "Es ist ein Fehler aufgetreten. Das Komprimieren wird abgebrochen." & vbNewLine
                        Meldung &= RS
                        Cursor.Current = Cursors.Default
                        Me.lblStatus.Text = " Fehler bei: " & dr.Item("Lieferantname").ToString
                        Me.pBarFortschritt.Visible = False
                        Protokoll.WriteErrorEntry("DBCompact: " & Meldung)
                        MessageBox.Show(Meldung, "Fehler: ", MessageBoxButtons.OK, MessageBoxIcon.Error,
                                        MessageBoxDefaultButton.Button1)
                        Exit Sub
                    End If
                End If
                ' The counter also advances for skipped suppliers, so the bar reaches its maximum
                ' even if some databases were left out.
                Zaehler += 1
                Me.pBarFortschritt.Value = Zaehler
            Next
            Cursor.Current = Cursors.Default
            ' The summary text is set and logged even if suppliers were skipped.
            Me.pBarFortschritt.Value = Me.pBarFortschritt.Maximum
            Meldung = "Alle Datenbanken wurden komprimiert."
            Me.lblStatus.Text = Meldung
            Protokoll.WriteEntry("DBCompact: " & Meldung, ProtokollEreignisTyp.Info)
            ' When started with the Compact parameter, no dialog is shown and the program closes
            ' its forms instead. The log is written and closed first, but only if
            ' Protokollfunktion is set.
            If Not Programmstartparameter.Compact Then
                MessageBox.Show("Alle Datenbanken wurden komprimiert.", "Fertig.", MessageBoxButtons.OK,
                                MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                'Auto-Starter: Als Service ausgeführt - das Programm jetzt beenden.
                If Protokollfunktion Then
                    Protokoll.WriteEntry(
                        "Das Programm wurde beendet, nachdem es durch /compact gestartet wurde und die Datenbanken komprimiert wurden.",
                        ProtokollEreignisTyp.Info)
                    Protokoll.Close()
                End If
                FrmSplashScreen.Close()
                FrmHauptform.Close()
                FrmLogin.Close()
                FrmSplashScreen.Close()
            End If
        End If
    End Sub

End Class
