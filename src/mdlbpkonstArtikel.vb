Imports BpNT

Module mdlBPKonstArtikel

    ''' <summary>
    ''' Created only by BPArtikel_Initialisieren and shared through this global; Nothing before the
    ''' first successful call.
    ''' </summary>
    Public BPArtikel As AutoDataSet
    Public BPARTIKEL_ARTNR As AutoField = Nothing
    Public BPARTIKEL_BEZ1 As AutoField = Nothing
    Public BPARTIKEL_BEZ2 As AutoField = Nothing
    Public BPARTIKEL_EINH As AutoField = Nothing
    Public BPARTIKEL_VARIANTENKZ As AutoField = Nothing

    Public Sub BPKonstArtikel_init()

        ' Each failing assignment is skipped. A field name missing from the dataset leaves only
        ' that global at Nothing, and the other four are still bound.
        On Error Resume Next
        BPARTIKEL_ARTNR = BPArtikel.Fields("ArtNr")
        BPARTIKEL_BEZ1 = BPArtikel.Fields("Bez1")
        BPARTIKEL_BEZ2 = BPArtikel.Fields("Bez2")
        BPARTIKEL_EINH = BPArtikel.Fields("Einh")
        BPARTIKEL_VARIANTENKZ = BPArtikel.Fields("VariantenKz")

    End Sub

    Public Function BPArtikel_Initialisieren(Optional ByVal MitInit As Boolean = True) As Boolean

        ' Creation happens once per ARTIKEL key; a failed attempt adds no key, so a later call
        ' retries.
        If Not BPTabelleInitialisiert.Contains("ARTIKEL") Then
            Try
                BPArtikel = BPapp.DataSetInfos("Artikel").CreateDataSet()
            Catch ex As System.Exception
                Meldung = "Fehler beim Versuch die Tabelle Artikel zu initialisieren." & vbNewLine
                Meldung += ex.Message
                ' The message goes to the log with 999 and to the user. False tells the caller
                ' that neither the dataset nor its fields are usable.
                Protokoll.WriteEntry("BPArtikel_Initialisieren: " & Meldung, 999)
                MsgBox(Meldung, MsgBoxStyle.Critical, "Fehler beim Zugriff auf " & BPProgrammversion)
                Return False
            End Try
            BPTabelleInitialisiert.Add("ARTIKEL")
            BPArtikel.First()
        End If
        ' Binding needs the dataset from the block above, which is why it comes second;
        ' ARTIKEL_INIT keeps it from running twice.
        If MitInit And Not BPTabelleInitialisiert.Contains("ARTIKEL_INIT") Then
            Call BPKonstArtikel_init()
            BPTabelleInitialisiert.Add("ARTIKEL_INIT")
        End If
        ' True both when the dataset was created now and when it already existed.
        Return True

    End Function

End Module
