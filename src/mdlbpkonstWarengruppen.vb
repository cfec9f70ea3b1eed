Imports BpNT

Module mdlBPKonstWarengruppen

    Public BPWarengruppen As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPWarengruppen_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' Creates BPWarengruppen once per process. After a success, the marker WARENGRUPPEN stops
        ' every later call before it reaches CreateDataSet.
        If Not BPTabelleInitialisiert.Contains("WARENGRUPPEN") Then
            Try
                BPWarengruppen = BPapp.DataSetInfos("Warengruppen").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Warengruppen zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPWarengruppen_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                ' Nothing is rethrown. A caller that ignores the False result would go on with
                ' BPWarengruppen still Nothing on a first call.
                Return False
            End Try
            BPTabelleInitialisiert.Add("WARENGRUPPEN")
            BPWarengruppen.First()
        End If
        Return True

    End Function

End Module
