''' <summary>
''' Hosts the settings screen for the current supplier as an MDI container. On load it reads the
''' supplier name, opens the supplier's own database connection, marks required fields and checks
''' the table layout. It then embeds one child settings form at a time through Open_MDIForm_by_Name,
''' whose single current child is kept in the shared Einstform. Closing the screen closes that child
''' and the supplier connection, then shows and refreshes the main form again. The supplier table
''' must open during load, or every button except exit stays disabled.
''' </summary>
Public Class FrmEinstLieferanten
    Private Sub CmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub FrmEinstLieferanten_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' FrmVorschau is closed only when FormIsLoaded reports it open, so closing this screen
        ' leaves it alone otherwise.
        If FormIsLoaded("FrmVorschau") Then
            FrmVorschau.Close()
        End If

        ' Each cleanup step has its own empty Catch, so a failure while closing the child or the
        ' connection never stops the main form from being restored below.
        Try
            'wenn vorhanden, das verwendete Einstellungsform schliessen:
            If Not IsNothing(Einstform) Then
                Einstform.Close()
            End If
        Catch ex As Exception
        End Try
        Try
            'Datenbankverbindung zur Lieferanten-SelvoLio-Datenbank beenden
            'die Global FB_CON_LieferantTabelle.Close() kann zu Fehler der anderen Datebankverbindungen führen!
            FB_CON_LieferantTabelle.Close()
        Catch ex As Exception
        End Try

        'die Wartungsmöglichkeit wieder aktivieren
        FrmHauptform.Visible = True
        ' These calls run after Visible is set to True, so the main form's background and menu are
        ' rebuilt once it is shown again.
        FrmHauptform.Hintergrundbild_laden()
        FrmHauptform.Menueleistefuellen()
        FrmHauptform.MenueDarstellung(True)
    End Sub

    Private Sub FrmEinstLieferanten_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim derLiefName As String

        ' AktuellerLieferantID must be set before this form loads; it is put into the SQL text as
        ' its string form and selects the supplier row in the Lieferanten table.
        derLiefName = FBGetOneStringValue("Select Lieferantname from Lieferanten where Lieferanten.id=" & AktuellerLieferantID.ToString & ";", "FEHLERFEHLERFEHLER", Nothing)

        ' lblLiefID is more than display: the table open below reads the id back from its Text
        ' with CInt.
        lblLiefID.Text = AktuellerLieferantID.ToString
        lblLiefKuerzel.Text = AktuellerLieferantKuerzel

        lblUeberschrift.Text = "Einstellungen Lieferant: " & derLiefName

        lblLiefID.Enabled = False
        lblLiefKuerzel.Enabled = False

        ' Outside the IDE the labels are shrunk to zero size rather than removed, so their Text
        ' stays readable by the code.
        If IsIde() = False Then
            lblLiefID.Size = New Size(0, 0)
            lblLiefKuerzel.Size = New Size(0, 0)
        End If

        'Maxdebug-Parameter kann das Programm auf DEBUGGING-MODUS setzen
        If CBool(BooleanNotDBnull(FBGetProgrammParameter("Maxdebug", FBProgramParameterType.BOOLEAN, "APPPARAMETER", Nothing), False)) = True Then
            ' A missing or DBNull Maxdebug parameter falls back to False through BooleanNotDBnull,
            ' giving logging level 0; only a true value gives level 10.
            Protokoll_Protokollierstufe = 10
        Else
            Protokoll_Protokollierstufe = 0
        End If

        ' When the supplier table cannot be opened, every control whose upper-cased name starts
        ' with CMD is disabled except names starting with CMDEXIT, so cmdDownload and cmdFBDBView
        ' are disabled but cmdExit stays usable. Exiting here skips all later work on the supplier
        ' connection.
        If FBLieferantTabelleOeffnen(CInt(lblLiefID.Text)) = False Then
            For Each ctl In AllControls(Me)
                If ctl.Name.ToUpper.StartsWith("CMD") = True AndAlso Not ctl.Name.ToUpper.StartsWith("CMDEXIT") = True Then
                    ctl.Enabled = False
                End If
            Next
            Exit Sub
        Else
            ' Required fields are marked on the supplier connection, not the main one. Field names
            ' such as EK0.BSTNR are passed with their prefix as they stand.
            SetPflichtFeld(True, "ARTNR", "ARTIKEL", FB_CON_LieferantTabelle)
            SetPflichtFeld(True, "EK0.BSTNR", "ARTIKELLIEFERANTEN", FB_CON_LieferantTabelle)
            SetPflichtFeld(True, "EK0.PREIS", "ARTIKELLIEFERANTEN", FB_CON_LieferantTabelle)
            SetPflichtFeld(True, "LIEFZT", "ARTIKELLIEFERANTEN", FB_CON_LieferantTabelle)
            SetPflichtFeld(True, "STDEKNR", "ARTIKELLIEFERANTEN", FB_CON_LieferantTabelle)
            SetPflichtFeld(True, "WAEHR", "ARTIKELLIEFERANTEN", FB_CON_LieferantTabelle)
            SetPflichtFeld(True, "STSCHL", "ARTIKEL", FB_CON_LieferantTabelle)

            ' Einstform is cleared before the first child opens, so the duplicate check in
            ' Open_MDIForm_by_Name does not match a leftover reference.
            Einstform = Nothing
            'hier die bestehende Datenbank des Lieferanten anpassen 

            'Entzugsprozedur SelvoLio2
            '1. Wird in Tabelle LTabellenfelder aufgebaut,  geben, wenn nicht vorhanden
            If FBExistsTable("LTabellenfelder", FB_CON_LieferantTabelle) = False Then
                ' A database without LTabellenfelder counts as already converted; IMPORTARTIKEL,
                ' BPARTIKEL and LKALKULATION are each dropped only if they exist.
                If FBExistsTable("IMPORTARTIKEL", FB_CON_LieferantTabelle) = True Then FBDeleteTable("IMPORTARTIKEL", FB_CON_LieferantTabelle)
                If FBExistsTable("BPARTIKEL", FB_CON_LieferantTabelle) = True Then FBDeleteTable("BPARTIKEL", FB_CON_LieferantTabelle)
                If FBExistsTable("LKALKULATION", FB_CON_LieferantTabelle) = True Then FBDeleteTable("LKALKULATION", FB_CON_LieferantTabelle)
            Else
                'Abbruch
                cmdAllgemein.Enabled = False
                cmdDownload.Enabled = False
                cmdFeldliste.Enabled = False
                cmdMatching.Enabled = False
                cmdBilder.Enabled = False
                cmdDokumente.Enabled = False
                cmdWartung.Enabled = False
                cmdZubehoer.Enabled = False
                ' Here the exit and database-view buttons remain enabled, so the user can still
                ' leave or look into the unconverted file.
                MessageBox.Show("Es scheint so, dass es sich bei der Datenbankdatei des aktuellen Lieferanten noch um eine SelvoLio2 Datei handelt - bitte erst die Tabelle konvertieren!")
                Exit Sub
            End If

            cmdAllgemein.Enabled = True
            cmdDownload.Enabled = True
            cmdFeldliste.Enabled = True
            cmdBilder.Enabled = True
            cmdDokumente.Enabled = True
            cmdWartung.Enabled = True
            cmdZubehoer.Enabled = True
            ' Clicking cmdAllgemein in code runs its handler, which embeds FrmEinstLiefAllgemein
            ' as the first page shown.
            cmdAllgemein.PerformClick()
        End If
    End Sub
    Private Sub CmdAllgemein_Click(sender As System.Object, e As System.EventArgs) Handles cmdAllgemein.Click
        Open_MDIForm_by_Name("FrmEinstLiefAllgemein")
    End Sub

    Private Sub CmdKalkulation_Click(sender As System.Object, e As System.EventArgs)
        Open_MDIForm_by_Name("FrmEinstLiefZuschlagKalk")
    End Sub

    Private Sub CmdDownload_Click(sender As System.Object, e As System.EventArgs) Handles cmdDownload.Click
        Open_MDIForm_by_Name("FrmEinstLiefDownload")
    End Sub

    Private Sub CmdFeldliste_Click(sender As System.Object, e As System.EventArgs) Handles cmdFeldliste.Click
        Open_MDIForm_by_Name("FrmEinstLiefFelder")
    End Sub

    Private Sub CmdMatching_Click(sender As System.Object, e As System.EventArgs) Handles cmdMatching.Click
        Open_MDIForm_by_Name("FrmEinstLiefMatching")
    End Sub

    Private Sub CmdBilder_Click(sender As System.Object, e As System.EventArgs) Handles cmdBilder.Click
        Open_MDIForm_by_Name("FrmEinstLiefBilder")
    End Sub

    Private Sub CmdDokumente_Click(sender As System.Object, e As System.EventArgs) Handles cmdDokumente.Click
        Open_MDIForm_by_Name("FrmEinstLiefDokumente")
    End Sub

    Private Sub CmdZubehoer_Click(sender As System.Object, e As System.EventArgs) Handles cmdZubehoer.Click
        Open_MDIForm_by_Name("FrmEinstLiefZubehoer")
    End Sub

    Private Sub CmdPreise_Click(sender As System.Object, e As System.EventArgs)
        Open_MDIForm_by_Name("FrmEinstLiefPreiseEKStaffel")
    End Sub

    Private Sub CmdVKPreisgruppe_Click(sender As System.Object, e As System.EventArgs)
        Open_MDIForm_by_Name("FrmEinstLiefVKPreisgruppe")
    End Sub

    Private Sub CmdWartung_Click(sender As System.Object, e As System.EventArgs) Handles cmdWartung.Click
        Open_MDIForm_by_Name("FrmEinstLiefWartung")
    End Sub


    ''' <summary>
    ''' Replaces the embedded child with a new form of the given name, filling this container
    ''' without a border. EinstFormularname is only tested for being empty, which enables the
    ''' already-open check.
    ''' </summary>
    Public Sub Open_MDIForm_by_Name(Formularname As String, Optional EinstFormularname As String = "")
        'Funktion zum Aufruf der DashboardForms
        'Key ist der gemeinte Name eines MDIForms 
        Dim Formtypes() As Type = System.Reflection.Assembly.GetExecutingAssembly().GetTypes

        'schauen, ob der Key in den verfügbaren MDI-Namen/Key vorhanden ist:

        If Not IsNothing(Einstform) And EinstFormularname = "" Then
            ' The check compares the child's Name property, ignoring case; clicking cmdAllgemein
            ' twice therefore keeps the open child instead of rebuilding it.
            If Einstform.Name.ToUpper = Formularname.ToUpper Then
                '   	Liste wurde schon geöffnet 
                Exit Sub
            End If
        End If

        '0. das letzte eingebettete Einstellungs-Form schliessen (z.B. weil von aussen das MDIFenster eines anderen Einstellungsform aufgerufen wurde)
        Try
            'wenn vorhanden, das verwendete Einstellungsform schliessen:
            If Not IsNothing(Einstform) Then
                ' The old child is closed and its reference cleared before creating the new one,
                ' so a failed creation leaves no child at all rather than a stale one.
                Einstform.Close()
            End If
        Catch ex As Exception
        End Try
        Einstform = Nothing

        '1. das MDI-Form öffnen. 
        Cursor.Current = Cursors.WaitCursor

        Try
            ' Dock Fill, no border and AutoScroll make the child act as a page inside this window
            ' instead of a separate floating MDI window.
            Einstform = ObjectFinder.CreateForm(Formularname)
            Einstform.MdiParent = Me
            Einstform.Dock = DockStyle.Fill
            Einstform.FormBorderStyle = FormBorderStyle.None
            Einstform.AutoScroll = True
            Einstform.Show()

        Catch ex As Exception
            'prüfen, ob der Aufruf mit dem Namen ohne den Präfix ("Frm") erledigt werden kann:
            For Each Formtype As Type In Formtypes
                ' On failure every type whose direct base type is Form is scanned; a type whose
                ' name matches ignoring case is retried with its exact spelling, so
                ' "frmeinstliefbilder" becomes "FrmEinstLiefBilder". Types deriving from Form
                ' through another class are not found.
                If UCase(Formtype.BaseType.ToString) = "SYSTEM.WINDOWS.FORMS.FORM" Then
                    If Formtype.Name.ToUpper = Formularname.ToUpper Then
                        Formularname = Formtype.Name
                        Try
                            Einstform = ObjectFinder.CreateForm(Formularname)
                            Einstform.MdiParent = Me
                            Einstform.Dock = DockStyle.Fill
                            Einstform.FormBorderStyle = FormBorderStyle.None
                            Einstform.AutoScroll = True
                            Einstform.Show()

                            ' A successful retry jumps past the error report straight to the
                            ' cursor reset.
                            GoTo FormGeoeffnet
                        Catch exc As Exception
                        End Try
                    End If
                End If
            Next
            ' Reached only when no retry worked; the message carries the first exception's text,
            ' is written to the log and is also shown to the user.
            Cursor.Current = Cursors.Default
            Meldung = "Das eingebettete MDI Formular: " & Formularname & " konnte nicht geöffnet werden - stimmt die Schreibweise?" & vbCrLf & ex.Message
            Protokoll.WriteErrorEntry(Meldung)
            MessageBox.Show(Meldung)
        End Try

FormGeoeffnet:
        ' The cursor is reset on every path, whether the form opened directly, after a retry, or
        ' not at all.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub PBoxCS_DoubleClick(sender As System.Object, e As System.EventArgs) Handles PBoxCS.DoubleClick
    End Sub

    Private Sub CmdFBDBView_Click(sender As System.Object, e As System.EventArgs) Handles cmdFBDBView.Click
        ' The shared reorganisation connection is pointed at the supplier connection before
        ' FrmEinstReorgFBSql opens, so it must be assigned first.
        FBDataBaseConnection_for_Reorg = FB_CON_LieferantTabelle
        Open_MDIForm_by_Name("FrmEinstReorgFBSql")
    End Sub

    Private Sub PBoxCS_Click(sender As System.Object, e As System.EventArgs) Handles PBoxCS.Click

    End Sub
End Class
