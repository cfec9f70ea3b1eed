Imports BpNT

Module mdlBPKonstArtikelStueckliste

    ''' <summary>
    ''' Nothing until BPArtikelStueckliste_Initialisieren succeeds; callers use the dataset itself.
    ''' </summary>
    Public BPArtikelStueckliste As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPArtikelStueckliste_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' The key limits creation to one time; after a failure it is missing, so the next call
        ' retries.
        If Not BPTabelleInitialisiert.Contains("ARTIKELSTUECKLISTE") Then
            Try
                BPArtikelStueckliste = BPapp.DataSetInfos("ArtikelStueckliste").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle ArtikelStueckliste zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPArtikelStueckliste_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                ' On failure the function returns before the key is added and before First.
                Return False
            End Try
            BPTabelleInitialisiert.Add("ARTIKELSTUECKLISTE")
            BPArtikelStueckliste.First()
        End If
        ' True whether the dataset was created in this call or earlier.
        Return True

    End Function

End Module
