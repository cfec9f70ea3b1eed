' Stand-in for combit List & Label 19 (combit.ListLabel19): a small working replacement written
' from the callers in src/. Only the formula engine is used: fields and variables, EvaluateExpression
' and the formula edit dialog (LlDlgEditLine). No reports are printed.
Imports System.Windows.Forms

Namespace combit.ListLabel19

    Public Enum LlOption
        HelpAvailable = 8
        SortVariables = 9
    End Enum

    Public Enum LlFieldType
        Text = &H10000000
        [Boolean] = &H2000000
        Numeric = &H8000000
        [Date] = &H4000000
    End Enum

    ''' <summary>Named values (fields or variables) that formulas can use.</summary>
    Public Class LlNamenListe
        Friend ReadOnly Werte As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Namen As New List(Of String)

        ' Characters that a name cannot hold become "_" (a space, "-" or "%" in a name).
        Friend Shared Function NameNormieren(n As String) As String
            Dim sb As New System.Text.StringBuilder
            For Each c As Char In n
                sb.Append(If(Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "."c OrElse c = ":"c, c, "_"c))
            Next
            Return sb.ToString
        End Function

        Public Sub Add(n As String, v As Object)
            n = NameNormieren(n)
            If Not Werte.ContainsKey(n) Then Namen.Add(n)
            Werte(n) = v
        End Sub

        Public Sub Clear()
            Werte.Clear()
            Namen.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Namen.Count
            End Get
        End Property

        Public Function Contains(n As String) As Boolean
            Return Werte.ContainsKey(NameNormieren(n))
        End Function
    End Class

    Public Class LlCore
        Private ReadOnly _LL As ListLabel

        Friend Sub New(ll As ListLabel)
            _LL = ll
        End Sub

        ''' <summary>Options of the edit dialog (help button, sorting); the plain dialog has neither.</summary>
        Public Sub LlSetOption(o As LlOption, v As Integer)
        End Sub

        ''' <summary>
        ''' Edit dialog for one formula. OK writes the edited text back into s; Cancel leaves it.
        ''' The fields are offered only when mitFeldern is True, the variables always.
        ''' </summary>
        Public Sub LlDlgEditLine(h As IntPtr, ByRef s As String, t As LlFieldType, n As String, ByRef mitFeldern As Boolean)
            Using dlg As New LlFormelDialog(_LL, s, n, mitFeldern)
                If dlg.ShowDialog() = DialogResult.OK Then s = dlg.Formel
            End Using
        End Sub
    End Class

    ''' <summary>The List &amp; Label object: fields, variables and the formula engine.</summary>
    Public Class ListLabel
        Public ReadOnly Property Fields As New LlNamenListe
        Public ReadOnly Property Variables As New LlNamenListe
        Public ReadOnly Property Core As LlCore

        Public Sub New()
            Core = New LlCore(Me)
        End Sub

        ''' <summary>
        ''' Evaluates a formula over the variables (and the fields when mitFeldern is True).
        ''' An unknown name or a syntax error throws an exception with a German message.
        ''' </summary>
        Public Function EvaluateExpression(expr As String, Optional mitFeldern As Boolean = False) As Object
            Return New LlFormel(Me, expr, mitFeldern).Auswerten()
        End Function
    End Class

End Namespace
