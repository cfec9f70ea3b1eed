Imports BpNT

Module mdlBPKonstMandant_AVkBez

    Public BPMandant_AVkBez As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPMandant_AVkBez_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' The marker is written in capitals, MANDANT_AVKBEZ, while the table name is
        ' Mandant_AVkBez. The Contains check and the Add below must use the same string, or the
        ' table would be created on every call.
        If Not BPTabelleInitialisiert.Contains("MANDANT_AVKBEZ") Then
            Try
                BPMandant_AVkBez = BPapp.DataSetInfos("Mandant_AVkBez").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Mandant_AVkBez zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPMandant_AVkBez_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT_AVKBEZ")
            ' Runs only on the first successful creation; later calls do not move an existing
            ' dataset back to its first record.
            BPMandant_AVkBez.First()
        End If
        Return True

    End Function

End Module
