''' <summary>
''' Lists the JSON value kinds and a structure pairing a key, its kind and an untyped value.
''' </summary>
Public Enum JsonFeldTypEnum
    [STRING]
    NUMBER
    INT
    BOOL
    ARRAY
End Enum

Friend Structure JsonWerteStrukt
    Dim JsonFeldTyp As JsonFeldTypEnum
    Dim JSonKey As String
    Dim JSonValue As Object
End Structure
