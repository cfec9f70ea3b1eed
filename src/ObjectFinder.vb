''' <summary>
''' Creates objects from a type name through reflection on the executing assembly, giving a bare
''' name a namespace taken from the assembly name; CreateForm builds on CreateObjectInstance and
''' casts the result to a Form.
''' </summary>
Public Class ObjectFinder

    Public Shared Function CreateObjectInstance(ByVal objectName As String) As Object
        'Inspiriert durch: https://www.codeproject.com/Articles/2738/How-to-dynamically-create-an-object-instance

        Dim retVal As Object
        Dim sHilfeObjectName As String
        Try


            ' A name without any dot gets a prefix. For an assembly named "App.biz.Core" and the
            ' name "FrmMain", InStr finds ".biz" at position 4, Left keeps "App", and the result
            ' is "App.FrmMain".
            If objectName.LastIndexOf(".") = -1 Then 'cl_name ist nicht in der Form: 'Compilername.classname' - dann glauben wir, dass die sich in der classCompiler rumliegt und biegen uns aktuellen Namespace, sofern möglich
                sHilfeObjectName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
                If InStr(sHilfeObjectName, ".biz") > 0 Then
                    sHilfeObjectName = Left(sHilfeObjectName, InStr(sHilfeObjectName, ".biz") - 1)
                End If
                objectName = sHilfeObjectName & "." & objectName
            End If

            If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("CreateObject: ObjectName: " & objectName, 10)
            retVal = Reflection.Assembly.GetExecutingAssembly.CreateInstance(objectName)

        Catch ex As Exception
            If Not IsNothing(Protokoll) Then Protokoll.WriteEntry("Ein Fehler ist aufgetreten bei '" & "CreateObjectInctance: " & ex.Message & vbCrLf, 999)
            retVal = Nothing
        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' A name that resolves to no type gives Nothing here, but an object that is not a Form makes
    ''' CType throw.
    ''' </summary>
    Public Shared Function CreateForm(ByVal formName As String) As Form
        Return CType(CreateObjectInstance(formName), Form)
    End Function

End Class
