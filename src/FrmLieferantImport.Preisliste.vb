' Imports a supplier price list into the article and article-supplier tables, then optionally
' locks articles of that supplier that no longer appear in the list. The DoWork handler reads the
' supplier parameters, loads the price file into FBDataset table LIEFERANTPREIS and, row by row,
' evaluates the formulas from table Feldzuweisungen to fill two field dictionaries. Those
' dictionaries are written into BPArtikel and BPArtikellieferanten2; master stock rows, stock
' quantities and the supplier standard flag are handled afterwards. The Statistik_* lists filled
' in the first phase tell the locking phase which article numbers were handled in this run. The
' small Edit helpers and BPArtikellieferantenRemoveStdkz are called from that flow to put records
' into edit mode with logging and to clear the standard flag before exactly one supplier gets it.
Imports System.ComponentModel
Imports BpNT
Imports combit.ListLabel19

Partial Public Class FrmLieferantImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on the BackgroundWorker thread and reports through worker.ReportProgress only. It ends
    ''' in one of three ways: e.Cancel = True with Exit Sub (missing take-over formula, failed file
    ''' read, user cancellation), e.Result = 50 after a severe supplier post error, or e.Result =
    ''' 100 through ENDE_Destroy. Only the last path clears the maintenance parameter
    ''' WartungAlleArtikelEinlesen. A missing or unknown supplier address also goes through
    ''' ENDE_Destroy, so it ends with result 100 after its error message.
    ''' </summary>
    Private Sub BGWPreislisteImport_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BGWPreislisteImport.DoWork

        ' One BGWProgress value is reused for every report; Art, Meldung, Counter and Rekordanzahl
        ' are overwritten before each ReportProgress call, and any field not set for a call still
        ' holds what an earlier call left in it.
        Dim B_Rückgabe As BGWProgress = New BGWProgress ' die Struktur, die laufend als Rückgabewert dient
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)

        ' Number of rows in the price file; it is the divisor for the percentage of the first
        ' phase. It stays 0 only before the file is loaded, and the zero-row case leaves the
        ' method before any percentage is computed.
        Dim I_Anzahl_VonDatenSælzen As Integer = 0
        ' Counts processed rows in the first phase and checked articles in the second; it is reset
        ' to 0 between the two phases.
        Dim I_Anzahl_Current As Integer = 0 ' Nummer der gerade bearbeiteten Artikel
        ' Record count of the article range checked for locking; divisor of the second phase's
        ' percentage, and a zero count skips that loop.
        Dim I_TOP As Integer = 0

        Dim S_Artikelnummer_Neu As String = ""
        Dim S_SQL_Lieferantennummer As String = ""
        Dim S_Lager_Verhalten As String = ""
        Dim S_Lieferantenname As String = ""
        Dim S_ArtikelSperren As Boolean
        Dim S_Ziel_Kontrolltabelle As String = ""
        Dim S_Ziel_Quelltabelle As String
        Dim S_ZielFeld_Kontrolltabelle As String = ""
        Dim B_Bearbeitung_olks_Liefatabelle As Boolean = False
        ' The supplier short code. When prefixing applies, it is put in front of each computed
        ' article number, for example short code "XY" and file number "100" give "XY-100". The
        ' same code defines the article range searched in the locking phase.
        Dim S_Kurzbezeichnung_Liefa = lblLiefKuerzel.Text
        ' Set from KeinKuerzelgewuenscht below; while it is False, every computed article number
        ' gets the short-code prefix.
        Dim B_nur_Artikel_mit_Kuerzel_bearbeiten As Boolean = False

        ' S_Adressnummer is the key that ties each article-supplier row to this supplier; it is
        ' part of the ArtNrAdrNr key in every supplier lookup below.
        Dim S_Adressnummer As String 'ist die verknüpfung mit der Adresstabelle von SELLATIX - um den Namen des Lieferanten herauszubekommen.

        Dim B_ArtikelSperren As Boolean = False

        ' All supplier parameters are read from table LIEFPARAMETER over FB_CON_LieferantTabelle;
        ' an empty address number stops the import before any table is touched.
        S_Adressnummer = FBGetProgrammParameter("BPADRNR", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        S_Lager_Verhalten = FBGetProgrammParameter("LAGERVERHALTEN", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        S_Lieferantenname = FBGetProgrammParameter("LIEFNAME", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ' B_ArtikelSperren is read here, but whether locking runs at all is decided by
        ' PreislisteMitSperren after the import loop.
        B_ArtikelSperren = FBGetProgrammParameter("ArtikelSperren", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ' When True, the locking phase leaves an article unlocked as soon as any of its stock,
        ' reserved or ordered quantity fields is non-zero.
        Dim B_ArtikelSperrenNotMitBestand As Boolean = FBGetProgrammParameter("ArtikelSperrenNotMitBestand", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ' When True, a main article with variants is not locked in the locking phase.
        Dim B_ArtikelSperrenNotHauptartikel As Boolean = FBGetProgrammParameter("ArtikelSperrenNotHauptartikel", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ' When True, the field comparison is skipped and every existing article is rewritten. The
        ' flag is set back to False at ENDE_Destroy, so it applies to a single completed run.
        Dim B_WartungAlleArtikelEinlesen As Boolean = FBGetProgrammParameter("WartungAlleArtikelEinlesen", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        ' Selects how the standard supplier flag is set after writing: "UNVERÄNDERT", "BILLIG",
        ' "TEUER", or anything else (an empty value is turned into "AKTUELL") for the supplier
        ' being imported.
        Dim S_NurStdLieferantenDaten As String = FBGetProgrammParameter("STDLIEFERANT", FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle)

        ' Address number of the supplier that ends up with the standard flag in the BILLIG and
        ' TEUER cases; it starts as the current supplier.
        Dim S_Lieferant_mit_billigstem_KonditionsPreis As String = ""
        ' In the UNVERÄNDERT case it becomes True when some supplier row of the article already
        ' carries the standard flag.
        Dim B_StdKz_hinterlegen As Boolean = False

        ' in diese Tabelle soll geschrieben werden
        ' An der Stelle kann man auch aus der Konstante einen variablen Wert machen und auf mehrere Tabellen 
        ' gleichzeitig zugreifen.
        Dim S_ObereSaetzeInFeldzuweisungen As String = ""
        ' First holds the result of the take-over formula for the row; after that it is reused as
        ' scratch storage for every BOOLEAN field value.
        Dim B_BPAkquise_IstFreigegeben As Boolean = False

        ' EK0 price of the row just written for the current supplier; the BILLIG and TEUER
        ' searches start from it, so the current supplier wins unless another row is strictly
        ' cheaper or dearer.
        Dim D_Bias_Preis As Double = 0
        ' Used only for timing log entries; it is restarted just before the row loop, so the total
        ' time logged at ENDE covers the loop alone.
        Dim StopUhr As New Stopwatch ' diese Uhr kann man Starten und Anhalten und vom Microsekundentakt ablesen.

        ' Store numbers of all master stores found. For each new article, one stock row per store
        ' number in this set is created when master stores are to be created.
        Dim HS As New HashSet(Of String) ' alle Stammlager

        ' When True, no stock rows are created for new articles, whatever HS contains.
        Dim B_StammlagerNichtAnlegen As Boolean = FBGetProgrammParameter("StammlagerNichtAnlegen", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle)

        ' Von hier an kann mit den Variablen gearbeitet werden - die Daten kommen aus den Dateien.
        Dim S_Artikelnummer_LagerKz As String
        ' Holds the imported stock quantity in the first phase and the last quantity field read in
        ' the locking phase.
        Dim D_Lagermenge As Double
        Dim B_LAGKZ_Vorhanden As Boolean = False

        Dim I_FeldwertInteger As Integer = 0
        Dim D_FeldwertDouble As Double = 0
        Dim B_FeldwertBoolean As Boolean = False
        Dim S_Feldwert As String = ""
        Dim D_Feldwert_Datum As Date = CType("01.01.1902", Date)
        Dim D_Erstdatum As Date
        Dim D_Aenddatum As Date
        Dim S_Erstbenutzer As String
        Dim S_Aendbenutzer As String
        Dim S_Feldzuweisung As String = ""
        Dim DR_Feldzuweisung As DataRow = Nothing
        Dim S_SQL_Code As String = ""
        Dim B_Artikelnummer_neu As Boolean = False
        ' Records which target fields already have a value for the current row. Keys are a type
        ' letter, the target table and the field joined with a dot, for example a DOUBLE field
        ' PREIS of ARTIKEL gives "D_ARTIKEL.PREIS". The second assignment loop skips any field
        ' whose key is already present, so each field is evaluated once for writing.
        Dim HT_EditFeldliste As New Hashtable
        ' True only for the fields ARTIKELART, EINH, STSCHL, ZKALKSCHL, EKKALKSCHL, EKROHSCHL,
        ' WAEHR and VARFLAGS; it is passed as the second argument of every field formula
        ' evaluation.
        Dim B_Feld_enthält_Uhrzeit_Null As Boolean = False
        Dim D_EK_Preis As Double = 0

        ' Field name to value for the article and for the article-supplier row. Both ignore case,
        ' so "artnr" and "ARTNR" are the same key. Add throws on a duplicate name, which the
        ' surrounding Try logs as a formula error while the first value stays.
        Dim DIC_Artikeldaten_zuPosten As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) ' die Daten, die letzten Endes in den Artikel übertragen werden.
        Dim DIC_Artikellieferantendaten_zuPosten As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) ' die Daten, die letzten Endes in den Artikellieferanten übertragen werden.
        ' Counts the master stores visited for the current new article.
        Dim I_Anzahl_Aktualisierungsversuche As Integer


        ' Formula that yields the article number from a price-file row; it is evaluated once per
        ' row.
        S_SQL_Lieferantennummer = GetFXFormel_Wunsch("ARTNR", "ARTIKEL")
        ' The same string variable is reused below as the holder for each SQL text.
        S_ObereSaetzeInFeldzuweisungen = "Select Stringvalue from Liefparameter where liefparameter.paraname='ARTIKUEBERNEHMEN';"
        ' Fetches the stored take-over condition, a formula that is evaluated per row to a Boolean
        ' deciding whether that row is imported at all.
        S_SQL_Code = FBGetOneStringValue(S_ObereSaetzeInFeldzuweisungen, "FEHLERFEHLERFEHLER", FB_CON_LieferantTabelle)
        ' Without a condition formula the import is cancelled at once; no list is cleared and the
        ' maintenance parameter stays as it is.
        If S_SQL_Code.Trim.Length = 0 Then
            Meldung = "Keine Bedingung hinterlegt, ob der Artikel übernommen werden soll oder nicht --> Abbruch."
            B_Rückgabe.Art = BGWProgressArt.FEHLER
            B_Rückgabe.Meldung = Meldung
            worker.ReportProgress(0, B_Rückgabe)
            e.Cancel = True
            Exit Sub
        End If
        ' The error is reported, but the jump goes to ENDE_Destroy, so the run still ends with
        ' result 100 and resets the maintenance parameter.
        If S_Adressnummer = "" Then
            B_Rückgabe.Art = BGWProgressArt.FEHLER
            B_Rückgabe.Meldung = "Keine BPAdrNR hinterlegt. Lieferant --> Allgemein"
            B_Rückgabe.Counter = I_Anzahl_Current ' die Anzahl der bereits bearbeiteten Artikel
            B_Rückgabe.Rekordanzahl = I_Anzahl_VonDatenSælzen
            worker.ReportProgress(0, B_Rückgabe)
            Meldung = "Es ist keine Lieferant Adressnummer hinterlegt - die Bearbeitung kann nicht fortgesetzt werden. " &
                "Lieferanteinstellungen --> Allgemein"
            Protokoll.WriteEntryProcedure(Meldung)
            GoTo ENDE_Destroy
        End If

        ' Lookup pattern used throughout: select an index, SetKey switches the data set into key
        ' mode, the key fields are assigned, and GotoKey returns whether a matching record was
        ' found and made current.
        BPAdressen.Indices("Nr").Select()
        BPAdressen.SetKey()
        BPAdressen_AdrNr.AsString = S_Adressnummer

        ' The address number must exist in BPAdressen; otherwise the run ends the same way as with
        ' an empty address number.
        If BPAdressen.GotoKey = False Then
            Meldung = "Die Lieferant Adressnummer kann nicht gefunden werden. --> Lieferanteneinstellungen --> Allgemein"
            B_Rückgabe.Art = BGWProgressArt.FEHLER
            B_Rückgabe.Meldung = Meldung
            B_Rückgabe.Counter = I_Anzahl_Current ' die Anzahl der bereits bearbeiteten Artikel
            B_Rückgabe.Rekordanzahl = I_Anzahl_VonDatenSælzen
            worker.ReportProgress(0, B_Rückgabe)
            Protokoll.WriteEntryProcedure(Meldung)
            GoTo ENDE_Destroy
        End If

        ' Feststellen, welche Stammlager existieren: (und alles in ein Hashset schreiben)
        ' um später nur noch im Hashset nachsehen zu müssen, ob ein Lager existiert
        HS.Clear()
        ' Collects the master stores once, so new articles only need a HashSet lookup. Any
        ' exception ends the collection with a logged error, and the stores read up to that point
        ' are kept.
        Try
            BPMandant.First()
            BPMandant_Lags.First()
            Do Until BPMandant_Lags.Eof
                ' HashSet.Add ignores a store number that is already in the set, so repeated
                ' numbers give one entry.
                HS.Add(StringNOTDBNull(BPMandant_Lags.Fields("LagNr").Text))
                Meldung = "Stammlager gefunden: " & StringNOTDBNull(BPMandant_Lags.Fields("LagNr").Text)
                Protokoll.WriteEntryProcedure(Meldung)

                BPMandant_Lags.Next()
            Loop
        Catch ex As Exception
            Protokoll.WriteErrorEntry("Fehler bei den Stammlagern: " & ex.Message)
        End Try

        ' The lists are emptied so that the locking phase sees only the outcomes of this run.
        Statistik_NeueArtikel.Clear()
        Statistik_GeänderteArtikel.Clear()
        Statistik_NichtUebernehmen.Clear()
        Statistik_unveränderteArtikel.Clear()
        Statistik_GesperrteArtikel.Clear()

        B_Rückgabe.Art = BGWProgressArt.MELDUNG
        B_Rückgabe.Meldung = "Preisliste wird importiert..."
        worker.ReportProgress(0, B_Rückgabe)

        ' When KeinKuerzelgewuenscht returns True, the flag is True and article numbers are used
        ' as computed; otherwise the short code and a hyphen are put in front.
        If KeinKuerzelgewuenscht(S_Kurzbezeichnung_Liefa) Then
            B_nur_Artikel_mit_Kuerzel_bearbeiten = True
        Else
            B_nur_Artikel_mit_Kuerzel_bearbeiten = False
        End If

        StopUhr.Reset()
        StopUhr.Start()
        ' Sylvan_Dateieinlesen loads the price file; the next step reads its rows from FBDataset
        ' table LIEFERANTPREIS. A failed read cancels the run before any article is touched.
        If Sylvan_Dateieinlesen(GetQuelldateiCSVIWerte("FELDER", "LIEFERANTPREIS")) = False Then
            B_Rückgabe.Art = BGWProgressArt.FEHLER
            B_Rückgabe.Meldung = "Fehler beim Versuch die Preisdatei zu importieren."
            worker.ReportProgress(0, B_Rückgabe)
            e.Cancel = True
            Exit Sub
        End If

        Protokoll.WriteEntryProcedure("Zeit für Lieferanttabelle einlesen: " & StopUhr.ElapsedMilliseconds.ToString)

        I_Anzahl_VonDatenSælzen = FBDataset.Tables("LIEFERANTPREIS").Rows.Count
        B_Rückgabe.Art = BGWProgressArt.MELDUNG
        B_Rückgabe.Meldung = I_Anzahl_VonDatenSælzen & " Artikeldaten werden eingelesen."
        B_Rückgabe.Counter = I_Anzahl_Current
        B_Rückgabe.Rekordanzahl = I_Anzahl_VonDatenSælzen
        worker.ReportProgress(0, B_Rückgabe)
        Protokoll.WriteEntryProcedure(I_Anzahl_VonDatenSælzen & " Artikeldaten werden eingelesen.")

        StopUhr.Reset()
        StopUhr.Start()
        ' An empty file jumps straight to ENDE_Destroy, past the locking phase, so an empty price
        ' list never locks any article.
        If I_Anzahl_VonDatenSælzen = 0 Then
            Meldung = "Es wurden keine einzulesenden Artikeldaten gefunden."
            Protokoll.WriteEntryProcedure(Meldung)
            GoTo ENDE_Destroy
        End If

        ' alle Felder einlesen, es wird ohnehin jedes Feld momentan benötigt in den späteren Schleifen

        S_ObereSaetzeInFeldzuweisungen = "Select * from Feldzuweisungen where upper(inaktiv)='FALSE'"
        ' Loads every active field assignment, the source of all values written; inaktiv is
        ' compared upper-cased, so "false" and "FALSE" both count as active.
        FBFillDataset("Feldzuweisungen", 110, "", S_ObereSaetzeInFeldzuweisungen, "", FB_CON_LieferantTabelle)
        Protokoll.WriteEntryProcedure("Zeit für Felder einlesen (1): " & StopUhr.ElapsedMilliseconds.ToString)

        StopUhr.Reset()
        StopUhr.Start()
        S_ObereSaetzeInFeldzuweisungen = "Select * from Feldzuweisungen where upper(UNTERSCHIED)='TRUE' and upper(inaktiv)='FALSE';"
        ' The subset marked UNTERSCHIED: only these fields are compared to decide whether an
        ' existing article has changed.
        FBFillDataset("Feldzuweisungen_UNTERSCHIED", 130, "", S_ObereSaetzeInFeldzuweisungen, "", FB_CON_LieferantTabelle)


        Protokoll.WriteEntryProcedure("Zeit für Felder einlesen: " & StopUhr.ElapsedMilliseconds.ToString)

        ' Start time in seconds since midnight, as DateAndTime.Timer returns it.
        Startzeit_Vorgang = DateAndTime.Timer
        ' ab diesem Zeitpunkt gibt es alle Originalwerte = und können auch Funktionen ausgeführt werden.

        LL.Fields.Clear()
        ' The field definitions are set up once before the loop; inside the loop each row only
        ' sets LL_CurrentDataRow and calls LL_Define_Vars.
        LL_Define_Fields_LastField = ""
        LL_Define_Fields("ALLEFELDER", True)
        StopUhr.Restart()
        HT_EditFeldliste.Clear()

        ' Each price-file row is handled in full, from evaluation to writing and the standard
        ' flag, before the next one; every skip jumps to WEITERSuchbegriff.
        For Each DR_LL_CurrentDataRow As DataRow In FBDataset.Tables("LIEFERANTPREIS").Rows
            ' Order matters: the current row and LL_Define_Vars must be set before any
            ' EvaluateExpression call of this iteration.
            LL_CurrentDataRow = DR_LL_CurrentDataRow
            LL_Define_Vars()

            ' The dictionaries and the field list are per row and must start empty, because Add
            ' would throw on a name left over from the previous row.
            DIC_Artikeldaten_zuPosten.Clear()
            DIC_Artikellieferantendaten_zuPosten.Clear()
            HT_EditFeldliste.Clear()
            ' Computes the article number from the row; StringNOTDBNull turns a null result into a
            ' string.
            S_Artikelnummer_Neu = StringNOTDBNull(LL.EvaluateExpression(S_SQL_Lieferantennummer))

            If B_nur_Artikel_mit_Kuerzel_bearbeiten = False Then
                S_Artikelnummer_Neu = S_Kurzbezeichnung_Liefa & "-" & S_Artikelnummer_Neu
            End If

            Protokoll.WriteEntry(S_Artikelnummer_Neu & " wird geprüft.")

            ' An error while evaluating the take-over condition puts the article into the
            ' unchanged list, which also keeps it from being locked in the second phase.
            Try
                B_BPAkquise_IstFreigegeben = BooleanNotDBnull(LL.EvaluateExpression(S_SQL_Code))
            Catch ex As Exception
                Meldung = S_Artikelnummer_Neu & " Es gab einen Fehler herauszufinden, ob der Artikel überhaupt übernommen werden soll: " & ex.Message
                Protokoll.WriteErrorEntry(Meldung)
                Statistik_unveränderteArtikel.Add(S_Artikelnummer_Neu)
                GoTo WEITERSuchbegriff

            End Try

            ' A row the condition rejects is listed in Statistik_NichtUebernehmen; unlike the
            ' unchanged list, that list does not protect the article from locking later.
            If B_BPAkquise_IstFreigegeben = False Then
                Meldung = S_Artikelnummer_Neu & " - der Artikel soll nicht übernommen werden."
                Protokoll.WriteEntryProcedure(Meldung)
                Statistik_NichtUebernehmen.Add(S_Artikelnummer_Neu)
                GoTo WEITERSuchbegriff
            End If

            ' Any range left on BPArtikel is removed first so that GotoKey searches the whole
            ' table; errors from First on an empty table are ignored.
            BPArtikel.Indices("nr").Select()
            If BPArtikel.IsRanged Then BPArtikel.CancelRange()
            Try
                BPArtikel.First()
            Catch ex As Exception
            End Try

            BPArtikel.SetKey()
            BPARTIKEL_ARTNR.AsString = S_Artikelnummer_Neu

            ' GotoKey makes the found article the current BPArtikel record, and it stays current
            ' for the comparison and for BPArtikel_Edit below.
            If BPArtikel.GotoKey Then
                ' Artikel in der Datenbank wurde gefunden. Der Artikellieferant muss jedoch evtl. auch noch eingelegt werden.
                B_Artikelnummer_neu = False
                ' For an existing article, BPArtikellieferanten is positioned on this supplier's
                ' row so that the comparison can read the supplier fields.
                If BPArtikellieferanten.IsRanged Then BPArtikellieferanten.CancelRange()
                BPArtikellieferanten.First()


                BPArtikellieferanten.Indices("ArtNrAdrNr").Select()
                BPArtikellieferanten.SetKey()
                BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                BPArtikellieferanten_AdrNr.AsString = S_Adressnummer
                If BPArtikellieferanten.GotoKey = False Then
                    ' Der Artikel ist angelegt, aber der Lieferant ist nicht angelegt. daher muss der Lieferant hier noch angelegt werden.
                    Protokoll.WriteEntry("Artikel gefunden, Lieferant dazu nicht. ArtNR:" & S_Artikelnummer_Neu & " - Lieferant: " & S_Adressnummer & " nicht gefunden")
                    ' Creates the missing supplier row with only ArtNr and AdrNr set, so the
                    ' comparison then runs against this new row's empty fields.
                    BPArtikellieferanten.Append()
                    BPArtikellieferanten_ArtNr.Text = S_Artikelnummer_Neu
                    BPArtikellieferanten_AdrNr.Text = S_Adressnummer
                    BPArtikellieferanten.Post()

                End If
            Else
                B_Artikelnummer_neu = True
            End If

            ' Feldzuweisungen ausfüllen, mit echten Werten
            HT_EditFeldliste.Clear()

            ' The comparison runs only for existing articles outside maintenance mode; new
            ' articles and maintenance runs go straight to the full assignment loop.
            If B_WartungAlleArtikelEinlesen = False And B_Artikelnummer_neu = False Then
                ' Stays True until the first compared field differs. After that, values are still
                ' collected for every UNTERSCHIED field, but no further comparisons are made.
                Dim B_Artikel_ist_unverändert As Boolean = True
                For Each DR_FBDataset_FELDZUWEISUNGEN_Unterschied As DataRow In FBDataset.Tables("FELDZUWEISUNGEN_Unterschied").Rows

                    ' CStr on the assignment cell throws on a DBNull cell; that happens outside
                    ' the per-type Try blocks.
                    S_Feldzuweisung = CStr(DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldzuweisung"))
                    S_Ziel_Quelltabelle = DR_FBDataset_FELDZUWEISUNGEN_Unterschied("ZIELTABELLE").ToString
                    S_ZielFeld_Kontrolltabelle = DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldname").ToString
                    Meldung = ""

                    ' Marks the listed fields, which are compared case-insensitively through
                    ' ToUpper, for the second argument of the formula evaluation.
                    If S_ZielFeld_Kontrolltabelle.ToUpper = "ARTIKELART" _
                        Or S_ZielFeld_Kontrolltabelle.ToUpper = "EINH" _
                        Or S_ZielFeld_Kontrolltabelle.ToUpper = "STSCHL" _
                        Or S_ZielFeld_Kontrolltabelle.ToUpper = "ZKALKSCHL" _
                        Or S_ZielFeld_Kontrolltabelle.ToUpper = "EKKALKSCHL" _
                        Or S_ZielFeld_Kontrolltabelle.ToUpper = "EKROHSCHL" _
                        Or S_ZielFeld_Kontrolltabelle.ToUpper = "WAEHR" _
                        Or S_ZielFeld_Kontrolltabelle.ToUpper = "VARFLAGS" Then
                        B_Feld_enthält_Uhrzeit_Null = True
                    Else
                        B_Feld_enthält_Uhrzeit_Null = False
                    End If

                    ' FELDTYP decides the conversion; every type other than BOOLEAN, INTEGER,
                    ' DOUBLE/FLOAT and DATE/DATETIME is handled as text.
                    Select Case DR_FBDataset_FELDZUWEISUNGEN_Unterschied("FELDTYP").ToString.ToUpper
                        Case "BOOLEAN"
                            Try
                                ' An empty formula counts as False, so a stored True value makes
                                ' the article count as changed.
                                If S_Feldzuweisung.Trim <> "" Then
                                    B_BPAkquise_IstFreigegeben = BooleanNotDBnull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null))
                                Else
                                    B_BPAkquise_IstFreigegeben = False
                                End If

                                ' Only when FELDNOUPDATE is "FALSE" is the value kept for writing
                                ' and its key recorded, which makes the second loop skip this
                                ' field. Otherwise the value is only compared and never written to
                                ' an existing article.
                                If DR_FBDataset_FELDZUWEISUNGEN_Unterschied("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then
                                    ' dieses Feld muss auch beim Artikellieferant gleich sein, wie beim Artikel.
                                    HT_EditFeldliste.Add("B_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, B_BPAkquise_IstFreigegeben)
                                    ' Only the tables ARTIKEL and ARTIKELLIEFERANTEN receive
                                    ' values; any other target table is ignored here.
                                    Select Case S_Ziel_Quelltabelle.ToUpper
                                        Case "ARTIKEL"
                                            DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, B_BPAkquise_IstFreigegeben)
                                        Case "ARTIKELLIEFERANTEN"
                                            DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, B_BPAkquise_IstFreigegeben)
                                    End Select
                                End If


                                ' Ab nun kann für jedes Feld das es nur in einzelnen Tabellen gibt folgendermaßen abgehandelt werden:
                                If S_Ziel_Quelltabelle.ToUpper = "ARTIKEL" And B_Artikel_ist_unverändert = True Then
                                    ' Example: a stored False against a file value of True marks
                                    ' the article as changed and logs both values.
                                    If BooleanNotDBnull(BPArtikel.Fields(S_ZielFeld_Kontrolltabelle).Value) <> B_BPAkquise_IstFreigegeben Then
                                        B_Artikel_ist_unverändert = False
                                        Meldung = "Boolean: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden.büro+:" & BooleanNotDBnull(BPArtikel.Fields(S_ZielFeld_Kontrolltabelle).Value).ToString &
                                            " < -- > Datei:" & B_BPAkquise_IstFreigegeben.ToString
                                    End If
                                ElseIf S_Ziel_Quelltabelle.ToUpper = "ARTIKELLIEFERANTEN" And B_Artikel_ist_unverändert = True Then
                                    If BooleanNotDBnull(BPArtikellieferanten.Fields(S_ZielFeld_Kontrolltabelle).Value) <> B_BPAkquise_IstFreigegeben Then
                                        B_Artikel_ist_unverändert = False
                                        Meldung = "Boolean: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden.büro+:" & BooleanNotDBnull(BPArtikellieferanten.Fields(S_ZielFeld_Kontrolltabelle).Value).ToString &
                                            " < -- > Datei:" & B_BPAkquise_IstFreigegeben.ToString
                                    End If
                                End If
                                ' Meldung is emptied for every field, so only the field that first
                                ' differs writes a log line.
                                If Meldung <> "" Then Protokoll.WriteEntry(Meldung)
                            Catch ex As Exception
                                ' A failing formula is logged and the loop goes on with the next
                                ' field; that field is neither compared nor written, and the
                                ' changed flag is not touched.
                                Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldname").ToString & ")(BOOLEAN): " & vbNewLine & ex.Message &
                                    vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldzuweisung").ToString & " nicht auswerten!"
                                Protokoll.WriteErrorEntry(Meldung)
                            End Try
                        Case "INTEGER"
                            Try
                                If S_Feldzuweisung.Trim <> "" Then
                                    ' Null becomes 0 on both sides, so a NULL stored value and a
                                    ' file value of 0 count as equal.
                                    I_FeldwertInteger = IntegerNotDBNull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null), 0)
                                Else
                                    I_FeldwertInteger = 0
                                End If

                                If DR_FBDataset_FELDZUWEISUNGEN_Unterschied("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then
                                    ' dieses Feld muss auch beim Artikellieferant gleich sein, wie beim Artikel.
                                    HT_EditFeldliste.Add("I_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, I_FeldwertInteger)
                                    Select Case S_Ziel_Quelltabelle.ToUpper
                                        Case "ARTIKEL"
                                            DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, I_FeldwertInteger)
                                        Case "ARTIKELLIEFERANTEN"
                                            DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, I_FeldwertInteger)
                                    End Select
                                End If

                                ' Ab nun kann für jedes Feld das es nur in einzelnen Tabellen gibt folgendermaßen abgehandelt werden:
                                If S_Ziel_Quelltabelle.ToUpper = "ARTIKEL" And B_Artikel_ist_unverändert = True Then
                                    If IntegerNotDBNull(BPArtikel.Fields(S_ZielFeld_Kontrolltabelle).Value, 0) <> I_FeldwertInteger Then
                                        B_Artikel_ist_unverändert = False
                                        Meldung = "Integer: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden.büro+:" & IntegerNotDBNull(BPArtikel.Fields(S_ZielFeld_Kontrolltabelle).Value, 0).ToString &
                                            " < -- > Datei:" & I_FeldwertInteger.ToString
                                    End If
                                ElseIf S_Ziel_Quelltabelle.ToUpper = "ARTIKELLIEFERANTEN" And B_Artikel_ist_unverändert = True Then
                                    If IntegerNotDBNull(BPArtikellieferanten.Fields(S_ZielFeld_Kontrolltabelle).Value, 0) <> I_FeldwertInteger Then
                                        B_Artikel_ist_unverändert = False
                                        Meldung = "Integer: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden.büro+:" & IntegerNotDBNull(BPArtikellieferanten.Fields(S_ZielFeld_Kontrolltabelle).Value, 0).ToString &
                                            " < -- > Datei:" & I_FeldwertInteger.ToString
                                    End If
                                End If
                                If Meldung <> "" Then Protokoll.WriteEntry(Meldung)
                            Catch ex As Exception
                                Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldname").ToString & ")(INTEGER): " & vbNewLine & ex.Message &
                                    vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldzuweisung").ToString & " nicht auswerten!"
                                Protokoll.WriteErrorEntry(Meldung)
                            End Try
                        Case "DOUBLE", "FLOAT"
                            Try
                                If S_Feldzuweisung.Trim <> "" Then
                                    ' A failed or null evaluation becomes 0, as does an empty
                                    ' formula.
                                    D_FeldwertDouble = DoubleNOTDBNull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null), 0)
                                Else
                                    D_FeldwertDouble = 0
                                End If

                                If DR_FBDataset_FELDZUWEISUNGEN_Unterschied("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then
                                    ' dieses Feld muss auch beim Artikellieferant gleich sein, wie beim Artikel.
                                    HT_EditFeldliste.Add("D_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, D_FeldwertDouble)
                                    Select Case S_Ziel_Quelltabelle.ToUpper
                                        Case "ARTIKEL"
                                            DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, D_FeldwertDouble)
                                        Case "ARTIKELLIEFERANTEN"
                                            DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, D_FeldwertDouble)
                                    End Select
                                End If

                                ' Ab nun kann für jedes Feld das es nur in einzelnen Tabellen gibt folgendermaßen abgehandelt werden:
                                If S_Ziel_Quelltabelle.ToUpper = "ARTIKEL" And B_Artikel_ist_unverändert = True Then
                                    ' Doubles are compared by their default string form, not
                                    ' numerically; a NULL stored value equals a file value of 0.
                                    If DoubleNOTDBNull(BPArtikel.Fields(S_ZielFeld_Kontrolltabelle).Value, 0).ToString <> D_FeldwertDouble.ToString Then
                                        B_Artikel_ist_unverändert = False
                                        Meldung = "Double: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden.büro+:" & DoubleNOTDBNull(BPArtikel.Fields(S_ZielFeld_Kontrolltabelle).Value, 0).ToString &
                                            " < -- > Datei:" & D_FeldwertDouble.ToString
                                    End If
                                ElseIf S_Ziel_Quelltabelle.ToUpper = "ARTIKELLIEFERANTEN" And B_Artikel_ist_unverändert = True Then
                                    If DoubleNOTDBNull(BPArtikellieferanten.Fields(S_ZielFeld_Kontrolltabelle).Value, 0).ToString <> D_FeldwertDouble.ToString Then
                                        B_Artikel_ist_unverändert = False
                                        Meldung = "Double: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden.büro+:" & DoubleNOTDBNull(BPArtikellieferanten.Fields(S_ZielFeld_Kontrolltabelle).Value, 0).ToString &
                                            " < -- > Datei:" & D_FeldwertDouble.ToString
                                    End If
                                End If
                                If Meldung <> "" Then Protokoll.WriteEntry(Meldung)
                            Catch ex As Exception
                                Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldname").ToString & ")(DOUBLE): " & vbNewLine & ex.Message &
                                    vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldzuweisung").ToString & " nicht auswerten!"
                                Protokoll.WriteErrorEntry(Meldung)
                            End Try
                        Case "DATE", "DATETIME"
                            Try
                                If S_Feldzuweisung.Trim <> "" Then
                                    ' Unlike the other types, an empty date formula records
                                    ' nothing and compares nothing. A null result becomes 1
                                    ' January 1900, as does a NULL stored date in the comparison.
                                    D_Feldwert_Datum = DateNOTDBNull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null), #1/1/1900#)

                                    If DR_FBDataset_FELDZUWEISUNGEN_Unterschied("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then
                                        ' dieses Feld muss auch beim Artikellieferant gleich sein, wie beim Artikel.
                                        HT_EditFeldliste.Add("T_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, D_Feldwert_Datum)
                                        Select Case S_Ziel_Quelltabelle.ToUpper
                                            Case "ARTIKEL"
                                                DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, D_Feldwert_Datum)

                                            Case "ARTIKELLIEFERANTEN"
                                                DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, D_Feldwert_Datum)
                                        End Select
                                    End If

                                    ' Ab nun kann für jedes Feld das es nur in einzelnen Tabellen gibt folgendermaßen abgehandelt werden:
                                    If S_Ziel_Quelltabelle.ToUpper = "ARTIKEL" And B_Artikel_ist_unverändert = True Then
                                        If DateNOTDBNull(BPArtikel.Fields(S_ZielFeld_Kontrolltabelle).Value, #1/1/1900#) <> D_Feldwert_Datum Then
                                            B_Artikel_ist_unverändert = False
                                            Meldung = "Date: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden.büro+:" & DateNOTDBNull(BPArtikel.Fields(S_ZielFeld_Kontrolltabelle).Value, #1/1/1900#).ToString &
                                                " < -- > Datei:" & D_Feldwert_Datum.ToString
                                        End If
                                    ElseIf S_Ziel_Quelltabelle.ToUpper = "ARTIKELLIEFERANTEN" And B_Artikel_ist_unverändert = True Then
                                        If DateNOTDBNull(BPArtikellieferanten.Fields(S_ZielFeld_Kontrolltabelle).Value, #1/1/1900#) <> D_Feldwert_Datum Then
                                            B_Artikel_ist_unverändert = False
                                            Meldung = "Date: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden.büro+:" & DateNOTDBNull(BPArtikellieferanten.Fields(S_ZielFeld_Kontrolltabelle).Value, #1/1/1900#).ToString &
                                                " < -- > Datei:" & D_Feldwert_Datum.ToString
                                        End If
                                    End If
                                    If Meldung <> "" Then Protokoll.WriteEntry(Meldung)
                                End If

                            Catch ex As Exception
                                Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldname").ToString & ")(DATE,DATETIME): " & vbNewLine & ex.Message &
                                    vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldzuweisung").ToString & " nicht auswerten!"
                                Protokoll.WriteErrorEntry(Meldung)
                            End Try

                        Case Else
                            Try
                                If S_Feldzuweisung.Trim <> "" Then
                                    S_Feldwert = StringNOTDBNull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null), "")
                                Else
                                    S_Feldwert = ""
                                End If
                                ' The search term is adjusted with BPArtikelSuchbegAnpassen before
                                ' it is both stored and compared, so an unchanged adjusted value
                                ' does not count as a difference.
                                If S_Ziel_Quelltabelle.ToUpper = "ARTIKEL" And S_ZielFeld_Kontrolltabelle.ToUpper = "SUCHBEG" Then S_Feldwert = BPArtikelSuchbegAnpassen(S_Feldwert)

                                If DR_FBDataset_FELDZUWEISUNGEN_Unterschied("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then
                                    ' dieses Feld muss auch beim Artikellieferant gleich sein, wie beim Artikel.
                                    HT_EditFeldliste.Add("S_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, S_Feldwert)
                                    Select Case S_Ziel_Quelltabelle.ToUpper
                                        Case "ARTIKEL"
                                            DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, S_Feldwert)
                                        Case "ARTIKELLIEFERANTEN"
                                            DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, S_Feldwert)
                                    End Select
                                End If
                                ' Ab nun kann für jedes Feld das es nur in einzelnen Tabellen gibt folgendermaßen abgehandelt werden:
                                If S_Ziel_Quelltabelle.ToUpper = "ARTIKEL" And B_Artikel_ist_unverändert = True Then
                                    ' Text fields are compared on .Text; unlike the other types,
                                    ' the log message does not include the two values.
                                    If StringNOTDBNull(BPArtikel.Fields(S_ZielFeld_Kontrolltabelle).Text, "") <> S_Feldwert Then
                                        B_Artikel_ist_unverändert = False
                                        Meldung = "Text: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden."
                                    End If
                                ElseIf S_Ziel_Quelltabelle.ToUpper = "ARTIKELLIEFERANTEN" And B_Artikel_ist_unverändert = True Then
                                    If StringNOTDBNull(BPArtikellieferanten.Fields(S_ZielFeld_Kontrolltabelle).Text, "") <> S_Feldwert Then
                                        B_Artikel_ist_unverändert = False
                                        Meldung = "Text: Unterschiedliche Daten bei " & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle & " gefunden."
                                    End If
                                End If
                                If Meldung <> "" Then Protokoll.WriteEntry(Meldung)
                            Catch ex As Exception
                                Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldname").ToString & ")(STRING): " & vbNewLine & ex.Message &
                                    vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN_Unterschied("Feldzuweisung").ToString & " nicht auswerten!"
                                Protokoll.WriteErrorEntry(Meldung)
                            End Try
                    End Select

                Next

                ' An article with no difference is skipped entirely; its entry in the unchanged
                ' list keeps it from being locked.
                If B_Artikel_ist_unverändert Then
                    Meldung = S_Artikelnummer_Neu & " - kein Unterschied zum vorhandenen Artikel gefunden."
                    Protokoll.WriteEntry(Meldung)
                    Statistik_unveränderteArtikel.Add(S_Artikelnummer_Neu)
                    GoTo WEITERSuchbegriff
                End If
                Statistik_GeänderteArtikel.Add(S_Artikelnummer_Neu) ' das ist ein Unterschied bei einzelnen Feldern
            End If

            ' Fills every active assignment not already handled by the comparison. New articles
            ' get all fields; existing ones get only fields whose FELDNOUPDATE is "FALSE".
            For Each DR_FBDataset_FELDZUWEISUNGEN As DataRow In FBDataset.Tables("FELDZUWEISUNGEN").Rows

                S_Feldzuweisung = CStr(DR_FBDataset_FELDZUWEISUNGEN("Feldzuweisung"))
                ' Table and field names are upper-cased here, so the dictionary keys and the table
                ' Select Case below use upper case.
                S_Ziel_Quelltabelle = DR_FBDataset_FELDZUWEISUNGEN("ZIELTABELLE").ToString.ToUpper
                S_ZielFeld_Kontrolltabelle = DR_FBDataset_FELDZUWEISUNGEN("Feldname").ToString.ToUpper

                ' The same key-field list as in the comparison, here matched against the already
                ' upper-cased field name.
                If S_ZielFeld_Kontrolltabelle = "STSCHL" Or
                    S_ZielFeld_Kontrolltabelle = "ZKALKSCHL" Or
                    S_ZielFeld_Kontrolltabelle = "ARTIKELART" Or
                    S_ZielFeld_Kontrolltabelle = "EINH" Or
                    S_ZielFeld_Kontrolltabelle = "EKKALKSCHL" Or
                    S_ZielFeld_Kontrolltabelle = "EKROHSCHL" Or
                    S_ZielFeld_Kontrolltabelle = "WAEHR" Or
                    S_ZielFeld_Kontrolltabelle = "VARFLAGS" Then
                    B_Feld_enthält_Uhrzeit_Null = True
                Else
                    B_Feld_enthält_Uhrzeit_Null = False
                End If

                Select Case DR_FBDataset_FELDZUWEISUNGEN("FELDTYP").ToString.ToUpper
                    Case "BOOLEAN"
                        Try
                            ' A key present in HT_EditFeldliste means the comparison loop already
                            ' stored this field, so it is not evaluated again.
                            If HT_EditFeldliste.ContainsKey("B_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle) = False Then
                                If S_Feldzuweisung.Trim = "" Then
                                    B_BPAkquise_IstFreigegeben = False
                                Else
                                    B_BPAkquise_IstFreigegeben =
                                        BooleanNotDBnull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null))
                                End If

                                ' dieses Feld muss auch beim Artikellieferant gleich sein, wie beim Artikel.
                                If B_Artikelnummer_neu Or Not B_Artikelnummer_neu And DR_FBDataset_FELDZUWEISUNGEN("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then
                                    HT_EditFeldliste.Add("B_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, B_BPAkquise_IstFreigegeben)
                                    Select Case S_Ziel_Quelltabelle
                                        Case "ARTIKEL"
                                            DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, B_BPAkquise_IstFreigegeben)
                                        Case "ARTIKELLIEFERANTEN"
                                            DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, B_BPAkquise_IstFreigegeben)
                                    End Select
                                End If
                            End If
                        Catch ex As Exception
                            Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN("Feldname").ToString & ")(BOOLEAN): " & vbNewLine & ex.Message &
                                vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN("Feldzuweisung").ToString & " nicht auswerten!"
                            Protokoll.WriteErrorEntry(Meldung)
                        End Try

                    Case "INTEGER"
                        Try
                            If HT_EditFeldliste.ContainsKey("I_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle) = False Then
                                If S_Feldzuweisung.Trim = "" Then
                                    I_FeldwertInteger = 0
                                Else
                                    I_FeldwertInteger =
                                        IntegerNotDBNull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null), 0)
                                End If
                                ' dieses Feld muss auch beim Artikellieferant gleich sein, wie beim Artikel.
                                If B_Artikelnummer_neu Or Not B_Artikelnummer_neu And DR_FBDataset_FELDZUWEISUNGEN("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then
                                    HT_EditFeldliste.Add("I_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, I_FeldwertInteger)
                                    Select Case S_Ziel_Quelltabelle
                                        Case "ARTIKEL"
                                            DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, I_FeldwertInteger)
                                        Case "ARTIKELLIEFERANTEN"
                                            DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, I_FeldwertInteger)
                                    End Select
                                End If
                            End If
                        Catch ex As Exception
                            Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN("Feldname").ToString & ")(INTEGER): " & vbNewLine & ex.Message &
                                vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN("Feldzuweisung").ToString & " nicht auswerten!"
                            Protokoll.WriteErrorEntry(Meldung)
                        End Try
                    Case "DOUBLE", "FLOAT"
                        Try
                            If HT_EditFeldliste.ContainsKey("D_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle) = False Then
                                If S_Feldzuweisung.Trim = "" Then
                                    D_FeldwertDouble = 0
                                Else
                                    D_FeldwertDouble =
                                        DoubleNOTDBNull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null), 0)
                                End If
                                ' dieses Feld muss auch beim Artikellieferant gleich sein, wie beim Artikel.
                                If B_Artikelnummer_neu Or Not B_Artikelnummer_neu And DR_FBDataset_FELDZUWEISUNGEN("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then
                                    HT_EditFeldliste.Add("D_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, D_FeldwertDouble)
                                    Select Case S_Ziel_Quelltabelle
                                        Case "ARTIKEL"
                                            DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, D_FeldwertDouble)
                                        Case "ARTIKELLIEFERANTEN"
                                            DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, D_FeldwertDouble)
                                    End Select
                                End If
                            End If
                        Catch ex As Exception
                            Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN("Feldname").ToString & ")(DOUBLE): " & vbNewLine & ex.Message &
                                vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN("Feldzuweisung").ToString & " nicht auswerten!"
                            Protokoll.WriteErrorEntry(Meldung)
                        End Try

                    Case "DATE", "DATETIME"
                        Try
                            If HT_EditFeldliste.ContainsKey("T_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle) = False Then
                                ' As in the comparison, an empty date formula writes nothing, even
                                ' for a new article.
                                If S_Feldzuweisung.Trim <> "" Then
                                    D_Feldwert_Datum =
                                        DateNOTDBNull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null), #1/1/1900#)

                                    If B_Artikelnummer_neu Or Not B_Artikelnummer_neu And DR_FBDataset_FELDZUWEISUNGEN("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then

                                        ' dieses Feld muss auch beim Artikellieferant gleich sein, wie beim Artikel.
                                        HT_EditFeldliste.Add("T_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, D_Feldwert_Datum)
                                        Select Case S_Ziel_Quelltabelle
                                            Case "ARTIKEL"
                                                DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, D_Feldwert_Datum)

                                            Case "ARTIKELLIEFERANTEN"
                                                DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, D_Feldwert_Datum)

                                        End Select
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN("Feldname").ToString & ")(DATE,DATETIME): " & vbNewLine & ex.Message &
                                vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN("Feldzuweisung").ToString & " nicht auswerten!"
                            Protokoll.WriteErrorEntry(Meldung)
                        End Try
                    Case Else
                        Try
                            If HT_EditFeldliste.ContainsKey("S_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle) = False Then
                                If S_Feldzuweisung.Trim = "" Then
                                    S_Feldwert = ""
                                Else
                                    S_Feldwert =
                                        StringNOTDBNull(LL.EvaluateExpression(S_Feldzuweisung, B_Feld_enthält_Uhrzeit_Null), "")
                                End If


                                If B_Artikelnummer_neu Or Not B_Artikelnummer_neu And DR_FBDataset_FELDZUWEISUNGEN("FELDNOUPDATE").ToString.ToUpper = "FALSE" Then
                                    HT_EditFeldliste.Add("S_" & S_Ziel_Quelltabelle & "." & S_ZielFeld_Kontrolltabelle, S_Feldwert)
                                    Select Case S_Ziel_Quelltabelle
                                        Case "ARTIKEL"
                                            ' HT_EditFeldliste keeps the raw value, while the
                                            ' dictionary gets the adjusted search term. An ARTNR
                                            ' formula is overridden by the computed number, so the
                                            ' prefix always applies.
                                            If S_ZielFeld_Kontrolltabelle = "SUCHBEG" Then S_Feldwert = BPArtikelSuchbegAnpassen(S_Feldwert)
                                            If S_ZielFeld_Kontrolltabelle = "ARTNR" Then S_Feldwert = S_Artikelnummer_Neu

                                            DIC_Artikeldaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, S_Feldwert)
                                        Case "ARTIKELLIEFERANTEN"
                                            DIC_Artikellieferantendaten_zuPosten.Add(S_ZielFeld_Kontrolltabelle, S_Feldwert)
                                    End Select
                                End If
                            End If
                        Catch ex As Exception
                            Meldung = "(" & DR_FBDataset_FELDZUWEISUNGEN("Feldname").ToString & ")(STRING): " & vbNewLine & ex.Message &
                                vbNewLine & "Kann die Formel: " & DR_FBDataset_FELDZUWEISUNGEN("Feldzuweisung").ToString & " nicht auswerten!"
                            Protokoll.WriteErrorEntry(Meldung)
                        End Try

                End Select

            Next

            ' With no collected field, nothing is written for this row; it jumps to the counter
            ' update without touching the article.
            If HT_EditFeldliste.Count = 0 And B_Artikelnummer_neu Then
                Meldung = "Keine Daten gefunden, obwohl der Artikel neu ist..."
                Protokoll.WriteEntryProcedure(Meldung)
                GoTo WEITERSuchbegriff
            ElseIf HT_EditFeldliste.Count = 0 And B_Artikelnummer_neu = False Then
                Meldung = "Der Artikel wäre zu ändern, aber alle Datenfelder stehen auf 'nicht aktualisieren'"
                Protokoll.WriteEntryProcedure(Meldung)
                GoTo WEITERSuchbegriff
            End If

BARCDPRÜFEN:
            ' A barcode that any article already has is removed from the values to write; this
            ' includes the article being updated, so its own unchanged barcode is simply not
            ' rewritten. BPArtikel2 is used so that BPArtikel keeps its current record.
            If DIC_Artikeldaten_zuPosten.ContainsKey("BARCD") Then
                S_Feldwert = DIC_Artikeldaten_zuPosten.Item("BARCD")
                If S_Feldwert <> "" Then
                    If BPArtikel2.IsRanged Then BPArtikel2.CancelRange()
                    BPArtikel2.First() ' go top
                    BPArtikel2.Indices("BarCD").Select()
                    BPArtikel2.SetKey()
                    BPArtikel2.Fields("BarCD").AsString = S_Feldwert
                    If BPArtikel2.GotoKey = True Then
                        ' wenn ja, dann Barcode löschen - und gleich weiterfahren.
                        DIC_Artikeldaten_zuPosten.Remove("BARCD")
                    End If
                End If
            End If

            ' The written article number must be the computed one, with the prefix when prefixing
            ' applies, whatever the assignment produced.
            If DIC_Artikeldaten_zuPosten.ContainsKey("ARTNR") AndAlso DIC_Artikeldaten_zuPosten.Item("ARTNR").ToString <> S_Artikelnummer_Neu Then
                DIC_Artikeldaten_zuPosten.Remove("ARTNR")
                DIC_Artikeldaten_zuPosten.Add("ARTNR", S_Artikelnummer_Neu)
            End If

            ' The supplier values always carry ARTNR and ADRNR, so the key of the written row
            ' matches the lookup below even for a newly appended row.
            If DIC_Artikellieferantendaten_zuPosten.ContainsKey("ARTNR") Then DIC_Artikellieferantendaten_zuPosten.Remove("ARTNR")
            DIC_Artikellieferantendaten_zuPosten.Add("ARTNR", S_Artikelnummer_Neu)


            If DIC_Artikellieferantendaten_zuPosten.ContainsKey("ADRNR") Then DIC_Artikellieferantendaten_zuPosten.Remove("ADRNR")
            DIC_Artikellieferantendaten_zuPosten.Add("ADRNR", S_Adressnummer)


            ' New articles are appended, and existing ones are edited on the record that GotoKey
            ' made current above.
            If B_Artikelnummer_neu Then
                Statistik_NeueArtikel.Add(S_Artikelnummer_Neu)
                BPArtikel.Append()
            Else
                Statistik_GeänderteArtikel.Add(S_Artikelnummer_Neu)
                BPArtikel_Edit()
            End If

            ' A second supplier data set is used for writing; BPArtikellieferanten is positioned
            ' independently of it for the comparison and for the standard-flag scans.
            If BPArtikellieferanten2.IsRanged Then BPArtikellieferanten2.CancelRange()
            BPArtikellieferanten2.First()


            BPArtikellieferanten2.Indices("ArtNrAdrNr").Select()

            BPArtikellieferanten2.SetKey()
            BPArtikellieferanten2_ArtNr.AsString = S_Artikelnummer_Neu
            BPArtikellieferanten2_AdrNr.AsString = S_Adressnummer
            ' For a new article this appends its supplier row; for an existing one, the row was
            ' found here or created before the comparison.
            If BPArtikellieferanten2.GotoKey = False Then
                ' Dann wird der neue Artikel an die Artikellieferanten angehängt.
                Protokoll.WriteEntry("Artikel: " & S_Artikelnummer_Neu & " Lieferant: " & S_Adressnummer & " wird hinzugefügt.")
                BPArtikellieferanten2.Append()
                BPArtikellieferanten2_ArtNr.Text = S_Artikelnummer_Neu
                BPArtikellieferanten2_AdrNr.Text = S_Adressnummer

            Else
                BPArtikellieferanten2_Edit()
            End If

            ' Artikel und Artikellieferanten hinterlegen.
            Dim I_FeldListeAnzahl As Integer
            Dim DaObj() As Object
            ' Values are copied in the dictionary's enumeration order, so this relies on
            ' BPGetAcquireStringFromHashtable listing the field names in that same order. The
            ' number returned by AcquireFieldList identifies the list for the write and release
            ' calls.
            Dim S_Acquire_CurveString As String = BPGetAcquireStringFromHashtable("ARTIKEL", DIC_Artikeldaten_zuPosten)
            I_FeldListeAnzahl = BPArtikel.AcquireFieldList(S_Acquire_CurveString)
            ' ReDim with Count - 1 gives an empty array when the dictionary is empty, for example
            ' when only supplier fields are assigned.
            ReDim DaObj(DIC_Artikeldaten_zuPosten.Count - 1)
            Try
                DIC_Artikeldaten_zuPosten.Values.CopyTo(DaObj, 0)
            Catch ex As Exception
                Meldung = "Ein Fehler ist aufgetreten beim Versuch die Felder eines Artikels in ein Büro+ Array zu kopieren: " & ex.Message
                Protokoll.WriteErrorEntry(Meldung)
            End Try
            Try
                ' A write failure is logged with every intended name and value, and processing
                ' still goes on to Post.
                BPArtikel.WriteFieldListValues(I_FeldListeAnzahl, DaObj)
            Catch ex As Exception
                Meldung = "Ein Fehler ist aufgetreten beim Versuch den Artikel: " & S_Artikelnummer_Neu & " anzupassen." & vbNewLine
                Meldung = Meldung & S_Acquire_CurveString & vbNewLine
                Meldung = Meldung & "Werte, die hinterlegt werden sollen: " & vbNewLine
                For Each DK In DIC_Artikeldaten_zuPosten
                    Meldung = Meldung & DK.Key & " - " & DK.Value.ToString & vbNewLine
                Next
                Meldung = Meldung & "Ausnahmefehler: " & ex.Message
                Protokoll.WriteErrorEntry(Meldung)
            End Try
            Try
                ' The field list is released whether or not the write succeeded; errors from the
                ' release are ignored.
                BPArtikel.ReleaseFieldList(I_FeldListeAnzahl)
            Catch ex As Exception

            End Try
            I_FeldListeAnzahl = 0
            S_Acquire_CurveString = BPGetAcquireStringFromHashtable("ARTIKELLIEFERANTEN", DIC_Artikellieferantendaten_zuPosten)
            I_FeldListeAnzahl = BPArtikellieferanten2.AcquireFieldList(S_Acquire_CurveString)
            ReDim DaObj(DIC_Artikellieferantendaten_zuPosten.Count - 1)
            Try
                DIC_Artikellieferantendaten_zuPosten.Values.CopyTo(DaObj, 0)
            Catch ex As Exception
                Meldung = "Ein Fehler ist aufgetreten beim Versuch die Felder Artikellieferanten in ein Büro+ Array zu kopieren: " & ex.Message
                Protokoll.WriteErrorEntry(Meldung)
            End Try
            Try
                BPArtikellieferanten2.WriteFieldListValues(I_FeldListeAnzahl, DaObj)
            Catch ex As Exception
                Meldung = "Ein Fehler ist aufgetreten beim Versuch den Artikellieferanten: " & S_Artikelnummer_Neu & " anzupassen." & vbNewLine
                Meldung = Meldung & S_Acquire_CurveString & vbNewLine
                Meldung = Meldung & "Werte, die hinterlegt werden sollen: " & vbNewLine
                For Each DK In DIC_Artikellieferantendaten_zuPosten
                    Meldung = Meldung & DK.Key & " - " & DK.Value.ToString & vbNewLine
                Next
                Meldung = Meldung & "Ausnahmefehler: " & ex.Message
                Protokoll.WriteErrorEntry(Meldung)
            End Try
            Try
                BPArtikellieferanten2.ReleaseFieldList(I_FeldListeAnzahl)
            Catch ex As Exception

            End Try

            Try
                ' The article is posted before the supplier row. A failed post is logged and
                ' cancelled together with the supplier row, and the loop goes on with the next row.
                BPArtikel.Post()
            Catch ex As Exception
                Protokoll.WriteErrorEntry("Ein Fehler ist aufgetreten beim Post von Artikel: " & ex.Message)
                BPArtikel.Cancel()
                BPArtikellieferanten2.Cancel()
                GoTo WEITERSuchbegriff
            End Try

            ' Creation and change dates and users are set in a second Edit/Post after the main
            ' Post. A part not given in the values is taken from the record just saved, so
            ' SetSatzDatum always gets all four values.
            If DIC_Artikeldaten_zuPosten.ContainsKey("AENDDAT") Or
                DIC_Artikeldaten_zuPosten.ContainsKey("ERSTDAT") Or
                DIC_Artikeldaten_zuPosten.ContainsKey("AENDBZR") Or
                DIC_Artikeldaten_zuPosten.ContainsKey("ERSTBZR") Then
                ' Wunschdatum oder Wunschbenutzer einsetzen ja nach dem: beim Artikel hinzufügen.

                If DIC_Artikeldaten_zuPosten.ContainsKey("AENDDAT") Then
                    ' CDate and CStr throw on unconvertible values; no Try surrounds this block.
                    D_Aenddatum = CDate(DIC_Artikeldaten_zuPosten.Item("AENDDAT"))
                Else
                    D_Aenddatum = CDate(BPArtikel.Fields("AENDDAT").Value)
                End If
                If DIC_Artikeldaten_zuPosten.ContainsKey("ERSTDAT") Then
                    D_Erstdatum = CDate(DIC_Artikeldaten_zuPosten.Item("ERSTDAT"))
                Else
                    D_Erstdatum = CDate(BPArtikel.Fields("ERSTDAT").Value)
                End If

                If DIC_Artikeldaten_zuPosten.ContainsKey("ERSTBZR") Then
                    S_Erstbenutzer = CStr(DIC_Artikeldaten_zuPosten.Item("ERSTBZR"))
                Else
                    S_Erstbenutzer = CStr(BPArtikel.Fields("ERSTBZR").Value)
                End If

                If DIC_Artikeldaten_zuPosten.ContainsKey("AENDBZR") Then
                    S_Aendbenutzer = CStr(DIC_Artikeldaten_zuPosten.Item("AENDBZR"))
                Else
                    S_Aendbenutzer = CStr(BPArtikel.Fields("AENDBZR").Value)
                End If

                BPArtikel.Edit()
                BPArtikel.SetSatzDatum(D_Erstdatum, S_Erstbenutzer, D_Aenddatum, S_Aendbenutzer)
                BPArtikel.Post()

                Protokoll.WriteEntry("Beim Artikel wurden folgende Benutzerdaten hinterlegt: ErstDat:" & D_Erstdatum.ToShortDateString & " " & D_Erstdatum.ToLongTimeString &
                    ",ErstBenutzer: " & S_Erstbenutzer & ", Aenddat: " & D_Aenddatum.ToShortDateString & " " & D_Aenddatum.ToLongTimeString & ", Änderungsbenutzer: " & S_Aendbenutzer)

            End If

            ' The current supplier's EK0 price is read from the row just written, before its Post,
            ' and becomes the starting price for the BILLIG and TEUER searches.
            D_Bias_Preis = DoubleNOTDBNull(BPArtikellieferanten2.Fields("Ek0.Preis").Value, 0)

            Try
                BPArtikellieferanten2.Post()
            Catch ex As Exception
                ' A message containing "violation" is treated as severe: the whole run jumps to
                ' SCHWERERFEHLER, skipping the locking phase and the reset of the maintenance
                ' parameter. Any other post error is only logged.
                If ex.Message.Contains("violation") Then
                    ' darin sind alle Reorg, Call Consistence check verpackt. 
                    B_Rückgabe.Art = BGWProgressArt.FEHLER
                    B_Rückgabe.Counter = I_Anzahl_Current ' die Anzahl der bereits bearbeiteten Artikel
                    B_Rückgabe.Rekordanzahl = I_Anzahl_VonDatenSælzen
                    B_Rückgabe.Meldung = "Gravierender Fehler beim Artikellieferanten setzen! Reorganisation / Konsistenzprüfung ist fällig!"
                    ' The percentage is a Double that is converted to the Integer parameter; for
                    ' example 1 of 8 rows gives 12.5, which Visual Basic rounds to 12.
                    worker.ReportProgress(I_Anzahl_Current * 100 / I_Anzahl_VonDatenSælzen, B_Rückgabe)
                    Meldung = Meldung & "Werte, die hinterlegt werden sollen: " & vbNewLine
                    For Each DK In DIC_Artikellieferantendaten_zuPosten
                        Meldung = Meldung & DK.Key & " - " & DK.Value.ToString & vbNewLine
                    Next
                    Meldung = Meldung & "Ausnahmefehler: " & ex.Message
                    Protokoll.WriteErrorEntry(Meldung)
                    GoTo SCHWERERFEHLER
                Else
                    Protokoll.WriteErrorEntry("Ein Fehler ist aufgetreten beim Post von Artikellieferanten: " & ex.Message)
                End If

            End Try

            ' Same handling of date and user stamps as for the article, applied to the supplier
            ' row.
            If DIC_Artikellieferantendaten_zuPosten.ContainsKey("AENDDAT") Or
                DIC_Artikellieferantendaten_zuPosten.ContainsKey("ERSTDAT") Or
                DIC_Artikellieferantendaten_zuPosten.ContainsKey("AENDBZR") Or
                DIC_Artikellieferantendaten_zuPosten.ContainsKey("ERSTBZR") Then
                ' Wunschdatum oder Wunschbenutzer einsetzen ja nach dem: beim Artikellieferanten hinzufügen.
                If DIC_Artikellieferantendaten_zuPosten.ContainsKey("AENDDAT") Then
                    D_Aenddatum = CDate(DIC_Artikellieferantendaten_zuPosten.Item("AENDDAT"))
                Else
                    D_Aenddatum = CDate(BPArtikellieferanten2.Fields("AENDDAT").Value)
                End If
                If DIC_Artikellieferantendaten_zuPosten.ContainsKey("ERSTDAT") Then
                    D_Erstdatum = CDate(DIC_Artikellieferantendaten_zuPosten.Item("ERSTDAT"))
                Else
                    D_Erstdatum = CDate(BPArtikellieferanten2.Fields("ERSTDAT").Value)
                End If
                If DIC_Artikellieferantendaten_zuPosten.ContainsKey("ERSTBZR") Then
                    S_Erstbenutzer = CStr(DIC_Artikellieferantendaten_zuPosten.Item("ERSTBZR"))
                Else
                    S_Erstbenutzer = CStr(BPArtikellieferanten2.Fields("ERSTBZR").Value)
                End If
                If DIC_Artikellieferantendaten_zuPosten.ContainsKey("AENDBZR") Then
                    S_Aendbenutzer = CStr(DIC_Artikellieferantendaten_zuPosten.Item("AENDBZR"))
                Else
                    S_Aendbenutzer = CStr(BPArtikellieferanten2.Fields("AENDBZR").Value)
                End If
                BPArtikellieferanten2.Edit()
                BPArtikellieferanten2.SetSatzDatum(D_Erstdatum, S_Erstbenutzer, D_Aenddatum, S_Aendbenutzer)
                BPArtikellieferanten2.Post()
            End If

            ' Master stock rows are created only for new articles and only when the parameter does
            ' not forbid it; existing articles never get them here.
            If B_StammlagerNichtAnlegen = False Then


                If B_Artikelnummer_neu = True And HS.Count > 0 Then
                    ' dieser Teil ist nur notwendig, wenn der Artikel neu angelegt wurde.
                    I_Anzahl_Aktualisierungsversuche = 0
                    For Each S_Dickey As String In HS
                        ' zuerst einmal nachschauen, ob es dort überhaupt ein Stammlager gibt.
                        BPMandant_Lags.Indices("LagNr").Select()
                        BPMandant_Lags.SetKey()
                        BPMandant_Lags.Fields("LagNr").AsString = S_Dickey ' das Stammlager
                        If BPMandant_Lags.GotoKey Then
                            ' Das Stammlager wurde gefunden: jetzt das Lager anlegen
                            Try
                                ' An Append error is ignored, so the field assignments and Post
                                ' below still run.
                                BPLager.Append()
                            Catch ex As Exception

                            End Try

                            ' Address fields are copied from the master store; quantity 0 and the
                            ' master-store flag make it the article's empty master stock row.
                            BPLager.Fields("LagNR").Text = S_Dickey
                            BPLager.Fields("Str").Text = StringNOTDBNull(BPMandant_Lags.Fields("Str").Text, "")
                            BPLager.Fields("Ort").Text = StringNOTDBNull(BPMandant_Lags.Fields("Ort").Text, "")
                            BPLager.Fields("PLZ").Text = StringNOTDBNull(BPMandant_Lags.Fields("PLZ").Text, "")

                            BPLager.Fields("Land").Value = IntegerNotDBNull(BPMandant_Lags.Fields("Land").Value, 0)
                            BPLager.Fields("Bez").Text = StringNOTDBNull(BPMandant_Lags.Fields("Bez").Text, "")

                            BPLager.Fields("ArtNR").Text = S_Artikelnummer_Neu
                            BPLager.Fields("Mge").Value = 0 ' keine Menge soll hier enthalten sein.
                            BPLager.Fields("StammLagKz").Value = True ' es soll das Stammlager sein.
                            Try
                                ' A failed Post is cancelled and logged, and the loop moves on to
                                ' the next store.
                                BPLager.Post()
                                Protokoll.WriteEntry("Das Stammlager " & S_Dickey.ToUpper & " wurde bei diesem Artikel angelegt.", 999)
                            Catch ex As Exception
                                BPLager.Cancel()
                                Protokoll.WriteErrorEntry("Fehler beim Anlegen vom Stammlager: " & S_Dickey.ToUpper & " - " & ex.Message)
                            End Try
                        Else
                            ' Das Stammlager ist nicht vorhanden. nur eine Meldung ausgeben und weiter machen.
                            Protokoll.WriteEntry("Das gewünschte Stammlager mit der Nummer: " & S_Dickey & " konnte nicht gefunden werden.", 999)
                        End If
                        I_Anzahl_Aktualisierungsversuche = I_Anzahl_Aktualisierungsversuche + 1
                    Next
                Else
                    Protokoll.WriteEntry("Es sind keine Stammlager vorhanden, die anzulegen wären.", 999)
                End If
            Else
                Protokoll.WriteEntry("Stammlager sollen niemals angelegt werden.", 999)
            End If

            ' hier kann ein Lager eingelesen werden.
            If DIC_Artikeldaten_zuPosten.ContainsKey("LAGKZ") Then
                ' CBool converts the stored object; a value that cannot be converted throws, and
                ' no Try surrounds this block.
                If CBool(DIC_Artikeldaten_zuPosten.Item("LAGKZ")) Then
                    ' lager hinzufügen oder anpassen.
                    If DIC_Artikeldaten_zuPosten.ContainsKey("LAGMGE") Then
                        D_Lagermenge = DoubleNOTDBNull(DIC_Artikeldaten_zuPosten.Item("LAGMGE"), 0)
                        Protokoll.WriteEntry("Die Lagermenge: " & D_Lagermenge.ToString & " wurde erkannt.", 999)
                        If DIC_Artikeldaten_zuPosten.ContainsKey("LAGNR") Then
                            S_Artikelnummer_LagerKz = StringNOTDBNull(DIC_Artikeldaten_zuPosten.Item("LAGNR"), "")
                            If BPLager.IsRanged Then BPLager.CancelRange()
                            BPLager.Indices("ArtNrLagNr").Select()
                            BPLager.First()
                            BPLager.SetKey()
                            BPLager.Fields("ARTNR").AsString = S_Artikelnummer_Neu
                            BPLager.Fields("LagNr").AsString = S_Artikelnummer_LagerKz
                            If BPLager.GotoKey Then
                                BPLager.Edit()
                                BPLager.Fields("MGE").Value = D_Lagermenge
                                BPLager.Post()
                                Protokoll.WriteEntry("Beim Lager: " & S_Artikelnummer_LagerKz & " wurde die Lagermenge: " & D_Lagermenge.ToString & " hinterlegt.", 10)

                                ' das Standardkennzeichen nur bei diesem Lager setzen, bei allen anderen Lagern des Artikels entfernen.
                                BPLager.Indices("ArtNrLagNr").Select()
                                BPLager.First()
                                BPLager.SetKey()
                                BPLager.Fields("ARTNR").AsString = S_Artikelnummer_Neu
                                BPLager.KeyFieldCount = 1
                                BPLager.GotoKey()
                                Do While BPLager.Eof = False And BPLager.Fields("ARTNR").AsString = S_Artikelnummer_Neu
                                    BPLager.Edit()
                                    If BPLager.Fields("LagNr").Text = S_Artikelnummer_LagerKz Then
                                        BPLager.Fields("StdKz").Value = True
                                    Else
                                        BPLager.Fields("StdKz").Value = False
                                    End If
                                    BPLager.Post()
                                    BPLager.Next()
                                Loop
                            Else
                                Protokoll.WriteEntry("Das Lager: " & S_Artikelnummer_LagerKz & " kann bei diesem Artikel nicht gefunden werden - daher kann keine Lagerbestandsänderung übernommen werden.", 10)
                            End If
                        Else
                            Protokoll.WriteEntry("Das Feld LagNr ist nicht angegeben - daher kann keine Lagerbestandsänderung übernommen werden.", 10)
                        End If

                    Else
                        Protokoll.WriteEntry("Das Feld LAGMGE ist nicht angegeben - daher kann keine Lagerbestandsänderung übernommen werden.", 10)

                    End If

                Else
                    Protokoll.WriteEntry("Das Feld LAGKZ ist bei diesem Artikel False - daher wird kein Lagerbestand geändert", 10)
                    ' dieser Artikel hat keine Lagerbestandsführung - daher wird hier ein weiteres Lager nicht angelegt.
                End If
            Else
                Protokoll.WriteEntry("Das Feld: LAGKZ ist nicht true - daher wird kein Lagerbestand bei diesem Artikel geändert.", 10)
            End If

            ' Dann wäre der momentane Artikel teuer / billig zu hinterlegen und nur bei dem den Haken.

            If S_NurStdLieferantenDaten.Trim = "" Then S_NurStdLieferantenDaten = "AKTUELL"

            B_StdKz_hinterlegen = False
            Select Case S_NurStdLieferantenDaten
                ' UNVERÄNDERT keeps an existing standard supplier. Only when no supplier row of
                ' the article has the flag is it set on the current supplier.
                Case "UNVERÄNDERT"
                    ' keine Änderung durchzuführen
                    BPArtikellieferanten.Indices("ArtNrAdrNr").Select()
                    BPArtikellieferanten.SetKey()
                    BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                    ' KeyFieldCount = 1 searches on the article number alone, so the loop walks
                    ' over every supplier row of the article.
                    BPArtikellieferanten.KeyFieldCount = 1
                    BPArtikellieferanten.GotoKey()

                    ' Mehrere Artikellieferanten
                    ' -> Prüfen ob schon ein Stdkz existiert, wenn nicht beim
                    ' aktuellen Artikellieferanten setzen.
                    Do While BPArtikellieferanten.Eof = False And BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                        If BooleanNotDBnull(BPArtikellieferanten.Fields("StdKz").Value) Then
                            B_StdKz_hinterlegen = True
                            Exit Do
                        End If
                        BPArtikellieferanten.Next()
                    Loop

                    If B_StdKz_hinterlegen Then GoTo FESTSTELLEN

                    BPArtikellieferanten.Indices("ArtNrAdrNr").Select()
                    BPArtikellieferanten.SetKey()
                    BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                    BPArtikellieferanten_AdrNr.AsString = S_Adressnummer
                    If BPArtikellieferanten.GotoKey = False Then
                        ' dann ist irgendwas schief gegangen - denn der erwartete Artikellieferant könnte nicht gefunden werden.
                        Meldung = "Der gerade angelegte Artikellieferant kann nicht gefunden werden."
                        Protokoll.WriteErrorEntry(Meldung)
                        GoTo FESTSTELLEN
                    End If
                    BPArtikellieferanten_Edit()

                    BPArtikellieferanten.Fields("StdKz").Value = True
                    BPArtikellieferanten.Post()
                ' BILLIG clears every flag and then gives it to the supplier with the lowest
                ' positive EK0 price. Example: current supplier 10, others 8 and 0: the 0 row is
                ' ignored and the supplier at 8 gets the flag. On a tie the earlier holder stays,
                ' because the comparison is strict.
                Case "BILLIG" ' der billigste Artikellieferant soll Standard sein.
                    S_Lieferant_mit_billigstem_KonditionsPreis = S_Adressnummer

                    BPArtikellieferantenRemoveStdkz(S_Artikelnummer_Neu)

                    BPArtikellieferanten.Indices("ArtNrAdrNr").Select()
                    BPArtikellieferanten.SetKey()
                    BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                    BPArtikellieferanten.KeyFieldCount = 1
                    BPArtikellieferanten.GotoKey()

                    Do While BPArtikellieferanten.Eof = False And BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                        ' A row without a price is never the cheapest; a current supplier without
                        ' a price gives way to any row that has one.
                        Dim D_Zeilenpreis As Double = DoubleNOTDBNull(BPArtikellieferanten.Fields("EK0.Preis").Value, 0)
                        ' Both statements after Then belong to the single-line If, so supplier and
                        ' price change together.
                        If D_Zeilenpreis > 0 And (D_Bias_Preis <= 0 Or D_Zeilenpreis < D_Bias_Preis) Then S_Lieferant_mit_billigstem_KonditionsPreis = BPArtikellieferanten_AdrNr.Text : D_Bias_Preis = D_Zeilenpreis

                        BPArtikellieferanten.Next()
                    Loop

                    BPArtikellieferanten.Indices("ArtNrAdrNr").Select()
                    BPArtikellieferanten.SetKey()
                    BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                    ' The chosen supplier is found again by full key so that its row can be
                    ' edited.
                    BPArtikellieferanten_AdrNr.AsString = S_Lieferant_mit_billigstem_KonditionsPreis
                    If BPArtikellieferanten.GotoKey = False Then
                        ' dann ist irgendwas schief gegangen - denn der erwartete Artikellieferant könnte nicht gefunden werden.
                        Meldung = "Der günstigste Artikellieferant kann nicht gefunden werden."
                        Protokoll.WriteErrorEntry(Meldung)
                        GoTo FESTSTELLEN
                    End If
                    If S_Lieferant_mit_billigstem_KonditionsPreis <> S_Adressnummer Then
                        ' The logged price is the lowest price found, not the current supplier's
                        ' own price.
                        Meldung = "Der Lieferant:" & S_Lieferant_mit_billigstem_KonditionsPreis & " hat den günstigsten EK Preis im Gegensatz zum aktuellen Lieferant: " & D_Bias_Preis.ToString
                        Protokoll.WriteEntry(Meldung)
                    End If
                    BPArtikellieferanten_Edit()

                    BPArtikellieferanten.Fields("StdKz").Value = True
                    BPArtikellieferanten.Post()

                ' TEUER gives the flag to the supplier with a price strictly above the running
                ' maximum, which starts at the current supplier's price; if no row is dearer, the
                ' current supplier keeps it.
                Case "TEUER"
                    S_Lieferant_mit_billigstem_KonditionsPreis = S_Adressnummer
                    BPArtikellieferantenRemoveStdkz(S_Artikelnummer_Neu)

                    BPArtikellieferanten.Indices("ArtNrAdrNr").Select()
                    BPArtikellieferanten.SetKey()
                    BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                    BPArtikellieferanten.KeyFieldCount = 1
                    BPArtikellieferanten.GotoKey()
                    Do While BPArtikellieferanten.Eof = False And BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                        If DoubleNOTDBNull(BPArtikellieferanten.Fields("EK0.Preis").Value, 0) > D_Bias_Preis Then S_Lieferant_mit_billigstem_KonditionsPreis = BPArtikellieferanten_AdrNr.Text : D_Bias_Preis = DoubleNOTDBNull(BPArtikellieferanten.Fields("EK0.Preis").Value, 0)

                        BPArtikellieferanten.Next()
                    Loop

                    BPArtikellieferanten.Indices("ArtNrAdrNr").Select()
                    BPArtikellieferanten.SetKey()
                    BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                    BPArtikellieferanten_AdrNr.AsString = S_Lieferant_mit_billigstem_KonditionsPreis
                    If BPArtikellieferanten.GotoKey = False Then
                        ' dann ist irgendwas schief gegangen - denn der erwartete Artikellieferant könnte nicht gefunden werden.
                        Meldung = "Der günstigste Artikellieferant kann nicht gefunden werden."
                        Protokoll.WriteErrorEntry(Meldung)
                        GoTo FESTSTELLEN
                    End If
                    If S_Lieferant_mit_billigstem_KonditionsPreis <> S_Adressnummer Then
                        Meldung = "Der Lieferant:" & S_Lieferant_mit_billigstem_KonditionsPreis & " hat den teuersten EK Preis im Gegensatz zum aktuellen Lieferant: " & D_Bias_Preis.ToString
                        Protokoll.WriteEntry(Meldung)
                    End If
                    BPArtikellieferanten_Edit()

                    BPArtikellieferanten.Fields("StdKz").Value = True
                    BPArtikellieferanten.Post()
                ' Case Else: every flag of the article is cleared and only the supplier just
                ' imported is marked as standard.
                Case Else
                    ' der Parameter steht auf AKTUELL
                    ' daher immer alle Artikellieferanten auf Standardkennzeichen negativ setzen.
                    BPArtikellieferantenRemoveStdkz(S_Artikelnummer_Neu)

                    BPArtikellieferanten.Indices("ArtNrAdrNr").Select()
                    BPArtikellieferanten.SetKey()

                    BPArtikellieferanten_ArtNr.AsString = S_Artikelnummer_Neu
                    BPArtikellieferanten_AdrNr.AsString = S_Adressnummer ' hier der momentane Lieferant dran.
                    If BPArtikellieferanten.GotoKey = False Then
                        ' dann ist irgendwas schief gegangen - denn der erwartete Artikellieferant könnte nicht gefunden werden.
                        Meldung = "Der gerade angelegte Artikellieferant kann nicht gefunden werden."
                        Protokoll.WriteErrorEntry(Meldung)
                    Else
                        BPArtikellieferanten_Edit()

                        BPArtikellieferanten.Fields("StdKz").Value = True
                        BPArtikellieferanten.Post()
                        Protokoll.WriteEntry("Beim aktuell eingelesenen Lieferanten wurde der Haken 'Ist Standard' gesetzt.", 999)
                    End If


            End Select

' Reached after the standard flag is set, or directly when a supplier lookup for it failed; it
' logs whether the article was created or changed.
FESTSTELLEN:
            If B_Artikelnummer_neu = True Then
                Meldung = "          Artikel wurde neu angelegt."
            Else
                Meldung = "          Artikel wurde geändert."
            End If
            Protokoll.WriteEntry(Meldung)

' Every skipped or finished row lands here, so the counter counts all file rows, including
' rejected and unchanged ones.
WEITERSuchbegriff:

            I_Anzahl_Current = I_Anzahl_Current + 1

            B_Rückgabe.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            B_Rückgabe.Counter = I_Anzahl_Current ' die Anzahl der bereits bearbeiteten Artikel
            B_Rückgabe.Rekordanzahl = I_Anzahl_VonDatenSælzen
            B_Rückgabe.Meldung = "Artikeldaten werden synchronisiert."
            ' Progress is reported every 50 rows; for example, row 100 of 400 reports 25 percent.
            If I_Anzahl_Current Mod 50 = 0 Then
                worker.ReportProgress(I_Anzahl_Current * 100 / I_Anzahl_VonDatenSælzen, B_Rückgabe)
            End If
            ' In the demo licence the loop stops after 50 rows, but the jump to ENDE still lets
            ' the locking phase run.
            If SelvolioLizenz.IST_Demoversion And I_Anzahl_Current >= 50 Then
                Meldung = "In der DEMO Version funktionieren nur 50 Datensätze."
                Protokoll.WriteEntry(Meldung)
                GoTo ENDE
            End If
            'Garbage collection....
            If I_Anzahl_Current Mod 5000 = 0 Then
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If

            ' Cancellation is checked once per row; Exit Sub skips the locking phase and leaves
            ' the maintenance parameter unchanged.
            If worker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If

        Next

ENDE:

        ' Time elapsed since the stopwatch restart just before the row loop.
        Protokoll.WriteEntryProcedure("Gesamtzeit für den Durchlauf: " & StopUhr.ElapsedMilliseconds.ToString & " ms")

        I_Anzahl_Current = 0

        ' Without PreislisteMitSperren no article is locked and processing goes straight to
        ' cleanup.
        If PreislisteMitSperren = False Then
            Meldung = "Alle Lieferantendaten eingelesen: es soll nicht geprüft werden, ob vorhandene Artikel evtl. in der Quelltabelle nicht mehr vorhanden sind."
            Protokoll.WriteEntryProcedure(Meldung)
            GoTo Gesperrt_bei_alten_EK_Preis
        End If

        Meldung = "Alle Lieferantendaten eingelesen: es wird geprüft, welche Artikel evtl. nicht mehr vorhanden sind (" & S_Kurzbezeichnung_Liefa & ")"
        Protokoll.WriteEntryProcedure(Meldung)


        ' Restricts BPArtikel to numbers between "XY-" and "XY-" followed by many Z's for short
        ' code "XY", so "XY-100" is checked while "XZ-1" is not. Exceptions while setting the
        ' range are ignored.
        If BPArtikel.IsRanged Then BPArtikel.CancelRange()
        Try
            BPArtikel.First() ' immer auf den ersten Datensatz.
            BPArtikel.Indices("Nr").Select()
            BPArtikel.SetKey()
            BPArtikel.SetRangeStart()
            BPARTIKEL_ARTNR.AsString = S_Kurzbezeichnung_Liefa & "-"
            BPArtikel.SetRangeEnd()
            BPARTIKEL_ARTNR.AsString = S_Kurzbezeichnung_Liefa & "-ZZZZZZZZZZZZZZZZZZZZZZZZZZ"
            BPArtikel.ApplyRange()
        Catch ex As Exception

        End Try
        ' Keeps only the quantity fields that the article table actually offers; Fields throws for
        ' an unknown name, and that name is then left out of the stock check.
        Dim HS_Felder_Hashset = New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each S_suchbegriff As String In {
            "LagMge",
            "ResMge",
            "KBstMge",
            "VerfMge",
            "LBstMge",
            "WKbMge",
            "BstEgMge"
        }
            Try
                Dim testGet = BPArtikel.Fields(S_suchbegriff).Value
                HS_Felder_Hashset.Add(S_suchbegriff)
            Catch ex As Exception
                'es ist dem Feldnamen kein Programmkonstanten hinterlegt.
            End Try
        Next

        ' Number of articles in the range; it is the divisor for the progress percentage of this
        ' phase.
        I_TOP = BPArtikel.RecordCount

        B_Rückgabe.Art = BGWProgressArt.MELDUNG
        If I_TOP = 0 Then
            Meldung = "0 Datensätze im " & BPProgrammversion & " vom Masterlieferant gefunden."
            Protokoll.WriteEntryProcedure(Meldung)
            B_Rückgabe.Meldung = Meldung
            worker.ReportProgress(0, B_Rückgabe)
            GoTo Gesperrt_bei_alten_EK_Preis
        End If
        Meldung = I_TOP & " Datensätze werden zwischengespeichert."
        Protokoll.WriteEntryProcedure(Meldung)
        B_Rückgabe.Meldung = Meldung
        worker.ReportProgress(0, B_Rückgabe)
        I_Anzahl_Current = 0

        ' Walks every article of the supplier's range and locks those that this run neither
        ' created, changed nor found unchanged.
        Do While BPArtikel.Eof = False
            S_Artikelnummer_Neu = StringNOTDBNull(BPARTIKEL_ARTNR.Text, "")
            Meldung = "Datensatz Nummer: " & I_Anzahl_Current.ToString & " wird geprüft - Artikelnummer: " & S_Artikelnummer_Neu & " "

            ' Articles created, changed or found unchanged in this run are skipped; rows whose
            ' formula failed are in the unchanged list and are skipped too.
            If Statistik_NeueArtikel.Contains(S_Artikelnummer_Neu) Then
                Meldung = Meldung & "wurde als neuer Artikel angelegt."
                Protokoll.WriteEntry(Meldung)
                GoTo END_Sperren
            End If
            If Statistik_GeänderteArtikel.Contains(S_Artikelnummer_Neu) Then
                Meldung = Meldung & "wurde gerade erst geändert."
                Protokoll.WriteEntry(Meldung)
                GoTo END_Sperren

            End If
            If Statistik_unveränderteArtikel.Contains(S_Artikelnummer_Neu) Then
                Meldung = Meldung & "ist unverändert."
                Protokoll.WriteEntry(Meldung)
                GoTo END_Sperren
            End If

            ' Rejected articles get their own text, but they are not skipped and go on to the
            ' locking checks.
            If Statistik_NichtUebernehmen.Contains(S_Artikelnummer_Neu) Then Meldung = Meldung & "soll nicht übernommen werden."

            ' A message not yet ending in a full stop means the article matched no list, meaning
            ' it is missing from the price file.
            If Meldung.EndsWith(".") = False Then Meldung = Meldung & "ist in der Quelltabelle nicht mehr enthalten."
            Protokoll.WriteEntry(Meldung)

            ' Quantities are checked in a fixed order and the checks stop at the first non-zero
            ' sum. Example: LagMge 0 and ResMge 3 give 3, so the article stays unlocked. A
            ' negative quantity also counts as non-zero.
            If B_ArtikelSperrenNotMitBestand Then
                D_Lagermenge = 0
                Dim D_Gesamtmenge As Double = 0

                If HS_Felder_Hashset.Contains("LagMge") Then
                    D_Lagermenge = DoubleNOTDBNull(BPArtikel.Fields("LagMge").Value, 0)
                    Protokoll.WriteEntry("Lagermenge: " & CStr(D_Lagermenge), 10)
                    D_Gesamtmenge = D_Gesamtmenge + D_Lagermenge
                End If

                If D_Gesamtmenge = 0 Then
                    If HS_Felder_Hashset.Contains("ResMge") Then
                        D_Lagermenge = DoubleNOTDBNull(BPArtikel.Fields("ResMge").Value, 0)
                        Protokoll.WriteEntry("ResMge: " & CStr(D_Lagermenge), 10)
                    End If
                    D_Gesamtmenge = D_Gesamtmenge + D_Lagermenge
                    If D_Gesamtmenge = 0 Then
                        If HS_Felder_Hashset.Contains("KBstMge") Then
                            D_Lagermenge = DoubleNOTDBNull(BPArtikel.Fields("KBstMge").Value, 0)
                            Protokoll.WriteEntry("KBstMge: " & CStr(D_Lagermenge), 10)
                        End If
                        D_Gesamtmenge = D_Gesamtmenge + D_Lagermenge
                        If D_Gesamtmenge = 0 Then
                            If HS_Felder_Hashset.Contains("VerfMge") Then
                                D_Lagermenge = DoubleNOTDBNull(BPArtikel.Fields("VerfMge").Value, 0)
                                Protokoll.WriteEntry("VerfMge: " & CStr(D_Lagermenge), 10)
                            End If
                            D_Gesamtmenge = D_Gesamtmenge + D_Lagermenge
                            If D_Gesamtmenge = 0 Then
                                If HS_Felder_Hashset.Contains("LBstMge") Then
                                    D_Lagermenge = DoubleNOTDBNull(BPArtikel.Fields("LBstMge").Value, 0)
                                    Protokoll.WriteEntry("LBstMge: " & CStr(D_Lagermenge), 10)
                                End If
                                D_Gesamtmenge = D_Gesamtmenge + D_Lagermenge
                                If D_Gesamtmenge = 0 Then
                                    If HS_Felder_Hashset.Contains("WKbMge") Then
                                        D_Lagermenge = DoubleNOTDBNull(BPArtikel.Fields("WKbMge").Value, 0)
                                        Protokoll.WriteEntry("WKbMge: " & CStr(D_Lagermenge), 10)
                                    End If
                                    D_Gesamtmenge = D_Gesamtmenge + D_Lagermenge
                                    If D_Gesamtmenge = 0 Then
                                        If HS_Felder_Hashset.Contains("BstEgMge") Then
                                            D_Lagermenge = DoubleNOTDBNull(BPArtikel.Fields("BstEgMge").Value, 0)
                                            Protokoll.WriteEntry("BstEgMge: " & CStr(D_Lagermenge), 10)
                                        End If
                                        D_Gesamtmenge = D_Gesamtmenge + D_Lagermenge
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                If D_Gesamtmenge <> 0 Then
                    Meldung = "Der Artikel hat Lagerbewegung / reservierte Mengen o.ä. - er wird nicht gesperrt."
                    Protokoll.WriteEntry(Meldung)
                    GoTo END_Sperren
                End If
            End If

            ' A main article is left unlocked only when variants are enabled
            ' (BPAnzahl_freigeschalteter_Artikelvarianten > 0) and its variant flag is True; an
            ' exception here is ignored and the article is locked.
            If B_ArtikelSperrenNotHauptartikel Then
                Try
                    If BPAnzahl_freigeschalteter_Artikelvarianten > 0 AndAlso BooleanNotDBnull(BPARTIKEL_VARIANTENKZ.Value, False) Then

                        ' es handelt sich um einen Hauptartikel mit Varianten - der soll nicht gesperrt werden.
                        Meldung = "Es handelt sich um einen Hauptartikel mit Varianten - der wird nicht gesperrt."
                        Protokoll.WriteEntryProcedure(Meldung)
                        GoTo END_Sperren
                    End If
                Catch ex As Exception

                End Try

            End If
            Protokoll.WriteEntryProcedure("Sperrvermerk wird gesetzt bei Artikel: " & S_Artikelnummer_Neu)
            ' The lock sets today's date and time, a fixed text, group 1 and the lock flag; a
            ' failed edit or post is logged and the article is not added to
            ' Statistik_GesperrteArtikel.
            Try
                BPArtikel.Edit()
                BPArtikel.Fields("GSPDAT").Value = Now()
                BPArtikel.Fields("GSPINFO").Text = "SELLATIX: Artikel nicht mehr lieferbar!"
                BPArtikel.Fields("GSPGRP").Value = 1
                BPArtikel.Fields("GSPKZ").Value = True

                BPArtikel.Post()
                Statistik_GesperrteArtikel.Add(S_Artikelnummer_Neu)
            Catch ex As Exception
                Protokoll.WriteErrorEntry("Fehler beim EDIT um den Sperrvermerk zu setzen: " & ex.Message)
            End Try
            Meldung = "Artikel: " & S_Artikelnummer_Neu & " nicht mehr in der Quelltabelle vorhanden - er wurde gesperrt."
            Protokoll.WriteEntry(Meldung)
' Every checked article reaches this point, whether locked or skipped, so the counter runs up to
' I_TOP.
END_Sperren:
            I_Anzahl_Current = I_Anzahl_Current + 1

            B_Rückgabe.Art = BGWProgressArt.FORTSCHRITTSANZEIGE
            B_Rückgabe.Counter = I_Anzahl_Current ' die Anzahl der bereits bearbeiteten Artikel
            B_Rückgabe.Rekordanzahl = I_TOP

            B_Rückgabe.Meldung = "zu sperrende Datensätze werden gesucht."
            If I_Anzahl_Current Mod 50 = 0 Then
                ' Reported every 50 articles against I_TOP, which the zero check above keeps
                ' non-zero here.
                worker.ReportProgress(I_Anzahl_Current * 100 / I_TOP, B_Rückgabe)
            End If


            ' Cancelling here leaves the range set on BPArtikel and the maintenance parameter
            ' unchanged.
            If worker.CancellationPending Then
                e.Cancel = True
                Exit Sub
            End If
            BPArtikel.Next()
        Loop

' Both labels lead to the common cleanup that ends normal runs and the early address errors.
Gesperrt_bei_alten_EK_Preis:

ENDE_Destroy:
        Protokoll.WriteEntryProcedure("Alle Preisdaten wurden eingelesen.")

        ' Aufräumen: Evt. gesetzte Ranges bzw. Indices wieder entfernen.

        If BPArtikel.IsRanged Then BPArtikel.CancelRange()
        ' Clears the maintenance parameter so that the next run compares fields again.
        FBSetProgrammParameter("WartungAlleArtikelEinlesen", FBProgramParameterType.BOOLEAN, False, "LIEFPARAMETER", FB_CON_LieferantTabelle)

        ' Result 100 marks the normal end; Exit Sub keeps this path from falling into the
        ' severe-error block.
        e.Result = 100
        Exit Sub
' Reached only from the supplier post "violation" case; result 50 is set without cancelling the
' range or resetting the maintenance parameter.
SCHWERERFEHLER:
        Protokoll.WriteErrorEntry("Gravierender Fehler!")
        e.Result = 50
    End Sub

    ''' <summary>
    ''' Puts the current article record into edit mode. A failure is logged.
    ''' </summary>
    Private Sub BPArtikel_Edit()
        ' The exception is swallowed, so callers go on to assign fields and call Post on the
        ' record as it is.
        Try
            BPArtikel.Edit()
        Catch ex As Exception
            Protokoll.WriteErrorEntry("BPArtikel_Edit: " & StringNOTDBNull(BPARTIKEL_ARTNR.Text, "") & " - " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the current supplier record of BPArtikellieferanten into edit mode. A failure is logged.
    ''' </summary>
    Private Sub BPArtikellieferanten_Edit()
        ' Used on the supplier row that the caller just positioned by key; the log names the
        ' article and address of the current record.
        Try
            BPArtikellieferanten.Edit()
        Catch ex As Exception
            Protokoll.WriteErrorEntry("BPArtikellieferanten_Edit: " & StringNOTDBNull(BPArtikellieferanten_ArtNr.Text, "") & "/" & StringNOTDBNull(BPArtikellieferanten_AdrNr.Text, "") & " - " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the current supplier record of BPArtikellieferanten2 into edit mode. A failure is logged.
    ''' </summary>
    Private Sub BPArtikellieferanten2_Edit()
        ' Used for the write path of an existing supplier row found by GotoKey on
        ' BPArtikellieferanten2.
        Try
            BPArtikellieferanten2.Edit()
        Catch ex As Exception
            Protokoll.WriteErrorEntry("BPArtikellieferanten2_Edit: " & StringNOTDBNull(BPArtikellieferanten2_ArtNr.Text, "") & "/" & StringNOTDBNull(BPArtikellieferanten2_AdrNr.Text, "") & " - " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears StdKz on every supplier row of the article (BPArtikellieferanten, index ArtNrAdrNr),
    ''' so the caller can then set it on exactly one supplier. The cursor is left after the
    ''' article's rows; the caller selects and positions again.
    ''' </summary>
    Private Sub BPArtikellieferantenRemoveStdkz(ByVal Artikelnummer As String)
        ' Only rows whose flag is set are edited and posted. One Try surrounds the whole loop, so
        ' the first failure stops the clearing of the remaining rows.
        Try
            BPArtikellieferanten.Indices("ArtNrAdrNr").Select()
            BPArtikellieferanten.SetKey()
            BPArtikellieferanten_ArtNr.AsString = Artikelnummer
            ' With only ARTNR as key, GotoKey lands on the article's first supplier row, and the
            ' loop ends at the first row of another article or at the end of the table.
            BPArtikellieferanten.KeyFieldCount = 1
            BPArtikellieferanten.GotoKey()
            Do While BPArtikellieferanten.Eof = False AndAlso BPArtikellieferanten_ArtNr.AsString = Artikelnummer
                If BooleanNotDBnull(BPArtikellieferanten.Fields("StdKz").Value) Then
                    BPArtikellieferanten_Edit()
                    BPArtikellieferanten.Fields("StdKz").Value = False
                    BPArtikellieferanten.Post()
                End If
                BPArtikellieferanten.Next()
            Loop
        Catch ex As Exception
            Protokoll.WriteErrorEntry("BPArtikellieferantenRemoveStdkz: " & Artikelnummer & " - " & ex.Message)
        End Try
    End Sub

End Class
