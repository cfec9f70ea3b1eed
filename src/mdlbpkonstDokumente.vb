Imports BpNT

Module mdlBPKonstDokumente

    ''' <summary>
    ''' Nothing until BPDokumente_Initialisieren has created it. The two field globals below depend
    ''' on it and are bound only when that function runs with MitInit True.
    ''' </summary>
    Public BPDokumente As AutoDataSet
    Public BPDokumente_Nr As AutoField = Nothing
    Public BPDokumente_DBBkzBez As AutoField = Nothing

    Public Sub BPKonstDokumente_init()

        ' A missing field stops nothing. For example, if DBBkzBez is absent, BPDokumente_Nr is
        ' still bound and BPDokumente_DBBkzBez stays Nothing; since the marker DOKUMENTE_INIT is
        ' then set, no later call rebinds it.
        On Error Resume Next
        BPDokumente_Nr = BPDokumente.Fields("Nr")
        BPDokumente_DBBkzBez = BPDokumente.Fields("DBBkzBez")

    End Sub

    Public Function BPDokumente_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        If Not BPTabelleInitialisiert.Contains("DOKUMENTE") Then
            Try
                BPDokumente = BPapp.DataSetInfos("Dokumente").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Dokumente zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPDokumente_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("DOKUMENTE")
            BPDokumente.First()
        End If
        If MitInit And Not BPTabelleInitialisiert.Contains("DOKUMENTE_INIT") Then
            Call BPKonstDokumente_init()
            BPTabelleInitialisiert.Add("DOKUMENTE_INIT")
        End If
        Return True

    End Function

End Module
