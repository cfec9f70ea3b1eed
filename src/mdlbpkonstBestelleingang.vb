' Creates the shared Bestelleingang dataset once and optionally binds its ArtNr field, recording
' each step in BPTabelleInitialisiert so repeated calls skip work already done.
' BPBestelleingang_Initialisieren must run before either module variable is used.
Imports BpNT

Module mdlbpkonstBestelleingang

    Public BPBestelleingang As AutoDataSet
    Public BPBestelleingang_ArtNr As AutoField = Nothing

    Public Sub BPKonstBestelleingang_init()

        ' If the field lookup fails, the error is ignored and BPBestelleingang_ArtNr keeps its
        ' previous value, which is Nothing on the first call.
        On Error Resume Next
        BPBestelleingang_ArtNr = BPBestelleingang.Fields("ArtNr")

    End Sub

    Public Function BPBestelleingang_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        If Not BPTabelleInitialisiert.Contains("BESTELLEINGANG") Then
            Try
                ' DATASET INITIALISIEREN ----------------->
                BPBestelleingang = BPapp.DataSetInfos("Bestelleingang").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Bestelleingang zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPBestelleingang_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            ' The marker is added only after creation succeeds, so a failed attempt returns False
            ' and a later call tries again.
            BPTabelleInitialisiert.Add("BESTELLEINGANG")
            BPBestelleingang.First()
        End If
        ' A separate marker means a call with MitInit False can create the dataset, and a later
        ' call with True still binds the field.
        If MitInit And Not BPTabelleInitialisiert.Contains("BESTELLEINGANG_INIT") Then
            Call BPKonstBestelleingang_init()
            BPTabelleInitialisiert.Add("BESTELLEINGANG_INIT")
        End If
        Return True

    End Function

End Module
