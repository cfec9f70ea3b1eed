Imports BpNT

Module mdlBPKonstMandant_Zkl

    Public BPMandant_Zkl As AutoDataSet
    ''' <summary>
    ''' Bound from the fields Nr and Bez only when BPMandant_Zkl_Initialisieren runs with MitInit
    ''' True; until then both are Nothing.
    ''' </summary>
    Public BPMandant_Zkl_Nr As AutoField = Nothing
    Public BPMandant_Zkl_Bez As AutoField = Nothing

    Public Sub BPKonstMandant_Zkl_init()

        ' Errors are skipped line by line. If Nr is missing, BPMandant_Zkl_Nr stays Nothing but
        ' Bez is still bound; since the caller then adds MANDANT_ZKL_INIT, the missing binding is
        ' not retried.
        On Error Resume Next
        BPMandant_Zkl_Nr = BPMandant_Zkl.Fields("Nr")
        BPMandant_Zkl_Bez = BPMandant_Zkl.Fields("Bez")

    End Sub

    Public Function BPMandant_Zkl_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        If Not BPTabelleInitialisiert.Contains("MANDANT_ZKL") Then
            Try
                BPMandant_Zkl = BPapp.DataSetInfos("Mandant_Zkl").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Mandant_Zkl zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPMandant_Zkl_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT_ZKL")
            BPMandant_Zkl.First()
        End If
        If MitInit And Not BPTabelleInitialisiert.Contains("MANDANT_ZKL_INIT") Then
            ' Needs BPMandant_Zkl, which the block above has created; otherwise the function has
            ' already returned False.
            Call BPKonstMandant_Zkl_init()
            BPTabelleInitialisiert.Add("MANDANT_ZKL_INIT")
        End If
        Return True

    End Function

End Module
