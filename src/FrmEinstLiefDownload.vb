' Holds the settings form for downloading supplier price lists and runs that download on request.
' The text boxes are filled on Load and written back on closing and before each run, both times
' with the key "LIEFPARAMETER" and the table value FB_Con_LieferantTabelle. The download button
' checks that both script paths are UNC paths and that the target folder exists and is writable.
' It then saves the settings, runs the "before" script, downloads when not running in the IDE, and
' runs the "after" script, reporting each step in a message box. The browse buttons only fill the
' text boxes that this sequence reads.
Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms.Application
Imports System.Diagnostics
Imports System
Imports System.Web


Public Class FrmEinstLiefDownload
    Private Sub CmdLokalordnerPreise_Click(sender As Object, e As EventArgs) Handles cmdLokalordnerPreise.Click
        Dim FolderBrowserDialog As New FolderBrowserDialog

        'Mauszeiger verstecken
        Cursor.Current = Cursors.WaitCursor

        'Startpfad
        If Directory.Exists(txtLokalordnerPreise.Text) = True Then
            FolderBrowserDialog.SelectedPath = txtLokalordnerPreise.Text
        Else
            FolderBrowserDialog.SelectedPath = "C:\"
        End If

        'Browser-Optionen
        FolderBrowserDialog.ShowNewFolderButton = True

        'Verzeichnis auswählen
        Cursor.Current = Cursors.Default
        If FolderBrowserDialog.ShowDialog <> vbCancel Then txtLokalordnerPreise.Text = FolderBrowserDialog.SelectedPath

    End Sub

    Private Sub CmdWebDownloadPreislisteBatch_Click(sender As Object, e As EventArgs) Handles cmdWebDownloadPreislisteBatch.Click
        Dim frmFileBrowser As New OpenFileDialog
        'Mauszeiger verstecken
        Cursor.Current = Cursors.WaitCursor
        ' Browse dialog for the post-download script; the handler for the pre-download script
        ' repeats it almost line for line, so a change to one usually belongs in both.
        frmFileBrowser.DefaultExt = "bat"
        'Dateien auswählen
        If System.IO.File.Exists(txtwebdownloadpreislistebatch.Text) = True Then
            ' alter vorhandender Eintrag
            frmFileBrowser.InitialDirectory = Path.GetDirectoryName(txtwebdownloadpreislistebatch.Text)
        Else
            ' Kein alter Eintrag, versuchen aus Verzeichnis
            Try
                ' For a path that no longer exists, takes the text up to and including its last
                ' backslash. For example, "\\srv\share\x.bat" gives position 12 and the folder
                ' "\\srv\share\".
                frmFileBrowser.InitialDirectory = Microsoft.VisualBasic.Left(txtwebdownloadpreislistebatch.Text, InStrRev(txtwebdownloadpreislistebatch.Text, "\"))
            Catch ex As Exception
                frmFileBrowser.InitialDirectory = "C:\"
            End Try
        End If
        ' The filter index starts on .bat, matching DefaultExt; .vbs and all files remain
        ' selectable.
        frmFileBrowser.Filter = "BAT Dateien (*.bat)|*.bat|VBS Dateien (*.vbs)|*.vbs|Alle Dateien (*.*)|*.*"
        frmFileBrowser.Multiselect = False
        Cursor.Current = Cursors.Default
        If frmFileBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtwebdownloadpreislistebatch.Text = frmFileBrowser.FileName
        End If

    End Sub

    Private Sub CmdPreislisteDownload_Click(sender As Object, e As EventArgs) Handles cmdPreislisteDownload.Click
        Dim strBatchInfo As String = ""
        'Prüfen, ob Startdatei im UNC-Format vorliegt:
        If Microsoft.VisualBasic.Left(txtwebdownloadpreislistebatch.Text, 2) <> "\\" And txtwebdownloadpreislistebatch.Text.Length > 0 Then
            Meldung = "Der Pfad zur Batch-Datei muss ein UNC-Pfad sein - also auf eine Netzwerkfreigabe hinzeigen. Er muss mit \\  anfangen." & vbNewLine
            Meldung = Meldung + "Achten Sie ebenfalls darauf, dass innerhalb der Batch-Datei ausschließlich mit UNC Namen gearbeitet wird."
            MessageBox.Show(Meldung)
            Exit Sub
        End If
        'Prüfen, ob Startdatei im UNC-Format vorliegt:
        If Microsoft.VisualBasic.Left(txtwebdownloadpreislistebatchvorher.Text, 2) <> "\\" And txtwebdownloadpreislistebatchvorher.Text.Length > 0 Then
            Meldung = "Der Pfad zur Batch-Datei muss ein UNC-Pfad sein - also auf eine Netzwerkfreigabe hinzeigen. Er muss mit \\  anfangen." & vbNewLine
            Meldung = Meldung + "Achten Sie ebenfalls darauf, dass innerhalb der Batch-Datei ausschließlich mit UNC Namen gearbeitet wird."
            MessageBox.Show(Meldung)
            Exit Sub
        End If

        'Mauszeiger verstecken
        Me.Cursor = Cursors.WaitCursor

        'Prüfen is Backslash angefügt, bei Directory
        If Microsoft.VisualBasic.Right(txtLokalordnerPreise.Text, 1) <> Path.DirectorySeparatorChar Then txtLokalordnerPreise.Text += Path.DirectorySeparatorChar

        'Prüfen ob Zielverzeichnis WDO vorhanden:
        If Directory.Exists(txtLokalordnerPreise.Text) = False Then
            ' The trailing separator was already added to the text box, so the path shown here and
            ' the value saved later both end with it.
            Me.Cursor = Cursors.Default
            MessageBox.Show("Der Zielordner: " & txtLokalordnerPreise.Text & " existiert nicht - bitte prüfen.")
            Exit Sub
        Else
            ' Wenn vorhanden, dann Schreibrechte prüfen 
            If Schreibrechte_in_Ordner(Me.txtLokalordnerPreise.Text) = False Then
                Me.Cursor = Cursors.Default
                MessageBox.Show("Keine Schreibrechte im Zielordner.")
                Exit Sub
            End If
        End If

        ' Einstellungen speichern
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_Con_LieferantTabelle, Nothing)

        'Script-Datei ausführen - BEFORE Download:
        If txtwebdownloadpreislistebatchvorher.Text.Length > 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' The result of the pre-download script is only reported; a failure does not stop the
            ' download or the post-download script.
            If BatchDateiAusführen(txtwebdownloadpreislistebatchvorher.Text) = False Then
                Me.Cursor = Cursors.Default
                Meldung = "Die Script Datei (vorher) wurde nicht korrekt ausgeführt."
                MessageBox.Show(Meldung)
            Else
                Me.Cursor = Cursors.Default
                Meldung = "Die Script Datei (vorher) wurde korrekt ausgeführt."
                MessageBox.Show(Meldung)
            End If
            Me.Cursor = Cursors.Default
        End If

        'Prüfen ob nicht in IDE - dann Skip
        If IsIde() = False Then

            ' wenn alles passt laden wir die Zieldateien herunter:
            If txtWebDownloadPreisliste.Text.Length > 0 Then
                'Extra Sub:
                Dim objClsStat As PreislisteDownloadStat
                ' The download is skipped inside the IDE, but both scripts still run there. The
                ' folder passed in always ends with the system's separator.
                objClsStat = PreislisteDownload(txtWebDownloadPreisliste.Text, txtLokalordnerPreise.Text)
                'Mauszeiger zurücksetzen()
                Me.Cursor = Cursors.Default
                ' A count of zero shows the status text returned by PreislisteDownload; any higher
                ' count is shown as a success.
                If objClsStat.Anzahl = 0 Then
                    Meldung = "Es konnten keine Dateien geladen werden. " & objClsStat.Meldung
                    MessageBox.Show(Meldung)
                Else
                    ' The note about the script only tells the user what follows; the
                    ' post-download script below runs whether or not this branch was reached.
                    If txtwebdownloadpreislistebatch.Text.Length > 0 Then
                        strBatchInfo = "Script Datei startet nun..."
                    Else
                        strBatchInfo = ""
                    End If

                    ' Uses the singular wording for exactly one file and the plural wording for
                    ' every other positive count.
                    If objClsStat.Anzahl = 1 Then
                        Meldung = "1 Datei erfolgreich geladen." & strBatchInfo
                    Else
                        Meldung = objClsStat.Anzahl & " Dateien erfolgreich geladen. " & strBatchInfo
                    End If
                    MessageBox.Show(Meldung)
                End If
            End If
            Me.Cursor = Cursors.Default

        End If

        'Script-Datei ausführen - AFTER Download
        If txtwebdownloadpreislistebatch.Text.Length > 0 Then
            Me.Cursor = Cursors.WaitCursor
            If BatchDateiAusführen(txtwebdownloadpreislistebatch.Text) = False Then
                Me.Cursor = Cursors.Default
                Meldung = "Die Script Datei (nachher) wurde nicht korrekt ausgeführt."
                MessageBox.Show(Meldung)
            Else
                Me.Cursor = Cursors.Default
                Meldung = "Die Script Datei (nachher) wurde korrekt ausgeführt."
                MessageBox.Show(Meldung)
            End If
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Opens the folder that contains the post-download script, for example "\\srv\share" for
    ''' "\\srv\share\x.bat". A blank box exits first, so no empty path is passed to Process.Start.
    ''' </summary>
    Private Sub CmdWebDownloadOrdneroeffnen_Click(sender As Object, e As EventArgs) Handles cmdWebDownloadOrdneroeffnen.Click

        'Directory öffnen
        If String.IsNullOrWhiteSpace(Me.txtwebdownloadpreislistebatch.Text) Then Exit Sub
        Dim objProcessStart As New ProcessStartInfo With {
           .FileName = Path.GetDirectoryName(Me.txtwebdownloadpreislistebatch.Text),
           .WindowStyle = ProcessWindowStyle.Normal
           }
        Process.Start(objProcessStart)

    End Sub

    ''' <summary>
    ''' Saves the settings on every close, so edits are kept even when no download was started.
    ''' </summary>
    Private Sub FrmEinstLiefDownload_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' EInstellungen speichern
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_Con_LieferantTabelle, Nothing)

    End Sub

    ''' <summary>
    ''' Loads the settings with the same key and table used when saving, so each text box gets back
    ''' its last stored value.
    ''' </summary>
    Private Sub FrmEinstLiefDownload_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Einstellungen laden
        Pure_Formularfelder_Laden(Me, "LIEFPARAMETER", FB_Con_LieferantTabelle, Nothing)

    End Sub

    ''' <summary>
    ''' Mirrors the post-download browse handler, but reads and writes the pre-download script box.
    ''' </summary>
    Private Sub Cmdwebdownloadpreislistebatchvorher_Click(sender As Object, e As EventArgs) Handles cmdwebdownloadpreislistebatchvorher.Click
        Dim frmFileBrowser As New OpenFileDialog
        'Mauszeiger verstecken
        Cursor.Current = Cursors.WaitCursor
        frmFileBrowser.DefaultExt = "bat"
        'Dateien auswählen
        If System.IO.File.Exists(txtwebdownloadpreislistebatchvorher.Text) = True Then
            ' alter vorhandender Eintrag
            frmFileBrowser.InitialDirectory = Path.GetDirectoryName(txtwebdownloadpreislistebatchvorher.Text)
        Else
            ' Kein alter Eintrag, versuchen aus Verzeichnis
            Try
                ' Works like the post-download handler: "\\srv\share\old.bat" gives the starting
                ' folder "\\srv\share\".
                frmFileBrowser.InitialDirectory = Microsoft.VisualBasic.Left(txtwebdownloadpreislistebatchvorher.Text, InStrRev(txtwebdownloadpreislistebatchvorher.Text, "\"))
            Catch ex As Exception
                frmFileBrowser.InitialDirectory = "C:\"
            End Try
        End If
        frmFileBrowser.Filter = "BAT Dateien (*.bat)|*.bat|VBS Dateien (*.vbs)|*.vbs|Alle Dateien (*.*)|*.*"
        frmFileBrowser.Multiselect = False
        Cursor.Current = Cursors.Default
        If frmFileBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtwebdownloadpreislistebatchvorher.Text = frmFileBrowser.FileName
        End If
    End Sub
End Class
