Imports BpNT

Module mdlBPKonstArtikelZusaetze

    ''' <summary>
    ''' Shared dataset, set only by BPArtikelzusaetze_Initialisieren; the five field globals below
    ''' refer to it.
    ''' </summary>
    Public BPArtikelZusaetze As AutoDataSet
    Public BPArtikelZusaetze_ARTNR As AutoField = Nothing
    Public BPArtikelZusaetze_ZARTNR As AutoField = Nothing
    Public BPArtikelZusaetze_MGE As AutoField = Nothing
    Public BPArtikelZusaetze_EINH As AutoField = Nothing
    Public BPArtikelZusaetze_VgbEinfKz As AutoField = Nothing

    Public Sub BPKonstArtikelZusaetze_init()

        ' A field name the dataset does not have makes only that assignment fail. Execution goes
        ' on, so the other fields are still bound and that global stays Nothing.
        On Error Resume Next
        BPArtikelZusaetze_ARTNR = BPArtikelZusaetze.Fields("ArtNr")
        BPArtikelZusaetze_ZARTNR = BPArtikelZusaetze.Fields("ZArtNr")
        BPArtikelZusaetze_MGE = BPArtikelZusaetze.Fields("Mge")
        BPArtikelZusaetze_EINH = BPArtikelZusaetze.Fields("Einh")
        BPArtikelZusaetze_VgbEinfKz = BPArtikelZusaetze.Fields("VgbEinfKz")

    End Sub

    Public Function BPArtikelzusaetze_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' The ARTIKELZUSAETZE key makes creation happen once; a failure adds no key, so the next
        ' call tries again.
        If Not BPTabelleInitialisiert.Contains("ARTIKELZUSAETZE") Then
            Try
                BPArtikelZusaetze = BPapp.DataSetInfos("ArtikelZusaetze").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle ArtikelZusaetze zu initialisieren." & vbNewLine
                Meldung += ex.Message
                ' The error is logged with 999 and shown. False returns before the fields are
                ' bound, so they remain Nothing.
                Protokoll.WriteEntry("BPArtikelzusaetze_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("ARTIKELZUSAETZE")
            BPArtikelZusaetze.First()
        End If
        ' If MitInit is False, the dataset exists but the five fields stay Nothing. For example, a
        ' call with False followed by a call with True creates the dataset in the first call and
        ' binds the fields only in the second.
        If MitInit And Not BPTabelleInitialisiert.Contains("ARTIKELZUSAETZE_INIT") Then
            Call BPKonstArtikelZusaetze_init()
            BPTabelleInitialisiert.Add("ARTIKELZUSAETZE_INIT")
        End If
        ' True also when both keys were already present and nothing was done.
        Return True

    End Function

End Module
