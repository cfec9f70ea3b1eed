' Runs the supplier image import on a background worker and handles the progress and completion
' events of the price list import worker. BGWBilder_DoWork reads the image assignments from the
' supplier parameters and loads the image file into the Bilder table. For each row it builds an
' article number, downloads missing images through a FrmDownload dialog, and links the local file
' to the article's image field. Progress goes to the UI thread as BGWProgress values whose Art
' selects the reaction: update the bar, log an error, show a status line or show a message box.
' The completion handler clears the LIEFERANTPREIS table, then reports an error or cancellation or
' writes the article statistics to a file, and sets BGWPreislisteimport_Status.
Imports System.ComponentModel
Imports PureComponents.EntrySet.Controls
Imports BpNT
Imports System.IO

Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

#Region "BackgroundWorker"

    ''' <summary>
    ''' Runs on the UI thread for every ReportProgress call of the price list worker; e.UserState
    ''' carries a BGWProgress whose Art decides which branch runs, and any Art not listed is
    ''' ignored.
    ''' </summary>
    Private Sub BGWPreislisteImport_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BGWPreislisteImport.ProgressChanged
        Dim Progress_Param As BGWProgress
        ' Seconds spent per record so far; it is also written to the error log if the progress
        ' display fails.
        Dim Rest_DS As Double = 0
        Dim Rest_Rekord As Long = 0
        Dim Timer_Actuell As Double = 0

        'Porgress_Param abfüllen
        Progress_Param = e.UserState
        'Nach Bearbeitungsart entscheiden was gemacht werden soll
        Select Case Progress_Param.Art
            ' Shows the count and an estimated remaining time. Example: 100 s elapsed at Counter
            ' 50 gives 2 s per record; with Rekordanzahl 200 there are 150 records left, so 300
            ' seconds go to SekundenInZeit2 with format HH:mm:ss.
            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                'Fortschrittsanzeige
                '-------------------

                Try
                    'Zeit für restliche Rekorde berechnen
                    If Not PBar1.Visible Then PBar1.Visible = True : Refresh()
                    ' Each Refresh runs only when a control has just been made visible, so the
                    ' newly shown bar and label paint before the text is set.
                    If Not lblPBar1.Visible Then lblPBar1.Visible = True : Refresh()
                    ' Keeps the label on top of the progress bar it overlaps.
                    lblPBar1.BringToFront()

                    ' Timer gives seconds since midnight, so the difference to Startzeit_Vorgang
                    ' is the elapsed time in seconds.
                    Timer_Actuell = Microsoft.VisualBasic.DateAndTime.Timer

                    ' On the first report Counter is 0, so the elapsed time is divided by 1
                    ' instead of by zero.
                    If Progress_Param.Counter = 0 Then
                        Rest_DS = (Timer_Actuell - Startzeit_Vorgang) / 1
                    Else
                        Rest_DS = (Timer_Actuell - Startzeit_Vorgang) / Progress_Param.Counter
                    End If

                    ' Records still to process; multiplied by the per-record time to get the
                    ' remaining seconds.
                    Rest_Rekord = Progress_Param.Rekordanzahl - Progress_Param.Counter

                    ' Label format: message, then "Counter/Rekordanzahl - Rest: " and the
                    ' remaining time.
                    lblPBar1.Text = Progress_Param.Meldung & CStr(Progress_Param.Counter) & "/" &
                        CStr(Progress_Param.Rekordanzahl) & " - Rest: " & SekundenInZeit2(Rest_Rekord * Rest_DS, "HH:mm:ss")

                    'ProgressBar anzeigen
                    PBar1.Value = e.ProgressPercentage

                Catch ex As Exception
                    ' Any failure of the display is logged together with the counter values and
                    ' the per-record time that fed the estimate, and the import keeps running.
                    Meldung = "Preislisteimport - ProgressChanged: " & ex.Message & vbNewLine
                    Meldung &= "Counter: " & Progress_Param.Counter.ToString & " - Rekordanzahl: " & Progress_Param.Rekordanzahl.ToString & " - Zeit für einen DS: " & Rest_DS.ToString
                    Protokoll.WriteErrorEntry(Meldung)
                End Try

                ' Repaints the form after every progress report.
                Refresh()

            ' Error reports get a red icon in the article status grid and also go to the error
            ' log.
            Case BGWProgressArt.FEHLER
                'Fehlermeldung eintragen
                '-----------------------
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL,
                                    Lettericon.RRED, Progress_Param.Meldung)
                ' The same text lands in the error log so it survives after the grid is cleared.
                Protokoll.WriteErrorEntry(Progress_Param.Meldung)

            ' Plain messages get a green icon in the status grid and are also shown in the
            ' progress label.
            Case BGWProgressArt.MELDUNG
                'Meldung eintragen
                '-----------------
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL,
                                    Lettericon.RGREEN, Progress_Param.Meldung)
                ' A failure while updating the label is ignored, so a message never stops the
                ' import.
                Try
                    lblPBar1.Text = Progress_Param.Meldung
                    lblPBar1.Visible = True
                    Refresh()
                Catch ex As Exception

                End Try

            ' Shows the message in a modal box after adding it to the status grid; the worker
            ' keeps running while the box is open.
            Case BGWProgressArt.MESSAGEBOX
                'Meldung in Messagebox anzeigen
                '------------------------------
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL,
                                    Lettericon.RGREEN,
                                    Progress_Param.Meldung)
                MessageBox.Show(Progress_Param.Meldung,
                                 "SellaTix",
                                 MessageBoxButtons.OK,
                                 MessageBoxIcon.Information,
                                 MessageBoxDefaultButton.Button1,
                                 0, False)

            ' Any other Art, including DGVSTATUSMELDUNG, causes no reaction here.
            Case Else
                'do nothing
                '----------

        End Select

    End Sub

    ''' <summary>
    ''' Runs on the UI thread when the price list worker ends. It hides the progress display and
    ''' frees the supplier price table. It then checks error, cancellation and result in that order;
    ''' only a normal end with Result 100 writes the statistics and sets the status to FERTIG.
    ''' </summary>
    Private Sub BGWPreislisteImport_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BGWPreislisteImport.RunWorkerCompleted
        ' Statistiktext collects the report; StatistikDateiName holds the path relative to
        ' CommonAppDataFolder.
        Dim Statistiktext, StatistikDateiName As String

        Statistiktext = ""
        StatistikDateiName = ""

        'Statusanzeige löschen
        PBar1.Visible = False
        ' The progress display is hidden in every outcome, before any of the early exits below.
        lblPBar1.Visible = False

        ' Clear and Dispose sit in separate Try blocks, so a failing Clear does not stop the
        ' Dispose.
        Try
            'Lieferantenpreistabelle löschen
            If Not IsNothing(FBDataset.Tables("LIEFERANTPREIS")) Then FBDataset.Tables("LIEFERANTPREIS").Clear()
        Catch ex As Exception

        End Try
        Try
            'Lieferantenpreistabelle Disposen
            If Not IsNothing(FBDataset.Tables("LIEFERANTPREIS")) Then FBDataset.Tables("LIEFERANTPREIS").Dispose()
        Catch ex As Exception

        End Try

        ' Resets the wait cursor before any message box appears.
        Cursor.Current = Cursors.Default

        ' Error and Cancelled must be checked before e.Result, because reading Result throws when
        ' the worker failed or was cancelled.
        If e.Error IsNot Nothing Then
            'Hier muss der Fehler ausgegeben werden!
            Meldung = "Ein Fehler ist bei BGWPreislisteImport aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL,
                                Lettericon.PRED, Meldung)
            Meldung = Meldung & vbNewLine
            Meldung = Meldung & "Message: " & e.Error.Message & vbNewLine
            ' The stack trace is included so the log shows where inside the worker the exception
            ' was raised.
            Meldung = Meldung & "Stacktrace: " & e.Error.StackTrace.ToString() & vbNewLine
            Meldung = Meldung & "Source: " & e.Error.Source & vbNewLine
            ' The inner exception is only appended when present.
            If Not IsNothing(e.Error.InnerException) Then
                Meldung = Meldung & "InnerException: " & e.Error.InnerException.ToString() & vbNewLine
            End If
            Protokoll.WriteErrorEntry("BGWPreislisteImport_RunWorkerCompleted: " & Meldung)
            ' Opens the log folder so the user can find the log right away.
            Protokollordneröffnen()
            MessageBox.Show(Meldung,
                            "FEHLER",
                            MessageBoxButtons.OK, MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1, 0, False)
            ' ABBRUCH marks the run as failed for code that reads BGWPreislisteimport_Status.
            BGWPreislisteimport_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        'If the user clicked cancel
        If e.Cancelled = True Then
            ' A cancelled run only gets a status grid entry, with no log entry and no message box.
            Meldung = "Abbruch beim Preisimport"
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL,
                                Lettericon.PRED, Meldung)
            BGWPreislisteimport_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        ' A run that ends without an exception must still return exactly 100 as its result; any
        ' other value is treated like an error, but without exception details.
        If Not CInt(e.Result) = 100 Then
            Meldung = "Ein Fehler ist bei BGWPreislisteImport aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL,
                                Lettericon.PRED, Meldung)
            Protokollordneröffnen()
            MessageBox.Show(Meldung,
                            "FEHLER",
                            MessageBoxButtons.OK, MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1, 0, False)
            BGWPreislisteimport_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        'Statistik ausgeben
        '------------------
        Statistiktext = "Neue Artikel: " & vbNewLine
        Statistiktext = Statistiktext & "--------------"
        ' An empty list leaves its section with only the heading and the underline.
        For Each Statistikeintrag In Statistik_NeueArtikel
            Statistiktext = Statistiktext & vbNewLine & Statistikeintrag
        Next
        Statistiktext = Statistiktext & vbNewLine & vbNewLine
        Statistiktext = Statistiktext & "geänderte Artikel: " & vbNewLine
        Statistiktext = Statistiktext & "------------------"
        For Each Statistikeintrag In Statistik_GeänderteArtikel
            Statistiktext = Statistiktext & vbNewLine & Statistikeintrag
        Next
        Statistiktext = Statistiktext & vbNewLine & vbNewLine
        Statistiktext = Statistiktext & "unveränderte Artikel: " & vbNewLine
        Statistiktext = Statistiktext & "-------------------------------"
        For Each Statistikeintrag In Statistik_unveränderteArtikel
            Statistiktext = Statistiktext & vbNewLine & Statistikeintrag
        Next
        Statistiktext = Statistiktext & vbNewLine & vbNewLine
        Statistiktext = Statistiktext & "nicht zu übernehmende Artikel: " & vbNewLine
        Statistiktext = Statistiktext & "-------------------------------"
        For Each Statistikeintrag In Statistik_NichtUebernehmen
            Statistiktext = Statistiktext & vbNewLine & Statistikeintrag
        Next
        Statistiktext = Statistiktext & vbNewLine & vbNewLine
        Statistiktext = Statistiktext & "gesperrte Artikel: " & vbNewLine
        Statistiktext = Statistiktext & "-------------------------------"
        For Each Statistikeintrag In Statistik_GesperrteArtikel
            Statistiktext = Statistiktext & vbNewLine & Statistikeintrag
        Next

        'Statistikdateiname berechnen und Statistik speichern
        '----------------------------------------------------
        StatistikDateiName = "\Statistik\Statistik"
        ' Now.ToString uses the current culture's date and time format, which can contain colons
        ' and slashes.
        StatistikDateiName = StatistikDateiName & " " & Now.ToString & ".txt"
        ' Colons and slashes from the time are not allowed in file names, so they become dashes.
        StatistikDateiName = Replace(Replace(StatistikDateiName, ":", "-"), "/", "-")
        ' CreateDirectory does nothing when the folder already exists, so this is safe on every
        ' run.
        Directory.CreateDirectory(CommonAppDataFolder & "\Statistik")
        ' The last argument makes WriteAllText append, so a second run in the same second adds to
        ' the existing file instead of overwriting it.
        My.Computer.FileSystem.WriteAllText(CommonAppDataFolder & StatistikDateiName, Statistiktext, True)
        'Im Windows Explorer öffnen
        Statistikordner_Öffnen()

        ' The success message and FERTIG are set only after the statistics file has been written.
        Meldung = "Alle Artikeldaten wurden eingelesen."
        Protokoll.WriteEntry("BGWPreislisteImport_RunWorkerCompleted: " & Meldung, 999)
        DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL,
                            Lettericon.PGREEN, Meldung)
        BGWPreislisteimport_Status = BGW_Status.FERTIG
    End Sub

    ''' <summary>
    ''' Imports supplier images when the IMPORTBILDER parameter is set; otherwise it only logs that
    ''' fact. Exits with e.Cancel for a missing article number expression, no local image
    ''' assignment, a failed file read, or a user cancel. Only the normal end, including the
    ''' disabled case, sets e.Result to 100.
    ''' </summary>
    Private Sub BGWBilder_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGWBilder.DoWork
        ' IMPORTBILDER is read from the LIEFPARAMETER of the current supplier table; when it is
        ' false, the worker still ends with Result 100.
        If Not CBool(FBGetProgrammParameter("IMPORTBILDER", FBProgramParameterType.[BOOLEAN], "LIEFPARAMETER", FB_CON_LieferantTabelle)) Then
            Protokoll.WriteEntryProcedure("Bilder sollen nicht übernommen werden.", 999)
        Else
            Dim Progress_Param As BGWProgress
            ' Cast back from sender so the same handler can report progress and check
            ' cancellation.
            Dim Worker As BackgroundWorker = CType(sender, BackgroundWorker)
            Dim Counter As Integer = 0
            Dim Rekordanzahl As Integer = 0
            ' The supplier prefix is read from the label once, before the loop, and reused for
            ' every row.
            Dim LiefKuerzel As String = lblLiefKuerzel.Text
            Dim KeinKuerzel As Boolean = False
            ' Expression that yields the supplier's article number for one image row; it is
            ' evaluated per row below.
            Dim ArtNrAusdruck As String = CStr(FBGetProgrammParameter("LokaldateiBilderArtNr", FBProgramParameterType.[STRING], "LIEFPARAMETER", FB_CON_LieferantTabelle))

            ' Without this expression no row could be matched to an article, so the import stops
            ' before reading the file.
            If ArtNrAusdruck.Length = 0 Then
                Meldung = "Bei den Bildern ist kein Feld für den Artikelnummer-Verweis hinterlegt."
                ' DGVSTATUSMELDUNG carries its text in DGVStatusmeldung rather than Meldung.
                Progress_Param.Art = BGWProgressArt.DGVSTATUSMELDUNG
                Progress_Param.DGVStatusmeldung = Meldung
                Progress_Param.Counter = Counter
                Worker.ReportProgress(0, Progress_Param)
                Protokoll.WriteErrorEntry(Meldung)
                ' e.Cancel marks the run as cancelled, so the completion event reports Cancelled
                ' and no Result is set.
                e.Cancel = True
                Exit Sub
            End If

            Dim ArtNr As String = ""
            Dim LiefArtNr As String = ""
            ' Both arrays are indexed from 1 to BPAnzahl_freigeschalteter_Artikelbilder, so that
            ' slot n matches image n.
            Dim WebBild(BPAnzahl_freigeschalteter_Artikelbilder + 1) As String
            Dim WebBildLink As String = ""
            Dim LokalBild(BPAnzahl_freigeschalteter_Artikelbilder + 1) As String
            Dim LokalBildLink As String = ""
            Dim LokalOrdner As String = ""
            ' This first instance is replaced by a new form for each download below.
            Dim FrmDL As New FrmDownload
            Dim BildVorhanden As Boolean
            Dim Ergebnis As DialogResult
            Dim Fehleranzahl As Integer = 0
            Dim BPBild As IAutoImage
            Dim BPBildFeld As IAutoField = Nothing
            Dim BildVerknuepft As Boolean = False
            Dim ZuweisungGefunden As Boolean = False
            Dim Bildindex As Integer = 0

            'Bildzuweisungen aus den Lieferantenparametern lesen
            For Bildindex = 1 To BPAnzahl_freigeschalteter_Artikelbilder
                WebBild(Bildindex) = CStr(FBGetProgrammParameter("WebBild" & Bildindex.ToString, FBProgramParameterType.[STRING], "LIEFPARAMETER", FB_CON_LieferantTabelle))
                LokalBild(Bildindex) = CStr(FBGetProgrammParameter("LokalBild" & Bildindex.ToString, FBProgramParameterType.[STRING], "LIEFPARAMETER", FB_CON_LieferantTabelle))
            Next

            ' At least one local path assignment is required, because only the local path is ever
            ' linked to the article.
            ZuweisungGefunden = False
            For Bildindex = 1 To BPAnzahl_freigeschalteter_Artikelbilder
                If LokalBild(Bildindex).Length > 0 Then
                    ZuweisungGefunden = True
                    Exit For
                End If
            Next

            If Not ZuweisungGefunden Then
                Meldung = "Keine gültige Bildzuweisung gefunden - Bilder können nicht eingelesen werden."
                Progress_Param.Art = BGWProgressArt.DGVSTATUSMELDUNG
                Progress_Param.DGVStatusmeldung = Meldung
                Progress_Param.Counter = Counter
                Worker.ReportProgress(0, Progress_Param)
                Protokoll.WriteErrorEntry(Meldung)
                e.Cancel = True
                Exit Sub
            End If

            ' The image file is read with the BILDER settings into the FBDataset table Bilder,
            ' which the loop below walks.
            If Not Sylvan_Dateieinlesen(GetQuelldateiCSVIWerte("BILDER", "BILDER")) Then
                Meldung = "Es gab einen Fehler beim Einlesen der Bilderdatei. Bitte prüfen Sie das in den Einstellungen des Lieferanten."
                Progress_Param.Art = BGWProgressArt.DGVSTATUSMELDUNG
                Progress_Param.DGVStatusmeldung = Meldung
                Progress_Param.Counter = Counter
                Worker.ReportProgress(0, Progress_Param)
                Protokoll.WriteErrorEntry(Meldung)
                e.Cancel = True
                Exit Sub
            End If

            ' The row count is the total shown in the progress label and used to compute the
            ' percentage.
            Rekordanzahl = FBDataset.Tables("Bilder").Rows.Count

            ' When KeinKuerzelgewuenscht is true, article numbers are used without the supplier
            ' prefix.
            If KeinKuerzelgewuenscht(LiefKuerzel) Then
                KeinKuerzel = True
            Else
                KeinKuerzel = False
            End If

            Meldung = "Bilder werden importiert - es wird geprüft, ob Zuweisungen zu den Bildern vorhanden sind."
            Protokoll.WriteEntryProcedure(Meldung, 999)
            ' Logs each slot's assignment once, before any row is processed.
            For Bildnr As Integer = 1 To BPAnzahl_freigeschalteter_Artikelbilder
                If LokalBild(Bildnr).Length = 0 Then
                    Meldung = "Bild: " & Bildnr.ToString & " keine Zuweisung gefunden."
                Else
                    Meldung = "Bild: " & Bildnr.ToString & " Zuweisung gefunden: " & LokalBild(Bildnr)
                End If
                Protokoll.WriteEntryProcedure(Meldung, 999)
            Next

            ' First report: the status message with the total, at 0 percent.
            Progress_Param.Art = BGWProgressArt.DGVSTATUSMELDUNG
            Progress_Param.DGVStatusmeldung = "Artikel mit Bildern werden geprüft."
            Progress_Param.Counter = Counter
            Progress_Param.Rekordanzahl = Rekordanzahl
            Worker.ReportProgress(0, Progress_Param)

            ' The field list is rebuilt with all fields before the rows are read, so the
            ' expressions can refer to any column of the image file.
            LL19.LL.Fields.Clear()
            LL_Define_Fields_LastField = ""
            LL_Define_Fields("ALLEFELDER", True)

            For Each Bildzeile As DataRow In FBDataset.Tables("Bilder").Rows
                ' The current row is assigned and LL_Define_Vars called before any
                ' EvaluateExpression for this row.
                LL19.LL_CurrentDataRow = Bildzeile
                LL_Define_Vars()

                ' A failed evaluation of the article number skips the whole row but still counts
                ' it for progress.
                Dim ArtNrGelesen As Boolean = True
                Try
                    LiefArtNr = CStr(LL19.LL.EvaluateExpression(ArtNrAusdruck, False))
                Catch ex As Exception
                    Meldung = "(ARTNR): " & vbNewLine & ex.Message
                    Protokoll.WriteErrorEntry(Meldung)
                    ArtNrGelesen = False
                End Try

                If ArtNrGelesen Then
                    ' The supplier number is cut to 25 characters before it is adjusted. Example:
                    ' with prefix ABC and supplier number 4711, if the adjustment leaves it
                    ' unchanged, the article searched for is ABC-4711.
                    LiefArtNr = Strings.Left(LiefArtNr, 25)
                    If LiefArtNr <> "" Then
                        ArtNr = BPArtikelnummerAnpassen(LiefArtNr).Trim()
                        If Not KeinKuerzel Then
                            ArtNr = LiefKuerzel & "-" & ArtNr
                        End If

                        ' Selects the Nr index, enters key mode, sets the number and seeks;
                        ' GotoKey returns False when no article has that number, and the row is
                        ' then only logged.
                        BPArtikel.Indices.Item("Nr").Select()
                        BPArtikel.SetKey()
                        BPARTIKEL_ARTNR.AsString = ArtNr
                        If Not BPArtikel.GotoKey() Then
                            Meldung = "Kann den Artikel zur ArtNr: " & ArtNr & " nicht finden."
                            Protokoll.WriteEntryProcedure(Meldung, 999)
                        Else
                            Meldung = "Bilder zum Artikel: " & ArtNr & " folgen nun."
                            Protokoll.WriteEntryProcedure(Meldung, 999)

                            ' Each assigned slot is handled on its own; a failed expression
                            ' evaluation leaves the slot loop, so the remaining images of this
                            ' article are skipped.
                            For Bildnr As Integer = 1 To BPAnzahl_freigeschalteter_Artikelbilder
                                If LokalBild(Bildnr).Length <> 0 Then
                                    Try
                                        LokalBildLink = CStr(LL19.LL.EvaluateExpression(LokalBild(Bildnr), False))
                                    Catch ex As Exception
                                        Meldung = "(LokalBildLink): " & vbNewLine & ex.Message
                                        Protokoll.WriteErrorEntry(Meldung)
                                        Exit For
                                    End Try

                                    Protokoll.WriteEntryProcedure("Bild: " & Bildnr.ToString & ": " & LokalBildLink, 999)
                                    ' GetDirectoryName of a path ending in a backslash returns the
                                    ' folder itself. For example, "C:\Bilder\" gives "C:\Bilder",
                                    ' so the second check below catches a missing file name.
                                    LokalOrdner = Path.GetDirectoryName(LokalBildLink)

                                    ' A missing folder only logs a message, because the image
                                    ' could not be saved there anyway.
                                    If Not Directory.Exists(LokalOrdner) Then
                                        Meldung = "Den lokalen Ordner: " & LokalOrdner & " gibt es nicht."
                                        Protokoll.WriteEntryProcedure(Meldung, 999)
                                    ElseIf Trim(LokalOrdner) = Trim(LokalBildLink) Or LokalBildLink.EndsWith("\") Then
                                        Meldung = "Kein Bilddateiname angegeben."
                                        Protokoll.WriteEntryProcedure(Meldung, 999)
                                    Else
                                        ' BildVorhanden decides whether the web download below is
                                        ' attempted.
                                        If Not File.Exists(LokalBildLink) Then
                                            BildVorhanden = False
                                        Else
                                            BildVorhanden = True
                                        End If

                                        'Bild aus dem Web laden, wenn es lokal fehlt
                                        If Not BildVorhanden And WebBild(Bildnr).Length > 0 Then
                                            Try
                                                WebBildLink = CStr(LL19.LL.EvaluateExpression(WebBild(Bildnr), False))
                                            Catch ex As Exception
                                                Meldung = "(" & WebBild(Bildnr) & "): " & vbNewLine & ex.Message
                                                Protokoll.WriteErrorEntry(Meldung)
                                                Exit For
                                            End Try

                                            ' A new dialog per image, set up to start the download
                                            ' on its own into the local path without credentials.
                                            FrmDL = New FrmDownload
                                            FrmDL.lblQuelldatei.Text = WebBildLink
                                            FrmDL.lblZieldatei.Text = LokalBildLink
                                            FrmDL.chkDownload_ist_Bilddatei.Checked = True
                                            FrmDL.chkAutostartDownload.Checked = True
                                            FrmDL.lblBenutzername.Text = ""
                                            FrmDL.lblKennwort.Text = ""
                                            FrmDL.BringToFront()
                                            ' The dialog result decides what happens next: Ignore
                                            ' skips the image silently, Abort counts an error and
                                            ' skips it, and any other result keeps the local path.
                                            Ergebnis = FrmDL.ShowDialog()
                                            If Ergebnis = DialogResult.Ignore Then
                                                LokalBildLink = ""
                                            ElseIf Ergebnis = DialogResult.Abort Then
                                                Fehleranzahl += 1
                                                LokalBildLink = ""
                                                Meldung = "Bild: " & WebBildLink & " kann nicht geladen werden."
                                                Protokoll.WriteEntry("BGWBilder: " & Meldung, 999)
                                            End If
                                            ' The dialog is disposed after every download, since a
                                            ' new one is created each time.
                                            FrmDL.Dispose()

                                            ' If the dialog returned normally but no file exists,
                                            ' this slot is skipped and the next image is tried.
                                            If LokalBildLink <> "" AndAlso Not File.Exists(LokalBildLink) Then
                                                Protokoll.WriteEntryProcedure("Beim Speichern des Bildes auf Platte gab es einen Fehler.", 999)
                                                Continue For
                                            End If
                                        End If

                                        ' An empty path means the download was ignored or aborted,
                                        ' so nothing is linked.
                                        If LokalBildLink <> "" Then
                                            BPBildFeld = Nothing
                                            ' Slot 1 maps to the field Bild, slot n above 1 to
                                            ' Bild plus n, for example slot 3 to Bild3.
                                            If Bildnr > 1 Then
                                                BPBildFeld = BPArtikel.Fields.Item("Bild" & CStr(Bildnr))
                                            Else
                                                BPBildFeld = BPArtikel.Fields.Item("Bild")
                                            End If

                                            ' BildVerknuepft becomes True only when the field
                                            ' already has ImageType 0 and the same LinkFileName;
                                            ' then nothing is written.
                                            BPBild = BPBildFeld.GetEditObject(CType(4, EditTyp))
                                            If IsNothing(BPBild) Then
                                                BildVerknuepft = False
                                            Else
                                                ' ImageType -1 means no existing content needs
                                                ' clearing. Type 0 with a different file name, and
                                                ' any other type, first clear the field value with
                                                ' an Edit and Post of its own.
                                                Select Case CInt(BPBild.ImageType)
                                                    Case -1
                                                        BildVerknuepft = False
                                                    Case 0
                                                        If BPBild.LinkFileName = LokalBildLink Then
                                                            BildVerknuepft = True
                                                        Else
                                                            Try
                                                                ' Each database step has its own Try, so a failed
                                                                ' Edit or Post is cancelled and the next steps still
                                                                ' run.
                                                                BPArtikel.Edit()
                                                            Catch ex As Exception
                                                                BPArtikel.Cancel()
                                                            End Try
                                                            Try
                                                                BPBildFeld.Value = Nothing
                                                            Catch ex As Exception

                                                            End Try
                                                            Try
                                                                BPArtikel.Post()
                                                            Catch ex As Exception
                                                                BPArtikel.Cancel()
                                                            End Try
                                                            BildVerknuepft = False
                                                        End If
                                                    Case Else
                                                        Try
                                                            BPArtikel.Edit()
                                                        Catch ex As Exception
                                                            BPArtikel.Cancel()
                                                        End Try
                                                        Try
                                                            BPBildFeld.Value = Nothing
                                                        Catch ex As Exception

                                                        End Try
                                                        Try
                                                            BPArtikel.Post()
                                                        Catch ex As Exception
                                                            BPArtikel.Cancel()
                                                        End Try
                                                        BildVerknuepft = False
                                                End Select
                                            End If

                                            ' Sets the link to the local path and saves the image
                                            ' object within one Edit and Post of the article; a
                                            ' failed Save is logged, and a failed Post cancels the
                                            ' edit.
                                            If Not BildVerknuepft Then
                                                Try
                                                    BPArtikel.Edit()
                                                Catch ex As Exception
                                                    BPArtikel.Cancel()
                                                End Try
                                                Try
                                                    BPBild.LinkFileName = LokalBildLink
                                                    BPBild.Save()
                                                Catch ex As Exception
                                                    Meldung = "Ein Fehler ist beim Bildimport aufgetreten: " & ex.Message
                                                    Protokoll.WriteErrorEntry(Meldung)
                                                End Try
                                                Try
                                                    BPArtikel.Post()
                                                Catch ex As Exception
                                                    ' This text is built but not logged.
                                                    Meldung = "Versuch das Bild beim Artikel zu hinterlegen... " & ex.Message
                                                    BPArtikel.Cancel()
                                                End Try
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If

                ' Cancellation is checked once per row, after its images are done; the run then
                ' ends with e.Cancel and no Result.
                If Worker.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' Every row counts, including rows skipped for a missing article or expression
                ' error.
                Counter += 1
                Progress_Param.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                Progress_Param.Counter = Counter
                Progress_Param.Rekordanzahl = Rekordanzahl
                Progress_Param.Meldung = "Artikelbilder werden geladen"
                ' Percentage of rows done; CInt rounds, so 3 of 8 rows (37.5) gives 38, and the
                ' last row gives 100.
                Worker.ReportProgress(CInt(Counter * 100 / Rekordanzahl), Progress_Param)
            Next
        End If

        ' Also reached when the image import is disabled; the early exits above leave the result
        ' unset.
        e.Result = 100
    End Sub

#End Region


End Class
