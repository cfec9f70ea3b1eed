' Rebuilds the Matching table for the master supplier in a background worker and reports the
' progress back to the form. DoWork reads the master setting, deletes the master's old matching
' rows, and walks the supplier-article records whose article number starts with the master code.
' For each such record that belongs to another supplier and has an order number, it inserts a
' matching row, sending the inserts in batched statements. ProgressChanged turns the status object
' into progress bar, label and status-grid entries on the UI thread. RunWorkerCompleted hides the
' controls, reports error, cancel or success, and sets BGWReorgMatching_Status. A separate handler
' ties the price-list lock checkbox to the price-list checkbox.
Imports System.ComponentModel
Imports BpNT
Imports SellaTix.mdlAllgemein
Imports SellaTix.mdlBPKonstArtikellieferanten
Imports SellaTix.mdlFBDatenbank
Imports SellaTix.mdlGlobale
Imports SellaTix.mdlGlobaleFunktionen
Imports SellaTix.mdlLL_Felder
Imports SellaTix.mdlSellaTix

Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

#Region "Reorganisieren der Matchingtabelle"

    Private Sub BGWReorgMatching_DoWork(sender As Object, e As DoWorkEventArgs) Handles BGWReorgMatching.DoWork

        Dim sql As String = ""
        Dim sqlbasis As String = ""
        ' The parameter is expected as a code, a dash and a name; the text after the first dash is
        ' used only in the error messages below.
        Dim LiefKuerzel As String = FBGetProgrammParameter("MATCHINGMASTER", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        Dim MasterArtnr As String = ""
        Dim MasterAlphaLief As String = ""
        Dim MasterAdrnr As String = ""
        Dim ArtNrStamm As String = ""     'Nach dem ersten Gedankenstrich 
        Dim status As BGWProgress = Nothing
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim lngcounter As Integer = 0
        Dim lngDS As Integer = 0
        Dim lngSatz As Integer = 0

        'Alle AlphaLieferanten einlesen
        Dim alleAlphas As New List(Of String)
        alleAlphas = GetAlleLieferantenKuerzel()
        Dim rtn As Integer = 0

        'Master-Lieferant ermitteln
        rtn = InStr(LiefKuerzel, "-")
        If rtn > 0 Then
            MasterAlphaLief = Trim(Strings.Left(LiefKuerzel, rtn - 1))
            MasterArtnr = Trim(Mid(LiefKuerzel, rtn + 1))
        End If

        ' Each failed check reports FEHLER and sets e.Cancel, so RunWorkerCompleted takes the
        ' cancel branch and no table is touched.
        If MasterArtnr = "" Then
            status.Art = BGWProgressArt.FEHLER
            Meldung = "Es ist ein Fehler aufgetreten: Der Name vom Masterlieferant kann nicht gefunden werden."
            status.Meldung = Meldung
            worker.ReportProgress(0, status)
            e.Cancel = True
            Return
        End If

        If MasterAlphaLief = "" Then
            status.Art = BGWProgressArt.FEHLER
            Meldung = "Es ist ein Fehler aufgetreten: Das Kürzel vom Lieferant : " & MasterArtnr & " kann nicht gefunden werden."
            status.Meldung = Meldung
            worker.ReportProgress(0, status)
            e.Cancel = True
            Return
        End If

        ' The master's address number is used later to tell the master's own records apart from
        ' those of other suppliers.
        MasterAdrnr = FBGetMasterAdrNr(MasterAlphaLief)

        If MasterAdrnr = "" Then
            status.Art = BGWProgressArt.FEHLER
            Meldung = "Es ist ein Fehler aufgetreten: Die Adressnummer vom Lieferant: " & MasterArtnr & " kann nicht gefunden werden."
            status.Meldung = Meldung
            worker.ReportProgress(0, status)
            e.Cancel = True
            Return
        End If

        'Erst löschen
        sql = "Delete from Matching where matching.Master_ARTNR like '" & Replace(MasterAlphaLief, "'", "''") & "-%';"

        FBExecuteSQLNonQuery(sql, FB_Tabellen)

        'Den Index korrekta mit dem Schlüsselfeld/ Adressnummer setzen
        If BPArtikelLieferanten.IsRanged Then
            BPArtikelLieferanten.CancelRange()
        End If
        BPArtikelLieferanten.Indices("ArtNrAdrNr").Select()
        BPArtikelLieferanten.SetKey()
        ' KeyFieldCount 1 limits the range to the ArtNr part of the ArtNrAdrNr key, so every
        ' address number of a matching article is included. The end bound is padded with Z's to
        ' cover the article numbers after the prefix.
        BPArtikelLieferanten.KeyFieldCount = 1
        BPArtikelLieferanten.SetRangeStart()
        BPArtikelLieferanten_ArtNr.AsString = MasterAlphaLief & "-"
        BPArtikelLieferanten.SetRangeEnd()
        BPArtikelLieferanten_ArtNr.AsString = MasterAlphaLief & "-ZZZZZZZZZZZZZZZZZZZZZZZZZZ"
        BPArtikelLieferanten.ApplyRange()

        lngDS = BPArtikelLieferanten.RecordCount

        status.Art = BGWProgressArt.MELDUNG

        If lngDS = 0 Then
            status.Meldung = "0" & " Datensätze im " & BPProgrammversion & " vom Masterlieferant gefunden."
        Else
            status.Meldung = lngDS & " Datensätze werden zwischengespeichert."
        End If
        status.Counter = lngcounter
        status.Rekordanzahl = lngDS
        worker.ReportProgress(0, status)

        ' lngDS is never zero inside this block, so the percentage calculation below cannot divide
        ' by zero.
        If lngDS <> 0 Then

            lngcounter = 0
            lngSatz = 0

            ' Rows are collected as "Select … FROM RDB$DATABASE UNION ALL" pieces, so a single
            ' INSERT … SELECT inserts up to 100 rows at once. RDB$DATABASE is Firebird's one-row
            ' system table.
            sql = "insert into MATCHING (MASTER_ARTNR,MASTER_KUERZEL,SLAVE_ARTNR,SLAVE_ADRNR,CHANGE,SLAVE_LIEFZT,SLAVE_EKPREIS) "
            sqlbasis = sql
            Do While Not BPArtikelLieferanten.Eof

                'Adressnummer = Master ?                   - Slave bestimmen?
                If BPArtikelLieferanten_AdrNr.Text <> MasterAdrnr Then
                    'Wenn es keine Bestellnummmer gibt = wofür das Matching
                    If StringNOTDBNull(BPArtikelLieferanten_EK0_BstNr.Text, "") <> "" Then     'Bestellnummern werden immer als EK0 abgespeichert
                        'Sind Artikelnummern verbunden durch - : zB: AW-5248
                        'Wenn der Text links vom Gedankenstrich ein gültiger Alpha-Lieferant ist -> Infos speichern
                        rtn = InStr(BPArtikelLieferanten_ArtNr.Text, "-") - 1
                        If rtn > 0 Then
                            ArtNrStamm = Strings.Left(BPArtikelLieferanten_ArtNr.Text, rtn)
                            If alleAlphas.Contains(ArtNrStamm) Then     'im Array ist auch zB "DO-DP-" enthalten
                                'Artikelnummer kann Masterlieferant sein -> Slave = Masterlieferant
                                sql = sql & "Select " & "'" & Replace(BPArtikelLieferanten_ArtNr.Text, "'", "''") & "'" & ","
                                ' The columns are filled in order: the full article number as
                                ' MASTER_ARTNR, the prefix as MASTER_KUERZEL, the order number as
                                ' SLAVE_ARTNR, the address number as SLAVE_ADRNR, CHANGE as 0, the
                                ' delivery time (99 when empty) and the price (0 when empty).
                                sql = sql & "'" & Replace(Strings.Left(BPArtikelLieferanten_ArtNr.Text, rtn), "'", "''") & "'" & ","
                                sql = sql & "'" & Replace(BPArtikelLieferanten_EK0_BstNr.Text, "'", "''") & "'" & ","
                                sql = sql & "'" & Replace(StringNOTDBNull(BPArtikelLieferanten_AdrNr.Text, ""), "'", "''") & "'" & ","
                                sql = sql & "0" & ","
                                sql = sql & IntegerNotDBNull(BPArtikelLieferanten_LiefZt.Text, 99).ToString & ","
                                ' Double.ToString follows the current culture, so a German "12,5"
                                ' is turned into "12.5" as the SQL needs.
                                sql = sql & Replace(DoubleNOTDBNull(BPArtikelLieferanten_EK0_PREIS.Value, 0).ToString, ",", ".")
                                sql = sql & " FROM RDB$DATABASE UNION ALL "
                                lngSatz += 1
                            End If
                        End If
                    End If
                End If

                BPArtikelLieferanten.Next()
                lngcounter += 1

                ' lngSatz rises only on qualifying records, so it can stay at 100 across several
                ' skipped records; the sql <> sqlbasis test keeps the bare insert header from
                ' being executed again. Cutting 11 characters removes the trailing " UNION ALL ".
                If lngSatz Mod 100 = 0 And lngSatz > 0 And sql <> sqlbasis Then
                    sql = Strings.Left(sql, sql.Length - 11) & ";"
                    FBExecuteSQLNonQuery(sql)
                    sql = sqlbasis
                End If
                ' Progress counts every record read, not only the inserted ones; for example, 200
                ' of 1000 reports 20 percent.
                If lngcounter Mod 100 = 0 Then
                    status.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
                    status.Counter = lngcounter
                    status.Rekordanzahl = lngDS
                    worker.ReportProgress(CInt(lngcounter * 100 / lngDS), status)
                End If
                ' On cancel the pending batch is dropped. The delete and any batches already
                ' executed stay in the table.
                If worker.CancellationPending Then
                    e.Cancel = True
                    Return
                End If
            Loop
            ' Sends the last partial batch, for example the 37 rows left after 300 when 337
            ' records qualified.
            If sql = sqlbasis Then
            Else
                sql = Strings.Left(sql, sql.Length - 11) & ";"
                FBExecuteSQLNonQuery(sql)
            End If

        End If

        'Erfolg aufzeichnen
        e.Result = 100

    End Sub

    Private Sub BGWReorgMatching_ProgressChanged(sender As Object, e As ProgressChangedEventArgs) Handles BGWReorgMatching.ProgressChanged

        ' DoWork reuses the same status, so Meldung still holds the last MELDUNG text. The
        ' progress label therefore reads, for example, "1000 Datensätze werden
        ' zwischengespeichert. 200/1000".
        Dim status As BGWProgress = CType(e.UserState, BGWProgress)

        Select Case status.Art
            Case BGWProgressArt.FORTSCHRITTSANZEIGE
                ' This handler runs on the UI thread, so the controls are set directly. Refresh is
                ' called only when the bar or the label first becomes visible.
                PBar1.Value = e.ProgressPercentage
                lblPBar1.Text = status.Meldung & " " & status.Counter & "/" & status.Rekordanzahl
                If PBar1.Visible = False Then
                    PBar1.Visible = True
                    Refresh()
                End If
                If lblPBar1.Visible = False Then
                    lblPBar1.Visible = True
                    Refresh()
                End If
            Case BGWProgressArt.FEHLER
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RRED, status.Meldung)
            Case BGWProgressArt.MELDUNG
                DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RGREEN, status.Meldung)
                lblPBar1.Text = status.Meldung
                lblPBar1.Visible = True
                Refresh()
        End Select

    End Sub

    Private Sub BGWReorgMatching_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BGWReorgMatching.RunWorkerCompleted

        ' Hiding the controls is wrapped in Try so that a failure here cannot stop the status from
        ' being set below.
        Try
            'Controls zurücksetzen
            PBar1.Visible = False
            lblPBar1.Visible = False
        Catch ex As Exception
        End Try

        ' The order of the checks matters: BackgroundWorker throws when Result is read after an
        ' error or a cancel, so Result is checked last.
        If e.Error IsNot Nothing Then
            Meldung = "Ein Fehler ist bei BGWReorgMatching aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RRED, Meldung)
            ' The red grid entry shows only the short text; the details appended from here go to
            ' the log and the message box.
            Meldung += vbNewLine
            Meldung = Meldung & "Message: " & e.Error.Message & vbNewLine
            Meldung = Meldung & "Stacktrace: " & e.Error.StackTrace.ToString & vbNewLine
            Meldung = Meldung & "Source: " & e.Error.Source & vbNewLine
            If Not IsNothing(e.Error.InnerException) Then
                Meldung = Meldung & "InnerException: " & e.Error.InnerException.ToString & vbNewLine
            End If
            Protokoll.WriteErrorEntry("BGWReorgMatching_RunWorkerCompleted: " & Meldung)
            Protokollordneröffnen()
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BGWReorgMatching_Status = BGW_Status.ABBRUCH
        ElseIf e.Cancelled Then
            Meldung = "Abbruch beim Reorganisieren der Matchingtabelle"
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RRED, Meldung)
            BGWReorgMatching_Status = BGW_Status.ABBRUCH
        ElseIf CInt(e.Result) = 100 Then
            Meldung = "Alle Artikel in Matchingtabelle geladen."
            Protokoll.WriteEntry("BGWReorgMatching_RunWorkerCompleted: " & Meldung, 999)
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RGREEN, Meldung)
            BGWReorgMatching_Status = BGW_Status.FERTIG
        Else
            Meldung = "Ein Fehler ist bei BGWReorgMatching aufgetreten. Bitte mailen Sie das Protokoll zur Überprüfung an Allerex."
            DGVStatus_Eintragen(DGVStatustabelle.ARTIKEL, Lettericon.RRED, Meldung)
            Protokollordneröffnen()
            MessageBox.Show(Meldung, "FEHLER", MessageBoxButtons.OK, MessageBoxIcon.Error)
            BGWReorgMatching_Status = BGW_Status.ABBRUCH
        End If

    End Sub

    ''' <summary>
    ''' The lock option is enabled only when a supplier code is wanted and the price list is
    ''' checked. Otherwise it is also unchecked, so it cannot stay set while it is disabled.
    ''' </summary>
    Private Sub ChkPreisliste_CheckedChanged(sender As Object, e As EventArgs)

        If KeinKuerzelgewuenscht(AktuellerLieferantKuerzel) Then
            chkPreislisteSperren.Checked = False
            chkPreislisteSperren.Enabled = False
        ElseIf chkPreisliste.Checked = False Then
            chkPreislisteSperren.Checked = False
            chkPreislisteSperren.Enabled = False
        Else
            chkPreislisteSperren.Enabled = True
        End If

    End Sub

#End Region

End Class
