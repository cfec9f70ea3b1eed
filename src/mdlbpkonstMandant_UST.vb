Imports BpNT

Module mdlBPKonstMandant_UST

    ''' <summary>
    ''' Created from the table Mandant_Ust by BPMandant_UST_Initialisieren; it stays Nothing if that
    ''' call failed or was never made.
    ''' </summary>
    Public BPMandant_Ust As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPMandant_UST_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        If Not BPTabelleInitialisiert.Contains("MANDANT_UST") Then
            Try
                BPMandant_Ust = BPapp.DataSetInfos("Mandant_Ust").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Mandant_Ust zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPMandant_UST_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT_UST")
            ' First runs outside the Try and after the marker is added. An exception from it would
            ' reach the caller with the table already marked as opened.
            BPMandant_Ust.First()
        End If
        Return True

    End Function

End Module
