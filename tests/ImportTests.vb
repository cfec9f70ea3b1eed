Imports System.IO
Imports SellaTix.mdlAllgemein
Imports SellaTix.mdlFBDatenbank
Imports SellaTix.mdlSellaTix

''' <summary>The import screen (FrmLieferantImport) and its workers, on a configured supplier.</summary>
Public Class ImportTests
    Implements IDisposable

    ''' <summary>
    ''' A supplier whose price file holds the rows (BESTNR;BEZ;PREIS), with its field assignments
    ''' and import parameters; it becomes the current supplier. Returns the price file.
    ''' </summary>
    Private Function Lieferant_Einrichten(Name As String, Zeilen As String(), Optional Regel As String = "AKTUELL") As String
        Angemeldet()
        Dim ID = Lieferant_Anlegen(Name)
        ' The price file is named after the supplier, so each test writes its own file in
        ' CommonAppDataFolder.
        Dim Datei = CommonAppDataFolder & "\" & Name & ".csv"
        File.WriteAllLines(Datei, {"BESTNR;BEZ;PREIS"}.Concat(Zeilen))
        AktuellerLieferantID = ID
        AktuellerLieferantKuerzel = Abfragen("Select Kuerzel from Lieferanten where ID=@W0", Nothing, ID)
        Assert.True(FBLieferantTabelleOeffnen(ID))
        ' An empty wish formula for BEZ1 is taken as the sign that the field assignment list has
        ' not been filled from the ERP yet. It is filled only then.
        If GetFXFormel_Wunsch("BEZ1", "ARTIKEL") = "" Then Feldzuweisungsliste_BP_aktualisieren(New List(Of String) From {"ARTIKEL", "ARTIKELLIEFERANTEN"})
        ' Each entry is table|field|formula|UNTERSCHIED. ARTNR takes BESTNR, BEZ1 takes BEZ,
        ' EK0.PREIS takes PREIS, and SUCHBEG is the formula "WT-" + BESTNR, which gives WT-4711
        ' for row 4711.
        For Each z In {"ARTIKEL|ARTNR|BESTNR|FALSE", "ARTIKEL|BEZ1|BEZ|TRUE", "ARTIKEL|SUCHBEG|""WT-"" + BESTNR|FALSE", "ARTIKELLIEFERANTEN|EK0.PREIS|PREIS|TRUE"}
            Zuweisen(z.Split("|"c))
        Next
        ' The name is the part before the first '=' and the value is everything after it. So
        ' "LOKALDATEIFELDERQUOTE=""" gives a single double-quote, and "BPADRNR=70001" sets the
        ' supplier address that ArtikelLieferanten rows later carry as AdrNr 70001.
        For Each p In {"BPADRNR=70001", "ARTIKUEBERNEHMEN=True", "LOKALDATEIFELDER=" & Datei, "LOKALDATEIFELDERTYP=csv", "LOKALDATEIFELDERTRENNER=;", "LOKALDATEIFELDERQUOTE=""", "LOKALDATEIFELDERCODE=UTF8", "STDLIEFERANT=" & Regel}
            Setzen(p.Split("="c)(0), p.Substring(p.IndexOf("=") + 1))
        Next
        ' Boolean parameters are set on their own so that Setzen stores them as BOOLEAN. The loop
        ' above passes only text, so ARTIKUEBERNEHMEN is stored as the string "True".
        Setzen("LOKALDATEIFELDERHASHEADER", True)
        ' No stock record is created by default; the price list test turns this off to check the
        ' stock quantity.
        Setzen("StammlagerNichtAnlegen", True)
        ' Every supplier starts out licensed and not in demo mode. The licence and demo tests
        ' change this after setup, and Dispose resets it.
        Lizenz = True
        SelvolioLizenz.IST_Demoversion = False
        Return Datei
    End Function

    ''' <summary>A supplier parameter (LIEFPARAMETER), text or yes/no.</summary>
    Private Sub Setzen(Name As String, Wert As Object)
        FBSetProgrammParameter(Name, If(TypeOf Wert Is Boolean, FBProgramParameterType.BOOLEAN, FBProgramParameterType.STRING), Wert, "LIEFPARAMETER", FB_CON_LieferantTabelle)
    End Sub

    ''' <summary>An executable shell script (a batch file of the download step).</summary>
    Private Function Skript(Befehl As String) As String
        ' The script is a temporary file with a random name. The shebang plus chmod +x lets it be
        ' started directly as a batch step, and WaitForExit makes sure the mode is set before the
        ' path is used.
        Dim Datei = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)
        File.WriteAllText(Datei, "#!/bin/sh" & vbLf & Befehl & vbLf)
        Process.Start("chmod", "+x " & Datei).WaitForExit()
        Return Datei
    End Function

    ''' <summary>Field assignment: table, field, formula, UNTERSCHIED.</summary>
    Private Sub Zuweisen(z As String())
        ' Only existing assignment rows are changed, so a table and field pair must already be in
        ' Feldzuweisungen. Inaktiv is also set back to FALSE.
        Dim Cmd As New FirebirdSql.Data.FirebirdClient.FbCommand("Update Feldzuweisungen set Feldzuweisung=@F, Unterschied=@U, Inaktiv='FALSE' where Zieltabelle=@T and Feldname=@N", FB_CON_LieferantTabelle)
        Cmd.Parameters.AddWithValue("@T", z(0))
        Cmd.Parameters.AddWithValue("@N", z(1))
        Cmd.Parameters.AddWithValue("@F", z(2))
        Cmd.Parameters.AddWithValue("@U", z(3))
        Assert.True(FBExecuteQueryWithParameter(Cmd).Result)
    End Sub

    ''' <summary>The import screen of the current supplier, as the Import menu opens it (countdown stopped).</summary>
    Private Function Importformular(Optional Countdown As Boolean = False) As FrmLieferantImport
        Dim f As New FrmLieferantImport
        ' Registering the form as AnzeigeFormular lets Dispose close it after the test.
        AnzeigeFormular = f
        f.Show()
        ' With Countdown False the start timer is stopped, so the import begins only through the
        ' button. The countdown test passes True to watch the timer.
        If Not Countdown Then f.TimerStartImport.Stop()
        Return f
    End Function

    ''' <summary>Ticks the boxes, starts the import and returns the statistics file it wrote ("" if none).</summary>
    Private Function Importieren(f As FrmLieferantImport, ParamArray Kaesten As CheckBox()) As String
        ' Old statistics files are deleted first, so the return value holds only this run's
        ' output. The Statistik folder must already exist, or Directory.GetFiles throws.
        Dim Muster = CommonAppDataFolder & "\Statistik\Statistik *.txt"
        For Each d In Directory.GetFiles(Path.GetDirectoryName(Muster), Path.GetFileName(Muster)) : File.Delete(d) : Next
        ' Boxes are only ever ticked, never cleared. A later call on the same form therefore
        ' repeats the earlier selection: a second Importieren(f) with no boxes imports the price
        ' list again.
        For Each Kasten In Kaesten : Kasten.Checked = True : Next
        Meldungen.Clear()
        f.CmdStartImport.PerformClick()
        ' The text of every statistics file is concatenated; with no file the result is "".
        Return String.Concat(Directory.GetFiles(Path.GetDirectoryName(Muster), Path.GetFileName(Muster)).Select(AddressOf File.ReadAllText))
    End Function

    ''' <summary>The record of the ERP stand-in with this key (Feld=Wert per key field), or Nothing.</summary>
    Private Function Satz(Tabelle As String, Index As String, ParamArray Schluessel As String()) As BpNT.AutoDataSet
        ' A separate dataset is created for each lookup, so the program's own ERP datasets and
        ' their positions are left untouched.
        Dim d As BpNT.AutoDataSet = mdlBPNext.BPapp.DataSetInfos(Tabelle).CreateDataSet()
        d.Indices(Index).Select()
        d.SetKey()
        ' Each key is written as Feld=Wert and split at '='. Only the text up to a second '='
        ' would be used as the value.
        For Each s In Schluessel : d.Fields(s.Split("="c)(0)).AsString = s.Split("="c)(1) : Next
        ' Nothing is returned when the key is not found; tests use this with Assert.Null to show
        ' an article was not created.
        Return If(d.GotoKey, d, Nothing)
    End Function

    Private Function Artikel(Nr As String) As BpNT.AutoDataSet
        ' Article numbers are the supplier's short code, a hyphen and BESTNR, e.g. <K>-4711.
        Return Satz("Artikel", "Nr", "ArtNr=" & K & Nr)
    End Function

    Private ReadOnly Property K As String
        Get
            Return AktuellerLieferantKuerzel & "-"
        End Get
    End Property

    Private Function Status(f As FrmLieferantImport) As String
        ' Status rows are joined with |; an empty second cell adds an empty part.
        Return String.Join("|", f.DGVStatus.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(1).Value))
    End Function

    ''' <summary>
    ''' xUnit calls Dispose after each test. It closes the open import screen and resets the
    ''' licence, the start parameters and the dialog answer that single tests change, such as Yes in
    ''' the demo test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If AnzeigeFormular IsNot Nothing Then AnzeigeFormular.Close()
        AnzeigeFormular = Nothing
        Lizenz = False
        SelvolioLizenz = Nothing
        Programmstartparameter = Nothing
        Antwort = DialogResult.OK
    End Sub

    <Fact>
    Public Sub Preisliste_legt_Artikel_an_und_aendert_nur_geaenderte()
        Dim Datei = Lieferant_Einrichten("PREISLISTE", {"4711;Schraube M4;0,12", "4712;Mutter M4;0,08", "4713;Scheibe M4;0,05"})
        ' Turning this off makes the import create a stock record, which the LAGKZ, LAGNR and
        ' LAGMGE assignments fill.
        Setzen("StammlagerNichtAnlegen", False)
        ' LAGMGE is Val(PREIS) * 100. The test expects 8 for article 4712 priced 0,08, so the
        ' formula is expected to read the comma as a decimal point.
        For Each z In {"LAGKZ|True", "LAGNR|""1""", "LAGMGE|Val(PREIS) * 100"} : Zuweisen({"ARTIKEL", z.Split("|"c)(0), z.Split("|"c)(1), "FALSE"}) : Next
        Dim f = Importformular()
        Dim Statistik = Importieren(f, f.chkPreisliste)
        Assert.Contains("Alle Artikeldaten wurden eingelesen.", Status(f))
        Dim a = Artikel("4711")
        Assert.Equal("Schraube M4", a.Fields("Bez1").AsString)
        Assert.Equal("WT-4711", a.Fields("SuchBeg").AsString)
        ' The price "0,12" is read with the German decimal comma.
        Dim l = Satz("ArtikelLieferanten", "ArtNrAdrNr", "ArtNr=" & a.Fields("ArtNr").AsString, "AdrNr=70001")
        Assert.Equal(0.12, CDbl(l.Fields("EK0.Preis").Value))
        ' The imported supplier is the article's only supplier here, and with the default rule
        ' AKTUELL it must become the default supplier.
        Assert.True(CBool(l.Fields("StdKz").Value))
        Dim Lager = Satz("Lager", "ArtNrLagNr", "ArtNr=" & K & "4712", "LagNr=1")
        Assert.Equal(8.0, CDbl(Lager.Fields("Mge").Value))
        Assert.True(CBool(Lager.Fields("StammLagKz").Value) And CBool(Lager.Fields("StdKz").Value))
        ' New articles are listed under their heading, in the order of the price file.
        Assert.Contains("Neue Artikel: " & vbNewLine & "--------------" & vbNewLine & K & "4711" & vbNewLine & K & "4712" & vbNewLine & K & "4713" & vbNewLine, Statistik)

        ' Only the price of 4712 changes (0,08 to 0,09), so exactly one article should count as
        ' changed.
        File.WriteAllLines(Datei, {"BESTNR;BEZ;PREIS", "4711;Schraube M4;0,12", "4712;Mutter M4;0,09", "4713;Scheibe M4;0,05"})
        ' No boxes are passed; chkPreisliste is still ticked from the first run.
        Statistik = Importieren(f)
        Assert.Equal(0.09, CDbl(Satz("ArtikelLieferanten", "ArtNrAdrNr", "ArtNr=" & K & "4712", "AdrNr=70001").Fields("EK0.Preis").Value))
        Assert.Contains("geänderte Artikel: " & vbNewLine & "------------------" & vbNewLine & K & "4712" & vbNewLine & vbNewLine, Statistik)
        Assert.Contains("unveränderte Artikel: " & vbNewLine & "-------------------------------" & vbNewLine & K & "4711" & vbNewLine & K & "4713" & vbNewLine, Statistik)
    End Sub

    <Fact>
    Public Sub Sperren_sperrt_den_Artikel_der_in_der_Preisliste_fehlt()
        Dim Datei = Lieferant_Einrichten("SPERREN", {"4711;Schraube M4;0,12", "4712;Mutter M4;0,08"})
        Dim f = Importformular()
        Importieren(f, f.chkPreisliste)
        File.WriteAllLines(Datei, {"BESTNR;BEZ;PREIS", "4711;Schraube M4;0,12"})
        ' The first run created 4711 and 4712, and the file now lacks 4712. chkPreisliste is still
        ' ticked, and chkPreislisteSperren is added.
        Dim Statistik = Importieren(f, f.chkPreislisteSperren)
        Dim a = Artikel("4712")
        Assert.True(CBool(a.Fields("GspKz").Value))
        Assert.Equal("SELLATIX: Artikel nicht mehr lieferbar!", a.Fields("GspInfo").AsString)
        Assert.Equal(1, CInt(a.Fields("GspGrp").Value))
        Assert.False(CBool(Artikel("4711").Fields("GspKz").Value))
        ' The blocked articles are expected as the last section of the statistics.
        Assert.EndsWith("gesperrte Artikel: " & vbNewLine & "-------------------------------" & vbNewLine & K & "4712", Statistik)
    End Sub

    <Fact>
    Public Sub Demoversion_uebernimmt_nur_50_Zeilen()
        ' The file has 55 rows, with BESTNR 1 to 55 and price 1.
        Lieferant_Einrichten("DEMO", Enumerable.Range(1, 55).Select(Function(i) i & ";Teil " & i & ";1").ToArray)
        SelvolioLizenz.IST_Demoversion = True
        ' The dialog answer is set to Yes before demo mode is confirmed. The run must stop after
        ' 50 rows: the progress label shows 50/55, article 50 exists and 51 does not.
        Antwort = DialogResult.Yes
        Dim f = Importformular()
        Importieren(f, f.chkPreisliste)
        Assert.True(Gemeldet("max. 50 Artikel"))
        Assert.StartsWith("Artikeldaten werden synchronisiert.50/55 - Rest: ", f.lblPBar1.Text)
        Assert.NotNull(Artikel("50"))
        Assert.Null(Artikel("51"))
    End Sub

    ''' <summary>
    ''' Two other suppliers already deliver the article; after the import the rule decides which of
    ''' the three is the default supplier (the imported one costs 10; 0 stands for no price).
    ''' </summary>
    <Theory>
    <InlineData("AKTUELL", 5, 7, "70001")>
    <InlineData("BILLIG", 5, 7, "70002")>
    <InlineData("BILLIG", 0, 7, "70003")>
    <InlineData("TEUER", 20, 15, "70002")>
    Public Sub Standardlieferant_nach_Regel(Regel As String, Preis2 As Double, Preis3 As Double, Standard As String)
        ' Rule and first price form the article number, e.g. BILLIG5, BILLIG0 or TEUER20, so each
        ' case works on its own article.
        Dim Nr = Regel & Preis2
        Lieferant_Einrichten("REGEL", {Nr & ";Regelteil;10"}, Regel)
        ' Before the import, suppliers 70002 and 70003 both carry StdKz. Afterwards exactly one of
        ' the three may keep it: AKTUELL picks the imported 70001; BILLIG with 5 and 7 picks
        ' 70002; BILLIG with 0 and 7 picks 70003, since 0 counts as no price; TEUER with 20 and 15
        ' picks 70002.
        For Each l In {"70002=" & Preis2, "70003=" & Preis3}
            Dim d As BpNT.AutoDataSet = mdlBPNext.BPapp.DataSetInfos("ArtikelLieferanten").CreateDataSet()
            d.Append()
            d.Fields("ArtNr").AsString = K & Nr
            d.Fields("AdrNr").AsString = l.Split("="c)(0)
            d.Fields("EK0.Preis").Value = CDbl(l.Split("="c)(1))
            d.Fields("StdKz").Value = True
            d.Post()
        Next
        Dim f = Importformular()
        Importieren(f, f.chkPreisliste)
        ' Satz gives Nothing for a missing row, and .Fields would then throw; all three supplier
        ' rows are expected to exist.
        Dim Standardlieferanten = {"70001", "70002", "70003"}.Where(Function(n) CBool(Satz("ArtikelLieferanten", "ArtNrAdrNr", "ArtNr=" & K & Nr, "AdrNr=" & n).Fields("StdKz").Value))
        Assert.Equal({Standard}, Standardlieferanten)
    End Sub

    <Fact>
    Public Sub Ohne_ARTNR_Zuweisung_startet_kein_Import()
        Lieferant_Einrichten("OHNEARTNR", {"4711;Schraube M4;0,12"})
        ' An empty formula for ARTNR must stop the import with the list of required fields, and no
        ' article is created.
        Zuweisen({"ARTIKEL", "ARTNR", "", "FALSE"})
        Dim f = Importformular()
        Importieren(f, f.chkPreisliste)
        Assert.True(Gemeldet("Folgende Felder MÜSSEN zugewiesen sein - sonst funktioniert kein Import:" & vbNewLine & "ARTNR"))
        Assert.Null(Artikel("4711"))
    End Sub

    <Fact>
    Public Sub Ohne_Lizenz_startet_kein_Import()
        Lieferant_Einrichten("LIZENZ", {"4711;Schraube M4;0,12"})
        ' The licence is removed after setup, which had turned it on.
        Lizenz = False
        Dim f = Importformular()
        Importieren(f, f.chkPreisliste)
        Assert.True(Gemeldet("Es konnte keine gültige Lizenz für SellaTix gefunden werden."))
        Assert.Null(Artikel("4711"))
    End Sub

    <Fact>
    Public Sub Unlesbare_Preisliste_zeigt_den_Fehler_des_Imports_im_Fehlerfenster()
        Lieferant_Einrichten("UNLESBAR", {"4711;Schraube M4;0,12"})
        Setzen("LOKALDATEIFELDERTRENNER", ",") ' read with the wrong separator, the price list has no column BESTNR
        Dim f = Importformular()
        Importieren(f, f.chkPreisliste)
        Assert.True(Gemeldet("Ein Fehler ist bei BGWPreislisteImport aufgetreten."))
        Assert.Null(Artikel("4711"))
    End Sub

    <Fact>
    Public Sub Download_holt_die_Preisliste_von_127_0_0_1_mit_Skripten_davor_und_danach()
        Lieferant_Einrichten("DOWNLOAD", {})
        Dim Ordner = Path.Combine(CommonAppDataFolder, "Preise")
        Directory.CreateDirectory(Ordner)
        Dim Ablauf = Path.GetTempFileName
        Setzen("WEBDOWNLOADPREISLISTEBATCHVORHER", Skript("echo vorher >> " & Ablauf))
        Setzen("WEBDOWNLOADPREISLISTEBATCH", Skript("echo nachher >> " & Ablauf))
        ' HttpListener prefixes must end with "/". The server answers a single request and then
        ' its task ends.
        Dim Adresse = "http://127.0.0.1:" & Freier_Port() & "/"
        Dim Server As New Net.HttpListener
        Server.Prefixes.Add(Adresse)
        Server.Start()
        Threading.Tasks.Task.Run(Sub()
                                     Dim Kontext = Server.GetContext()
                                     Dim Inhalt = Text.Encoding.UTF8.GetBytes("BESTNR;BEZ;PREIS" & vbLf & "4711;Schraube M4;0,12")
                                     Kontext.Response.OutputStream.Write(Inhalt, 0, Inhalt.Length)
                                     Kontext.Response.Close()
                                 End Sub)
        Setzen("LOKALORDNERPREISE", Ordner)
        ' The parameter holds the target file name and the source address, separated by ';'.
        Setzen("WEBDOWNLOADPREISLISTE", "preise.csv;" & Adresse & "preise.csv")
        Dim f = Importformular()
        Importieren(f, f.chkDownload)
        Server.Stop()
        Assert.Contains("Alle Preislisten geladen.", Status(f))
        ' The download must end up in LOKALORDNERPREISE under the name given before the ';'.
        Assert.EndsWith("4711;Schraube M4;0,12", File.ReadAllText(Path.Combine(Ordner, "preise.csv")))
        ' Both scripts append to the same file, so the order of lines proves that the "before"
        ' script ran first.
        Assert.Equal("vorher" & vbLf & "nachher" & vbLf, File.ReadAllText(Ablauf))
    End Sub

    <Fact>
    Public Sub Abbruch_im_Download_uebergeht_die_weiteren_Schritte()
        ' GetTempFileName already creates the file, hence the overwrite flag in File.Copy. The
        ' copy of the price file serves as a local download source.
        Dim Quelle = Path.GetTempFileName
        File.Copy(Lieferant_Einrichten("ABBRUCH", {"4711;Schraube M4;0,12"}), Quelle, True)
        Directory.CreateDirectory(CommonAppDataFolder & "\Preise\")
        Setzen("LOKALORDNERPREISE", CommonAppDataFolder & "\Preise\")
        Setzen("WEBDOWNLOADPREISLISTE", "preise.csv;" & Quelle)
        ' The one-second pause keeps the download step busy, so the 300 ms timer clicks Abbruch
        ' while that step is running.
        Setzen("WEBDOWNLOADPREISLISTEBATCHVORHER", Skript("sleep 1"))
        Dim f = Importformular()
        ' A Windows Forms timer ticks through the UI message loop, so the click lands only while
        ' the import is processing messages.
        Dim Klick As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler Klick.Tick, Sub()
                                   Klick.Stop()
                                   f.CmdAbbruch.PerformClick()
                               End Sub
        Importieren(f, f.chkDownload, f.chkPreisliste)
        Assert.Contains("Abbruch geklickt (1)", Status(f))
        Assert.Contains("Abbruch beim Download", Status(f))
        ' Because the cancel came during the download, the ticked price list step must be skipped
        ' and no article created.
        Assert.Null(Artikel("4711"))
    End Sub

    <Fact>
    Public Sub Importfenster_Countdown_Abbruch_Zwischenablage_Schliessen()
        Lieferant_Einrichten("FENSTER", {})
        Dim f = Importformular(Countdown:=True)
        Assert.True(f.TimerStartImport.Enabled)
        Assert.Equal("Import startet in 20 Sekunden...", f.LblAbbruch.Text)
        ' Abbruch during the countdown stops the timer and logs the first click as (1).
        f.CmdAbbruch.PerformClick()
        Assert.False(f.TimerStartImport.Enabled)
        Assert.Contains("Abbruch geklickt (1)", Status(f))
        ' All boxes are still unticked, so starting must only report that nothing is ticked.
        Importieren(f)
        Assert.True(Gemeldet("Es ist nichts angehakt"))
        f.chkDownload.Checked = True
        f.CmdZwischenablage.PerformClick()
        ' With chkDownload ticked, the clipboard gets the quoted program path followed by
        ' /L:<short code> /DL.
        Assert.Equal("""" & Application.StartupPath & "\SellaTix.exe"" /L:" & AktuellerLieferantKuerzel & " /DL", Clipboard.GetText)
        f.CmdSchliessen.PerformClick()
        ' Closing the screen disposes it and must re-enable the main window's Beenden menu item.
        Assert.True(f.IsDisposed)
        Assert.True(SellaTix.My.MyProject.Forms.FrmHauptform.ToolStripMenuItem_Beenden.Enabled)
    End Sub

    <Fact>
    Public Sub Unbeaufsichtigt_startet_der_Starttimer_den_Import_und_beendet_das_Programm()
        Lieferant_Einrichten("UNBEAUFSICHTIGT", {"4711;Schraube M4;0,12"})
        ' These start parameters are set as for an unattended price list run of this supplier.
        Programmstartparameter.Lieferant = AktuellerLieferantKuerzel
        Programmstartparameter.PreislisteImportieren = True
        Dim Splash = SellaTix.My.MyProject.Forms.FrmSplashScreen
        ' Closing the start window ends the program (Programm_beenden), here not the test process.
        Splash.GetType.GetField("Beendet", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Splash, True)
        Dim Hauptform = SellaTix.My.MyProject.Forms.FrmHauptform
        Hauptform.Show()
        Hauptform.Menueleistefuellen()
        Gerade_Gestartet = False
        ' The first-start timer handler must open the import screen with chkPreisliste already
        ' ticked.
        Aufrufen(Hauptform, "ErstStartTimer_Tick", Hauptform, EventArgs.Empty)
        Dim f = CType(AnzeigeFormular, FrmLieferantImport)
        Assert.True(f.chkPreisliste.Checked)
        ' The real timer is stopped and its ticks are driven by hand: 19 ticks bring the label
        ' from 20 to 1 second, and the 20th tick starts the import.
        f.TimerStartImport.Stop()
        For i = 1 To 19 : Aufrufen(f, "TimerStartImport_Tick", f, EventArgs.Empty) : Next
        Assert.Equal("Import startet in 1 Sekunden...", f.LblAbbruch.Text)
        Aufrufen(f, "TimerStartImport_Tick", f, EventArgs.Empty)
        ' After the import the program ends: the start window is disposed and BPapp is released.
        Assert.True(Splash.IsDisposed)
        Assert.Null(mdlBPNext.BPapp)
        ' The log file is reopened and the ERP login repeated so that the imported article can be
        ' looked up after the program end.
        Protokoll = New Protokolldatei(Protokoll_AktuellerProtokollDateiname)
        Angemeldet()
        Assert.NotNull(Artikel("4711"))
        ' Disposing the main window means a later My.Forms access builds a new instance.
        Hauptform.Dispose()
    End Sub

End Class
