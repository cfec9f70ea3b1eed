Imports BpNT

Module mdlBPKonstMandant_RDG

    Public BPMandant_RDG As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPMandant_RDG_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' A call on a table that is already open does nothing but return True, so it is cheap to
        ' call before each use of BPMandant_RDG.
        If Not BPTabelleInitialisiert.Contains("MANDANT_RDG") Then
            Try
                BPMandant_RDG = BPapp.DataSetInfos("Mandant_RDG").CreateDataSet()
            Catch ex As System.Exception
                ' The table name in the message is fixed text and has to be kept in step with the
                ' name passed to DataSetInfos above.
                Meldung = "Fehler beim Versuch die Tabelle Mandant_RDG zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPMandant_RDG_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT_RDG")
            BPMandant_RDG.First()
        End If
        Return True

    End Function

End Module
