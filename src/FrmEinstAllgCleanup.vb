' Offers two cleanup jobs, each run on its own BackgroundWorker while the clicking handler pumps
' messages until it ends. The first walks the BPDokumente records and looks up the article,
' address or Vorgang record each one names. It collects the IDs with no match and deletes those
' records, optionally moving the linked file into a chosen folder. The second collects the linked
' file names from the article and picture records, or from the document records. It moves every
' file lying directly in a UNC scan folder that none of them names into that folder's zu_löschen
' subfolder. Both workers report through a BGWProgress object, stop on the shared
' Abbruch_Angefordert_Counter or a pending cancel, and set Result to 100 on completion.
Option Explicit On
Option Infer Off
Option Strict On
Imports System.IO
Imports System.ComponentModel
Imports BpNT

Partial Public Class FrmEinstAllgCleanup

    ''' <summary>
    ''' Pairs with the Load handler, which reads the same APPPARAMETER key, so folder paths and
    ''' options entered here come back the next time the form opens.
    ''' </summary>
    Private Sub FrmEinstMySQL_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '----- alle Formularfelder des Aktuellen Formulars speichern
        Pure_Formularfelder_Schreiben(Me, "APPPARAMETER", Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Form fields are restored first, so the text boxes already hold the saved folders before any
    ''' button can start a worker; the rest only fills the two explanation labels.
    ''' </summary>
    Private Sub FrmEinstMySQL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '----- Alle Formularfelder des Aktuellen Formulars laden
        Pure_Formularfelder_Laden(Me, "APPPARAMETER", Nothing, Nothing)

        Protokoll.WriteEntry("Modul Einstellungen Aufräumen wurde aufgerufen", 999)

        Meldung = "Geprüft wird, ob die in der Tabelle 'Dokumente' benannten Datensätze überhaupt Masterdatensätze haben." & vbNewLine
        Meldung &= "Artikel, Adressen und Vorgänge. Ist ein Dokument zu einem Artikel vorhanden, zu dem es den Artikel gar nicht mehr gibt, wird der Datenbankeintrag in der Tabelle Dokumente gelöscht." & vbNewLine
        Meldung &= "Aktivieren Sie hier den Haken, dann wird auch das Dokument, das vielleicht verlinkt ist, auf Platte gelöscht."
        Me.LblDokumenteZuordnungPrüfen.Text = Meldung

        Meldung = "ACHTUNG" & vbNewLine
        Meldung &= "Geben Sie den Ordnernamen so an, wie er auch in der Zuweisung beim Lieferant angegeben ist (UNC PFAD) !!!" & vbNewLine
        Meldung &= "Sind in dem Ordner noch andere Dateien ausser den reinen Bildern oder Dokumenten, dann werden die GELÖSCHT!" & vbNewLine
        Meldung &= "Jede Datei wird geprüft, ob die als Bild beim Artikel oder in der Bildertabelle verknpüft ist ODER" & vbNewLine
        Meldung &= "ob die Datei als Dokument in der Dokumentetabelle verknpüft ist." & vbNewLine
        Meldung &= "Die Datei wird in den erstellten Unterordner 'zu_löschen' verschoben, wenn sie nicht mehr verlinkt ist." & vbNewLine
        Meldung &= "da kann sie dann manuell gelöscht werden."
        Me.LblFolderAchtung.Text = Meldung

    End Sub

#Region "Masterdatensatz prüfen"

    ''' <summary>
    ''' Entry point for the orphaned-document check. A second click while the worker runs is
    ''' ignored. The target folder is optional: when it is empty the worker still deletes records
    ''' but leaves their files in place.
    ''' </summary>
    Private Sub CmdMasterdatensatz_Click(sender As Object, e As EventArgs) Handles CmdMasterdatensatz.Click
        If BGWMasterdatensatz.IsBusy Then Exit Sub
        'Starten des BackgroundWorkers
        Abbruch_Angefordert_Counter = 0
        ' Label and bar are shown before the folder check, so on a failed check they stay visible
        ' with the text "Fortschritt".
        LblBgwMeldungMaster.Visible = True
        LblBgwMeldungMaster.Text = "Fortschritt"
        PBarFortschrittMaster.Visible = True
        Me.Refresh()

        ' The trimmed value is written back into the box, so the existence test, the worker
        ' argument and the value saved on closing all see the same text.
        Me.TxtDokumenteLoeschenOrdner.Text = Me.TxtDokumenteLoeschenOrdner.Text.Trim
        ' Only a non-empty path is tested; an empty box passes and means "do not move files". A
        ' path that does not exist stops here, before anything is read or deleted.
        If Me.TxtDokumenteLoeschenOrdner.Text <> "" AndAlso System.IO.Directory.Exists(Me.TxtDokumenteLoeschenOrdner.Text.Trim) = False Then
            System.Windows.Forms.MessageBox.Show("Den Ordner, in den die Dokumente verschoben werden sollen, wenn es sie nicht mehr gibt, gibt es nicht. Hier wird abgebrochen.")
            Exit Sub
        End If

        ' The folder travels as the worker argument; DoWork appends the trailing backslash itself.
        Me.BGWMasterdatensatz.RunWorkerAsync(Me.TxtDokumenteLoeschenOrdner.Text)
        ' Keeps the form responsive while the worker runs. The loop ends when the worker finishes
        ' or as soon as CmdAbbruch_Click sets the counter. The worker then still runs until it
        ' reaches its next cancel check.
        While BGWMasterdatensatz.IsBusy = True And Abbruch_Angefordert_Counter = 0
            System.Windows.Forms.Application.DoEvents()
        End While

    End Sub

    ''' <summary>
    ''' Acts only while BGWMasterdatensatz is busy. Setting the counter to 1 both releases the wait
    ''' loop in the click handler and is read by the workers' own cancel checks, next to
    ''' CancellationPending. Repeated clicks after the first do nothing.
    ''' </summary>
    Private Sub CmdAbbruch_Click(sender As Object, e As EventArgs) Handles CmdAbbruch.Click
        If Abbruch_Angefordert_Counter = 1 Then Exit Sub
        If BGWMasterdatensatz.IsBusy = True Then
            BGWMasterdatensatz.CancelAsync()
            Abbruch_Angefordert_Counter = 1
        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread. The worker passes the same BGWProgress instance on every report, so
    ''' this handler reads whatever values that object holds when the message is processed.
    ''' </summary>
    Private Sub BGWMasterdatensatz_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BGWMasterdatensatz.ProgressChanged
        Dim BGWProgress As BGWProgress = CType(e.UserState, BGWProgress)
        Select Case BGWProgress.Art

            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                ' The maximum is only set on the report with Counter 1; the Counter 0 report that
                ' opens each phase does not change it.
                If BGWProgress.Counter = 1 Then
                    Me.LblBgwMeldungMaster.Text = BGWProgress.Meldung & " 1 / " & BGWProgress.Rekordanzahl.ToString
                    PBarFortschrittMaster.Maximum = CInt(BGWProgress.Rekordanzahl)
                End If
                ' Throttles label updates, because And binds tighter than Or here. With 30 records
                ' every report updates; with 200 records it updates at 1, 10, 20 and so on; with
                ' 1000 records at 1, 50, 100 and so on.
                If (BGWProgress.Rekordanzahl > 50 And BGWProgress.Rekordanzahl < 500) And BGWProgress.Counter Mod 10 = 0 Or BGWProgress.Rekordanzahl <= 50 Or BGWProgress.Counter = 1 Or (BGWProgress.Rekordanzahl > 500 And BGWProgress.Counter Mod 50 = 0) Then
                    Me.LblBgwMeldungMaster.Text = BGWProgress.Meldung & " " & BGWProgress.Counter.ToString() & " / " & BGWProgress.Rekordanzahl.ToString()
                    Try
                        ' A counter above the current Maximum makes the ProgressBar setter throw;
                        ' the bar is then shown full instead of failing the handler.
                        PBarFortschrittMaster.Value = CInt(BGWProgress.Counter)
                    Catch ex As Exception
                        PBarFortschrittMaster.Value = PBarFortschrittMaster.Maximum
                    End Try
                End If

            ' Reports of this kind carry no display data and are ignored.
            Case BGWProgressArt.KEINE_ANZEIGE
                '0 is möglich

        End Select

    End Sub

    ''' <summary>
    ''' The order matters. An exception in DoWork is reported first. A cancelled run is checked
    ''' before Result is read, because reading Result on a cancelled run would throw. Only 100
    ''' counts as success.
    ''' </summary>
    Private Sub BGWMasterdatensatz_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BGWMasterdatensatz.RunWorkerCompleted
        If Not (e.Error Is Nothing) Then
            Meldung = "Ein Fehler ist bei BGWMasterdatensatz_RunWorkerCompleted aufgetreten (Siehe Protokoll)" & vbNewLine
            Meldung &= e.Error.Message
            Protokoll.WriteErrorEntry("BGWMasterdatensatz_RunWorkerCompleted: " & Meldung)
            MessageBox.Show(Meldung, "FEHLER", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        ElseIf e.Cancelled Then
            Protokoll.WriteEntry("BGWMasterdatensatz_RunWorkerCompleted: ABBRUCH", 999)
        ElseIf CInt(e.Result) = 100 Then
            Me.LblBgwMeldungMaster.Text = "fertig"
            Protokoll.WriteEntry("BGWMasterdatensatz_RunWorkerCompleted: FERTIG", 999)
        Else
            Meldung = "Ein Fehler ist bei BGWMasterdatensatz_RunWorkerCompleted aufgetreten (Siehe Protokoll)" & vbNewLine
            Meldung &= e.Error.Message
            Protokoll.WriteErrorEntry("BGWMasterdatensatz_RunWorkerCompleted: " & Meldung)
            MessageBox.Show(Meldung, "FEHLER", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End If

        ' Runs for every outcome, so the bar is hidden after errors and cancels as well.
        PBarFortschrittMaster.Visible = False

    End Sub

    ''' <summary>
    ''' Runs on the worker thread in two phases. The search phase walks all of BPDokumente and only
    ''' collects IDs, so a cancel during the search deletes nothing. The delete phase then seeks
    ''' each collected ID again and removes the record. A linked file is moved first when a target
    ''' folder was given.
    ''' </summary>
    Private Sub BGWMasterdatensatz_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGWMasterdatensatz.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)

        ' A HashSet keeps each ID once, so the delete phase visits each ID a single time.
        Dim ListeIDderDokumenteOhneMaster As New HashSet(Of Integer)
        Dim BGWProgress As New BGWProgress

        Dim DokumentenMasterDateisystem As String
        Dim DokumentenMasterTabelle As String
        Dim Masterdatensatz As String
        Dim DokumentId As Integer
        Dim Vorgang As String
        Dim NeuerPfad As String
        Dim Fortschrittszaehler As Integer = 0
        ' Taken once before the walk and used as the total for every search report.
        Dim Rekordanzahl As Integer = BPDokumente.RecordCount

        Dim DokumentenLoeschOrdner As String = e.Argument.ToString.Trim
        If DokumentenLoeschOrdner <> "" Then
            ' Lets the file name be appended directly: "X:\Alt" becomes "X:\Alt\", and adding
            ' "a.pdf" gives "X:\Alt\a.pdf". An empty argument stays empty and later means "leave
            ' files where they are".
            If DokumentenLoeschOrdner.EndsWith("\") = False Then DokumentenLoeschOrdner &= "\"
        End If

        BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
        BGWProgress.Counter = 0
        BGWProgress.Rekordanzahl = Rekordanzahl
        BGWProgress.Meldung = "Suchen: "
        ' Opening report with Counter 0. Per the display rule, it only changes the label when
        ' there are at most 50 records.
        worker.ReportProgress(0, BGWProgress)

        ' Cursor walk from the first record until Eof; Next is only reached at the end of each
        ' pass.
        BPDokumente.First()
        Do Until BPDokumente.Eof
            ' Upper-cased so the Select Case below matches regardless of how the area code is
            ' stored.
            DokumentenMasterTabelle = StringNOTDBNull(BPDokumente.Fields("DBBkzBez").Value, "").ToUpper()
            Masterdatensatz = StringNOTDBNull(BPDokumente.Fields("Nr").Text, "").Trim
            DokumentId = IntegerNotDBNull(BPDokumente.Fields("ID").Value, 0)
            Vorgang = StringNOTDBNull(BPDokumente.Fields("IxName").Text, "").Trim

            ' A record without a master number is never added to the delete list, except for MAND
            ' records. MAND records fall through to Case Else and are only logged.
            If Masterdatensatz = "" And DokumentenMasterTabelle <> "MAND" Then    'Die Mandantentabelle ohne Nr geht
                'Fehler
            Else
                Select Case DokumentenMasterTabelle

                    Case "ART"               'Artikel
                        ' A fresh data set is created for every document record. The lookup
                        ' pattern used for all areas is: select the index, SetKey, write the key
                        ' value, GotoKey. A False result is taken as "master record missing".
                        BPMasterTabelle = BPapp.DataSetInfos.Item("Artikel").CreateDataSet()
                        BPMasterTabelle.First()

                        BPMasterTabelle.Indices("Nr").Select()
                        BPMasterTabelle.SetKey()
                        BPMasterTabelle.Fields("ArtNr").AsString = Masterdatensatz

                        If BPMasterTabelle.GotoKey() = False Then
                            'FEHLER
                            Protokoll.WriteEntry("Zum Dokument: '" & StringNOTDBNull(BPDokumente.Fields("DSINFO").Value, "") & "' wurde der zugehörige Artikel: " _
                                & Masterdatensatz & " nicht gefunden", 999)
                            ListeIDderDokumenteOhneMaster.Add(DokumentId)
                        End If

                    ' Same lookup as for articles, against the Adressen data set and its AdrNR
                    ' field.
                    Case "ADR"  'Adresse
                        BPMasterTabelle = BPapp.DataSetInfos.Item("Adressen").CreateDataSet()
                        BPMasterTabelle.First()

                        BPMasterTabelle.Indices("Nr").Select()
                        BPMasterTabelle.SetKey()
                        BPMasterTabelle.Fields("AdrNR").AsString = Masterdatensatz

                        If BPMasterTabelle.GotoKey() = False Then
                            'FEHLER
                            Protokoll.WriteEntry("Zum Dokument: '" & StringNOTDBNull(BPDokumente.Fields("DSINFO").Value, "") & "' wurde die zugehörige Adresse: " _
                                & Masterdatensatz & " nicht gefunden", 999)
                            ListeIDderDokumenteOhneMaster.Add(DokumentId)
                        End If

                    ' Only Vorgang documents whose IxName is AUFTRNR can be checked. An empty or
                    ' different index name is logged as an error and the document is kept.
                    Case "VOG"  'Vorgang
                        If Vorgang = "" Then
                            Protokoll.WriteErrorEntry("Es soll das Dokument mit der ID: " & DokumentId & " " & StringNOTDBNull(BPDokumente.Fields("DSINFO").Value, "") & " geprüft werden - der Vorgang dazu kann nicht erkannt werden: " & Masterdatensatz & " gelöscht wird hier nichts.")
                        ElseIf Vorgang.ToUpper() = "AUFTRNR" Then
                            BPMasterTabelle = BPapp.DataSetInfos.Item("Vorgang").CreateDataSet()
                            BPMasterTabelle.First()

                            BPMasterTabelle.Indices("AUFTRNR").Select()
                            BPMasterTabelle.SetKey()
                            BPMasterTabelle.Fields("AUFTRNR").AsString = Masterdatensatz
                            ' Limits the match to the first key field, so the AUFTRNR value alone
                            ' decides whether the Vorgang exists.
                            BPMasterTabelle.KeyFieldCount = 1   'Die anderen Schlüsselindex auf 0 setzen
                            If BPMasterTabelle.GotoKey() = False Then
                                Protokoll.WriteEntry("Zum Dokument: '" & StringNOTDBNull(BPDokumente.Fields("DSINFO").Value, "") & "' wurde der zugehörige Vorgang: " _
                                    & Masterdatensatz & " nicht gefunden", 999)
                                ListeIDderDokumenteOhneMaster.Add(DokumentId)
                            End If
                        Else
                            Protokoll.WriteErrorEntry("Es soll das Dokument mit der ID: " & DokumentId & " " & StringNOTDBNull(BPDokumente.Fields("DSINFO").Value, "") & " geprüft werden - der Vorgang dazu kann nicht erkannt werden: " & Masterdatensatz & " Indexname: " & Vorgang & " gelöscht wird hier nichts.")
                        End If

                    ' Any other area code is logged and its documents are kept.
                    Case Else
                        Protokoll.WriteEntry("Dokument prüfen: Zum Bereich: '" & DokumentenMasterTabelle & "' können keine Dokumente eingelesen werden.", 999)

                End Select
            End If

            ' Counted for every record, skipped ones included, so the counter ends at
            ' Rekordanzahl.
            Fortschrittszaehler += 1
            BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            BGWProgress.Rekordanzahl = Rekordanzahl
            BGWProgress.Counter = Fortschrittszaehler
            BGWProgress.Meldung = "Suchen: "
            worker.ReportProgress(0, BGWProgress)

            ' Checked after each record. Jumping to Abbruch skips the delete phase entirely, so
            ' nothing collected so far is deleted.
            If worker.CancellationPending = True Or Abbruch_Angefordert_Counter > 0 Then
                e.Cancel = True
                GoTo Abbruch
            End If

            BPDokumente.Next()

        Loop

        If ListeIDderDokumenteOhneMaster.Count = 0 Then
            Protokoll.WriteEntry("Alle Dokumente haben gültige Masterdatensätze. Hier wird nichts gelöscht.", 999)
        Else

            ' Starts the second phase with its own total, the number of orphaned IDs, and resets
            ' the counter.
            BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            BGWProgress.Counter = 0
            BGWProgress.Rekordanzahl = ListeIDderDokumenteOhneMaster.Count
            BGWProgress.Meldung = "Löschen: "
            worker.ReportProgress(0, BGWProgress)

            Fortschrittszaehler = 0
            Protokoll.WriteEntry("---------------------------------------------------------------------------", 999)
            Protokoll.WriteEntry("Folgende DokumentID's haben keinen Masterdatensatz und werden nun gelöscht.", 999)
            ' The search phase left the cursor at Eof on whatever index was active, so each ID is
            ' sought again through the ID index.
            For Each DokID As Integer In ListeIDderDokumenteOhneMaster
                BPDokumente.Indices("ID").Select()
                BPDokumente.First()
                BPDokumente.SetKey()
                BPDokumente.Fields("ID").AsInteger = DokID
                ' An ID that can no longer be found is skipped: no file is touched and nothing is
                ' deleted, but it still counts for progress.
                If BPDokumente.GotoKey() = True Then
                    DokumentenMasterDateisystem = StringNOTDBNull(BPDokumente.Fields("DateiName").Text, "")
                    ' An empty file name skips only the file handling; the record is still deleted
                    ' below.
                    If DokumentenMasterDateisystem <> "" Then
                        If System.IO.File.Exists(DokumentenMasterDateisystem) Then
                            ' No target folder given: the file is left in place and only logged,
                            ' while the record is still deleted.
                            If DokumentenLoeschOrdner = "" Then
                                Protokoll.WriteEntry("Das Dokument: " & DokumentenMasterDateisystem & " ist beim Dokument mit der ID: " & DokID.ToString & " verlinkt - dem Dokumentdatensatz fehlt der Masterdatensatz - dieses Dokument auf Platte wird dennoch nicht verschoben.", 999)
                            Else
                                ' Only the file name is kept, so files from different source
                                ' folders land side by side in the one target folder.
                                NeuerPfad = Path.GetFileName(DokumentenMasterDateisystem)
                                NeuerPfad = DokumentenLoeschOrdner & NeuerPfad
                                Try
                                    ' File.Move throws when the target already exists or the
                                    ' source is locked. The error is logged, and the record is
                                    ' deleted anyway.
                                    File.Move(DokumentenMasterDateisystem, NeuerPfad)
                                    Protokoll.WriteEntry("Das Dokument: " & DokumentenMasterDateisystem & " wurde verschoben: " & NeuerPfad, 999)
                                Catch ex As Exception
                                    Protokoll.WriteErrorEntry("Das Dokument: " & DokumentenMasterDateisystem & " konnte nicht gelöscht werden. " & ex.Message)
                                End Try
                            End If
                        Else
                            ' The link points to a file that no longer exists. This is logged and
                            ' the record is still deleted.
                            Protokoll.WriteErrorEntry("Das verlinkte Dokument ist gar nicht mehr vorhanden: " & DokumentenMasterDateisystem)
                        End If
                    End If

                    ' A failed delete is logged and the loop moves on to the next ID.
                    Try
                        BPDokumente.Edit()
                        BPDokumente.Delete()
                    Catch ex As Exception
                        Protokoll.WriteErrorEntry("Der Dokumentdatensatz mit der ID: " & DokID.ToString & " konnte nicht gelöscht werden: " & ex.Message)
                    End Try

                End If

                'Fortschrittsanzeige
                Fortschrittszaehler += 1
                ' Reported per ID, including IDs that were not found.
                BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                BGWProgress.Rekordanzahl = ListeIDderDokumenteOhneMaster.Count
                BGWProgress.Counter = Fortschrittszaehler
                BGWProgress.Meldung = "Löschen: "
                worker.ReportProgress(0, BGWProgress)

                ' Records deleted before the cancel stay deleted; the remaining IDs are left
                ' untouched.
                If worker.CancellationPending = True Or Abbruch_Angefordert_Counter > 0 Then
                    e.Cancel = True
                    GoTo Abbruch
                End If

            Next

        End If

        ' Also reached when no orphans were found, so that case ends as success too.
        e.Result = 100 'FERTIG
        Exit Sub

Abbruch:
        ' The run is already flagged as cancelled, and the completion handler checks Cancelled
        ' before Result, so this value is not read there.
        e.Result = 0

    End Sub

#End Region '------ Masterdatensatz prüfen

#Region "Folder scannen"

    ''' <summary>
    ''' Chooses the folder for the scan. The current text is offered as the start folder. An invalid
    ''' path there is ignored and the dialog opens at its default. The box changes only on OK.
    ''' </summary>
    Private Sub CmdScanOrdner_Click(sender As Object, e As EventArgs) Handles CmdScanOrdner.Click
        Dim Folder As New FolderBrowserDialog
        Folder.ShowNewFolderButton = False

        If Len(Me.TxtScanOrdner.Text) > 0 Then
            Try
                Folder.SelectedPath = Me.TxtScanOrdner.Text
            Catch ex As Exception
                'NOP
            End Try
        End If
        If Folder.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.TxtScanOrdner.Text = Folder.SelectedPath
        End If
        Folder.Dispose()

    End Sub

    ''' <summary>
    ''' Hands the folder path to Process.Start after checking that it exists; a failure to start is
    ''' ignored.
    ''' </summary>
    Private Sub CmdScanOrdnerOeffnen_Click(sender As Object, e As EventArgs) Handles CmdScanOrdnerOeffnen.Click
        Dim pfi As New System.Diagnostics.ProcessStartInfo

        If IO.Directory.Exists(Me.TxtScanOrdner.Text) = False Then
            MessageBox.Show("Den Ordner: " & Me.TxtScanOrdner.Text & " gibt es nicht !")
            Exit Sub
        End If

        pfi.FileName = Me.TxtScanOrdner.Text
        pfi.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal
        Try
            System.Diagnostics.Process.Start(pfi)
        Catch ex As Exception
            'NPO
        End Try

    End Sub

    ''' <summary>
    ''' Set on the UI thread just before the worker starts and read by BGWOrdner_DoWork. The worker
    ''' argument only carries the BILD or DOKUMENT mode.
    ''' </summary>
    Dim ScanOrdner As String
    ''' <summary>
    ''' Runs the orphaned-file scan. Every check below stops before the worker starts, so a rejected
    ''' folder is never changed except by creating zu_löschen.
    ''' </summary>
    Private Sub CmdScanOrdnerStart_Click(sender As Object, e As EventArgs) Handles CmdScanOrdnerStart.Click
        If BGWOrdner.IsBusy Then Exit Sub

        ' ACHTUNG !!!!!!!!

        '   Geben Sie den Ordnernamen so an, wie er auch in der Zuweisung beim Lieferant angegeben ist (UNC PFAD) !!!
        '   Sind in dem Ordner noch andere Dateien ausser den reinen Bildern oder Dokumenten, dann werden die GELÖSCHT!

        'Jede Datei wird geprüft, ob die als Bild beim Artikel oder in der Bildertabelle verknpüft ist ODER
        'ob die Datei als Dokument in der Dokumentetabelle verknpüft ist.

        'Die Datei wird in den erstellten Unterordner 'zu_löschen' verschoben, wenn sie nicht mehr verlinkt ist.
        'da kann sie dann manuell gelöscht werden.

        If Me.TxtScanOrdner.Text.StartsWith("\\") = False Then
            ' A UNC path is required because the worker compares full file paths with the stored
            ' link names; files reached under a different path spelling would never match and
            ' would all be moved.
            System.Windows.Forms.MessageBox.Show("Der Ordner startet nicht mit \\ (einem UNC Pfad) - das kann so nicht sein und wird nicht geprüft.")
            Exit Sub
        End If

        If System.IO.Directory.Exists(Me.TxtScanOrdner.Text) = False Then
            System.Windows.Forms.MessageBox.Show("Den Ordner: " & Me.TxtScanOrdner.Text & " gibt es nicht !")
            Exit Sub
        End If
        ' GetFiles lists only files directly in the folder, so a folder that holds only
        ' subfolders, zu_löschen included, counts as empty.
        If System.IO.Directory.GetFiles(Me.TxtScanOrdner.Text).Count = 0 Then
            System.Windows.Forms.MessageBox.Show("In dem Ordner: " & Me.TxtScanOrdner.Text & " sind gar keine Dateien vorhanden - hier wird abgebrochen.")
            Exit Sub
        End If

        ' Handles both spellings of the folder, with or without a trailing backslash, so both
        ' yield the same zu_löschen path.
        Dim UnterOrner As String
        If Me.TxtScanOrdner.Text.EndsWith("\") = False Then
            UnterOrner = Me.TxtScanOrdner.Text & "\zu_löschen"
        Else
            UnterOrner = Me.TxtScanOrdner.Text & "zu_löschen"
        End If

        ' The worker moves files into this folder without creating it, so it must exist before the
        ' start; if it cannot be created, the run stops.
        If System.IO.Directory.Exists(UnterOrner) = False Then
            Try
                IO.Directory.CreateDirectory(UnterOrner)
            Catch ex As Exception
                Meldung = "Der Ordner: " & UnterOrner & " konnte nicht angelegt werden - hier wird abgebrochen."
                Protokoll.WriteErrorEntry(Meldung)
                MessageBox.Show(Meldung)
                Exit Sub
            End Try
        End If

        ScanOrdner = Me.TxtScanOrdner.Text

        'Starten des BackgroundWorkers
        Abbruch_Angefordert_Counter = 0
        LblBGWOrdner.Visible = True
        LblBGWOrdner.Text = "Fortschritt"
        PBarFortschrittOrdner.Visible = True
        Me.Refresh()


        ' The radio button picks the source of link names. BILD reads the article and picture
        ' tables; DOKUMENT reads the document table.
        If Me.RadBilder.Checked = True Then
            BGWOrdner.RunWorkerAsync("BILD")
        Else
            BGWOrdner.RunWorkerAsync("DOKUMENT")
        End If
        ' Same wait as in the master check: messages are pumped until the worker ends or the
        ' shared counter is set.
        While BGWOrdner.IsBusy = True And Abbruch_Angefordert_Counter = 0
            System.Windows.Forms.Application.DoEvents()
        End While

    End Sub

    ''' <summary>
    ''' Same display rule as the master progress handler, applied to the folder label and bar.
    ''' </summary>
    Private Sub BGWOrdner_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BGWOrdner.ProgressChanged
        Dim BGWProgress As BGWProgress = CType(e.UserState, BGWProgress)
        Select Case BGWProgress.Art

            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                If BGWProgress.Counter = 1 Then
                    Me.LblBGWOrdner.Text = BGWProgress.Meldung & " 1 / " & BGWProgress.Rekordanzahl.ToString
                    PBarFortschrittOrdner.Maximum = CInt(BGWProgress.Rekordanzahl)
                End If
                If (BGWProgress.Rekordanzahl > 50 And BGWProgress.Rekordanzahl < 500) And BGWProgress.Counter Mod 10 = 0 Or BGWProgress.Rekordanzahl <= 50 Or BGWProgress.Counter = 1 Or (BGWProgress.Rekordanzahl > 500 And BGWProgress.Counter Mod 50 = 0) Then
                    Me.LblBGWOrdner.Text = BGWProgress.Meldung & " " & BGWProgress.Counter.ToString() & " / " & BGWProgress.Rekordanzahl.ToString()
                    Try
                        PBarFortschrittOrdner.Value = CInt(BGWProgress.Counter)
                    Catch ex As Exception
                        PBarFortschrittOrdner.Value = PBarFortschrittOrdner.Maximum
                    End Try
                End If

            Case BGWProgressArt.KEINE_ANZEIGE
                '0 is möglich

        End Select

    End Sub

    ''' <summary>
    ''' Same outcome order as the master handler: error, then cancel, then Result 100.
    ''' </summary>
    Private Sub BGWOrdner_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BGWOrdner.RunWorkerCompleted
        If Not (e.Error Is Nothing) Then
            Meldung = "Ein Fehler ist bei BGWOrdner_RunWorkerCompleted aufgetreten (Siehe Protokoll)" & vbNewLine
            Meldung &= e.Error.Message
            Protokoll.WriteErrorEntry("BGWOrdner_RunWorkerCompleted: " & Meldung)
            MessageBox.Show(Meldung, "FEHLER", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        ElseIf e.Cancelled Then
            Protokoll.WriteEntry("BGWOrdner_RunWorkerCompleted: ABBRUCH", 999)
        ElseIf CInt(e.Result) = 100 Then
            Me.LblBGWOrdner.Text = "fertig"
            PBarFortschrittOrdner.Visible = False
            Protokoll.WriteEntry("BGWOrdner_RunWorkerCompleted: FERTIG", 999)
        Else
            Meldung = "Ein Fehler ist bei BGWOrdner_RunWorkerCompleted aufgetreten (Siehe Protokoll)" & vbNewLine
            Meldung &= e.Error.Message
            Protokoll.WriteErrorEntry("BGWOrdner_RunWorkerCompleted: " & Meldung)
            MessageBox.Show(Meldung, "FEHLER", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Builds two sets on the worker thread. One holds every file path now in ScanOrdner; the other
    ''' holds every linked file name, in lower case, from the chosen tables. Each folder file whose
    ''' lower-cased path is not in the link set is then moved into zu_löschen. A cancel during the
    ''' reading phases moves nothing.
    ''' </summary>
    Private Sub BGWOrdner_DoWork(ByVal sender As System.Object, e As DoWorkEventArgs) Handles BGWOrdner.DoWork
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim BGWProgress As New BGWProgress
        Dim FortschrittCounter As Integer
        Dim MaxFortschrittCounter As Integer
        Dim DateiName As String

        ' Any value other than "DOKUMENT" selects the picture tables.
        Dim BilderDokumentFolder As String = e.Argument.ToString

        Dim BilderDokumente As New HashSet(Of String)
        BilderDokumente.Clear()

        '----------------------- Einlesen der Tabellen auf verlinkte Dateien
        Dim DateienImOrdner As New HashSet(Of String)
        DateienImOrdner.Clear()
        Dim ZuLoeschenderOrdner As String
        ' The paths keep their case and are lower-cased only for the lookup against the lower-cased link names.
        ' Only files directly in ScanOrdner are listed, and never the contents of zu_löschen.
        For Each Datei As String In System.IO.Directory.GetFiles(ScanOrdner)
            ' Directory.GetFiles returns each file prefixed with ScanOrdner, so the entries are
            ' full paths in the same form as the folder text.
            DateienImOrdner.Add(Datei)
        Next

        If BilderDokumentFolder <> "DOKUMENT" Then
            'Artikeltabelle
            FortschrittCounter = 0
            ' Progress for this phase is counted per article record, not per image field.
            MaxFortschrittCounter = BPArtikel.RecordCount
            BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            BGWProgress.Counter = 0
            BGWProgress.Rekordanzahl = MaxFortschrittCounter
            BGWProgress.Meldung = "Artikel: "
            worker.ReportProgress(0, BGWProgress)

            BPArtikel.First()
            Do Until BPArtikel.Eof
                ' Reads the fields Bild, Bild2 up to the enabled count; with a count of 3, that is
                ' Bild, Bild2 and Bild3. With a count below 1, no image field is read.
                For i As Integer = 1 To BPAnzahl_freigeschalteter_Artikelbilder
                    If i = 1 Then
                        BPArtikelImage = CType(BPArtikel.Fields("Bild").GetEditObject(BpNT.EditTyp.EditImage), BpNT.AutoImage)
                    Else
                        BPArtikelImage = CType(BPArtikel.Fields("Bild" & i.ToString).GetEditObject(BpNT.EditTyp.EditImage), BpNT.AutoImage)
                    End If
                    ' Only linked images refer to a file on disk, so only their LinkFileName joins
                    ' the set.
                    If BPArtikelImage.ImageType = ImageType.IMG_LINKED Then
                        DateiName = BPArtikelImage.LinkFileName
                        'bpre ist das freigetschaltete Bild in der neusten Version - lassen wir mal so stehen
                        If DateiName.ToLower.StartsWith("bpre") = False Then BilderDokumente.Add(DateiName.ToLower)
                    End If
                Next

                'Prozentzähler
                FortschrittCounter += 1
                BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                BGWProgress.Rekordanzahl = MaxFortschrittCounter
                BGWProgress.Counter = FortschrittCounter
                BGWProgress.Meldung = "Artikel: "
                worker.ReportProgress(0, BGWProgress)
                ' A cancel here skips the picture table and the whole move phase, so no file is
                ' moved.
                If worker.CancellationPending = True Or Abbruch_Angefordert_Counter > 0 Then
                    e.Cancel = True
                    GoTo Abbruch
                End If

                BPArtikel.Next()
            Loop

            'Bildertabelle verarbeiten
            FortschrittCounter = 0
            ' The picture table has a single Bild field per record, read the same way as the
            ' article images.
            MaxFortschrittCounter = BPBilder.RecordCount
            BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            BGWProgress.Counter = 0
            BGWProgress.Rekordanzahl = MaxFortschrittCounter
            BGWProgress.Meldung = "Bilder: "
            worker.ReportProgress(0, BGWProgress)
            BPBilder.First()
            Do Until BPBilder.Eof
                BPArtikelImage = CType(BPBilder.Fields("Bild").GetEditObject(BpNT.EditTyp.EditImage), BpNT.AutoImage)
                If BPArtikelImage.ImageType = ImageType.IMG_LINKED Then
                    DateiName = BPArtikelImage.LinkFileName
                    If DateiName.ToLower.StartsWith("bpre") = False Then BilderDokumente.Add(DateiName.ToLower)
                End If

                'Prozentzähler
                FortschrittCounter += 1
                BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                BGWProgress.Rekordanzahl = MaxFortschrittCounter
                BGWProgress.Counter = FortschrittCounter
                BGWProgress.Meldung = "Bilder: "
                worker.ReportProgress(0, BGWProgress)

                If worker.CancellationPending = True Or Abbruch_Angefordert_Counter > 0 Then
                    e.Cancel = True
                    GoTo Abbruch
                End If

                BPBilder.Next()
            Loop
        Else
            'Dokumententabelle verarbeiten
            FortschrittCounter = 0
            ' In document mode, only the DateiName of every document record counts as a link.
            MaxFortschrittCounter = BPDokumente.RecordCount
            BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            BGWProgress.Counter = 0
            BGWProgress.Rekordanzahl = MaxFortschrittCounter
            BGWProgress.Meldung = "Dokumente: "
            worker.ReportProgress(0, BGWProgress)
            BPDokumente.First()
            Do Until BPDokumente.Eof
                DateiName = StringNOTDBNull(BPDokumente.Fields("DateiName").Text, "")
                ' Names that are blank after trimming are ignored. Kept names are lower-cased but
                ' not trimmed, so surrounding spaces stay part of the name.
                If DateiName.Trim <> "" Then BilderDokumente.Add(DateiName.ToLower)

                'Prozentzähler
                FortschrittCounter += 1
                BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                BGWProgress.Rekordanzahl = MaxFortschrittCounter
                BGWProgress.Counter = FortschrittCounter
                BGWProgress.Meldung = "Dokumente: "
                worker.ReportProgress(0, BGWProgress)

                If worker.CancellationPending = True Or Abbruch_Angefordert_Counter > 0 Then
                    e.Cancel = True
                    GoTo Abbruch
                End If

                BPDokumente.Next()
            Loop

        End If

        '--------------------------------------------'Datei verschieben in den Löschordner
        ZuLoeschenderOrdner = ""
        'Verlinkung aufheben - Datei in 'zu löschen' Ordner verschieben
        FortschrittCounter = 0
        ' The move phase counts every file found in the folder, whether it gets moved or not.
        MaxFortschrittCounter = DateienImOrdner.Count
        BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
        BGWProgress.Counter = 0
        BGWProgress.Rekordanzahl = MaxFortschrittCounter
        BGWProgress.Meldung = "prüfen: "
        worker.ReportProgress(0, BGWProgress)
        For Each NeuerName As String In DateienImOrdner
            ' An exact match on the full lower-cased path is required. A folder file "\\x\b\a.jpg"
            ' is kept only if some link reads "\\x\b\a.jpg" in any letter case.
            If BilderDokumente.Contains(NeuerName.ToLower) = False Then
                ' The target is rebuilt from the file's own folder, so it is always the zu_löschen
                ' subfolder created before the start.
                ZuLoeschenderOrdner = System.IO.Path.GetDirectoryName(NeuerName)
                If ZuLoeschenderOrdner.EndsWith("\") = False Then ZuLoeschenderOrdner &= "\"
                ZuLoeschenderOrdner &= "zu_löschen\"
                ZuLoeschenderOrdner &= Path.GetFileName(NeuerName)
                Try
                    ' A file of the same name already in zu_löschen, or a locked file, makes the
                    ' move fail. This is logged and the loop goes on.
                    System.IO.File.Move(NeuerName, ZuLoeschenderOrdner)
                Catch ex As Exception
                    Meldung = "Es gab einen Fehler beim Versuch eine Datei zu verschieben: " & NeuerName & " --> " & ZuLoeschenderOrdner
                    Protokoll.WriteErrorEntry(Meldung)
                End Try
            End If

            'Prozentzähler
            FortschrittCounter += 1
            BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            BGWProgress.Rekordanzahl = MaxFortschrittCounter
            BGWProgress.Counter = FortschrittCounter
            BGWProgress.Meldung = "prüfen: "
            worker.ReportProgress(0, BGWProgress)
            ' Files moved before a cancel stay in zu_löschen.
            If worker.CancellationPending = True Or Abbruch_Angefordert_Counter > 0 Then
                e.Cancel = True
                GoTo Abbruch
            End If
        Next

        'FERTIG
        e.Result = 100
        Exit Sub

Abbruch:
        ' The cancel flag is set before this jump, so the completion handler reports a cancel and
        ' does not read this value.
        e.Result = 50

    End Sub

    ''' <summary>
    ''' Chooses the folder that orphaned documents are moved into. Unlike the scan folder dialog, a
    ''' new folder may be created here. The current text is offered as the start folder and is
    ''' replaced only on OK.
    ''' </summary>
    Private Sub CmdDokumenteLoeschenOrdner_Click(sender As Object, e As EventArgs) Handles CmdDokumenteLoeschenOrdner.Click
        Dim Folder As New FolderBrowserDialog
        Folder.ShowNewFolderButton = True

        If Len(Me.TxtDokumenteLoeschenOrdner.Text) > 0 Then
            Try
                Folder.SelectedPath = Me.TxtDokumenteLoeschenOrdner.Text
            Catch ex As Exception
                'NOP
            End Try
        End If
        If Folder.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Me.TxtDokumenteLoeschenOrdner.Text = Folder.SelectedPath
        End If
        Folder.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the target folder the same way as for the scan folder; a missing folder is reported
    ''' and a failure to start is ignored.
    ''' </summary>
    Private Sub CmdDokumenteLoeschenOrdnerOeffnen_Click(sender As Object, e As EventArgs) Handles CmdDokumenteLoeschenOrdnerOeffnen.Click
        Dim pfi As New System.Diagnostics.ProcessStartInfo

        If IO.Directory.Exists(Me.TxtDokumenteLoeschenOrdner.Text) = False Then
            MessageBox.Show("Den Ordner: " & Me.TxtDokumenteLoeschenOrdner.Text & " gibt es nicht !")
            Exit Sub
        End If

        pfi.FileName = Me.TxtDokumenteLoeschenOrdner.Text
        pfi.WindowStyle = System.Diagnostics.ProcessWindowStyle.Normal
        Try
            System.Diagnostics.Process.Start(pfi)
        Catch ex As Exception
            'NOP
        End Try

    End Sub

#End Region '------ Folder scannen

End Class
