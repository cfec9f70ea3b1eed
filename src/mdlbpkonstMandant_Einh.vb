Imports BpNT

Module mdlBPKonstMandant_Einh

    Public BPMandant_Einh As AutoDataSet
    ''' <summary>
    ''' Bound from the fields Bez and KuBez by BPKonstMandant_Einh_init. They stay Nothing if the
    ''' function is only called with MitInit False, or if a field is missing.
    ''' </summary>
    Public BPMandant_Einh_bez As AutoField = Nothing
    Public BPMandant_Einh_Kubez As AutoField = Nothing

    Public Sub BPKonstMandant_Einh_init()

        On Error Resume Next
        BPMandant_Einh_bez = BPMandant_Einh.Fields("Bez")
        BPMandant_Einh_Kubez = BPMandant_Einh.Fields("KuBez")

    End Sub

    Public Function BPMandant_Einh_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        If Not BPTabelleInitialisiert.Contains("MANDANT_EINH") Then
            Try
                BPMandant_Einh = BPapp.DataSetInfos("Mandant_Einh").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Mandant_Einh zu initialisieren." & vbNewLine
                Meldung += ex.Message
                Protokoll.WriteEntry("BPMandant_Einh_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("MANDANT_EINH")
            BPMandant_Einh.First()
        End If
        ' The first block guarantees BPMandant_Einh exists before binding, because a failed
        ' creation has already returned False. The binding marker is separate, so calling once
        ' with False and later with True still binds the fields, and only once.
        If MitInit And Not BPTabelleInitialisiert.Contains("MANDANT_EINH_INIT") Then
            Call BPKonstMandant_Einh_init()
            BPTabelleInitialisiert.Add("MANDANT_EINH_INIT")
        End If
        Return True

    End Function

End Module
