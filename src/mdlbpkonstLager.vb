Imports BpNT

Module mdlBPKonstLager

    Public BPLager As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPLager_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' Only the first successful call creates BPLager and moves it to its first record; later
        ' calls just return True.
        If Not BPTabelleInitialisiert.Contains("LAGER") Then
            Try
                BPLager = BPapp.DataSetInfos("Lager").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Lager zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPLager_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("LAGER")
            BPLager.First()
        End If
        Return True

    End Function

End Module
