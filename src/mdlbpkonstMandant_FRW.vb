Imports BpNT

Module mdlBPKonstMandant_FRW

    Public BPMandant_Frw As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPMandant_FRW_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' Guarded by the marker MANDANT_FRW. The first successful call creates BPMandant_Frw from
        ' the Mandant_Frw table and moves it to the first record; every later call returns True at
        ' once.
        If Not BPTabelleInitialisiert.Contains("MANDANT_FRW") Then
            Try
                BPMandant_Frw = BPapp.DataSetInfos("Mandant_Frw").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Mandant_Frw zu initialisieren." & vbNewLine
                Meldung += ex.Message
                ' The exception is not rethrown, so callers learn of the failure only from the
                ' False result.
                Protokoll.WriteEntry("BPMandant_FRW_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT_FRW")
            BPMandant_Frw.First()
        End If
        Return True

    End Function

End Module
