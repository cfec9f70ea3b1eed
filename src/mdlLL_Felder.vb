''' <summary>Gemeinsame Aufzählungen rund um die List &amp; Label-Felder und die Statusanzeige des Imports.</summary>
Module mdlLL_Felder

    ''' <summary>Die Statustabellen, in die DGVStatus_Eintragen schreibt.</summary>
    Public Enum DGVStatustabelle
        ARTIKEL = 0
    End Enum

End Module
