Imports BpNT

Module mdlBPKonstAdressen

    ''' <summary>
    ''' Created only by BPAdressen_Initialisieren and then shared by all callers; it stays Nothing
    ''' until then, so BPKonstAdressen_init reads fields only after that call has succeeded.
    ''' </summary>
    Public BPAdressen As AutoDataSet
    Public BPAdressen_AdrNr As AutoField = Nothing
    Public BPAdressen_Suchbeg As AutoField = Nothing

    Public Sub BPKonstAdressen_init()

        ' If the dataset lacks a field name, that assignment fails and execution continues with
        ' the next line, so the global keeps Nothing.
        On Error Resume Next
        BPAdressen_AdrNr = BPAdressen.Fields("AdrNr")
        BPAdressen_Suchbeg = BPAdressen.Fields("SuchBeg")

    End Sub

    ' MitFTP: this program opens no FTP copy of the addresses (BPTabellen_Initialisieren passes False).
    Public Function BPAdressen_Initialisieren(Optional ByVal MitInit As Boolean = True, Optional ByVal MitFTP As Boolean = False) As Boolean

        ' The ADRESSEN key makes the dataset be created once. After a failure the key is not
        ' added, so the next call tries again.
        If Not BPTabelleInitialisiert.Contains("ADRESSEN") Then
            Try
                BPAdressen = BPapp.DataSetInfos("Adressen").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Adressen zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPAdressen_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("ADRESSEN")
            BPAdressen.First()
        End If
        ' ADRESSEN_INIT binds the fields once. A first call with MitInit False and a later call
        ' with True still binds them.
        If MitInit And Not BPTabelleInitialisiert.Contains("ADRESSEN_INIT") Then
            Call BPKonstAdressen_init()
            BPTabelleInitialisiert.Add("ADRESSEN_INIT")
        End If
        Return True

    End Function

End Module
