Imports combit.ListLabel19

''' <summary>
''' Das List &amp; Label-Objekt des Programms und die aktuelle Datenzeile, gegen die alle Formeln
''' (Feldzuweisungen, Dokumente, Bilder, Zubehör) ausgewertet werden.
''' </summary>
Module LL19

    ''' <summary>Die Formelmaschine; LL_Define_Vars / LL_Define_Fields füllen ihre Variablen und Felder.</summary>
    Public LL As New ListLabel

    ''' <summary>Die aktuelle Zeile der Preisliste (Vorschau oder Import), deren Spalten die Variablen sind.</summary>
    Public LL_CurrentDataRow As DataRow

    ''' <summary>Beim Programmstart: leere Felder und Variablen, keine aktuelle Zeile.</summary>
    Public Sub LL_Initialisieren()
        If IsNothing(LL) Then LL = New ListLabel
        LL.Fields.Clear()
        LL.Variables.Clear()
        LL_CurrentDataRow = Nothing
    End Sub

    ''' <summary>Feldtyp der Feldzuweisung (BOOLEAN, INTEGER, DOUBLE, DATE ...) als List &amp; Label-Typ.</summary>
    Public Function LL_GET_Feldtyp(ByVal FeldtypText As String) As LlFieldType
        Select Case UCase(Trim(FeldtypText))
            Case "BOOLEAN"
                Return LlFieldType.Boolean
            Case "INTEGER", "DOUBLE", "FLOAT"
                Return LlFieldType.Numeric
            Case "DATE", "DATETIME"
                Return LlFieldType.Date
            Case Else
                Return LlFieldType.Text
        End Select
    End Function

    ''' <summary>
    ''' Die Namen (Variablen und Felder), die eine Formel verwendet, ohne Funktionen, Texte und
    ''' Zahlen; jeder Name einmal, mit ";" getrennt. Beispiel: "WT-" + Artikelnummer + Left$(Bez, 3)
    ''' ergibt "Artikelnummer;Bez".
    ''' </summary>
    Public Function LL_Get_UsedIdentifierslist(ByVal Formel As String) As String
        Dim Namen As New List(Of String)
        ' Texte in "..." oder '...' zuerst entfernen, damit deren Inhalt nicht als Name zählt.
        Dim OhneTexte As String = System.Text.RegularExpressions.Regex.Replace(If(Formel, ""), """[^""]*""|'[^']*'", " ")
        For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(OhneTexte, "[\p{L}_][\p{L}\p{N}_.:]*\$?(\s*\()?")
            Dim Name As String = m.Value
            If Name.EndsWith("(") Then Continue For
            Select Case Name.ToUpper
                Case "TRUE", "FALSE", "AND", "OR", "NOT"
                    Continue For
            End Select
            If Not Namen.Contains(Name, StringComparer.OrdinalIgnoreCase) Then Namen.Add(Name)
        Next
        Return String.Join(";", Namen)
    End Function

End Module
