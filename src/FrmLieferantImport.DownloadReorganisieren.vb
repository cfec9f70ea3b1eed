' Runs the supplier import form's background work. It handles the download worker's progress and
' completion events, and runs a reorganise worker that copies every article with the supplier's
' prefix into the Firebird temp table TKArtikel. For each article, that worker adds purchase
' price, lead time and order number from the article-supplier file, then writes the rows as
' batched multi-row inserts. Progress travels as BGWProgress objects whose Art tells the UI thread
' how to show them. The completion handlers turn error, cancel or a Result of 100 into FERTIG or
' ABBRUCH in the form's status fields.
Imports FirebirdSql.Data.FirebirdClient
Imports System.Data.OleDb
Imports System.ComponentModel
Imports BpNT

Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

#Region "Background Worker: Download"
    Private Sub BGWDownload_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BGWDownload.ProgressChanged
        'Vom Worker weitermelden. Fortschrittsinformationen vom Worker übergeben bekommen
        Dim fortschritt = CType(e.UserState, BGWProgress)
        ' Art decides how the message is shown; FORTSCHRITTSANZEIGE does nothing here, so download
        ' progress never moves PBar1 in this handler.
        Select Case fortschritt.Art
            Case BGWProgressArt.FEHLER
                ' The download handlers use the D-prefixed icons and the reorganise handlers the
                ' R-prefixed ones.
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, fortschritt.Meldung)
            Case BGWProgressArt.MELDUNG
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, fortschritt.Meldung)
                lblPBar1.Text = fortschritt.Meldung
                lblPBar1.Visible = True
                ' Refresh repaints at once so the label text appears while the worker is still
                ' running.
                Me.Refresh()
            Case BGWProgressArt.FORTSCHRITTSANZEIGE

        End Select
    End Sub

    Private Sub BGWDownload_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGWDownload.RunWorkerCompleted
        PBar1.Visible = False
        lblPBar1.Visible = False
        ' Error is checked first, then Cancelled, and only then Result, because reading e.Result
        ' throws when the worker failed or was cancelled.
        If Not (e.Error Is Nothing) Then
            Meldung = "Ein Fehler ist bei BGWDownload aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, Meldung)
            ' The status grid got the short text above; the detailed text built from here on goes
            ' only to the log and the message box.
            Meldung = Meldung & vbCrLf
            Meldung = Meldung & "Message: " & e.Error.Message & vbCrLf
            Meldung = Meldung & "Stacktrace: " & e.Error.StackTrace.ToString & vbCrLf
            Meldung = Meldung & "Source: " & e.Error.Source & vbCrLf
            If Not IsNothing(e.Error.InnerException) Then
                Meldung = Meldung & "InnerException: " & e.Error.InnerException.ToString & vbCrLf
            End If
            Protokoll.WriteErrorEntry("BGWDownload_RunWorkerCompleted: " & Meldung)
            Protokollordneröffnen()
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1, 0, False)
            ' ABBRUCH in BGWDownload_Status is how the rest of the form learns that the download
            ' did not finish.
            BGWDownload_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        If e.Cancelled Then
            Meldung = "Abbruch beim Download"
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, Meldung)
            BGWDownload_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        ' 100 is the success marker; any other value, including Nothing (CInt gives 0), takes the
        ' error branch.
        If CInt(e.Result) = 100 Then
            Meldung = "Alle Preislisten geladen."
            Protokoll.WriteEntry("BGWDownload_RunWorkerCompleted: " & Meldung, 999)
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DGREEN, Meldung)
            BGWDownload_Status = BGW_Status.FERTIG
        Else
            Meldung = "Ein Fehler ist bei BGWDownload aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.DRED, Meldung)
            Protokollordneröffnen()
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1, 0, False)
            BGWDownload_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If
    End Sub
#End Region

#Region "Background Worker: Reorganisieren der Tabelle"
    ''' <summary>
    ''' Rebuilds TKArtikel from the articles whose number starts with the supplier prefix. It sets
    ''' e.Result to 100 on success, including the cases with no prefix and with no matching
    ''' articles, and sets e.Cancel on a data access error or a user cancel.
    ''' </summary>
    Private Sub BGWReorganisieren_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGWReorganisieren.DoWork
        ' gspKz -> gesperrt
        Dim Sql As String
        Dim SqlInsert As String
        Dim BGWProgress As New BGWProgress
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim str_AdrNr As String = ""
        Dim int_Counter As Integer = 0
        Dim Rekordanzahl As Integer = 0
        Dim dbl_EKPreis As Double = 0.0
        Dim int_LiefZt As Integer = 0


        ' Without a prefix, no articles can be blocked, so the step is skipped and still counts as
        ' success.
        If KeinKuerzelgewuenscht(lblLiefKuerzel.Text) = True Then
            Protokoll.WriteEntry("Wenn man ohne Kürzel arbeitet ist das Sperren von Artikeln nicht möglich - daher braucht man hier keine Reorganisation machen.", 999)
            e.Result = 100
            Exit Sub
        End If

        Dim Stopuhr As New System.Diagnostics.Stopwatch
        Dim Zeile As String = ""

        ' Temptabelle leerräumen und Generator auf 1 setzen, da auch kein Eintrag vorhanden sein wird
        Sql = "Delete from TKArtikel;"
        ' Clears the table and restarts the generator so new IDs start again at 1; the quotes make
        ' the sequence name match case-sensitively.
        FBExecuteSQLNonQuery(Sql, FB_CON_LieferantTabelle, "")
        Sql = "ALTER SEQUENCE " & Chr(34) & "GEN_TKArtikel_ID" & Chr(34) & " RESTART WITH 1;"
        FBExecuteSQLNonQuery(Sql, FB_CON_LieferantTabelle, "")

        Stopuhr.Reset()
        Stopuhr.Start()
        ' den richtigen Index wählen
        Zeile = "Artikel|Nr|[" & lblLiefKuerzel.Text & "-|" & lblLiefKuerzel.Text & "-ZZZZZZZZZZZZZZZZZZZZZZZZZZ]|[IndexRange]|[ArtNr,GspKz,GspInfo,LiefNr]"
        Protokoll.WriteEntryProcedure(Zeile, 999)
        MDLErgebnis = BPXML2Dataset(Zeile, "")
        Protokoll.WriteEntryProcedure("XMLDataset eingelesen.", 999)
        ' Jetzt hat der Dataset alle Artikel drin, die mit dem Kürzel anfangen.

        Rekordanzahl = BPXMLDataset.Tables("ARTIKEL").Rows.Count
        BGWProgress.Art = BGWProgressArt.MELDUNG
        ' With zero rows the message is still reported before returning Result 100.
        If Rekordanzahl = 0 Then
            Meldung = "0 Datensätze im " & BPProgrammversion & " von diesem Lieferant gefunden."
        Else
            Meldung = CStr(Rekordanzahl) & " Datensätze werden zwischengespeichert."
        End If
        BGWProgress.Meldung = Meldung
        Protokoll.WriteEntryProcedure(Meldung, 999)
        BGWProgress.Counter = int_Counter
        BGWProgress.Rekordanzahl = Rekordanzahl
        worker.ReportProgress(0, BGWProgress)
        If Rekordanzahl = 0 Then
            e.Result = 100
            Exit Sub
        End If

        Dim str_Artnr As String = ""
        Dim result_BstNr As String = ""
        Dim str_bst_nr As String = ""
        Try
            ' Reading the first row's ARTNR tests that the data can be accessed; on failure the
            ' run is cancelled, so the completion handler shows "Abbruch beim Reorganisieren".
            str_Artnr = Trim(StringNOTDBNull(BPXMLDataset.Tables("ARTIKEL").Rows(0).Item("ARTNR"), ""))
        Catch ex As Exception
            Meldung = "Da stimmt was nicht beim Zugriff auf die Daten. Das Reorganisieren kann nicht fortgesetzt werden. " & vbCrLf & ex.Message
            Protokoll.WriteErrorEntry(Meldung)
            BGWProgress.Art = BGWProgressArt.FEHLER
            BGWProgress.Meldung = Meldung
            worker.ReportProgress(1, BGWProgress)
            e.Cancel = True
            Exit Sub
        End Try
        Sql = "insert into TKARTIKEL (artnr,EK0PREIS,GspKz,LiefZt,EK0BstNr,Change,ISTSTUECKLISTENARTIKEL) "
        ' SqlInsert keeps the bare column list; the code resets Sql to it after each batch and
        ' compares against it to see whether a batch is empty.
        SqlInsert = Sql
        For Each row As DataRow In BPXMLDataset.Tables("ARTIKEL").Rows
            ' Each row becomes "SELECT values FROM RDB$DATABASE UNION ALL"; RDB$DATABASE has one
            ' row, so the chained selects insert one row per article in a single statement.
            Sql = Sql & " Select " ' stellt sicher, dass mehr als ein Datensatz pro Query geschrieben wird
            str_Artnr = Trim(StringNOTDBNull(row.Item("ARTNR"), ""))
            Sql = Sql & "'" & Replace(str_Artnr, "'", "''") & "',"
            ' Defaults used when no article-supplier record exists: price 0, lead time 99.
            dbl_EKPreis = 0
            int_LiefZt = 99
            Try
                ' The order number defaults to the text after the first hyphen: "AB-12345" gives
                ' InStr 3, Mid from 4, so "12345"; without a hyphen InStr is 0 and the whole
                ' number is kept.
                result_BstNr = (Mid(str_Artnr, InStr(str_Artnr, "-") + 1))
            Catch ex As Exception
                result_BstNr = ""
            End Try
            str_AdrNr = StringNOTDBNull(row.Item("LiefNr"), "")

            ' nach dem Preis für diesen Artikel in Artikel-Lieferanten-Datei nachschauen und den dort noch vorhandenen BStNR nehmen, falls
            ' der BstNr. nicht mit der Kürzelnummer anfängt.
            If BPArtikelLieferanten.IsRanged Then
                ' Any active range is cancelled before the index is chosen, so the key lookup is
                ' not limited by a previous range.
                BPArtikelLieferanten.CancelRange()
            End If
            ' The key fields are set between SetKey and GotoKey; GotoKey returning True means a
            ' record for this article and supplier number exists.
            BPArtikelLieferanten.Indices!ArtNrAdrNr.Select()
            BPArtikelLieferanten.SetKey()
            BPArtikelLieferanten_ArtNr.AsString = str_Artnr
            BPArtikelLieferanten_AdrNr.AsString = str_AdrNr

            If BPArtikelLieferanten.GotoKey() Then
                dbl_EKPreis = DoubleNOTDBNull(BPArtikelLieferanten_EK0_PREIS.Value, 0.0)
                int_LiefZt = IntegerNotDBNull(BPArtikelLieferanten_LiefZt.Value, 99)
                str_bst_nr = StringNOTDBNull(BPArtikelLieferanten_EK0_BstNr.Text, "")
                ' BstNr. ggf. korrigieren
                If (str_bst_nr = "") Then
                    Try
                        result_BstNr = (Mid(str_Artnr, InStr(str_Artnr, "-") + 1))
                    Catch ex As Exception
                        result_BstNr = ""
                    End Try
                Else
                    result_BstNr = str_bst_nr
                End If
            End If
            ' Replaces a decimal comma from culture formatting, so 12,5 becomes the SQL literal
            ' 12.5.
            Sql = Sql & Trim(Replace(dbl_EKPreis.ToString, ",", ".")) & ","
            If BooleanNotDBnull(row.Item("GSPKZ"), False) = True Then
                Sql = Sql & "1,"
            Else
                Sql = Sql & "0,"
            End If
            Sql = Sql & int_LiefZt & ","
            Sql = Sql & "'" & Trim(Replace(result_BstNr, "'", "''")) & "',"
            ' Change is always written as 0.
            Sql = Sql & "0,"
            ' The bill-of-materials flag is 1 only when GSPINFO contains the marker text.
            If (InStr(StringNOTDBNull(row.Item("GSPINFO"), ""), "IST STÜCKLISTENARTIKEL - NICHT LÖSCHEN!") > 0) Then
                Sql = Sql & "1"
            Else
                Sql = Sql & "0"
            End If
            Sql = Sql & " FROM RDB$DATABASE UNION ALL "
            BPArtikel.Next()
            int_Counter = int_Counter + 1
            ' Every 100 rows the batch is executed; Left strips the trailing " UNION ALL " (11
            ' characters) and ends the statement with a semicolon.
            If int_Counter Mod 100 = 0 Then
                Sql = Microsoft.VisualBasic.Left(Sql, Sql.Length - 11) & ";"
                FBExecuteSQLNonQuery(Sql, FB_CON_LieferantTabelle, "")
                Sql = SqlInsert
                BGWProgress.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                BGWProgress.Counter = int_Counter
                BGWProgress.Rekordanzahl = Rekordanzahl
                ' Percentage example: 300 of 1200 rows gives 25.
                worker.ReportProgress(CInt((int_Counter * 100) / Rekordanzahl), BGWProgress)
            End If
            ' Cancellation is checked after each row; batches already executed stay in TKArtikel.
            If worker.CancellationPending = True Then
                e.Cancel = True
                Exit Sub
            End If
        Next
        ' Flushes the remaining rows; when the count is an exact multiple of 100, Sql equals
        ' SqlInsert and nothing is executed.
        If Not (Sql = SqlInsert) Then
            Sql = Microsoft.VisualBasic.Left(Sql, Sql.Length - 11) & ";"
            FBExecuteSQLNonQuery(Sql, FB_CON_LieferantTabelle, "")
        End If
        e.Result = 100

    End Sub

    ''' <summary>
    ''' Unlike the download handler, FORTSCHRITTSANZEIGE here shows the bar and label and sets the
    ''' bar to the reported percentage.
    ''' </summary>
    Private Sub BGWReorganisieren_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BGWReorganisieren.ProgressChanged
        'Vom Worker weitermelden. Fortschrittsinformationen vom Worker übergeben bekommen
        Dim fortschritt = CType(e.UserState, BGWProgress)
        Select Case fortschritt.Art
            Case BGWProgressArt.FEHLER
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RRED, fortschritt.Meldung)
            Case BGWProgressArt.MELDUNG
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RGREEN, fortschritt.Meldung)
                lblPBar1.Text = fortschritt.Meldung
                lblPBar1.Visible = True
                Me.Refresh()
            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                ' Refresh is only called when a control first becomes visible, not on every
                ' update.
                If Not (PBar1.Visible) Then
                    PBar1.Visible = True
                    Me.Refresh()
                End If
                If Not (lblPBar1.Visible) Then
                    lblPBar1.Visible = True
                    Me.Refresh()
                End If
                PBar1.Value = e.ProgressPercentage

        End Select
    End Sub


    ''' <summary>
    ''' Same order as the download completion handler (Error, then Cancelled, then Result), writing
    ''' the outcome to BGWReorganisieren_Status.
    ''' </summary>
    Private Sub BGWReorganisieren_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGWReorganisieren.RunWorkerCompleted
        PBar1.Visible = False
        lblPBar1.Visible = False
        If Not (e.Error Is Nothing) Then
            Meldung = "Ein Fehler ist bei BGWReorganisieren aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RRED, Meldung)
            Meldung = Meldung & vbCrLf
            Meldung = Meldung & "Message: " & e.Error.Message & vbCrLf
            Meldung = Meldung & "Stacktrace: " & e.Error.StackTrace.ToString & vbCrLf
            Meldung = Meldung & "Source: " & e.Error.Source & vbCrLf
            If Not IsNothing(e.Error.InnerException) Then
                Meldung = Meldung & "InnerException: " & e.Error.InnerException.ToString & vbCrLf
            End If
            Protokoll.WriteErrorEntry("BGWReorganisieren_RunWorkerCompleted: " & Meldung)
            Protokollordneröffnen()
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1, 0, False)
            BGWReorganisieren_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        If e.Cancelled Then
            Meldung = "Abbruch beim Reorganisieren"
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RRED, Meldung)
            BGWReorganisieren_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If

        ' Result 100 also covers the skipped runs (no prefix, no articles), so FERTIG does not
        ' mean TKArtikel holds rows.
        If CInt(e.Result) = 100 Then
            Meldung = "Alle Artikel in Temp. Tabelle geladen."
            Protokoll.WriteEntry("BGWReorganisieren_RunWorkerCompleted: " & Meldung, 999)
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RGREEN, Meldung)
            BGWReorganisieren_Status = BGW_Status.FERTIG
        Else
            Meldung = "Ein Fehler ist bei BGWReorganisieren aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RRED, Meldung)
            Protokollordneröffnen()
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1, 0, False)
            BGWReorganisieren_Status = BGW_Status.ABBRUCH
            Exit Sub
        End If
    End Sub
#End Region

End Class
