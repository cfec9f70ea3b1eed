Imports BpNT

Module mdlBPKonstMandant

    Public BPMandant As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPMandant_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' Opens the Mandant table at most once per process run. Once the marker MANDANT is added,
        ' every call returns True without touching BPMandant.
        If Not BPTabelleInitialisiert.Contains("MANDANT") Then
            Try
                BPMandant = BPapp.DataSetInfos("Mandant").CreateDataSet()
            Catch ex As System.Exception
                ' Meldung is overwritten here and the exception text is appended after a line
                ' break. The same text then goes to the log and to the dialog.
                Meldung = "Fehler beim Versuch die Tabelle Mandant zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPMandant_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT")
            BPMandant.First()
        End If
        Return True

    End Function

End Module
