Imports BpNT

Module mdlBPKonstArtikellieferanten

    ''' <summary>
    ''' Set only by BPArtikelLieferanten_Initialisieren and shared through this global; the five
    ''' field globals below refer to it.
    ''' </summary>
    Public BPArtikelLieferanten As AutoDataSet
    Public BPArtikelLieferanten_ArtNr As AutoField = Nothing
    Public BPArtikelLieferanten_AdrNr As AutoField = Nothing
    Public BPArtikelLieferanten_EK0_BstNr As AutoField = Nothing
    Public BPArtikelLieferanten_EK0_PREIS As AutoField = Nothing
    Public BPArtikelLieferanten_LiefZt As AutoField = Nothing

    Public Sub BPKonstArtikelLieferanten_init()

        ' Each assignment that fails, such as one for a field name the dataset lacks, is skipped.
        ' That global keeps Nothing and binding continues with the next field.
        On Error Resume Next
        BPArtikelLieferanten_ArtNr = BPArtikelLieferanten.Fields("ArtNr")
        BPArtikelLieferanten_AdrNr = BPArtikelLieferanten.Fields("AdrNr")
        ' Names containing a dot are passed to Fields exactly as written, the same way as the
        ' plain names.
        BPArtikelLieferanten_EK0_BstNr = BPArtikelLieferanten.Fields("EK0.BstNr")
        BPArtikelLieferanten_EK0_PREIS = BPArtikelLieferanten.Fields("EK0.Preis")
        BPArtikelLieferanten_LiefZt = BPArtikelLieferanten.Fields("LiefZt")

    End Sub

    Public Function BPArtikelLieferanten_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' Created once per ARTIKELLIEFERANTEN key. After a failed creation the key is missing, so
        ' a later call retries.
        If Not BPTabelleInitialisiert.Contains("ARTIKELLIEFERANTEN") Then
            Try
                BPArtikelLieferanten = BPapp.DataSetInfos("ArtikelLieferanten").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle ArtikelLieferanten zu initialisieren." & vbNewLine
                Meldung += ex.Message
                ' Logged with 999 and shown to the user. Returning False here skips the binding
                ' below, so the fields remain Nothing.
                Protokoll.WriteEntry("BPArtikelLieferanten_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("ARTIKELLIEFERANTEN")
            BPArtikelLieferanten.First()
        End If
        ' Bound whatever MitInit says: the callers read these fields, and BPTabellen_Initialisieren
        ' passes False.
        If Not BPTabelleInitialisiert.Contains("ARTIKELLIEFERANTEN_INIT") Then
            Call BPKonstArtikelLieferanten_init()
            BPTabelleInitialisiert.Add("ARTIKELLIEFERANTEN_INIT")
        End If
        ' True when the dataset exists, whether created now or earlier; the fields are bound at
        ' most once through ARTIKELLIEFERANTEN_INIT.
        Return True

    End Function

End Module
