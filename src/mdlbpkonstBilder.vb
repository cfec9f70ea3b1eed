Imports BpNT

Module mdlBPKonstBilder

    Public BPBilder As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPbilder_initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' The marker is added only after CreateDataSet succeeds. A failed call therefore returns
        ' False, leaves BPBilder unchanged and lets the next call retry, while calls after a
        ' success return True without reopening.
        If Not BPTabelleInitialisiert.Contains("BILDER") Then
            Try
                BPBilder = BPapp.DataSetInfos("Bilder").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Bilder zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPbilder_initialisieren: " & Meldung, 999)
                ' The error goes both to the log and to a modal dialog, so the call waits until
                ' the user closes the dialog.
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("BILDER")
            BPBilder.First()
        End If
        Return True

    End Function

End Module
