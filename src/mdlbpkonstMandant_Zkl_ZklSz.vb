Imports BpNT

Module mdlBPKonstMandant_Zkl_ZklSz

    Public BPMandant_Zkl_ZklSz As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPMandant_Zkl_ZklSz_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' Opens Mandant_Zkl_ZklSz on its own. It does not call BPMandant_Zkl_Initialisieren, so
        ' each of the two tables must be initialised separately.
        If Not BPTabelleInitialisiert.Contains("MANDANT_ZKL_ZKLSZ") Then
            Try
                BPMandant_Zkl_ZklSz = BPapp.DataSetInfos("Mandant_Zkl_ZklSz").CreateDataSet()
            Catch ex As System.Exception
                ' On failure the same text is logged under code 999 and shown to the user. No
                ' marker is set, so a later call retries.
                Meldung = "Fehler beim Versuch die Tabelle Mandant_Zkl_ZklSz zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPMandant_Zkl_ZklSz_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT_ZKL_ZKLSZ")
            BPMandant_Zkl_ZklSz.First()
        End If
        Return True

    End Function

End Module
