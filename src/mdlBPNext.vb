Imports BpNT
Imports System.Text.RegularExpressions

Module mdlBPNext

    ''' <summary>
    ''' The ERP application object. It is Nothing until BPInitialisieren has signed in, and again
    ''' after BPAPP_ComObject_loeschen.
    ''' </summary>
    Public BPapp As BpNT.AutoApplication = Nothing

    Public Structure BPKundendatenStruct
        Public Firmenname As String
        Public Kundennummer As String
        Public Postleitzahl As String
        Public Version As String
    End Structure

    ''' <summary>
    ''' Filled by BPGetKundendaten. Version stays Nothing until then, and the licence check reads
    ''' the data only while Version is "".
    ''' </summary>
    Public BPKundendaten As BPKundendatenStruct

    ''' <summary>
    ''' Name of the ERP used in messages, "büro+ NEXT 25.1.7120" after the sign-in.
    ''' </summary>
    Public BPProgrammversion As String = "büro+"
    Public BPProgrammversionHauptnummer As Integer = 0
    Public BPProgrammversionBuildNummer As Integer = 0

    ''' <summary>
    ''' Markers of the table initialisers: the table name in upper case once the dataset exists,
    ''' and name &amp; "_INIT" once its field globals are bound.
    ''' </summary>
    Public BPTabelleInitialisiert As New List(Of String)
    Public BPTabelleInitialisiert_Lower As New List(Of String)

    ''' <summary>
    ''' Read from the ERP's article table at sign-in: image fields Bild, Bild2 … BildN; price
    ''' levels VK1 … VKN beside VK0; variants (1 when the article table has VariantenKz).
    ''' </summary>
    Public BPAnzahl_freigeschalteter_Artikelbilder As Integer = 0
    Public BPAnzahl_freigeschalteter_Artikelvarianten As Integer = 0
    Public BPAnzahl_freigeschalteter_Preise As Integer = 0

    Public Enum BPTabellenname_Auswahl
        ARTIKEL
    End Enum

    ''' <summary>
    ''' Rounding groups of the Mandant: name (dots and blanks removed) → number.
    ''' </summary>
    Public BPMandant_RDG_Hash As New Hashtable

    Public BPXMLDataset As New DataSet("BPXMLDATASET")

    Public BPSpecialObjectDokument As BpNT.IAutoDokument
    Public BPArtikelImage As BpNT.AutoImage

    ''' <summary>
    ''' Creates the ERP application object and signs in. A failed sign-in shows its message and
    ''' returns False, and BPapp is Nothing then.
    ''' </summary>
    Public Function BPInitialisieren(ByVal Anmeldename As String, ByVal Kennwort As String, ByVal Mandant As String, ByVal Firmenname As String, ByVal Produkt As String) As Boolean

        Try
            BPapp = New BpNT.AutoApplication
            BPapp.Init(Firmenname, Mandant, Anmeldename, Kennwort)
        Catch ex As Exception
            BPapp = Nothing
            Meldung = "Die Anmeldung am büro+ ist fehlgeschlagen (Firma: " & Firmenname & ", Mandant: " & Mandant & ", Benutzer: " & Anmeldename & ")." & vbCrLf
            Meldung += ex.Message
            Protokoll.WriteErrorEntry("BPInitialisieren: " & Meldung)
            MessageBox.Show(Meldung, "Anmeldung büro+", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

        ' A new session opens its tables anew.
        BPTabelleInitialisiert.Clear()

        Dim Version As String = StringNOTDBNull(BPapp.Programmversion, "")
        Dim Teile() As String = Version.Split("."c)
        BPProgrammversion = "büro+ " & Produkt & " " & Version
        BPProgrammversionHauptnummer = CInt(Val(Teile(0)))
        BPProgrammversionBuildNummer = CInt(Val(Teile(Teile.Length - 1)))

        Try
            Dim Artikel As AutoDataSet = BPapp.DataSetInfos("Artikel").CreateDataSet()
            BPAnzahl_freigeschalteter_Artikelbilder = 0
            If BPFeldVorhanden(Artikel, "Bild") Then
                BPAnzahl_freigeschalteter_Artikelbilder = 1
                While BPFeldVorhanden(Artikel, "Bild" & (BPAnzahl_freigeschalteter_Artikelbilder + 1).ToString)
                    BPAnzahl_freigeschalteter_Artikelbilder += 1
                End While
            End If
            BPAnzahl_freigeschalteter_Preise = 0
            While BPFeldVorhanden(Artikel, "Vk" & (BPAnzahl_freigeschalteter_Preise + 1).ToString & ".Preis")
                BPAnzahl_freigeschalteter_Preise += 1
            End While
            BPAnzahl_freigeschalteter_Artikelvarianten = If(BPFeldVorhanden(Artikel, "VariantenKz"), 1, 0)
        Catch ex As Exception
            Protokoll.WriteErrorEntry("BPInitialisieren: Die freigeschalteten Bilder/Preise/Varianten können nicht gelesen werden: " & ex.Message)
        End Try

        Protokoll.WriteEntry("Anmeldung am " & BPProgrammversion & " - Mandant: " & Mandant & " - Benutzer: " & Anmeldename & " - Bilder: " & BPAnzahl_freigeschalteter_Artikelbilder.ToString & ", Preise: " & BPAnzahl_freigeschalteter_Preise.ToString & ", Varianten: " & BPAnzahl_freigeschalteter_Artikelvarianten.ToString, 999)
        Return True

    End Function

    Private Function BPFeldVorhanden(ByVal Tabelle As AutoDataSet, ByVal Feldname As String) As Boolean
        ' Fields() throws for a name the table does not have.
        Try
            Return Tabelle.Fields(Feldname) IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Releases the ERP application object. The table markers are cleared, so a later sign-in
    ''' opens the tables anew.
    ''' </summary>
    Public Sub BPAPP_ComObject_loeschen(ByVal Aufraeumen As Boolean)

        Try
            If BPapp IsNot Nothing AndAlso Runtime.InteropServices.Marshal.IsComObject(BPapp) Then
                Runtime.InteropServices.Marshal.ReleaseComObject(BPapp)
            End If
        Catch ex As Exception
            Protokoll.WriteErrorEntry("BPAPP_ComObject_loeschen: " & ex.Message)
        End Try
        BPapp = Nothing
        BPTabelleInitialisiert.Clear()
        If Aufraeumen Then
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End If

    End Sub

    ''' <summary>
    ''' True when the ERP's installation folder is registered (HKLM\SOFTWARE\BpNT,
    ''' Installationsverzeichnis) and exists.
    ''' </summary>
    Public Function BPCheckIfClientisInstalled() As Boolean

        Dim Ordner As String = StringNOTDBNull(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BpNT", "Installationsverzeichnis", ""), "")
        If Ordner = "" OrElse Not IO.Directory.Exists(Ordner) Then
            Protokoll.WriteErrorEntry("BPCheckIfClientisInstalled: Kein büro+ Installationsverzeichnis gefunden: '" & Ordner & "'")
            Return False
        End If
        Return True

    End Function

    ''' <summary>
    ''' "Scriptversion|Version" from HKLM\SOFTWARE\BpNT. Missing values give "|", never "": the
    ''' caller cuts at the "|", and its version check then rejects the empty version as too old.
    ''' </summary>
    Public Function BPVersion_Registry() As String

        Dim Scriptversion As String = StringNOTDBNull(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BpNT", "Scriptversion", ""), "")
        Dim Version As String = StringNOTDBNull(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\BpNT", "Version", ""), "")
        If Version = "" Then Protokoll.WriteErrorEntry("BPVersion_Registry: Keine büro+ Version in der Registry gefunden.")
        Return Scriptversion & "|" & Version

    End Function

    ''' <summary>
    ''' Reads the customer data from a fresh application object (no sign-in needed) into
    ''' BPKundendaten. On failure the message is shown and False returned.
    ''' </summary>
    Public Function BPGetKundendaten() As Boolean

        Try
            Dim App As New BpNT.AutoApplication
            BPKundendaten.Firmenname = StringNOTDBNull(App.Firmenname, "")
            BPKundendaten.Postleitzahl = StringNOTDBNull(App.Postleitzahl, "")
            BPKundendaten.Kundennummer = StringNOTDBNull(App.Kundennummer, "")
            BPKundendaten.Version = StringNOTDBNull(App.Version, "")
        Catch ex As Exception
            Meldung = "Die Kundendaten können nicht aus dem büro+ gelesen werden." & vbCrLf & ex.Message
            Protokoll.WriteErrorEntry("BPGetKundendaten: " & Meldung)
            MessageBox.Show(Meldung, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' True when the ERP table has an index named like the field (e.g. SEL1, HStArtNr).
    ''' </summary>
    Public Function BPIstIndexFreigeschaltet(ByVal Tabelle As BPTabellenname_Auswahl, ByVal Feldname As String) As Boolean

        Try
            Select Case Tabelle
                Case BPTabellenname_Auswahl.ARTIKEL
                    Return BPArtikel.Indices(Feldname) IsNot Nothing
            End Select
        Catch ex As Exception
        End Try
        Return False

    End Function

    ''' <summary>
    ''' Reads the rounding groups of the Mandant into BPMandant_RDG_Hash.
    ''' </summary>
    Public Sub BPMandant_Rundungsgruppe_einlesen()

        Dim textval As String
        BPMandant_RDG_Hash.Clear()
        Try
            BPMandant_RDG.First()
            While Not BPMandant_RDG.Eof
                textval = Trim(StringNOTDBNull(BPMandant_RDG.Fields("Bez").Text, ""))
                textval = textval.Replace(".", "").Replace(" ", "")
                If Not BPMandant_RDG_Hash.ContainsKey(textval) Then
                    BPMandant_RDG_Hash.Add(textval, StringNOTDBNull(BPMandant_RDG.Fields("Nr").Text, ""))
                End If
                BPMandant_RDG.Next()
            End While
        Catch ex As Exception
            Protokoll.WriteErrorEntry("Fehler beim Versuch die Rundungsgruppen im büro+ zu lesen: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' An article number as the ERP keeps it: without surrounding blanks, tabs or line breaks.
    ''' </summary>
    Public Function BPArtikelnummerAnpassen(ByVal Artikelnummer As String) As String
        Return StringNOTDBNull(Artikelnummer, "").Replace(vbTab, "").Replace(vbCr, "").Replace(vbLf, "").Trim
    End Function

    ''' <summary>
    ''' A search term as the ERP keeps it: upper case, trimmed and cut to the length of the field
    ''' Artikel.SuchBeg.
    ''' </summary>
    Public Function BPArtikelSuchbegAnpassen(ByVal Suchbegriff As String) As String

        Suchbegriff = StringNOTDBNull(Suchbegriff, "").Trim.ToUpper
        Try
            Dim Laenge As Integer = BPArtikel.Fields("SuchBeg").FieldInfo.Size
            If Laenge > 0 Then Suchbegriff = Strings.Left(Suchbegriff, Laenge)
        Catch ex As Exception
        End Try
        Return Suchbegriff

    End Function

    ''' <summary>
    ''' The field list for AcquireFieldList: the keys of Daten separated by ";", in the order in
    ''' which Values.CopyTo gives the values.
    ''' </summary>
    Public Function BPGetAcquireStringFromHashtable(ByVal Tabelle As String, ByVal Daten As Dictionary(Of String, Object)) As String
        Return String.Join(";", Daten.Keys)
    End Function

    ''' <summary>
    ''' Reads an ERP table into BPXMLDataset.Tables(TABELLE). Zeile:
    ''' "Tabelle|Index|[von|bis]|[IndexRange]|[Feld1,Feld2,…]"; the first field is the key field of
    ''' the index, and the columns are the fields in upper case. True on success, else False
    ''' (message logged). XMLDatei is not used (the caller passes "").
    ''' </summary>
    Public Function BPXML2Dataset(ByVal Zeile As String, ByVal XMLDatei As String) As Object

        Dim Teile() As String = Zeile.Split("|"c)
        Dim Klammern As MatchCollection = Regex.Matches(Zeile, "\[([^\]]*)\]")
        Dim Tabelle As New DataTable(Teile(0).ToUpper)

        BPXMLDataset = New DataSet("BPXMLDATASET")
        BPXMLDataset.Tables.Add(Tabelle)
        Try
            Dim Bereich() As String = Klammern(0).Groups(1).Value.Split("|"c)
            Dim Felder() As String = Klammern(2).Groups(1).Value.Split(","c)
            For Each Feld As String In Felder
                Tabelle.Columns.Add(Feld.Trim.ToUpper, GetType(Object))
            Next

            Dim DS As AutoDataSet = BPapp.DataSetInfos(Teile(0)).CreateDataSet()
            DS.Indices(Teile(1)).Select()
            DS.SetRangeStart()
            DS.Fields(Felder(0).Trim).AsString = Bereich(0)
            DS.SetRangeEnd()
            DS.Fields(Felder(0).Trim).AsString = Bereich(1)
            DS.ApplyRange()
            DS.First()
            While Not DS.Eof
                Dim Zeilenwerte As DataRow = Tabelle.NewRow
                For i As Integer = 0 To Felder.Length - 1
                    Zeilenwerte(i) = If(DS.Fields(Felder(i).Trim).Value, DBNull.Value)
                Next
                Tabelle.Rows.Add(Zeilenwerte)
                DS.Next()
            End While
        Catch ex As Exception
            Meldung = "Fehler beim Lesen aus dem " & BPProgrammversion & ": " & Zeile & vbCrLf & ex.Message
            Protokoll.WriteErrorEntry("BPXML2Dataset: " & Meldung)
            Return False
        End Try
        Return True

    End Function

End Module
