' Stand-in for PureComponents.EntrySet (root types, Licensing and the namespaces that the code only imports):
' a small working replacement written from the callers in src/.

Namespace PureComponents.EntrySet

    ''' <summary>Rahmenart eines Label-Stils (None = kein Rahmen).</summary>
    Public Enum BorderStyle
        None
        FixedSingle
        Simple
        SingleLine
        Thin
    End Enum

    Public Enum FillStyle
        Solid
    End Enum

    Public Class MarkStyle
    End Class

    ''' <summary>Markierung links/rechts einer Eingabe (nur Ablage).</summary>
    Public Class Mark
        Public Property Style As MarkStyle = New MarkStyle
    End Class

    ''' <summary>Laufzeitschlüssel: wird nur abgelegt, dieser Ersatz prüft keinen Schlüssel.</summary>
    Public Class Licensing
        Public Shared Property RunTimeLicenseKey As String = ""
    End Class

End Namespace

' Nur importiert (Imports), keine Member benutzt.
Namespace PureComponents.EntrySet.Messages
    Friend Module Leer
    End Module
End Namespace

Namespace PureComponents.EntrySet.ConfigurationDatabase.FBConfigurationDatabase
    Friend Module Leer
    End Module
End Namespace

Namespace PureComponents.DBUtils
    Friend Module Leer
    End Module
End Namespace
