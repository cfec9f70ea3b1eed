Imports BpNT

Module mdlBPKonstMandant_Abbez

    Public BPMandant_Abbez As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPMandant_Abbez_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' Returns False only when CreateDataSet throws. In that case nothing is added to
        ' BPTabelleInitialisiert, and the next call tries again.
        If Not BPTabelleInitialisiert.Contains("MANDANT_ABBEZ") Then
            Try
                BPMandant_Abbez = BPapp.DataSetInfos("Mandant_Abbez").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Mandant_Abbez zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPMandant_Abbez_Initialisieren: " & Meldung, 999)
                ' MsgBox waits for the user; only after the dialog is closed does the function
                ' return False to its caller.
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT_ABBEZ")
            BPMandant_Abbez.First()
        End If
        Return True

    End Function

End Module
