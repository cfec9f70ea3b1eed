Imports BpNT

Module mdlBPKonstArtikellieferanten2

    ''' <summary>
    ''' Stays Nothing until BPArtikelLieferanten2_Initialisieren succeeds. It is created from the
    ''' ArtikelLieferanten table but tracked under the marker ARTIKELLIEFERANTEN2, so it is a
    ''' dataset object of its own, apart from any other dataset opened on that table.
    ''' </summary>
    Public BPArtikellieferanten2 As AutoDataSet
    Public BPArtikellieferanten2_ArtNr As AutoField = Nothing
    Public BPArtikellieferanten2_AdrNr As AutoField = Nothing

    Public Sub BPKonstArtikelLieferanten2_init()

        ' Because of Resume Next, a field name the table lacks leaves its global at Nothing, and
        ' the other line still runs; no error reaches the caller.
        On Error Resume Next
        BPArtikellieferanten2_ArtNr = BPArtikellieferanten2.Fields("ArtNr")
        BPArtikellieferanten2_AdrNr = BPArtikellieferanten2.Fields("AdrNr")

    End Sub

    Public Function BPArtikelLieferanten2_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        If Not BPTabelleInitialisiert.Contains("ARTIKELLIEFERANTEN2") Then
            Try
                BPArtikellieferanten2 = BPapp.DataSetInfos("ArtikelLieferanten").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle ArtikelLieferanten zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPArtikelLieferanten2_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("ARTIKELLIEFERANTEN2")
            BPArtikellieferanten2.First()
        End If
        ' Binding has its own marker. A first call with MitInit False opens the table, and a later
        ' call with True still binds the fields, once.
        If MitInit And Not BPTabelleInitialisiert.Contains("ARTIKELLIEFERANTEN2_INIT") Then
            Call BPKonstArtikelLieferanten2_init()
            BPTabelleInitialisiert.Add("ARTIKELLIEFERANTEN2_INIT")
        End If
        Return True

    End Function

End Module
