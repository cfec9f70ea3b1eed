Imports BpNT

Module mdlBPKonstMandant_Lags

    ''' <summary>
    ''' Nothing until the first successful BPMandant_Lags_Initialisieren. Because creation happens
    ''' once, every later user of the global works with the same dataset object.
    ''' </summary>
    Public BPMandant_Lags As AutoDataSet

    ' The code reads no field global of this table, so MitInit has nothing to bind here.
    Public Function BPMandant_Lags_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        If Not BPTabelleInitialisiert.Contains("MANDANT_LAGS") Then
            Try
                BPMandant_Lags = BPapp.DataSetInfos("Mandant_Lags").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Mandant_Lags zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPMandant_Lags_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            ' Comes after the Try, so it is reached only when CreateDataSet did not throw.
            BPTabelleInitialisiert.Add("MANDANT_LAGS")
            BPMandant_Lags.First()
        End If
        Return True

    End Function

End Module
