' Runs the documents import for a supplier on a background worker, and updates the form from the
' progress and completion events of that worker and of the image worker. DoWork reads the supplier
' parameters and loads the documents source file into FBDataset. For each row it resolves an
' article number and up to twelve local file paths, downloading a missing file through FrmDownload
' when a web path is set. It then appends a linked document record to the article unless one with
' the same file name exists. The worker reports through a BGWProgress object whose Art decides
' what ProgressChanged does on the UI thread.
Option Explicit On

Imports System.IO
Imports BpNT
Imports PureComponents.EntrySet

Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns image-worker reports into UI changes on the form thread: progress reports drive PBar1
    ''' and its label, and error and status reports add a row to the article status grid.
    ''' </summary>
    Private Sub BGWBilder_ProgressChanged(sender As Object, e As ComponentModel.ProgressChangedEventArgs) Handles BGWBilder.ProgressChanged
        Dim state As BGWProgress = CType(e.UserState, BGWProgress)

        Select Case state.Art

            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                ' Switches on the first-level bar and label only when they are hidden, so the form
                ' is refreshed once when they appear rather than on every report.
                If PBar1.Visible = False Then
                    PBar1.Visible = True
                    Me.Refresh()
                End If
                If lblPBar1.Visible = False Then
                    lblPBar1.Visible = True
                    Me.Refresh()
                End If
                ' Hides the second-level bar and label, so only one progress pair is visible while
                ' this worker runs.
                If lblPBar2.Visible = True Then lblPBar2.Visible = False
                If PBar2.Visible = True Then PBar2.Visible = False
                ' An out-of-range percentage would make the Value setter throw; the exception is
                ' swallowed and the bar keeps its last value.
                Try
                    PBar1.Value = e.ProgressPercentage
                Catch ex As Exception

                End Try
                ' Throttles label updates so they don't slow a long run: every record below 10,
                ' then every tenth, plus the last. With 57 records the label shows 1 to 9, then
                ' 10, 20, 30, 40, 50 and 57.
                If state.Counter Mod 10 = 0 Or state.Counter < 10 Or state.Counter = state.Rekordanzahl Then
                    lblPBar1.Text = state.Meldung & " " & state.Counter & "/" & state.Rekordanzahl
                End If

            ' Error reports use the red image icon and the report's Meldung text; status reports
            ' below use the green icon and DGVStatusmeldung instead.
            Case BGWProgressArt.FEHLER
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.BRED, state.Meldung)
            Case BGWProgressArt.DGVSTATUSMELDUNG
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.BGREEN, state.DGVStatusmeldung)
                lblPBar1.Visible = True
                lblPBar1.Text = state.DGVStatusmeldung
                Me.Refresh()
            ' Both of these report kinds are accepted but cause no UI change.
            Case BGWProgressArt.HINWEISFORMULAR
            Case BGWProgressArt.MESSAGEBOX

        End Select
    End Sub

    ''' <summary>
    ''' Evaluates how the image worker ended and sets BGWBilderimport_Status to FERTIG or ABBRUCH,
    ''' which is the only outcome this handler leaves for other code.
    ''' </summary>
    Private Sub BGWBilder_RunWorkerCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles BGWBilder.RunWorkerCompleted

        ' The progress display is hidden and the BILDER table is emptied and disposed before the
        ' outcome is checked, so this happens on every path, including errors and cancellation.
        PBar1.Visible = False
        lblPBar1.Visible = False

        Try
            FBDataset.Tables("BILDER").Clear()
        Catch ex As Exception

        End Try
        Try
            FBDataset.Tables("BILDER").Dispose()
        Catch ex As Exception

        End Try
        ' Error is checked before Cancelled, and both before Result, because reading
        ' RunWorkerCompletedEventArgs.Result throws when the worker failed or was cancelled.
        If e.Error IsNot Nothing Then

            Meldung = "Ein Fehler ist bei BGWBilder aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.BRED, Meldung)
            Meldung &= vbCrLf
            Meldung &= "Message: " & e.Error.Message & vbCrLf
            ' The full message, with stack trace, source and any inner exception, goes only to the
            ' log and the message box; the grid row gets only the first sentence, added before
            ' these details.
            Meldung &= "Stacktrace: " & e.Error.StackTrace.ToString & vbCrLf
            Meldung &= "Source: " & e.Error.Source & vbCrLf
            If Not IsNothing(e.Error.InnerException) Then
                Meldung &= "InnerException: " & e.Error.InnerException.ToString & vbCrLf
            End If

            ' The log folder is opened before the modal box, so the user can reach the log while
            ' the error is shown.
            Protokoll.WriteErrorEntry("BGWBilder_RunWorkerCompleted: " & Meldung)
            Protokollordneröffnen()
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
            BGWBilderimport_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        ' A cancelled run only records a status row; there is no message box and no log folder.
        If e.Cancelled Then
            Meldung = "Abbruch"
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.PRED, Meldung)
            BGWBilderimport_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        ' Exactly 100 in Result counts as success. Any other value, including Nothing, which CInt
        ' turns into 0, falls through to the generic error below.
        If CInt(e.Result) = 100 Then
            Meldung = "Alle Bilder wurden eingelesen."
            Protokoll.WriteEntry("BGWBilder_RunWorkerCompleted: " & Meldung, 999)
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.BGREEN, Meldung)
            BGWBilderimport_Status = BGW_Status.FERTIG
            Exit Sub
        End If

        ' Unlike the exception path, this generic failure writes nothing to the log and uses the
        ' PRED icon rather than BRED.
        Meldung = "Ein Fehler ist bei BGWBilder aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
        DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.PRED, Meldung)
        Protokollordneröffnen()
        MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)

        BGWBilderimport_Status = BGW_Status.ABBRUCH


    End Sub

    ''' <summary>
    ''' Worker body for the documents import. Any setup failure reports a status row, logs an error,
    ''' sets e.Cancel and leaves. A normal run, and the case where document import is switched off,
    ''' both end with Result 100.
    ''' </summary>
    Private Sub BGWDokumente_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGWDokumente.DoWork

        ' Writes a banner into the log so that the documents section stands apart from earlier
        ' import steps.
        Meldung = "" & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine
        Meldung &= "-------------------------------------------------------------------" & vbCrLf
        Meldung &= "        DOKUMENTE" & vbCrLf
        Meldung &= "-------------------------------------------------------------------" & vbCrLf
        Protokoll.WriteEntry(Meldung, 999)

        ' When the supplier parameter IMPORTDOKUMENTE is false, only a log line is written and
        ' execution goes straight to Result 100, so the run still counts as successful.
        If CBool(FBGetProgrammParameter("IMPORTDOKUMENTE", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)) = False Then
            Protokoll.WriteEntryProcedure("Dokumente sollen nicht übernommen werden.", 999)
        Else
            'effektive Verarbeitung
            Dim state As New BGWProgress

            ' The worker is taken from sender so the loop can report progress and poll for
            ' cancellation.
            Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
            Dim Counter As Integer = 0
            Dim Rekordanzahl As Integer = 0

            ' The supplier code is read from the label once, before the loop, and used for every
            ' article number.
            Dim Liefkuerzel As String = lblLiefKuerzel.Text
            Dim BPKuerzelweglassen As Boolean = False

            ' LokaldateiDokumenteArtNr holds an expression that yields the article number for each
            ' source row. Without it no row can be matched to an article, so the run is cancelled.
            Dim ArtnrweisendesFeld As String = FBGetProgrammParameter("LokaldateiDokumenteArtNr", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)

            ' The state object set up here is reused for every later report.
            If ArtnrweisendesFeld.Length = 0 Then
                Meldung = "Bei den Dokumenten ist kein Feld für den Artikelnummer-Verweis hinterlegt."
                state.Art = BGWProgressArt.DGVSTATUSMELDUNG
                state.DGVStatusmeldung = Meldung
                state.Counter = Counter
                worker.ReportProgress(0, state)
                Protokoll.WriteErrorEntry(Meldung)
                e.Cancel = True
                Exit Sub
            End If

            Dim BPArtikelnummer As String = ""
            Dim BPArtnr As String = ""

            ' Both arrays have 13 elements, but only indices 1 to 12 are used. Slot i pairs the
            ' local path expression LokalDoki with the optional web source expression WebDoki.
            Dim Webdokumentzuweisung(12) As String
            Dim Webdokumentname As String = ""
            Dim Lokaldokumentenzuweisung(12) As String
            Dim Dokumentdateiname As String = ""
            Dim ZielVerzeichnis As String = ""

            Dim Pfadvorhanden As Boolean
            Dim Result As DialogResult
            Dim frmDL As FrmDownload = Nothing

            Dim DokumenteFehlerzaehler As Integer = 0
            Dim Dokumentvorhanden As Boolean = False
            Dim Zuweisungvorhanden As Boolean = False
            Dim i As Integer = 0

            ' Loads all twelve slot pairs from the supplier parameters.
            For i = 1 To 12
                Webdokumentzuweisung(i) = FBGetProgrammParameter("WebDok" & i.ToString, FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
                Lokaldokumentenzuweisung(i) = FBGetProgrammParameter("LokalDok" & i.ToString, FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
            Next

            ' At least one local path expression must be set. Web expressions alone are not
            ' enough, because a download always needs a local target.
            Zuweisungvorhanden = False
            For i = 1 To 12
                If Lokaldokumentenzuweisung(i).Length > 0 Then
                    Zuweisungvorhanden = True
                    Exit For
                End If
            Next

            If Zuweisungvorhanden = False Then
                Meldung = "Keine gültige Dokumentzuweisung gefunden - Dokumente können nicht eingelesen werden."
                state.Art = BGWProgressArt.DGVSTATUSMELDUNG
                state.DGVStatusmeldung = Meldung
                state.Counter = Counter
                worker.ReportProgress(0, state)
                Protokoll.WriteErrorEntry(Meldung)
                e.Cancel = True
                Exit Sub
            End If

            ' DokWebShopKz decides whether each new document record also gets the web shop flag.
            Dim DokumenteHinzugefuegt As Boolean = CBool(FBGetProgrammParameter("DokWebShopKz", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle))

            ' The document source file, described by the supplier's DOKUMENTE CSV settings, is
            ' read into the DOKUMENTE table of FBDataset; a read failure cancels the run.
            If Not Sylvan_Dateieinlesen(GetQuelldateiCSVIWerte("DOKUMENTE", "DOKUMENTE")) Then

                Meldung = "Es gab einen Fehler beim Einlesen der Dokumentedatei. Bitte prüfen Sie das in den Einstellungen des Lieferanten."
                state.Art = BGWProgressArt.DGVSTATUSMELDUNG
                state.DGVStatusmeldung = Meldung
                state.Counter = Counter
                worker.ReportProgress(0, state)
                Protokoll.WriteErrorEntry(Meldung)
                e.Cancel = True
                Exit Sub
            End If

            ' The row count is the denominator of the progress percentage. With zero rows the loop
            ' body never runs, so it never divides by zero.
            Rekordanzahl = FBDataset.Tables("DOKUMENTE").Rows.Count

            state.Art = BGWProgressArt.DGVSTATUSMELDUNG
            state.DGVStatusmeldung = "Artikel mit Dokumente werden geprüft."
            state.Counter = Counter
            state.Rekordanzahl = Rekordanzahl
            worker.ReportProgress(0, state)

            ' Decides once whether the supplier code is left off; otherwise each number is written
            ' as code, hyphen, number.
            If KeinKuerzelgewuenscht(Liefkuerzel) Then
                BPKuerzelweglassen = True
            Else
                BPKuerzelweglassen = False
            End If

            ' Clears the expression engine's fields and defines all fields again, so the
            ' expressions evaluated below can refer to the columns of the document rows.
            LL.Fields.Clear()

            LL_Define_Fields_LastField = ""

            ' LL_Define_Fields_LastField is emptied just before this call.
            LL_Define_Fields("ALLEFELDER", True)

            'Schleife über alle dokumente
            For Each LL_CurrentDataRow In FBDataset.Tables("DOKUMENTE").Rows
                ' The loop variable is the shared LL_CurrentDataRow rather than a local, so it
                ' already holds the current row when LL_Define_Vars runs for each record.
                LL_Define_Vars()

                BPArtnr = ""
                'Wert aus LL - dem weisenden Feld einlesen
                Try
                    ' An expression error is only logged. BPArtnr then stays empty and the row is
                    ' skipped, but it still counts toward progress.
                    BPArtnr = LL.EvaluateExpression(ArtnrweisendesFeld, False)
                Catch ex As Exception
                    Meldung = "(ARTNR): " & vbCrLf & ex.Message
                    Protokoll.WriteErrorEntry(Meldung)
                End Try
                ' The evaluated value is cut to 25 characters before it is adjusted; a row that
                ' yields an empty number is skipped.
                BPArtnr = Strings.Left(BPArtnr, 25)
                If Not BPArtnr = "" Then

                    ' Example: code ABC and an adjusted number 12345 give the article key
                    ' ABC-12345, unless the supplier code is left off.
                    BPArtikelnummer = BPArtikelnummerAnpassen(BPArtnr).Trim
                    'in der BPArtnr muss das Lieferantenkürzel enthalten sein.

                    If BPKuerzelweglassen = False Then
                        BPArtikelnummer = Liefkuerzel & "-" & BPArtikelnummer
                    End If
                    ' Searches the article table on its Nr index; an unknown article is logged and
                    ' its documents are skipped.
                    With BPArtikel
                        .Indices("Nr").Select()
                        .First()
                        .SetKey()
                        BPARTIKEL_ARTNR.AsString = BPArtikelnummer
                        If Not .GotoKey Then
                            Meldung = "Kann den Artikel zur ArtNr: " & BPArtikelnummer & " nicht finden."
                            Protokoll.WriteEntryProcedure(Meldung, 999)
                        Else
                            Meldung = "Dokumente zum Artikel: " & BPArtikelnummer & " folgen nun."
                            Protokoll.WriteEntryProcedure(Meldung, 999)

                            ' Each slot of the article is handled on its own; a slot without a
                            ' local path expression is skipped.
                            For i = 1 To 12
                                If Lokaldokumentenzuweisung(i).Length = 0 Then Continue For

                                Try
                                    ' The local expression yields the full target path of the
                                    ' document file for this row.
                                    Dokumentdateiname = LL.EvaluateExpression(Lokaldokumentenzuweisung(i), False)
                                Catch ex As Exception
                                    Meldung = "(" & Lokaldokumentenzuweisung(i) & "): " & vbCrLf & ex.Message
                                    Protokoll.WriteErrorEntry(Meldung)
                                    ' A failed expression abandons all remaining slots of this
                                    ' article, while a missing folder skips only the current
                                    ' slot.
                                    Exit For
                                End Try

                                Try
                                    ' A path that can't be split into folder and name is logged,
                                    ' and only this slot is skipped.
                                    ZielVerzeichnis = Path.GetDirectoryName(Dokumentdateiname)
                                Catch ex As Exception
                                    Meldung = "(" & Lokaldokumentenzuweisung(i) & "): " & vbCrLf & ex.Message
                                    Protokoll.WriteErrorEntry(Meldung)
                                    Continue For
                                End Try

                                'Prüfen, ob der Pfad nciht irgendwas anderes ist als das, was als Dateiname gehandelt wird.
                                If Not Directory.Exists(ZielVerzeichnis) Then
                                    Meldung = "Den lokalen Ordner: " & ZielVerzeichnis & " gibt es nicht."
                                    Protokoll.WriteEntryProcedure(Meldung, 999)
                                    Continue For
                                End If

                                'Prüfen, ob die Dokumentdatei vorhanden ist.
                                If Not File.Exists(Dokumentdateiname) Then
                                    Pfadvorhanden = False
                                    Protokoll.WriteEntryProcedure("Dok (" & i.ToString & ") nicht lokal gefunden: " & Dokumentdateiname, 999)
                                Else
                                    Pfadvorhanden = True
                                    Protokoll.WriteEntryProcedure("Dok (" & i.ToString & ") lokal gefunden: " & Dokumentdateiname, 999)
                                End If
                                ' Skips a path without a file name. For example, C:\Doks\ has an
                                ' existing folder C:\Doks, so it passes the folder check and is
                                ' logged as not found first, but its trailing backslash ends the
                                ' slot here.
                                If Trim(ZielVerzeichnis) = Trim(Dokumentdateiname) Or Dokumentdateiname.EndsWith("\") Then
                                    Meldung = "Kein Dokumentdateiname angegeben."
                                    Protokoll.WriteEntryProcedure(Meldung, 999)
                                    Continue For
                                End If
                                ' A download is tried only when the local file is missing and this
                                ' slot has a web expression. An existing local file is linked
                                ' without any download.
                                If Pfadvorhanden = False And Webdokumentzuweisung(i).Length > 0 Then
                                    'checken, ob eine Internetdatei geladen werden muss.
                                    Try
                                        Webdokumentname = LL.EvaluateExpression(Webdokumentzuweisung(i), False)
                                    Catch ex As Exception
                                        Meldung = "(" & Webdokumentzuweisung(i) & "): " & vbCrLf & ex.Message
                                        Protokoll.WriteErrorEntry(Meldung)
                                        Exit For
                                    End Try
                                    ' A web path ending in a slash or backslash names no file, so
                                    ' this slot is skipped without opening a dialog.
                                    If Webdokumentname.EndsWith("/") Or Webdokumentname.EndsWith("\") Then
                                        Continue For
                                    End If
                                    ' Each download gets a fresh dialog, which is disposed after
                                    ' it closes.
                                    frmDL = New FrmDownload
                                    With frmDL
                                        .lblQuelldatei.Text = Webdokumentname
                                        .lblZieldatei.Text = Dokumentdateiname
                                        .chkDownload_ist_Bilddatei.Checked = False
                                        .chkAutostartDownload.Checked = True
                                        .lblBenutzername.Text = ""
                                        .lblKennwort.Text = ""
                                        .BringToFront()
                                        Result = .ShowDialog
                                        ' Ignore and Abort both clear the file name so nothing is
                                        ' linked; only Abort counts as a document error. Any other
                                        ' result keeps the name, and the file is rechecked below.
                                        If Result = Windows.Forms.DialogResult.Ignore Then
                                            Dokumentdateiname = ""
                                        ElseIf Result = DialogResult.Abort Then
                                            DokumenteFehlerzaehler += 1
                                            Meldung = "Dokument: " & Webdokumentname & " kann nicht nach " & Dokumentdateiname & " geladen werden."
                                            Dokumentdateiname = ""
                                            Protokoll.WriteEntryProcedure(Meldung, 999)
                                        End If
                                        .Dispose()
                                    End With
                                    ' After a download the file must exist at the target path;
                                    ' otherwise this slot is dropped, so no record ever points to
                                    ' a file that is missing after a download.
                                    If Not Dokumentdateiname = "" Then
                                        If Not File.Exists(Dokumentdateiname) Then
                                            Protokoll.WriteEntryProcedure("Beim Speichern des Dokumentes auf Platte gab es einen Fehler.", 999)

                                            Continue For
                                        End If
                                    End If

                                End If

                                ' An empty name, set by Ignore or Abort, means nothing is linked
                                ' for this slot.
                                If Not Dokumentdateiname = "" Then

                                    Try
                                        ' The document object is fetched again for each slot and
                                        ' bound to the current article record. If either step
                                        ' fails, only this slot is skipped.
                                        BPSpecialObjectDokument = CType(BPapp.GetSpecialObject(SpecialObjects.Document), BpNT.IAutoDokument)
                                    Catch ex As Exception
                                        Meldung = "Ein Fehler ist aufgetreten - es wird beim nächsten Datensatz fortgesetzt. " & ex.Message
                                        Protokoll.WriteErrorEntry("BGWDokumente: " & Meldung)
                                        Continue For
                                    End Try

                                    'Dokumente bearbeiten
                                    Try
                                        BPSpecialObjectDokument.InitDB(BPArtikel)
                                    Catch ex As Exception
                                        Meldung = "Ein Fehler ist aufgetreten - es wird beim nächsten Datensatz fortgesetzt. " & ex.Message
                                        Protokoll.WriteErrorEntry("BGWDokumente: " & Meldung)
                                        Continue For
                                    End Try

                                    ' Looks for an existing link before appending. The Nr index is
                                    ' positioned on the article number, and the loop walks the
                                    ' matching records.
                                    Dokumentvorhanden = False
                                    With BPDokumente
                                        .First()

                                        ' Any active range is cancelled first, so the key search
                                        ' covers the whole table.
                                        BPDokumente.Indices("Nr").Select()
                                        If .IsRanged Then .CancelRange()
                                        .SetKey()
                                        ' Only the first key field, the number, is matched, so
                                        ' GotoKey lands on the first record for this article.
                                        .KeyFieldCount = 1

                                        BPDokumente_Nr.AsString = BPArtikelnummer

                                        If .GotoKey Then
                                            'Weitere Dokumente abarbeiten.
                                            Do Until .Eof = True Or Not BPDokumente_Nr.Text = BPArtikelnummer

                                                If BPDokumente_DBBkzBez.Text = "Artikel" Then
                                                    ' Only records of the Artikel kind are compared, and
                                                    ' the stored file name is matched to the new path
                                                    ' without regard to case. A DB null counts as an
                                                    ' empty name.
                                                    If StringNOTDBNull(BPDokumente.Fields("Dateiname").Text, "").ToUpper = Dokumentdateiname.ToUpper Then
                                                        Dokumentvorhanden = True
                                                        Exit Do
                                                    End If
                                                End If

                                                .Next()
                                            Loop
                                        End If

                                        ' With a match the slot is left alone, so running the
                                        ' import again does not duplicate links.
                                        If Dokumentvorhanden = False Then
                                            'Update-Funktion des Objektes BilderSpecialObject aktualisiert das Dokument, wenn der Name des hinzuzufügenden
                                            'Dokuments gleich dem Name eines bereits vorhandenen Dokuments ist.
                                            'Das Problem dabei ist, dass sehr viele Dokumente denselben Namen haben können, so z.B. Aufbauhinweise.pdf

                                            'Append-Funktion musp genutzt werden, umdE-Dokumente mehrfach, jedoch unter anderem Namen hinzuzufügen.
                                            BPSpecialObjectDokument.Append()

                                            Try
                                                'Dokument mittels COM Interface einfügen
                                                BPSpecialObjectDokument.SetDokData(DokumentImportArt.LinkToZDrive, Dokumentdateiname)

                                                ' Fields are filled from the path. For
                                                ' C:\Doks\Aufbau.pdf, Na gets Aufbau and Ext gets
                                                ' .pdf; the record is linked to the article by
                                                ' DBBkzBez Artikel and Nr.
                                                BPSpecialObjectDokument.DataSet.Fields("Na").Text = Path.GetFileNameWithoutExtension(Dokumentdateiname)

                                                BPSpecialObjectDokument.DataSet.Fields("DBBkzBez").Text = "Artikel"
                                                BPSpecialObjectDokument.DataSet.Fields("Nr").Text = BPArtikelnummer
                                                BPSpecialObjectDokument.DataSet.Fields("NoOLEKz").Value = True
                                                BPSpecialObjectDokument.DataSet.Fields("AnlageKz").Value = True

                                                BPSpecialObjectDokument.DataSet.Fields("Ext").Text = Path.GetExtension(Dokumentdateiname)
                                                BPSpecialObjectDokument.DataSet.Fields("AbwBriefFaxKz").Value = False
                                                BPSpecialObjectDokument.DataSet.Fields("Wichtig").Value = 1
                                                ' A failure to set the web shop flag is ignored, and
                                                ' the record is still saved.
                                                If DokumenteHinzugefuegt Then
                                                    Try
                                                        BPSpecialObjectDokument.DataSet.Fields("wshopkz").Value = True
                                                    Catch ex As Exception

                                                    End Try
                                                End If

                                            Catch ex As Exception
                                                Meldung = "Beim Versuch ein Dokument bei ArtNr: " & BPArtikelnummer & " anzufügen gab es einen Fehler: " & ex.Message
                                                Protokoll.WriteErrorEntry("BGWDokument: " & Meldung)
                                                ' Cancelling the appended record keeps a half-filled
                                                ' record from staying in the dataset; the next slot
                                                ' is then tried.
                                                BPSpecialObjectDokument.DataSet.Cancel()
                                                Continue For
                                            End Try
                                            Try

                                                ' Post runs only when setting the fields above
                                                ' succeeded.
                                                BPSpecialObjectDokument.Post()
                                                Meldung = "hinzugefügt: " & Dokumentdateiname
                                                Protokoll.WriteEntryProcedure(Meldung, 999)
                                            Catch ex As Exception
                                                Meldung = "Beim Speichern eines Dokumentes bei ArtNr: " & BPArtikelnummer & " gab es einen Fehler: " & ex.Message
                                                Protokoll.WriteErrorEntry("BGWDokument: " & Meldung)
                                                ' A failed save is cancelled in the same way and
                                                ' logged with the article number.
                                                BPSpecialObjectDokument.DataSet.Cancel()
                                            End Try
                                        End If
                                    End With
                                End If
                            Next i
                        End If
                    End With
                End If
                ' Cancellation is checked after each whole row, so an article's slots are never
                ' cut off halfway.
                If worker.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If

                ' Progress counts every row, including skipped ones. Example: row 1 of 3 gives
                ' CInt(33.33), which is 33 percent.
                Counter += 1
                state.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                state.Counter = Counter
                state.Rekordanzahl = Rekordanzahl
                state.Meldung = "ArtikelDokumente werden geladen"
                worker.ReportProgress(CInt(Counter * 100 / Rekordanzahl), state)
            Next

        End If

        ' Reached by a full loop and by the disabled-import path; the early setup exits return
        ' before this line and leave Result unset.
        e.Result = 100

    End Sub

    ''' <summary>
    ''' Same display logic as the image handler, but its status rows use the document icons DRED and
    ''' DGREEN.
    ''' </summary>
    Private Sub BGWDokumente_ProgressChanged(sender As Object, e As ComponentModel.ProgressChangedEventArgs) Handles BGWDokumente.ProgressChanged
        Dim state As BGWProgress = CType(e.UserState, BGWProgress)

        Select Case state.Art

            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                If PBar1.Visible = False Then
                    PBar1.Visible = True
                    Me.Refresh()
                End If
                If lblPBar1.Visible = False Then
                    lblPBar1.Visible = True
                    Me.Refresh()
                End If
                If lblPBar2.Visible = True Then lblPBar2.Visible = False
                If PBar2.Visible = True Then PBar2.Visible = False
                Try
                    PBar1.Value = e.ProgressPercentage
                Catch ex As Exception

                End Try
                If state.Counter Mod 10 = 0 Or state.Counter < 10 Or state.Counter = state.Rekordanzahl Then
                    lblPBar1.Text = state.Meldung & " " & state.Counter & "/" & state.Rekordanzahl
                End If

            Case BGWProgressArt.FEHLER
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, state.Meldung)
            Case BGWProgressArt.DGVSTATUSMELDUNG
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, state.DGVStatusmeldung)
                ' Here the label text is set before the label is made visible; otherwise this
                ' matches the status branch of the image handler.
                lblPBar1.Text = state.DGVStatusmeldung
                lblPBar1.Visible = True
                Me.Refresh()
            Case BGWProgressArt.HINWEISFORMULAR
            Case BGWProgressArt.MESSAGEBOX
        End Select

    End Sub
End Class
