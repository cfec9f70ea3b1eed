Imports BpNT

Module mdlBPKonstArtikel2

    ''' <summary>
    ''' A dataset of its own, built from the same Artikel info as BPArtikel and kept under the
    ''' separate key ARTIKEL2, so both exist side by side.
    ''' </summary>
    Public BPArtikel2 As AutoDataSet
    Public BPArtikel2_ArtNr As AutoField = Nothing

    Public Sub BPKonstArtikel2_init()

        ' A missing ArtNr field leaves BPArtikel2_ArtNr at Nothing without raising an error.
        On Error Resume Next
        BPArtikel2_ArtNr = BPArtikel2.Fields("ArtNr")

    End Sub

    Public Function BPArtikel2_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' ARTIKEL2 is checked apart from ARTIKEL, so an existing BPArtikel does not stop this
        ' dataset from being created.
        If Not BPTabelleInitialisiert.Contains("ARTIKEL2") Then
            Try
                BPArtikel2 = BPapp.DataSetInfos("Artikel").CreateDataSet()
            Catch ex As System.Exception
                ' The text names the table Artikel; the log prefix BPArtikel2_Initialisieren shows
                ' which dataset failed.
                Meldung = "Fehler beim Versuch die Tabelle Artikel zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPArtikel2_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("ARTIKEL2")
            BPArtikel2.First()
        End If
        ' Bound whatever MitInit says: the callers read these fields, and BPTabellen_Initialisieren
        ' passes False.
        If Not BPTabelleInitialisiert.Contains("ARTIKEL2_INIT") Then
            Call BPKonstArtikel2_init()
            BPTabelleInitialisiert.Add("ARTIKEL2_INIT")
        End If
        Return True

    End Function

End Module
