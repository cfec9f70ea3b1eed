' Stand-in for büro+ (namespace BpNT, the COM API of the ERP): a small working replacement written
' from the callers in src/. The tables live in memory as long as the process runs. Their fields,
' indices and starting rows, the mandant, the users and the customer data come from
' BpNT-Daten.txt beside this assembly.
Imports System.Globalization
Imports System.IO

Namespace BpNT

    Public Enum EditTyp
        EditImage = 4
    End Enum

    ' An empty picture field gives the type -1.
    Public Enum ImageType
        IMG_LINKED = 0
    End Enum

    Public Enum SpecialObjects
        Document = 1
    End Enum

    Public Enum DokumentImportArt
        LinkToZDrive = 1
    End Enum

    <Runtime.InteropServices.ProgId("BpNT.Application")>
    Public Class AutoApplication

        ' Signs in. Unknown mandant, user or password throws.
        Public Sub Init(Firma As String, Mandant As String, Benutzer As String, Kennwort As String)
            Daten.Laden()
            If Not String.Equals(Daten.Werte("Mandant"), Mandant, StringComparison.OrdinalIgnoreCase) Then
                Throw New Exception("Der Mandant '" & Mandant & "' ist nicht vorhanden.")
            End If
            If Not Daten.Benutzer.ContainsKey(Benutzer) OrElse Daten.Benutzer(Benutzer) <> Kennwort Then
                Throw New Exception("Anmeldung fehlgeschlagen: Benutzername oder Kennwort ist falsch.")
            End If
            Daten.Angemeldet = Benutzer
        End Sub

        Public ReadOnly Property Firmenname As String
            Get
                Return Daten.Wert("Firmenname")
            End Get
        End Property

        Public ReadOnly Property Postleitzahl As String
            Get
                Return Daten.Wert("Postleitzahl")
            End Get
        End Property

        Public ReadOnly Property Kundennummer As String
            Get
                Return Daten.Wert("Kundennummer")
            End Get
        End Property

        Public ReadOnly Property Version As String
            Get
                Return Daten.Wert("Version")
            End Get
        End Property

        Public ReadOnly Property Programmversion As String
            Get
                Return Daten.Wert("Programmversion")
            End Get
        End Property

        Public ReadOnly Property DataSetInfos As DataSetInfos
            Get
                If Daten.Angemeldet = "" Then Throw New Exception("Nicht am büro+ angemeldet.")
                Return New DataSetInfos
            End Get
        End Property

        Public Function GetSpecialObject(o As SpecialObjects) As Object
            Return New AutoDokument(DataSetInfos("Dokumente").CreateDataSet())
        End Function

    End Class

    Public Class DataSetInfos
        Default Public ReadOnly Property Item(key As Object) As DataSetInfo
            Get
                If Not Daten.Tabellen.ContainsKey(CStr(key)) Then Throw New Exception("Die Tabelle '" & CStr(key) & "' gibt es nicht.")
                Return New DataSetInfo(Daten.Tabellen(CStr(key)))
            End Get
        End Property
    End Class

    Public Class DataSetInfo
        Private ReadOnly tab As Tabelle

        Friend Sub New(t As Tabelle)
            tab = t
        End Sub

        Public Function CreateDataSet() As AutoDataSet
            Return New AutoDataSet(tab)
        End Function
    End Class

    Public Class FieldInfo
        Public ReadOnly Property FieldType As Object
        Public ReadOnly Property Size As Integer

        Friend Sub New(typ As String, groesse As Integer)
            FieldType = typ
            Size = groesse
        End Sub
    End Class

    Public Interface IAutoField
        Property Value As Object
        Property AsString As String
        Property Text As String
        Property AsInteger As Integer
        ReadOnly Property Name As String
        ReadOnly Property Info As String
        ReadOnly Property FieldInfo As FieldInfo
        Function GetEditObject(t As EditTyp) As Object
    End Interface

    Public Interface IAutoField5
        Inherits IAutoField
    End Interface

    ' A field of a dataset: reads and writes whatever buffer the dataset's state selects.
    Public Class AutoField
        Implements IAutoField5
        Private ReadOnly ds As AutoDataSet
        Private ReadOnly nr As Integer

        Friend Sub New(d As AutoDataSet, n As Integer)
            ds = d
            nr = n
        End Sub

        Private ReadOnly Property Def As FeldDef
            Get
                Return ds.Tab.Felder(nr)
            End Get
        End Property

        Public Property Value As Object Implements IAutoField.Value
            Get
                Dim w = ds.Lesen(nr)
                Return If(w, DBNull.Value)
            End Get
            Set(v As Object)
                ds.Schreiben(nr, v)
            End Set
        End Property

        Public Property Text As String Implements IAutoField.Text
            Get
                Dim w = ds.Lesen(nr)
                If w Is Nothing Then Return ""
                If Def.Typ.ToUpper = "DATE" Then Return CDate(w).ToShortDateString
                Return CStr(w)
            End Get
            Set(v As String)
                ds.Schreiben(nr, v)
            End Set
        End Property

        Public Property AsString As String Implements IAutoField.AsString
            Get
                Return Text
            End Get
            Set(v As String)
                ds.Schreiben(nr, v)
            End Set
        End Property

        Public Property AsInteger As Integer Implements IAutoField.AsInteger
            Get
                Return CInt(If(ds.Lesen(nr), 0))
            End Get
            Set(v As Integer)
                ds.Schreiben(nr, v)
            End Set
        End Property

        Public ReadOnly Property Name As String Implements IAutoField.Name
            Get
                Return Def.Name
            End Get
        End Property

        Public ReadOnly Property Info As String Implements IAutoField.Info
            Get
                Return Def.Info
            End Get
        End Property

        Public ReadOnly Property FieldInfo As FieldInfo Implements IAutoField.FieldInfo
            Get
                Return New FieldInfo(Def.Typ, Def.Groesse)
            End Get
        End Property

        ' Picture fields give their image object, other fields Nothing.
        Public Function GetEditObject(t As EditTyp) As Object Implements IAutoField.GetEditObject
            If t <> EditTyp.EditImage OrElse Def.Typ.ToUpper <> "BILD" Then Return Nothing
            Return New AutoImage(ds, nr)
        End Function
    End Class

    Public Interface IAutoImage
        ReadOnly Property ImageType As ImageType
        Property LinkFileName As String
        Sub Save()
    End Interface

    ' A picture field keeps the linked file name; Save writes LinkFileName into the record being edited.
    Public Class AutoImage
        Implements IAutoImage
        Private ReadOnly ds As AutoDataSet
        Private ReadOnly nr As Integer
        Private neu As String

        Friend Sub New(d As AutoDataSet, n As Integer)
            ds = d
            nr = n
        End Sub

        Public ReadOnly Property ImageType As ImageType Implements IAutoImage.ImageType
            Get
                If CStr(If(ds.Lesen(nr), "")) = "" Then Return CType(-1, BpNT.ImageType)
                Return BpNT.ImageType.IMG_LINKED
            End Get
        End Property

        Public Property LinkFileName As String Implements IAutoImage.LinkFileName
            Get
                Return CStr(If(ds.Lesen(nr), ""))
            End Get
            Set(v As String)
                neu = v
            End Set
        End Property

        Public Sub Save() Implements IAutoImage.Save
            ds.Schreiben(nr, neu)
        End Sub
    End Class

    Public Interface IAutoDokument
        ReadOnly Property DataSet As AutoDataSet
        Sub InitDB(ds As AutoDataSet)
        Sub SetDokData(a As Object, b As String)
        Sub Append()
        Sub Post()
    End Interface

    ' The document object writes one record of the table Dokumente; SetDokData stores the linked file name.
    Friend Class AutoDokument
        Implements IAutoDokument
        Private ReadOnly ds As AutoDataSet

        Friend Sub New(d As AutoDataSet)
            ds = d
        End Sub

        Public ReadOnly Property DataSet As AutoDataSet Implements IAutoDokument.DataSet
            Get
                Return ds
            End Get
        End Property

        Public Sub InitDB(x As AutoDataSet) Implements IAutoDokument.InitDB
        End Sub

        Public Sub SetDokData(a As Object, b As String) Implements IAutoDokument.SetDokData
            ds.Fields("DateiName").Value = b
        End Sub

        Public Sub Append() Implements IAutoDokument.Append
            ds.Append()
        End Sub

        Public Sub Post() Implements IAutoDokument.Post
            ds.Post()
        End Sub
    End Class

    Public Class Fields
        Implements IEnumerable
        Private ReadOnly liste As New List(Of AutoField)
        Private ReadOnly tab As Tabelle

        Friend Sub New(ds As AutoDataSet)
            tab = ds.Tab
            For i = 0 To tab.Felder.Count - 1
                liste.Add(New AutoField(ds, i))
            Next
        End Sub

        ' Unknown names throw.
        Default Public ReadOnly Property Item(key As Object) As AutoField
            Get
                Dim i = tab.FeldNr(CStr(key))
                If i < 0 Then Throw New Exception("Das Feld '" & CStr(key) & "' gibt es in der Tabelle " & tab.Name & " nicht.")
                Return liste(i)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return liste.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return liste.GetEnumerator()
        End Function
    End Class

    Public Class Indices
        Private ReadOnly ds As AutoDataSet

        Friend Sub New(d As AutoDataSet)
            ds = d
        End Sub

        ' Unknown names throw.
        Default Public ReadOnly Property Item(key As String) As Index
            Get
                For Each ix In ds.Tab.Indizes
                    If String.Equals(ix.Name, key, StringComparison.OrdinalIgnoreCase) Then Return New Index(ds, ix)
                Next
                Throw New Exception("Den Index '" & key & "' gibt es in der Tabelle " & ds.Tab.Name & " nicht.")
            End Get
        End Property
    End Class

    Public Class Index
        Private ReadOnly ds As AutoDataSet
        Private ReadOnly ix As IndexDef

        Friend Sub New(d As AutoDataSet, i As IndexDef)
            ds = d
            ix = i
        End Sub

        Public Sub [Select]()
            ds.IndexWaehlen(ix)
        End Sub
    End Class

    ' A cursor on a table. Rows are in the order of the selected index (the first index until
    ' Select), optionally limited to a range. After SetKey, SetRangeStart and SetRangeEnd the
    ' fields write the key buffers; the key fields compared are the index fields set there in
    ' order, at most KeyFieldCount when that was set after SetKey.
    Public Class AutoDataSet
        Private Enum Modus
            Lesen
            Bearbeiten
            Anfuegen
            Schluessel
            Anfang
            Ende
        End Enum

        Friend ReadOnly Tab As Tabelle
        Private ix As IndexDef
        Private zustand As Modus = Modus.Lesen
        Private puffer As Object()
        Private satzDatumGesetzt As Boolean
        Private schl, bisAnfang, bisEnde As Object()
        Private kfc As Integer
        Private bereich As Boolean
        Private sicht As List(Of Object())
        Private sichtVersion As Integer = -1
        Private pos As Integer
        Private zeile As Object()
        Private eofKz As Boolean
        Private feldliste As New List(Of Integer)
        Public ReadOnly Property Fields As Fields
        Public ReadOnly Property Indices As Indices

        Friend Sub New(t As Tabelle)
            Tab = t
            ix = t.Indizes(0)
            Fields = New Fields(Me)
            Indices = New Indices(Me)
            schl = New Object(t.Felder.Count - 1) {}
            bisAnfang = schl
            bisEnde = schl
            First()
        End Sub

        ' --- field buffers ---

        Friend Function Lesen(nr As Integer) As Object
            Select Case zustand
                Case Modus.Bearbeiten, Modus.Anfuegen
                    Return puffer(nr)
                Case Modus.Schluessel
                    Return Wert(schl, nr)
                Case Modus.Anfang
                    Return Wert(bisAnfang, nr)
                Case Modus.Ende
                    Return Wert(bisEnde, nr)
            End Select
            Dim z = Aktuell()
            Return If(z Is Nothing, Nothing, z(nr))
        End Function

        Private Shared Function Wert(puf As Object(), nr As Integer) As Object
            Return If(TypeOf puf(nr) Is Gesetzt, CType(puf(nr), Gesetzt).W, Nothing)
        End Function

        Friend Sub Schreiben(nr As Integer, v As Object)
            Dim w = Daten.Umwandeln(v, Tab.Felder(nr).Typ, Nothing)
            Select Case zustand
                Case Modus.Bearbeiten, Modus.Anfuegen
                    puffer(nr) = w
                Case Modus.Schluessel
                    schl(nr) = New Gesetzt With {.W = w}
                Case Modus.Anfang
                    bisAnfang(nr) = New Gesetzt With {.W = w}
                Case Modus.Ende
                    bisEnde(nr) = New Gesetzt With {.W = w}
                Case Else
                    Throw New Exception("Die Tabelle " & Tab.Name & " ist nicht im Bearbeitungsmodus (Edit oder Append fehlt).")
            End Select
        End Sub

        ' Values of a key buffer and how many index fields take part.
        Private Function Schluesselwerte(puf As Object(), ByRef n As Integer) As Object()
            Dim werte(puf.Length - 1) As Object
            n = 0
            For Each f In ix.Felder
                If Not TypeOf puf(f) Is Gesetzt Then Exit For
                n += 1
            Next
            If kfc > 0 Then n = Math.Min(n, kfc)
            For i = 0 To puf.Length - 1
                werte(i) = Wert(puf, i)
            Next
            Return werte
        End Function

        ' --- cursor ---

        Private Sub Auffrischen()
            If sicht IsNot Nothing AndAlso sichtVersion = Tab.Version Then Return
            sicht = ix.Zeilen
            If bereich Then
                Dim n1, n2 As Integer
                Dim w1 = Schluesselwerte(bisAnfang, n1), w2 = Schluesselwerte(bisEnde, n2)
                Dim lo = Tabelle.Suchen(ix.Zeilen, ix.Felder, w1, n1, False)
                Dim hi = Tabelle.Suchen(ix.Zeilen, ix.Felder, w2, n2, True)
                sicht = ix.Zeilen.GetRange(lo, Math.Max(0, hi - lo))
            End If
            sichtVersion = Tab.Version
            Dim p = If(zeile Is Nothing, -1, sicht.IndexOf(zeile))
            Gehe(If(p >= 0, p, Math.Min(pos, sicht.Count - 1)))
        End Sub

        Private Sub Gehe(p As Integer)
            pos = p
            zeile = If(p >= 0 AndAlso p < sicht.Count, sicht(p), Nothing)
        End Sub

        Private Function Aktuell() As Object()
            Auffrischen()
            Return zeile
        End Function

        ' Pending changes are posted and key editing ends before the cursor moves.
        Private Sub Pruefen()
            If zustand = Modus.Bearbeiten OrElse zustand = Modus.Anfuegen Then Post()
            zustand = Modus.Lesen
        End Sub

        Friend Sub IndexWaehlen(i As IndexDef)
            Pruefen()
            ix = i
            bereich = False
            sichtVersion = -1
            Auffrischen()
        End Sub

        Public ReadOnly Property Eof As Boolean
            Get
                Auffrischen()
                Return eofKz OrElse zeile Is Nothing
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Auffrischen()
                Return sicht.Count
            End Get
        End Property

        Public Property KeyFieldCount As Integer
            Get
                Return kfc
            End Get
            Set(v As Integer)
                kfc = v
            End Set
        End Property

        Public Sub First()
            Pruefen()
            Auffrischen()
            Gehe(0)
            eofKz = sicht.Count = 0
        End Sub

        Public Sub [Next]()
            Pruefen()
            Auffrischen()
            If pos + 1 < sicht.Count Then Gehe(pos + 1) Else eofKz = True
        End Sub

        Public Sub SetKey()
            Pruefen()
            zustand = Modus.Schluessel
            schl = New Object(Tab.Felder.Count - 1) {}
            kfc = 0
        End Sub

        ' Goes to the first row whose key fields equal the key buffer; else stays and gives False.
        Public Function GotoKey() As Boolean
            zustand = Modus.Lesen
            Auffrischen()
            Dim n As Integer
            Dim werte = Schluesselwerte(schl, n)
            If n = 0 Then Return False
            Dim p = Tabelle.Suchen(sicht, ix.Felder, werte, n, False)
            If p >= sicht.Count OrElse Tabelle.Vergleichen(sicht(p), werte, ix.Felder, n) <> 0 Then Return False
            Gehe(p)
            eofKz = False
            Return True
        End Function

        Public Sub SetRangeStart()
            If zustand = Modus.Bearbeiten OrElse zustand = Modus.Anfuegen Then Post()
            zustand = Modus.Anfang
            bisAnfang = New Object(Tab.Felder.Count - 1) {}
        End Sub

        Public Sub SetRangeEnd()
            If zustand = Modus.Bearbeiten OrElse zustand = Modus.Anfuegen Then Post()
            zustand = Modus.Ende
            bisEnde = New Object(Tab.Felder.Count - 1) {}
        End Sub

        ' Limits the rows to those between the range start and end (inclusive) and goes to the first.
        Public Sub ApplyRange()
            zustand = Modus.Lesen
            bereich = True
            sichtVersion = -1
            Auffrischen()
            Gehe(0)
            eofKz = sicht.Count = 0
        End Sub

        Public Sub CancelRange()
            Pruefen()
            bereich = False
            sichtVersion = -1
            Auffrischen()
        End Sub

        Public Function IsRanged() As Boolean
            Return bereich
        End Function

        ' --- changes ---

        Public Sub Append()
            Pruefen()
            puffer = New Object(Tab.Felder.Count - 1) {}
            zustand = Modus.Anfuegen
            satzDatumGesetzt = False
        End Sub

        Public Sub Edit()
            If zustand = Modus.Bearbeiten OrElse zustand = Modus.Anfuegen Then Return
            Pruefen()
            If Aktuell() Is Nothing Then Throw New Exception("Die Tabelle " & Tab.Name & " hat keinen aktuellen Datensatz.")
            puffer = CType(zeile.Clone(), Object())
            zustand = Modus.Bearbeiten
            satzDatumGesetzt = False
        End Sub

        Public Sub Cancel()
            zustand = Modus.Lesen
            puffer = Nothing
        End Sub

        ' Stores the appended or edited record. A key that a unique index already holds throws.
        ' Record dates and users are set unless SetSatzDatum gave them.
        Public Sub Post()
            If zustand <> Modus.Bearbeiten AndAlso zustand <> Modus.Anfuegen Then
                zustand = Modus.Lesen
                Return
            End If
            Dim neu = zustand = Modus.Anfuegen
            If Not satzDatumGesetzt Then
                If neu Then SatzFeld("ERSTDAT", Now, True) : SatzFeld("ERSTBZR", Daten.Angemeldet, True)
                SatzFeld("AENDDAT", Now, False)
                SatzFeld("AENDBZR", Daten.Angemeldet, False)
            End If
            Dim alt = If(neu, Nothing, zeile)
            For Each i In Tab.Indizes
                If Not i.Eindeutig Then Continue For
                Dim p = Tabelle.Suchen(i.Zeilen, i.Felder, puffer, i.Felder.Length, False)
                While p < i.Zeilen.Count AndAlso Tabelle.Vergleichen(i.Zeilen(p), puffer, i.Felder, i.Felder.Length) = 0
                    If i.Zeilen(p) IsNot alt Then Throw New Exception("Schlüsselverletzung (key violation): Der Schlüssel ist im Index " & i.Name & " der Tabelle " & Tab.Name & " schon vorhanden.")
                    p += 1
                End While
            Next
            If neu Then
                For f = 0 To Tab.Felder.Count - 1
                    If Tab.Felder(f).Typ.ToUpper = "AUTOINC" AndAlso puffer(f) Is Nothing Then puffer(f) = Tab.NaechsteID
                Next
                Tab.Einfuegen(puffer)
                zeile = puffer
            Else
                Tab.Entfernen(zeile)
                Array.Copy(puffer, zeile, puffer.Length)
                Tab.Einfuegen(zeile)
            End If
            zustand = Modus.Lesen
            puffer = Nothing
            eofKz = False
            Auffrischen()
        End Sub

        Private Sub SatzFeld(name As String, w As Object, nurLeer As Boolean)
            Dim f = Tab.FeldNr(name)
            If f >= 0 AndAlso (Not nurLeer OrElse puffer(f) Is Nothing) Then puffer(f) = Daten.Umwandeln(w, Tab.Felder(f).Typ, Nothing)
        End Sub

        ' Removes the current record; the cursor is then on the following one (Eof after the last).
        ' An article that still has stock (LagMge) is refused, as the ERP does.
        Public Sub Delete()
            If zustand = Modus.Anfuegen Then
                Cancel()
                Return
            End If
            Cancel()
            If Aktuell() Is Nothing Then Throw New Exception("Die Tabelle " & Tab.Name & " hat keinen aktuellen Datensatz.")
            Dim lag = Tab.FeldNr("LagMge")
            If lag >= 0 AndAlso Convert.ToDouble(If(zeile(lag), 0)) <> 0 Then Throw New Exception("Der Artikel hat noch Lagerbestand und kann nicht gelöscht werden.")
            Dim alt = pos
            Tab.Entfernen(zeile)
            zeile = Nothing
            Auffrischen()
            If alt >= sicht.Count Then eofKz = True
        End Sub

        ' Record dates and users written by the caller instead of by Post (needs Edit or Append).
        Public Sub SetSatzDatum(a As Object, b As Object, c As Object, d As Object)
            If zustand <> Modus.Bearbeiten AndAlso zustand <> Modus.Anfuegen Then Throw New Exception("Die Tabelle " & Tab.Name & " ist nicht im Bearbeitungsmodus.")
            SatzFeld("ERSTDAT", a, False)
            SatzFeld("ERSTBZR", b, False)
            SatzFeld("AENDDAT", c, False)
            SatzFeld("AENDBZR", d, False)
            satzDatumGesetzt = True
        End Sub

        ' s: field names separated by ";". Gives the number of fields; the values follow in that order.
        Public Function AcquireFieldList(s As String) As Integer
            feldliste.Clear()
            For Each name In s.Split(";"c)
                If name.Trim <> "" Then feldliste.Add(Tab.FeldNr(name.Trim))
            Next
            Return feldliste.Count
        End Function

        Public Sub WriteFieldListValues(n As Integer, o As Object)
            Dim werte = CType(o, Object())
            If werte.Length <> feldliste.Count Then Throw New Exception("Die Feldliste hat " & feldliste.Count & " Felder, es kommen aber " & werte.Length & " Werte.")
            For i = 0 To feldliste.Count - 1
                If feldliste(i) < 0 Then Throw New Exception("Ein Feld der Feldliste gibt es in der Tabelle " & Tab.Name & " nicht.")
                Schreiben(feldliste(i), werte(i))
            Next
        End Sub

        Public Sub ReleaseFieldList(n As Integer)
            feldliste.Clear()
        End Sub
    End Class

    ' A value written into a key buffer (a field left out stays Nothing).
    Friend Class Gesetzt
        Public W As Object
    End Class

    Friend Class FeldDef
        Public Name, Typ, Info As String
        Public Groesse As Integer
    End Class

    Friend Class IndexDef
        Public Name As String
        Public Felder As Integer()
        Public Eindeutig As Boolean
        Public Zeilen As New List(Of Object())
    End Class

    ' A table: its rows are held once per index, each list sorted by that index's fields.
    Friend Class Tabelle
        Public Name As String
        Public Felder As New List(Of FeldDef)
        Public Indizes As New List(Of IndexDef)
        Public Version As Integer
        Private id As Integer

        Public Function FeldNr(feld As String) As Integer
            Return Felder.FindIndex(Function(f) String.Equals(f.Name, feld, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function NaechsteID() As Integer
            id += 1
            Return id
        End Function

        Public Sub Einfuegen(z As Object())
            For Each i In Indizes
                i.Zeilen.Insert(Suchen(i.Zeilen, i.Felder, z, i.Felder.Length, True), z)
            Next
            For f = 0 To Felder.Count - 1
                If Felder(f).Typ.ToUpper = "AUTOINC" AndAlso z(f) IsNot Nothing Then id = Math.Max(id, CInt(z(f)))
            Next
            Version += 1
        End Sub

        Public Sub Entfernen(z As Object())
            For Each i In Indizes
                i.Zeilen.Remove(z)
            Next
            Version += 1
        End Sub

        ' First position whose first n index fields are >= werte (oben: > werte).
        Public Shared Function Suchen(liste As List(Of Object()), felder As Integer(), werte As Object(), n As Integer, oben As Boolean) As Integer
            Dim lo = 0, hi = liste.Count
            While lo < hi
                Dim m = (lo + hi) \ 2
                Dim c = Vergleichen(liste(m), werte, felder, n)
                If c < 0 OrElse (oben AndAlso c = 0) Then lo = m + 1 Else hi = m
            End While
            Return lo
        End Function

        Public Shared Function Vergleichen(a As Object(), b As Object(), felder As Integer(), n As Integer) As Integer
            For k = 0 To n - 1
                Dim x = a(felder(k)), y = b(felder(k))
                Dim c As Integer
                If x Is Nothing OrElse y Is Nothing Then
                    c = If(x Is Nothing, 0, 1) - If(y Is Nothing, 0, 1)
                ElseIf TypeOf x Is String Then
                    c = String.Compare(CStr(x), CStr(y), StringComparison.OrdinalIgnoreCase)
                Else
                    c = Comparer.Default.Compare(x, y)
                End If
                If c <> 0 Then Return c
            Next
            Return 0
        End Function
    End Class

    ' The data file, read once per process.
    Friend Module Daten
        Public Tabellen As New Dictionary(Of String, Tabelle)(StringComparer.OrdinalIgnoreCase)
        Public Werte As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public Benutzer As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Public Angemeldet As String = ""
        Private geladen As Boolean

        Public Function Wert(name As String) As String
            Laden()
            Return If(Werte.ContainsKey(name), Werte(name), "")
        End Function

        ' Lines "Schlüssel|Wert", "Benutzer|Name|Kennwort", "Tabelle|Name", "Feld|Name|Typ|Größe|Beschreibung",
        ' "Index|Name|Feld1,Feld2[|eindeutig]", "Satz|Feld=Wert|…"; "#" starts a comment.
        Public Sub Laden()
            SyncLock Tabellen
                If geladen Then Return
                Dim pfad = Path.Combine(Path.GetDirectoryName(New Uri(GetType(Daten).Assembly.CodeBase).LocalPath), "BpNT-Daten.txt")
                Dim tab As Tabelle = Nothing
                For Each zeile In File.ReadAllLines(pfad)
                    If zeile.Trim = "" OrElse zeile.StartsWith("#") Then Continue For
                    Dim t = zeile.Split("|"c)
                    Select Case t(0)
                        Case "Tabelle"
                            tab = New Tabelle With {.Name = t(1)}
                            Tabellen.Add(t(1), tab)
                        Case "Feld"
                            tab.Felder.Add(New FeldDef With {.Name = t(1), .Typ = t(2), .Groesse = CInt(t(3)), .Info = t(4)})
                        Case "Index"
                            tab.Indizes.Add(New IndexDef With {.Name = t(1), .Felder = t(2).Split(","c).Select(Function(f) tab.FeldNr(f)).ToArray(), .Eindeutig = t.Length > 3})
                        Case "Satz"
                            Dim z(tab.Felder.Count - 1) As Object
                            For Each paar In t.Skip(1)
                                Dim f = tab.FeldNr(paar.Split("="c)(0))
                                z(f) = Umwandeln(paar.Substring(paar.IndexOf("="c) + 1), tab.Felder(f).Typ, CultureInfo.InvariantCulture)
                            Next
                            tab.Einfuegen(z)
                        Case "Benutzer"
                            Benutzer(t(1)) = t(2)
                        Case Else
                            Werte(t(0)) = t(1)
                    End Select
                Next
                geladen = True
            End SyncLock
        End Sub

        ' Converts a value to the field type; Nothing, DBNull and "" (except for text) give Nothing.
        ' Strings are read in the current culture, or in k (the data file's invariant culture).
        Public Function Umwandeln(w As Object, typ As String, k As CultureInfo) As Object
            If w Is Nothing OrElse TypeOf w Is DBNull Then Return Nothing
            Select Case typ.ToUpper
                Case "STRING", "MEMO", "BILD"
                    Return CStr(w)
            End Select
            If TypeOf w Is String Then
                If CStr(w).Trim = "" Then Return Nothing
                If k IsNot Nothing Then w = Convert.ChangeType(w, If(typ.ToUpper.StartsWith("DATE"), GetType(Date), GetType(Double)), k)
            End If
            Select Case typ.ToUpper
                Case "INTEGER", "AUTOINC"
                    Return CInt(w)
                Case "DOUBLE"
                    Return CDbl(w)
                Case "BOOLEAN"
                    Return CBool(w)
                Case Else
                    Return CDate(w)
            End Select
        End Function
    End Module

End Namespace
