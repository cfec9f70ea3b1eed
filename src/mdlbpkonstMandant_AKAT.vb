Imports BpNT

Module mdlBPKonstMandant_AKAT

    ''' <summary>
    ''' Public in a module, so the whole program can reach it, but it is only assigned here, on the
    ''' first successful initialisation.
    ''' </summary>
    Public BPMandant_AKAT As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPMandant_AKAT_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        If Not BPTabelleInitialisiert.Contains("MANDANT_AKAT") Then
            Try
                BPMandant_AKAT = BPapp.DataSetInfos("Mandant_AKAT").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Mandant_AKAT zu initialisieren." & vbNewLine
                Meldung += ex.Message
                ' The log entry is prefixed with the function name and carries the code 999. The
                ' dialog title adds BPProgrammversion, so both show where the failure came from.
                Protokoll.WriteEntry("BPMandant_AKAT_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT_AKAT")
            BPMandant_AKAT.First()
        End If
        Return True

    End Function

End Module
