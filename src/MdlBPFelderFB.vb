Imports FirebirdSql.Data.FirebirdClient

''' <summary>
''' BPFELDER (main database): the ERP fields of the tables the field assignments use, one row per
''' field (TABELLE, FELDNAME, FELDTYP, FELDLAENGE), as read in last.
''' </summary>
Module MdlBPFelderFB

    Private ReadOnly BPFelder_Tabellen() As String = {"Artikel", "ArtikelLieferanten"}

    ''' <summary>
    ''' Creates BPFELDER if missing. Once signed in to the ERP, the table is filled anew with the
    ''' ERP's current fields; at program start (no sign-in yet) only the table is created.
    ''' </summary>
    Public Sub BPFelder_TabelleAnlegen()

        FBCreateTable("BPFELDER", "BPF", "ID", FB_Tabellen)
        FBCreateTableField("BPFELDER", "TABELLE", FBFeldtypen.TEXT, True, 200)
        FBCreateTableField("BPFELDER", "FELDNAME", FBFeldtypen.TEXT, True)
        FBCreateTableField("BPFELDER", "FELDTYP", FBFeldtypen.TEXT, True, 20)
        FBCreateTableField("BPFELDER", "FELDLAENGE", FBFeldtypen.INTEGER, True)
        If BPapp Is Nothing Then Exit Sub

        Try
            Dim Felder As List(Of String()) = BPFelder_Aktuell()
            FBExecuteSQLNonQuery("Delete from BPFELDER;", FB_Tabellen)
            For Each Feld As String() In Felder
                Dim Cmd As New FbCommand("Insert into BPFELDER (TABELLE, FELDNAME, FELDTYP, FELDLAENGE) values (@TABELLE, @FELDNAME, @FELDTYP, @FELDLAENGE)", FB_Tabellen)
                Cmd.Parameters.AddWithValue("@TABELLE", Feld(0))
                Cmd.Parameters.AddWithValue("@FELDNAME", Feld(1))
                Cmd.Parameters.AddWithValue("@FELDTYP", Feld(2))
                Cmd.Parameters.AddWithValue("@FELDLAENGE", CInt(Feld(3)))
                FBExecuteQueryWithParameter(Cmd)
            Next
            Protokoll.WriteEntry("BPFelder_TabelleAnlegen: " & Felder.Count.ToString & " büro+ Felder eingelesen.", 999)
        Catch ex As Exception
            Meldung = "Die büro+ Feldliste kann nicht eingelesen werden." & vbCrLf & ex.Message
            Protokoll.WriteErrorEntry("BPFelder_TabelleAnlegen: " & Meldung)
            MessageBox.Show(Meldung)
        End Try

    End Sub

    ''' <summary>
    ''' The ERP's current fields: TABELLE, FELDNAME (both upper case), FELDTYP, FELDLAENGE.
    ''' </summary>
    Private Function BPFelder_Aktuell() As List(Of String())

        Dim Liste As New List(Of String())
        For Each Tabellenname As String In BPFelder_Tabellen
            Dim Tabelle As BpNT.AutoDataSet = BPapp.DataSetInfos(Tabellenname).CreateDataSet()
            For Each Feld As BpNT.IAutoField In Tabelle.Fields
                Liste.Add({Tabellenname.ToUpper, Feld.Name.ToUpper, Feld.FieldInfo.FieldType.ToString.ToUpper, Feld.FieldInfo.Size.ToString})
            Next
        Next
        Return Liste

    End Function

    ''' <summary>
    ''' "" when BPFELDER holds the ERP's current fields, else a text naming the differences. An
    ''' empty BPFELDER (never read in) is filled now and counts as matching.
    ''' </summary>
    Public Function BPFelder_Plausibelprüfung() As String

        Try
            If FBGetRecordcount("BPFELDER") = 0 Then
                BPFelder_TabelleAnlegen()
                Return ""
            End If

            Dim Aktuell As New HashSet(Of String)
            For Each Feld As String() In BPFelder_Aktuell()
                Aktuell.Add(String.Join("|", Feld))
            Next
            Dim Gespeichert As New HashSet(Of String)
            FBFillDataset("BPFELDER", FBDataAdapter_BPFelder, "", "Select * from BPFELDER")
            For Each Zeile As DataRow In FBDataset.Tables("BPFELDER").Rows
                Gespeichert.Add(StringNOTDBNull(Zeile("TABELLE"), "") & "|" & StringNOTDBNull(Zeile("FELDNAME"), "") & "|" & StringNOTDBNull(Zeile("FELDTYP"), "") & "|" & StringNOTDBNull(Zeile("FELDLAENGE"), "0"))
            Next

            Dim Neu As List(Of String) = Aktuell.Except(Gespeichert).ToList
            Dim Entfallen As List(Of String) = Gespeichert.Except(Aktuell).ToList
            If Neu.Count = 0 And Entfallen.Count = 0 Then Return ""

            Meldung = "Die büro+ Feldliste hat sich geändert."
            If Neu.Count > 0 Then Meldung += vbCrLf & "Neu/geändert im büro+: " & String.Join(", ", Neu)
            If Entfallen.Count > 0 Then Meldung += vbCrLf & "Nicht mehr im büro+: " & String.Join(", ", Entfallen)
            Protokoll.WriteErrorEntry("BPFelder_Plausibelprüfung: " & Meldung)
            Return Meldung
        Catch ex As Exception
            Meldung = "Die büro+ Feldliste kann nicht geprüft werden: " & ex.Message
            Protokoll.WriteErrorEntry("BPFelder_Plausibelprüfung: " & Meldung)
            Return Meldung
        End Try

    End Function

End Module
