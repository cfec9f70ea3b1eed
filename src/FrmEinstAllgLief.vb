' Maintains the Lieferanten table of the main database through a grid with detail fields, and
' manages each supplier's own Firebird database file. Selecting a grid row loads that row into the
' text boxes. Saving, testing, compacting, converting and deleting then work on the key held in
' txtID. A new supplier is made by copying a blank template database and inserting a row; deleting
' removes only the row and leaves the file in place. The conversion button moves LTabellenfelder
' rows into a FELDZUWEISUNGEN table on a BackgroundWorker while the click handler waits and pumps
' messages. The supplier connection is kept in the shared FB_CON_LieferantTabelle, which
' FBLieferantTabelleOeffnen opens and which is set to Nothing when the form closes.
Imports System.ComponentModel
Imports FirebirdSql.Data
Imports FirebirdSql.Data.FirebirdClient

Public Class FrmEinstAllgLief

    ''' <summary>
    ''' Drops the form's hold on the shared supplier connection so that later code does not see a
    ''' connection left over from this form. Any error from the assignment is ignored.
    ''' </summary>
    Private Sub FrmEinstLief_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            FB_CON_LieferantTabelle = Nothing
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The alias box is only editable in server mode, because the alias is only needed when a
    ''' Firebird server resolves the database. The grid is filled before the field visibility is
    ''' chosen, so an empty table hides all editing controls.
    ''' </summary>
    Private Sub FrmEinstLief_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblDBTest.Visible = False
        If CStr(FBGetProgrammParameter("DBZUGRIFFSART", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)).ToUpper() = "FBSERVER" Then
            txtDBAlias.Enabled = True
        Else
            txtDBAlias.Enabled = False
        End If
        ' Outside the IDE the ID box is shrunk to nothing rather than hidden. It keeps its text,
        ' and the rest of the form reads the current key from it.
        If Not IsIde() Then
            txtID.Size = New Size(0, 0)
        End If


        Protokoll.WriteEntry("Modul Einstellungen Lieferanten wurde aufgerufen", 999)
        ' Filling the grid selects its first row, and the SelectionChanged handler then loads that
        ' row into the detail fields before the visibility below is set.
        DGVFuellen()
        If DGVLieferanten.RowCount > 0 Then
            FelderAnzeigen(True)
        Else
            FelderAnzeigen(False)
        End If


    End Sub


    ''' <summary>
    ''' Shows or hides every editing control together. It is called with False only when the grid
    ''' has no rows, so no field is offered without a supplier behind it.
    ''' </summary>
    Sub FelderAnzeigen(ByVal Anzeigen As Boolean)
        lblDBPfad.Visible = Anzeigen
        txtDBPfad.Visible = Anzeigen
        cmdDBPfad.Visible = Anzeigen
        lblLiefKuerzel.Visible = Anzeigen
        txtLiefKuerzel.Visible = Anzeigen
        lblLiefName.Visible = Anzeigen
        txtLiefName.Visible = Anzeigen
        txtLiefKuerzel.Visible = Anzeigen
        lblDBTest.Visible = Anzeigen
        cmdDBTest.Visible = Anzeigen
        txtDBAlias.Visible = Anzeigen
        lblDBAlias.Visible = Anzeigen
        cmdSpeichern.Visible = Anzeigen
        cmdLoeschen.Visible = Anzeigen
        cmdKuerzel.Visible = Anzeigen
        chkKeinKuerzel.Visible = Anzeigen

    End Sub

    ''' <summary>
    ''' Reloads the Lieferanten table into the shared FBDataset and rebinds the grid. Only the name
    ''' and code columns stay visible. Columns are matched by upper-cased name, so the letter case
    ''' of the database column names does not matter.
    ''' </summary>
    Sub DGVFuellen()

        FBFillDataset("Lieferanten", 20, "", "", "", Nothing, Nothing)
        DGVLieferanten.DataSource = FBDataset.Tables("Lieferanten")
        DGVLieferanten.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' Hidden columns stay in the grid. Other handlers read the first cell of a row as the
        ' supplier ID, so that column must not be removed.
        For feldindex As Integer = 0 To DGVLieferanten.Columns.Count - 1
            Select Case UCase(DGVLieferanten.Columns(feldindex).Name)
                Case "LIEFERANTNAME"
                    DGVLieferanten.Columns(feldindex).Visible = True
                    DGVLieferanten.Columns(feldindex).HeaderText = "Lieferant"
                    DGVLieferanten.Columns(feldindex).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                    DGVLieferanten.Columns(feldindex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case "KUERZEL"
                    DGVLieferanten.Columns(feldindex).Visible = True
                    DGVLieferanten.Columns(feldindex).HeaderText = "Kürzel"
                    DGVLieferanten.Columns(feldindex).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
                Case Else
                    DGVLieferanten.Columns(feldindex).Visible = False
            End Select
        Next
        ' Sorting needs a column named LIEFERANTNAME in the bound table. After sorting, row 0 is
        ' the alphabetically first supplier.
        DGVLieferanten.Sort(DGVLieferanten.Columns("LIEFERANTNAME"), ListSortDirection.Ascending)
        ' On an empty table Rows(0) throws, and the exception is swallowed, so nothing is selected
        ' and the detail fields keep their contents.
        Try
            DGVLieferanten.Rows(0).Selected = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Creates a supplier in four steps: ask for a name, copy the blank template database under
    ''' that name, choose a unique code, and insert the row. All three checks run before the copy,
    ''' so an abort leaves nothing to clean up. Example: the input "Muster Holz" becomes MUSTERHOLZ,
    ''' the file ...\DATENBANK\MUSTERHOLZ.FDB, the code MU and the alias ULMUSTERHOLZ.
    ''' </summary>
    Private Sub CmdNeu_Click(sender As Object, e As EventArgs) Handles cmdNeu.Click
        Dim sNewName As String
        Dim sNewKuerzel As String = ""
        Dim sNeuKuerzel_1 As String = ""
        Dim sNeuKuerzel_3 As String = ""


        Dim sNewDatabaseFile As String = ""
        Dim sNewID As Integer = 0
        Dim lVorhandeneID As Long = 0
        Dim sDBArt As String = "", sNewDBFileName As String = ""
        Dim KuerzelPostFIX As Integer = 0
        Dim sSQL As String = ""

        sDBArt = CStr(FBGetProgrammParameter("DBZUGRIFFSART", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)).ToUpper()
        sNewName = InputBox("Geben Sie den Namen (ohne Endung, ohne Leerzeichen) der neuen Datenbankdatei an." & vbNewLine & _
                            "Der Name ist normalerweise identisch zum Lieferantname.")
        If sNewName = "" Then Exit Sub
        ' The name is upper-cased and stripped of spaces before it is used as the file name and as
        ' LIEFERANTNAME. The duplicate check below therefore compares this normalised form.
        sNewName = UCase(sNewName)

        sNewName = sNewName.Replace(" ", "") ' Leerzeichen eliminieren.
        sNewDBFileName = CommonAppDataFolder & "\DATENBANK"
        ' Despite its name, sNeuKuerzel_1 holds the path of the template database to be copied,
        ' not a code.
        sNeuKuerzel_1 = sNewDBFileName & "\BLANKOLIEFERANT.FDB"
        sNewDatabaseFile = sNewDBFileName & "\" & sNewName & ".FDB" 'Dateiname steht fest.


        ' An existing target file is never overwritten. It may belong to another supplier or to a
        ' deleted one whose file was left behind.
        If System.IO.File.Exists(sNewDatabaseFile) = True Then
            Meldung = "Es wurde versucht die Blankodatenbank für neue Lieferanten zu kopieren: " & vbNewLine
            Meldung &= sNeuKuerzel_1 & vbNewLine
            Meldung &= "Zieldatei wäre: " & vbNewLine
            Meldung &= sNewDatabaseFile & vbNewLine
            Meldung &= "Die Zieldatei ist aber schon vorhanden - der Vorgang wird abgebrochen."
            Protokoll.WriteEntryProcedure(Meldung, 999)
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error) '20130228
            Exit Sub
        End If
        If System.IO.File.Exists(sNeuKuerzel_1) = False Then
            Meldung = "Kann die Blankodatei.fdb Datenbankdatei nicht finden." & vbNewLine
            Meldung &= "Installieren Sie ShopObdeTix neu - dann wird die Datei neu installiert." & vbNewLine
            Meldung &= "Vorhandene Einstellungen bleiben erhalten."
            Protokoll.WriteEntryProcedure(Meldung, 999)
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error) '20130228
            Exit Sub
        End If

        ' Single quotes are doubled so that a name containing an apostrophe still gives a valid
        ' string literal.
        sSQL = "Select * from Lieferanten where Lieferanten.LIEFERANTNAME='" & _
            sNewName.Replace("'", "''") & "';"
        If FBGetRecordcount("Lieferanten", sSQL, Nothing) > 0 Then
            Meldung = "Einen Lieferanten mit dem Namen: " & sNewName & " gibt es bereits."
            Protokoll.WriteEntryProcedure(Meldung, 999)
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error) '20130228
            Exit Sub

        End If


        ' A copy error stops creation before any row is written. A failure to remove write
        ' protection is reported but does not stop it, so the row is still inserted.
        Try
            System.IO.File.Copy(sNeuKuerzel_1, sNewDatabaseFile)
            If RemoveWriteProtection(sNewDatabaseFile) = False Then
                Meldung = "Der Schreibschutz von der Zieldatei: " & sNewDatabaseFile & " konnte nicht entfernt werden. Bitte manuell erledigen."
                Protokoll.WriteEntryProcedure(Meldung, 999)
                MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            Meldung = "Ein Fehler ist beim Umkopieren des Blanko-Lieferanten aufgetreten: " & _
                vbNewLine & ex.Message
            Protokoll.WriteEntryProcedure(Meldung, 999)
            MessageBox.Show(Meldung)
            Exit Sub
        End Try

        ' The base code is the first two letters of the normalised name, or the whole name if it
        ' has only one character; for example "X" stays "X".
        If Len(sNewName) > 1 Then
            sNewKuerzel = UCase(Strings.Left(sNewName, 2))

        Else
            sNewKuerzel = UCase(sNewName)

        End If
        sNeuKuerzel_3 = sNewKuerzel

        ' If the base code is taken, digits from 0 upwards are appended until a free code is
        ' found. Example: with MU and MU0 both taken, the loop tries MU0 with postfix 0, then MU1
        ' with postfix 1, stops when MU1 gives no ID, and postfix ends at 2.
        lVorhandeneID = FBGetLongVALUE("Select ID from Lieferanten where Kuerzel='" & sNeuKuerzel_3.Replace("'", "''") & "';", Nothing)
        If lVorhandeneID > 0 Then
            While lVorhandeneID > 0
                sNeuKuerzel_3 = sNewKuerzel
                sNeuKuerzel_3 &= KuerzelPostFIX.ToString
                lVorhandeneID = FBGetLongVALUE("Select ID from Lieferanten where Kuerzel='" & sNeuKuerzel_3.Replace("'", "''") & "';", Nothing)
                KuerzelPostFIX += 1
            End While
        End If
        sNewKuerzel = sNeuKuerzel_3

        ' The new ID is one more than the highest existing ID, read right before the insert rather
        ' than taken from a generator.
        sNewID = CInt(FBGetMaxNummer("Lieferanten", "ID") + 1)

        ' The text boxes are filled before the insert because the command parameters are read from
        ' them. They also show the new supplier if the insert succeeds.
        txtID.Text = CStr(sNewID)

        txtDBPfad.Text = sNewDBFileName & "\" & sNewName & ".FDB"
        txtLiefName.Text = sNewName
        txtLiefKuerzel.Text = sNewKuerzel
        ' The alias is always "UL" plus the normalised name. In server mode it still has to be
        ' entered in aliases.conf by hand, as the final message says.
        txtDBAlias.Text = "UL" & sNewName

        ' The values are bound as parameters, so quotes in the name or path need no escaping here.
        ' The @id value is passed as the text from txtID.
        sSQL = "Insert into Lieferanten (ID,LieferantName,DatenbankPfad,Kuerzel,Datenbankalias,KEINKUERZEL) values( " &
            "@id,@LieferantName,@DatenbankPfad,@Kuerzel,@Datenbankalias,@KeinKuerzel);"
        Dim fbcommand As New FirebirdSql.Data.FirebirdClient.FbCommand(sSQL, FB_Tabellen)
        fbcommand.Parameters.AddWithValue("@LieferantName", txtLiefName.Text())
        fbcommand.Parameters.AddWithValue("@DatenbankPfad", txtDBPfad.Text())
        fbcommand.Parameters.AddWithValue("@id", txtID.Text())
        fbcommand.Parameters.AddWithValue("@Kuerzel", txtLiefKuerzel.Text)
        fbcommand.Parameters.AddWithValue("@Datenbankalias", txtDBAlias.Text)
        fbcommand.Parameters.AddWithValue("@KeinKuerzel", chkKeinKuerzel.Checked)
        ' A failed insert is logged and shown, the copied file is removed again and creation
        ' stops.
        FBEQWP = FBExecuteQueryWithParameter(fbcommand)
        fbcommand.Dispose()
        If FBEQWP.Result = False Then
            Protokoll.WriteEntryProcedure(FBEQWP.Message, 999)
            Try
                System.IO.File.Delete(sNewDatabaseFile)
            Catch ex As Exception
            End Try
            Meldung = "Der Lieferant konnte nicht angelegt werden: " & vbNewLine & FBEQWP.Message
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Reloading the grid re-sorts it and selects its first row. That row is not necessarily
        ' the supplier that was just created.
        DGVFuellen()
        FelderAnzeigen(True)
        Meldung = "Die Datenbank wurde angelegt." & vbNewLine
        ' Server mode is read once at the start of the method, so a parameter change made during
        ' the dialogs has no effect here.
        If sDBArt = "FBSERVER" Then
            Meldung &= "Da Sie über einen Firebird Datenbankserver auf die Datei zugreifen, stellen Sie bitte sicher, dass Sie den Alias Namen in der 'aliases.conf' Datei hinterlegt haben." & vbNewLine
        End If
        Meldung &= "Bitte testen Sie nun die Datenbankverbindung."
        MessageBox.Show(Meldung, "Datenbank angelegt.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        txtLiefName.Focus()


    End Sub

    ''' <summary>
    ''' Lets the user pick a supplier .fdb file. The result is only written to txtDBPfad and is
    ''' stored when the form is next saved.
    ''' </summary>
    Private Sub CmdDBPfad_Click(sender As Object, e As EventArgs) Handles cmdDBPfad.Click
        Dim fopen As New OpenFileDialog
        fopen.DefaultExt = "FDB"

        ' If the path does not point to an existing file, everything up to the last backslash is
        ' used as the start folder. "C:\" is used only if that raises an exception.
        If System.IO.File.Exists(txtDBPfad.Text) Then
            fopen.InitialDirectory = System.IO.Path.GetDirectoryName(txtDBPfad.Text)
        Else
            Try
                fopen.InitialDirectory = Strings.Left(txtDBPfad.Text, InStrRev(txtDBPfad.Text, "\"))
            Catch ex As Exception
                fopen.InitialDirectory = "C:\"
            End Try

        End If
        fopen.Filter = "FDB Dateien (*.fdb)|*.fdb"
        fopen.Multiselect = False

        If fopen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDBPfad.Text = fopen.FileName
        End If


    End Sub

    ''' <summary>
    ''' Saves first, because only the ID is passed to FBLieferantTabelleOeffnen, so the edited path
    ''' and alias have to be stored before the open attempt. A failed save aborts the test.
    ''' </summary>
    Private Sub CmdDBTest_Click(sender As Object, e As EventArgs) Handles cmdDBTest.Click
        Dim sDBArt As String
        Cursor.Current = Cursors.WaitCursor
        If Not Ds_speichern() Then
            Cursor.Current = Cursors.Default
            Exit Sub
        End If
        sDBArt = CStr(FBGetProgrammParameter("DBZUGRIFFSART", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)).ToUpper()
        If FBLieferantTabelleOeffnen(CInt(txtID.Text)) = False Then
            Meldung = "Fehler beim Öffnen der Datenbank."
            ' Not applies to the comparison before And, so the aliases.conf hint appears only when
            ' an alias is set and server mode is active. In every other case the embedded-mode
            ' text is shown.
            If Not txtDBAlias.Text = "" And sDBArt = "FBSERVER" Then
                Meldung &= vbNewLine
                Meldung &= "Ist der Datenbankalias Name bereits in der aliases.conf Datei eingetragen?" & vbNewLine
                Meldung &= "Wenn nicht, dann bitte da eintragen und den Dienst: 'Firebird Server' neu starten"
            Else
                Meldung &= vbNewLine & "Über Embedded Datenbank hat es nicht funktioniert."
            End If

            lblDBTest.Text = "Datenbank kann nicht geöffnet werden."
            lblDBTest.Style.BackColor = Color.LightPink
        Else
            Meldung = "Die Datenbank konnte problemlos geöffnet werden."
            lblDBTest.Text = Meldung
            lblDBTest.Style.BackColor = Color.LightGreen
            ' The connection is opened only to prove that it works and is closed again at once. It
            ' is not kept for later use.
            FB_CON_LieferantTabelle.Close()

        End If
        Cursor.Current = Cursors.Default
        lblDBTest.Visible = True

        MessageBox.Show(Meldung, "Datenbankverbindung...", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    ''' <summary>
    ''' Holds the code as it was when the code box gained focus, so that LostFocus can restore it
    ''' after an invalid edit.
    ''' </summary>
    Private aktuelles_Liefkuerzel As String = ""

    Private Sub TxtLiefKuerzel_GotFocus(sender As Object, e As EventArgs) Handles txtLiefKuerzel.GotFocus
        aktuelles_Liefkuerzel = txtLiefKuerzel.Text
    End Sub

    ''' <summary>
    ''' Validates a code edit as soon as the box loses focus: the code is upper-cased and trimmed,
    ''' may not be empty, and may not belong to any other supplier. On failure the previous value is
    ''' restored and nothing is stored. A valid code is only written to the database by a later
    ''' save.
    ''' </summary>
    Private Sub TxtLiefKuerzel_LostFocus(sender As Object, e As EventArgs) Handles txtLiefKuerzel.LostFocus
        Dim sSQL As String
        txtLiefKuerzel.Text = UCase(txtLiefKuerzel.Text).Trim
        If txtLiefKuerzel.Text.Length = 0 Then
            MessageBox.Show("Wenn Sie kein Kürzel wünschen, dann haken Sie das an - hier ist ein Kürzel notwendig!")
            txtLiefKuerzel.Text = aktuelles_Liefkuerzel
            Exit Sub
        End If
        ' The "id<>" condition excludes the supplier being edited, so keeping its own code does
        ' not count as a duplicate.
        sSQL = "Select KUERZEL FROM LIEFERANTEN " &
            "Where lieferanten.KUERZEL='" & txtLiefKuerzel.Text.Replace("'", "''") & "' and id<>" & txtID.Text & ";"
        If FBGetRecordcount("LIEFERANTEN", sSQL, Nothing) > 0 Then
            Meldung = "Das Kürzel: " & txtLiefKuerzel.Text & " ist bereits vergeben - bitte wählen Sie ein Neues aus!"
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error) '20130228
            txtLiefKuerzel.Text = aktuelles_Liefkuerzel
            Exit Sub


        End If

    End Sub

    ''' <summary>
    ''' Does nothing while no ID is loaded. The code is saved trimmed; a failed update is reported
    ''' and gives False.
    ''' </summary>
    Function Ds_speichern() As Boolean

        Dim fbcommand As FbCommand
        Dim sSQL As String

        ' An empty ID means no supplier is loaded. In that case the function returns True without
        ' writing, so callers go on as if the save had succeeded.
        If Not StringNOTDBNull(txtID.Text, "") = "" Then

            sSQL = "Update Lieferanten SET " & _
                "LIEFERANTNAME=@LIEFERANTNAME, " & _
                "DATENBANKPFAD=@DATENBANKPFAD, " & _
                "kuerzel=@kuerzel,DatenbankAlias=@DatenbankAlias,KeinKuerzel=@KeinKuerzel " & _
                "where id=@id;"

            ' The update runs on FB_Tabellen, the same connection used for the insert in
            ' CmdNeu_Click, and matches the row only by @id.
            fbcommand = New FbCommand(sSQL, FB_Tabellen)

            fbcommand.Parameters.AddWithValue("@LIEFERANTNAME", txtLiefName.Text)
            fbcommand.Parameters.AddWithValue("@DATENBANKPFAD", txtDBPfad.Text)
            fbcommand.Parameters.AddWithValue("@id", txtID.Text)
            fbcommand.Parameters.AddWithValue("@kuerzel", txtLiefKuerzel.Text.Trim)
            fbcommand.Parameters.AddWithValue("@Datenbankalias", txtDBAlias.Text)
            fbcommand.Parameters.AddWithValue("@KeinKuerzel", chkKeinKuerzel.Checked)


            FBEQWP = FBExecuteQueryWithParameter(fbcommand)
            fbcommand.Dispose()
            If FBEQWP.Result = False Then
                Protokoll.WriteEntryProcedure(FBEQWP.Message, 999)
                MessageBox.Show(FBEQWP.Message, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If


        End If
        Return True
    End Function

    ''' <summary>
    ''' Refuses when the table has one row or fewer, so the grid always keeps at least one supplier.
    ''' Otherwise it asks for confirmation, deletes the row by the ID in txtID, and reloads the
    ''' grid.
    ''' </summary>
    Private Sub CmdLoeschen_Click(sender As Object, e As EventArgs) Handles cmdLoeschen.Click
        Dim Result As DialogResult
        Dim sSQL As String

        If FBGetRecordcount("Lieferanten", "", Nothing) <= 1 Then
            MessageBox.Show("Den letzten Lieferanten kann man nicht löschen.")
            Exit Sub
        End If

        ' Button2 (No) is the default, so pressing Enter does not delete.
        Result = MessageBox.Show("Wollen Sie den aktuellen Datensatz (" & txtLiefName.Text & ") wirklich löschen?", _
                   "Löschen?", _
                   MessageBoxButtons.YesNo, _
                   MessageBoxIcon.Question, _
                   MessageBoxDefaultButton.Button2)

        If Result = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        sSQL = "Delete from Lieferanten where id = " & txtID.Text & ";"
        ' Only the row is deleted. The supplier's .fdb file stays in the DATENBANK folder, and the
        ' message below names that folder.
        FBExecuteSQLNonQuery(sSQL, Nothing, "")

        Meldung = "Der Lieferant wurde entfernt, die zugehörige Datenbankdatei muss manuell gelöscht werden." & vbNewLine
        Meldung &= CommonAppDataFolder & "\DATENBANK"

        DGVFuellen()
        txtLiefName.Focus()

        ' If the reloaded grid had no rows, the exception clears the detail fields and sets the ID
        ' to "0" so that they no longer show the deleted supplier.
        Try
            DGVLieferanten.Rows(0).Selected = True
        Catch ex As Exception
            txtDBPfad.Text = ""
            txtID.Text = "0"
            txtLiefKuerzel.Text = ""
            txtLiefName.Text = ""
        End Try

        MessageBox.Show(Meldung, "gelöscht...", MessageBoxButtons.OK, MessageBoxIcon.Information) '20130228

    End Sub

    ''' <summary>
    ''' Loads the selected supplier's full row from the database rather than from the grid, because
    ''' the grid shows only the name and code. The first cell of the current row is used as the ID.
    ''' </summary>
    Private Sub DGVLieferanten_SelectionChanged(sender As Object, e As EventArgs) Handles DGVLieferanten.SelectionChanged
        Dim drNeu As DataRow
        Dim sSQL As String

        ' During binding and reloading the grid can briefly have no current row. This check skips
        ' those events.
        If IsNothing(DGVLieferanten.CurrentRow) Then Exit Sub
        lblDBTest.Visible = False
        ' Test results and compacting belong to the previously selected supplier, so the label is
        ' hidden and compacting is disabled whenever the selection changes.
        cmdDBCompact.Enabled = False
        sSQL = "Select * from Lieferanten where Lieferanten.id=" & CStr(DGVLieferanten.CurrentRow.Cells(0).Value)
        FBFillDataset("LiefAuswahl", 70, "", sSQL, "", Nothing, Nothing)
        ' If the row was deleted in the meantime, the query returns nothing and the detail fields
        ' keep the previous supplier.
        If FBDataset.Tables("Liefauswahl").Rows.Count = 0 Then Exit Sub

        drNeu = FBDataset.Tables("Liefauswahl").Rows(0)

        txtDBPfad.Text = StringNOTDBNull(drNeu.Item("DATENBANKPFAD"), "") 'Datenbankname
        txtDBAlias.Text = StringNOTDBNull(drNeu.Item("DATENBANKALIAS"), "") 'Datenbankalias
        txtLiefName.Text = StringNOTDBNull(drNeu.Item("LIEFERANTNAME"), "") 'Liefername
        txtLiefKuerzel.Text = StringNOTDBNull(drNeu.Item("KUERZEL"), "") 'Kürzel
        txtID.Text = StringNOTDBNull(drNeu.Item("ID"), "") 'ID
        ' KEINKUERZEL is read as an integer, and any value other than 0 counts as checked; a null
        ' counts as 0.
        If IntegerNotDBNull(drNeu.Item("KEINKUERZEL"), 0) = 0 Then
            chkKeinKuerzel.Checked = False
        Else
            chkKeinKuerzel.Checked = True
        End If
        ' The case-insensitive match on "obdetix2" triggers this warning on every selection of such
        ' a supplier.
        If InStr(txtDBPfad.Text.ToLower, "obdetix2") > 0 Then
            Meldung = "ACHTUNG - der Datenbankpfad zeigt auf einen SelvoLio2 Ordner - das funktioniert zwar, ist aber nicht ratsam." & vbNewLine
            Meldung &= "Wenn Sie die Datenbankdateien umkopiert haben von SelvoLio2, dann ändern Sie hier unbedingt den Lieferanten-Datenbankpfad"
            MessageBox.Show(Meldung)
        End If
    End Sub

    ''' <summary>
    ''' Saves the fields and, on success, copies only the name and the trimmed code into the
    ''' matching grid row. The grid is not reloaded, so the selection and scroll position stay where
    ''' they are.
    ''' </summary>
    Private Sub CmdSpeichern_Click(sender As Object, e As EventArgs) Handles cmdSpeichern.Click

        Dim drzeile As DataGridViewRow = Nothing
        Dim iSpaltenindex As Integer = 0


        If Not txtID.Text = "" Then
            If Not Ds_speichern() Then Exit Sub

            For Each drzeile In DGVLieferanten.Rows
                ' The row is found by comparing the first cell, read as text, with txtID. The loop
                ' stops at the first match.
                If CStr(drzeile.Cells(0).Value) = txtID.Text Then
                    For iSpaltenindex = 0 To DGVLieferanten.Columns.Count - 1
                        If UCase(DGVLieferanten.Columns(iSpaltenindex).Name) = "LIEFERANTNAME" Then
                            drzeile.Cells(iSpaltenindex).Value = txtLiefName.Text
                        Else
                            If UCase(DGVLieferanten.Columns(iSpaltenindex).Name) = "KUERZEL" Then
                                drzeile.Cells(iSpaltenindex).Value = txtLiefKuerzel.Text.Trim
                            End If
                        End If
                    Next
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only warns and unlocks the code box. Nothing in this handler validates or saves the code;
    ''' that happens through the LostFocus check and a later save.
    ''' </summary>
    Private Sub CmdKuerzel_Click(sender As Object, e As EventArgs) Handles cmdKuerzel.Click
        Meldung = "Das Kürzel eines Lieferanten sollte nicht verändert werden." & vbNewLine
        Meldung &= "Das Kürzel bestimmt die Artikelnummer im büro+." & vbNewLine
        Meldung &= "Wenn Sie bereits Artikel mit dem 'alten' Kürzel im büro+ haben, dann müssen Sie diese manuell im büro+ löschen!" & vbNewLine
        Meldung &= "Das Feld zur Bearbeitung von Kürzeln ist nun editierbar."

        MessageBox.Show(Meldung)

        txtLiefKuerzel.ReadOnly = False
        txtLiefKuerzel.Focus()

    End Sub

    ''' <summary>
    ''' After confirmation, saves the fields, empties the import tables of the supplier database,
    ''' closes the connection and compacts the file in place. The result of the save is ignored, so
    ''' compacting runs even if the update failed.
    ''' </summary>
    Private Sub CmdDBCompact_Click(sender As Object, e As EventArgs) Handles cmdDBCompact.Click
        Dim sDBArt As String
        Dim sCommand As String

        Meldung = "Die Datenbank dieses Lieferanten wird komprimiert."
        If MessageBox.Show(Meldung, "Komprimieren?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Ds_speichern()

        sDBArt = CStr(FBGetProgrammParameter("DBZUGRIFFSART", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)).ToUpper()
        ' The open result is checked because the table clean-up below needs the shared supplier
        ' connection.
        If FBLieferantTabelleOeffnen(CInt(txtID.Text)) = False Then
            Meldung = "Fehler beim Öffnen der Datenbank."
            If Not txtDBAlias.Text = "" And sDBArt = "FBSERVER" Then
                Meldung &= vbNewLine
                Meldung &= "Ist der Datenbankalias Name bereits in der aliases.conf Datei eingetragen?" & vbNewLine
                Meldung &= "Wenn nicht, dann bitte da eintragen und den Dienst: 'Firebird Server' neu starten"
            Else
                Meldung &= vbNewLine & "Über Embedded Datenbank hat es nicht funktioniert."
            End If
            lblDBTest.Text = "Datenbank kann nicht geöffnet werden."
            lblDBTest.Style.BackColor = Color.LightPink
            Exit Sub
        End If
        ' Each table is emptied only if it exists, so databases with an older or newer set of
        ' tables are handled the same way.
        If FBExistsTable("IMPORTARTIKEL", FB_CON_LieferantTabelle) Then
            FBDeleteTableContent("IMPORTARTIKEL", FB_CON_LieferantTabelle)
        End If
        If FBExistsTable("TKARTIKEL", FB_CON_LieferantTabelle) Then
            FBDeleteTableContent("TKARTIKEL", FB_CON_LieferantTabelle)
        End If
        If FBExistsTable("BPARTIKEL", FB_CON_LieferantTabelle) Then
            FBDeleteTableContent("BPARTIKEL", FB_CON_LieferantTabelle)
        End If

        ' The connection must be closed before compacting, because the compacting call gets only
        ' the file path. A failed close aborts before the file is touched.
        Try
            FB_CON_LieferantTabelle.Close()
        Catch ex As Exception
            Protokoll.WriteEntry("Es gab einen Fehler beim Versuch die Lieferantentabelle zu schließen: (Hier wird abgebrochen)" & ex.Message, 999)
            MessageBox.Show("Es gab einen Fehler beim Versuch die Lieferantentabelle zu schließen:  " & ex.Message)
            Exit Sub
        End Try
        ' Source and target are the same path. A return value of "-----" is treated as success,
        ' and any other text is shown to the user as the result.
        sCommand = FBCompact_alt_nicht_mehr_verwenden(txtDBPfad.Text, txtDBPfad.Text)
        If Not sCommand = "-----" Then
            Meldung = "Ergebnis der Datenbankkomprimierung: " & sCommand
        Else
            Meldung = "Datenbank wurde komprimiert."
        End If
        MessageBox.Show(Meldung, "Fertig", MessageBoxButtons.OK, MessageBoxIcon.Information) '20130228

    End Sub

    ''' <summary>
    ''' Converts a supplier database from the LTabellenfelder layout to FELDZUWEISUNGEN. If
    ''' LTabellenfelder is missing, the database counts as already converted. Otherwise the target
    ''' table is created or extended, the rows are moved in the background, and the old tables are
    ''' dropped once nothing is left in LTabellenfelder. The steps after the outer If run on both
    ''' paths.
    ''' </summary>
    Private Sub CmdConvertUL2UL3_Click(sender As Object, e As EventArgs) Handles cmdConvertUL2UL3.Click
        Dim sDBArt As String

        sDBArt = CStr(FBGetProgrammParameter("DBZUGRIFFSART", FBProgramParameterType.STRING, "APPPARAMETER", Nothing)).ToUpper()

        If txtID.Text = "" Then Exit Sub
        ' The button is disabled while the conversion runs, because the wait loop below keeps
        ' handling UI events. Every exit path shown here enables it again.
        cmdConvertUL2UL3.Enabled = False


        If FBLieferantTabelleOeffnen(CInt(txtID.Text)) = False Then
            Meldung = "Fehler beim Öffnen der Datenbank."
            If Not txtDBAlias.Text = "" And sDBArt = "FBSERVER" Then

                Meldung &= vbNewLine
                Meldung &= "Ist der Datenbankalias Name bereits in der aliases.conf Datei eingetragen?" & vbNewLine
                Meldung &= "Wenn nicht, dann bitte da eintragen."
            Else
                Meldung &= vbNewLine & "Über Embedded Datenbank hat es nicht funktioniert."
            End If
            lblDBTest.Text = "Datenbank kann nicht geöffnet werden."
            lblDBTest.Style.BackColor = Color.LightPink
            cmdConvertUL2UL3.Enabled = True
            Exit Sub
        End If

        ' Zuerst mal sicherstellen, dass diese Tabelle noch nicht konvertiert wurde.
        If FBExistsTable("LTabellenfelder", FB_CON_LieferantTabelle) = False Then
            ' This is the already-converted path: the listed tables are dropped if they exist. The
            ' TKARTIKEL rename and the clean-up statements at the end of the method still run.
            If FBExistsTable("IMPORTARTIKEL", FB_CON_LieferantTabelle) Then
                FBDeleteTable("IMPORTARTIKEL", FB_CON_LieferantTabelle)
            End If
            If FBExistsTable("BPARTIKEL", FB_CON_LieferantTabelle) Then
                FBDeleteTable("BPARTIKEL", FB_CON_LieferantTabelle)
            End If
            If FBExistsTable("LKALKULATION", FB_CON_LieferantTabelle) Then
                FBDeleteTable("LKALKULATION", FB_CON_LieferantTabelle)
            End If
            Meldung = "Die Datenbanktabelle scheint schon konvertiert zu sein - hier keine Anpassung mehr möglich."
            MessageBox.Show(Meldung)
        Else
            ' FELDZUWEISUNGEN is created only if it is missing. A failure here stops the
            ' conversion before any column is added or any row is moved.
            If FBExistsTable("FELDZUWEISUNGEN", FB_CON_LieferantTabelle) = False Then ' Feldzuweisungen wird in das Lieferantenfile kopiert.
                If FBCreateTable("FELDZUWEISUNGEN", "FZ", "ID", FB_CON_LieferantTabelle) = False Then
                    Meldung = "Ein Fehler ist aufgetreten beim Versuch die Tabelle 'Feldzuweisungen' in der Lieferantendatenbank anzulegen. Bitte prüfen Sie das Protokoll."
                    Protokoll.WriteErrorEntry(Meldung)
                    MessageBox.Show(Meldung)
                    cmdConvertUL2UL3.Enabled = True
                    Exit Sub
                End If
            End If

            ' Every column is added only if it is missing, so the checks can run again on a table
            ' that is partly or fully extended.
            If FBExistsField("FELDZUWEISUNGEN", "CHANGETIME", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD CHANGETIME TIMESTAMP;", FB_CON_LieferantTabelle, "")
            End If
            ' Felder definieren, die es noch nicht so lange gibt
            If FBExistsField("FELDZUWEISUNGEN", "FELDBESCHREIBUNG", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD FELDBESCHREIBUNG VARCHAR(255);", FB_CON_LieferantTabelle, "")
            End If
            If FBExistsField("FELDZUWEISUNGEN", "FELDLAENGE", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN  ADD FELDLAENGE INTEGER;", FB_CON_LieferantTabelle, "")
            End If
            If FBExistsField("FELDZUWEISUNGEN", "FELDNAME", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD FELDNAME VARCHAR(255);", FB_CON_LieferantTabelle, "")
            End If

            ' The flag columns are VARCHAR(5) holding 'TRUE' or 'FALSE' as text, not booleans. The
            ' worker and the final update write those strings.
            If FBExistsField("FELDZUWEISUNGEN", "FELDNOUPDATE", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD FELDNOUPDATE VARCHAR(5) DEFAULT 'FALSE';", FB_CON_LieferantTabelle, "")
                FBExecuteSQLNonQuery("COMMENT ON COLUMN FELDZUWEISUNGEN.FELDNOUPDATE IS 'FALSE für falsch, TRUE für wahr';", FB_CON_LieferantTabelle, "")

            End If

            If FBExistsField("FELDZUWEISUNGEN", "FELDTYP", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD FELDTYP VARCHAR(20);", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "FELDZUWEISUNG", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD FELDZUWEISUNG BLOB SUB_TYPE TEXT SEGMENT SIZE 20;", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "GESPERRT", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD GESPERRT VARCHAR(5) DEFAULT 'FALSE';", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "HISTORY", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD HISTORY VARCHAR(5) DEFAULT 'FALSE';", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "UNTERSCHIED", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD UNTERSCHIED VARCHAR(5) DEFAULT 'FALSE';", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "INAKTIV", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD INAKTIV VARCHAR(5) DEFAULT 'FALSE';", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "INVISIBLE", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD INVISIBLE SMALLINT DEFAULT 0;", FB_CON_LieferantTabelle, "")
            End If
            If FBExistsField("FELDZUWEISUNGEN", "PFLICHT", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD PFLICHT VARCHAR(5) DEFAULT 'FALSE';", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "POSSIBLEVALUES", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD POSSIBLEVALUES VARCHAR(255);", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "PROTOKOLLSTUFE", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD PROTOKOLLSTUFE INTEGER DEFAULT 0;", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "QUELLTABELLE", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD QUELLTABELLE VARCHAR(200);", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "USEDIDENTIFIERS", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD USEDIDENTIFIERS BLOB SUB_TYPE TEXT SEGMENT SIZE 20;", FB_CON_LieferantTabelle, "")
                FBExecuteSQLNonQuery("COMMENT ON COLUMN FELDZUWEISUNGEN.USEDIDENTIFIERS IS 'Alle verwendeten Variablen und Felder von LL';", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "VORGABE", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD VORGABE BLOB SUB_TYPE TEXT SEGMENT SIZE 20;", FB_CON_LieferantTabelle, "")
            End If

            If FBExistsField("FELDZUWEISUNGEN", "ZIELTABELLE", FB_CON_LieferantTabelle, True) = False Then
                FBExecuteSQLNonQuery("ALTER TABLE FELDZUWEISUNGEN ADD ZIELTABELLE VARCHAR(200);", FB_CON_LieferantTabelle, "")
            End If


            ' The index on ZIELTABELLE matches the lookups the worker makes by field name and
            ' target table.
            FBCreateTableFieldIndex("FELDZUWEISUNGEN", "ZIELTABELLE", "Feldzuweisungen_Tabelle", False, FB_CON_LieferantTabelle)

            ' Before each insert or update the trigger sets CHANGETIME to the current timestamp,
            ' so the column is maintained by the database, not by the client.
            FBExecuteSQLNonQuery("CREATE TRIGGER TG_FELDZUWEISUNGEN_CHANGETIME FOR " & Chr(34) & "FELDZUWEISUNGEN" & Chr(34) & " " & _
                                 "ACTIVE BEFORE INSERT OR UPDATE POSITION 0 " & _
                                " AS BEGIN" & vbNewLine & _
                                " new.changetime = current_timestamp;" & vbNewLine & _
                                " END;", FB_CON_LieferantTabelle, "")


            ' The ID trigger below takes its values from generator GFZ_ID, and only when an insert
            ' leaves ID null. The worker's inserts give no ID, so they rely on it.
            FBCreateGenerator("ID", "FZ", FB_CON_LieferantTabelle)
            FBExecuteSQLNonQuery("CREATE TRIGGER TG_FOR_FELDZUWEISUNGEN_ID " &
                                 "FOR " & Chr(34) & "FELDZUWEISUNGEN" & Chr(34) & " " &
                                 "ACTIVE BEFORE INSERT POSITION 0" &
                                 " AS BEGIN" & vbNewLine &
                                 " IF (NEW.ID IS NULL) THEN" &
                                 " NEW.ID = GEN_ID(GFZ_ID,1);" & vbNewLine &
                                 " END;", FB_CON_LieferantTabelle, "")

            ' The grid is disabled so that a selection change cannot load another supplier or
            ' reuse FBDataset while the worker fills and reads it.
            DGVLieferanten.Enabled = False
            BGWLTabellenfelderSwitch.RunWorkerAsync()

            ' This handler waits for the worker but keeps pumping messages so the progress bar
            ' repaints. Other controls stay clickable during the wait; only this button and the
            ' supplier grid are disabled.
            While BGWLTabellenfelderSwitch.IsBusy
                Application.DoEvents()
            End While
            DGVLieferanten.Enabled = True
            pbarFortschritt.Visible = False
            ' An empty LTabellenfelder means every source row was moved in this run or an earlier
            ' one. Rows that already had a matching entry are not deleted, so they keep the old
            ' table and tables in place.
            If FBGetRecordcount("LTabellenfelder", "", FB_CON_LieferantTabelle) = 0 Then
                ' The cached copy is removed from the shared dataset, and the connection is closed
                ' and reopened, so that the DROP runs on a fresh connection that has not just read
                ' the table.
                FBDataset.Tables.Remove("LTABELLENFELDER")
                FB_CON_LieferantTabelle.Close()
                FBLieferantTabelleOeffnen(CInt(txtID.Text))
                FBExecuteSQLNonQuery("Drop table LTabellenfelder;", FB_CON_LieferantTabelle, "")
                If FBExistsTable("IMPORTARTIKEL", FB_CON_LieferantTabelle) Then
                    FBDeleteTable("IMPORTARTIKEL", FB_CON_LieferantTabelle)
                End If
                If FBExistsTable("BPARTIKEL", FB_CON_LieferantTabelle) Then
                    FBDeleteTable("BPARTIKEL", FB_CON_LieferantTabelle)
                End If
                If FBExistsTable("LKALKULATION", FB_CON_LieferantTabelle) Then
                    FBDeleteTable("LKALKULATION", FB_CON_LieferantTabelle)
                End If
            End If
        End If

        ' The rename writes directly to the Firebird system table RDB$RELATIONS. It runs only if
        ' TKARTIKEL exists.
        If FBExistsTable("TKARTIKEL", FB_CON_LieferantTabelle) Then
            FBExecuteSQLNonQuery("UPDATE RDB$RELATIONS SET RDB$RELATION_NAME='BPARTIKEL' where RDB$RELATION_NAME='TKARTIKEL';", FB_CON_LieferantTabelle, "")
        End If
        ' The BPartikel rows are deleted on every run, whichever branch was taken above.
        FBExecuteSQLNonQuery("Delete from BPartikel;", FB_CON_LieferantTabelle, "")

        ' Mappings with an empty or blank assignment text are marked inactive with the string
        ' 'True'.
        FBExecuteSQLNonQuery("Update feldzuweisungen set inaktiv='True' where trim(feldzuweisungen.feldzuweisung)='';", FB_CON_LieferantTabelle, "")
        cmdConvertUL2UL3.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It uses the shared FBDataset and the supplier connection while
    ''' the UI thread sits in the DoEvents loop. For each LTabellenfelder row it inserts a
    ''' FELDZUWEISUNGEN row if none exists for the same field name and target table, then deletes
    ''' the source row once the insert can be found again.
    ''' </summary>
    Private Sub BGWLTabellenfelderSwitch_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BGWLTabellenfelderSwitch.DoWork
        Dim bgwProtokoll As mdlAllgemein.BGWProgress
        Dim rekordanzahl As Integer = 0
        Dim iCounter As Integer = 0
        Dim BGW As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        Dim drOrg As DataRow
        Dim sSQL As String
        Dim sSQLPruef As String = ""

        ' The first report has percentage 0 and makes the progress bar visible before the table is
        ' read.
        bgwProtokoll.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
        bgwProtokoll.Meldung = Meldung
        bgwProtokoll.Counter = iCounter
        bgwProtokoll.Rekordanzahl = rekordanzahl
        BGW.ReportProgress(0, bgwProtokoll)


        sSQL = "Select * from LTabellenfelder;"

        FBFillDataset("LTabellenfelder", 30, "", sSQL, "", FB_CON_LieferantTabelle, Nothing)
        ' The extra 1 keeps the divisor above zero when the table is empty. Because of it the bar
        ' stops short of 100: with 4 rows the divisor is 5, and the last report is 4*100/5 = 80.
        rekordanzahl = FBDataset.Tables("LTabellenfelder").Rows.Count + 1

        For Each drOrg In FBDataset.Tables("LTabellenfelder").Rows
            'Zuerst mal checken, ob es das 'alte' Feld schon gibt.
            sSQL = "select id from Feldzuweisungen where Feldzuweisungen.Feldname='" & Replacestr(StringNOTDBNull(drOrg.Item("BPFeldname").ToString, ""), "'", "''") & "' "
            sSQL &= " AND "
            sSQL &= "Feldzuweisungen.Zieltabelle='" & Replacestr(StringNOTDBNull(drOrg.Item("BPTabellenname").ToString, ""), "'", "''") & "';"
            sSQLPruef = sSQL
            ' A row whose field name and target table already exist is left alone, and its source
            ' row is kept. The next run therefore skips it again.
            If FBGetIDVALUE(sSQL, FB_CON_LieferantTabelle) = 0 Then
                ' Keinen Datensatz mit diesen Feldern gefunden - Insert Datensatz wird eingefügt.
                sSQL = "insert into Feldzuweisungen (Feldname,Zieltabelle,Feldzuweisung,Pflicht,Feldlaenge,Inaktiv,FeldNoUpdate,Feldtyp) values ( "
                ' The values follow the column list in order: BPFeldname, BPTabellenname,
                ' Importfeld, then Pflicht, a length of 0, 'FALSE' for Inaktiv, FeldNoUpdate and
                ' BPFeldtyp.
                sSQL &= "'" & Replacestr(StringNOTDBNull(drOrg.Item("BPFeldname").ToString, ""), "'", "''") & "',"
                sSQL &= "'" & Replacestr(StringNOTDBNull(drOrg.Item("BPTabellenname").ToString, ""), "'", "''") & "',"
                sSQL &= "'" & Replacestr(StringNOTDBNull(drOrg.Item("Importfeld").ToString, ""), "'", "''") & "',"

                ' A Pflicht value of 1 becomes 'True'. Any other value, including null, becomes
                ' 'False'.
                If IntegerNotDBNull(drOrg.Item("Pflicht"), 0) = 1 Then
                    sSQL &= "'True',"
                Else
                    sSQL &= "'False',"
                End If
                sSQL &= "0," 'Länge
                sSQL &= "'FALSE'," 'Aktiv
                ' IMPORTFELDNOUPDATE is compared without regard to case, so "true" or "True" also
                ' give 'TRUE'.
                If StringNOTDBNull(drOrg.Item("IMPORTFELDNOUPDATE"), "").ToUpper = "TRUE" Then
                    sSQL &= "'TRUE',"
                Else
                    sSQL &= "'FALSE',"
                End If
                sSQL &= "'" & StringNOTDBNull(drOrg.Item("BPFeldtyp").ToString, "") & "'"
                sSQL &= ");"
                FBExecuteSQLNonQuery(sSQL, FB_CON_LieferantTabelle, "")
                ' The source row is removed only once its inserted row can be found, so an
                ' interrupted run can be repeated without duplicating the rows already moved.
                If FBGetIDVALUE(sSQLPruef, FB_CON_LieferantTabelle) <> 0 Then
                    sSQL = "Delete from LTabellenfelder where ID=" & drOrg.Item("ID").ToString & ";"
                    FBExecuteSQLNonQuery(sSQL, FB_CON_LieferantTabelle, "")
                End If

            End If
            ' The counter goes up for every source row, whether it was moved or skipped, so
            ' progress follows the rows read, not the rows inserted.
            iCounter += 1
            bgwProtokoll.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            bgwProtokoll.Counter = iCounter
            bgwProtokoll.Rekordanzahl = rekordanzahl
            BGW.ReportProgress(CInt(iCounter * 100 / rekordanzahl), bgwProtokoll)

        Next

    End Sub

    ''' <summary>
    ''' Runs on the UI thread, even while the click handler is looping on DoEvents. The bar is set
    ''' up on the first progress report only.
    ''' </summary>
    Private Sub BGWLTabellenfelderSwitch_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BGWLTabellenfelderSwitch.ProgressChanged
        Dim bgwStatus As mdlAllgemein.BGWProgress = CType(e.UserState, mdlAllgemein.BGWProgress)

        If bgwStatus.Art = BGWProgressArt.FORTSCHRITTSANZEIGE Then
            ' Refresh repaints the form at once, so the newly shown bar appears before the next
            ' value arrives.
            If pbarFortschritt.Visible = False Then
                pbarFortschritt.Visible = True
                pbarFortschritt.Maximum = 100
                Refresh()
            End If
            ' The value is taken unchecked. It stays within 0 to 100 because the worker divides by
            ' the row count plus one.
            pbarFortschritt.Value = e.ProgressPercentage
        End If
    End Sub

    Private Sub DGVLieferanten_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DGVLieferanten.CellContentClick

    End Sub
End Class
