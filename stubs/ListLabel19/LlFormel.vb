' Stand-in for combit List & Label 19 (combit.ListLabel19): the formula evaluator, written from the
' formulas that the callers in src/ write and offer (field assignments, Vorgabe texts, help texts).
' Values: text ("..." or '...'), numbers (Double, "." as decimal point), True/False, dates.
' Operators: + (text joins, numbers add), - * /, = <> < > <= >=, And Or Not, parentheses.
' Functions: Now(), Left$(text, n), Val(text).
' Names are the variables (and, when asked, the fields).
Imports System.Globalization

Namespace combit.ListLabel19

    Friend Class LlFormel
        Private ReadOnly _LL As ListLabel
        Private ReadOnly _Text As String
        Private ReadOnly _MitFeldern As Boolean
        Private ReadOnly _Token As New List(Of String)
        Private _Pos As Integer

        Friend Sub New(ll As ListLabel, text As String, mitFeldern As Boolean)
            _LL = ll
            _Text = If(text, "")
            _MitFeldern = mitFeldern
        End Sub

        Friend Function Auswerten() As Object
            If _Text.Trim = "" Then Return ""
            Zerlegen()
            Dim Wert As Object = Oder()
            If _Pos < _Token.Count Then Throw New Exception("Syntaxfehler in der Formel bei '" & _Token(_Pos) & "'")
            Return Wert
        End Function

        ' Token: texts keep their opening quote, names and numbers stay as written.
        Private Sub Zerlegen()
            Dim i As Integer = 0
            While i < _Text.Length
                Dim c As Char = _Text(i)
                Dim Start As Integer = i
                If Char.IsWhiteSpace(c) OrElse c = ChrW(164) Then
                    ' Chr(164) stands for a line break in stored formulas.
                    i += 1
                    Continue While
                ElseIf c = """"c OrElse c = "'"c Then
                    Dim Ende As Integer = _Text.IndexOf(c, i + 1)
                    If Ende < 0 Then Throw New Exception("Text ohne schließendes Anführungszeichen: " & _Text.Substring(i))
                    i = Ende + 1
                ElseIf Char.IsDigit(c) Then
                    While i < _Text.Length AndAlso (Char.IsDigit(_Text(i)) OrElse _Text(i) = "."c)
                        i += 1
                    End While
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    While i < _Text.Length AndAlso (Char.IsLetterOrDigit(_Text(i)) OrElse "_.:".IndexOf(_Text(i)) >= 0)
                        i += 1
                    End While
                    If i < _Text.Length AndAlso _Text(i) = "$"c Then i += 1
                ElseIf i + 1 < _Text.Length AndAlso {"<>", "<=", ">="}.Contains(_Text.Substring(i, 2)) Then
                    i += 2
                ElseIf "+-*/()=<>,".IndexOf(c) >= 0 Then
                    i += 1
                Else
                    Throw New Exception("Unerwartetes Zeichen in der Formel: '" & c & "'")
                End If
                _Token.Add(_Text.Substring(Start, i - Start))
            End While
        End Sub

        Private Function Naechstes() As String
            Return If(_Pos < _Token.Count, _Token(_Pos), "")
        End Function

        Private Function Nimm(t As String) As Boolean
            If _Pos < _Token.Count AndAlso String.Equals(_Token(_Pos), t, StringComparison.OrdinalIgnoreCase) Then
                _Pos += 1
                Return True
            End If
            Return False
        End Function

        Private Sub Erwarte(t As String)
            If Not Nimm(t) Then Throw New Exception("Syntaxfehler in der Formel: '" & t & "' erwartet" & If(_Pos < _Token.Count, " bei '" & _Token(_Pos) & "'", " am Ende"))
        End Sub

        Private Function Oder() As Object
            Dim a As Object = Und()
            While Nimm("Or")
                Dim b As Object = Und()
                a = AlsBool(a) Or AlsBool(b)
            End While
            Return a
        End Function

        Private Function Und() As Object
            Dim a As Object = Nicht()
            While Nimm("And")
                Dim b As Object = Nicht()
                a = AlsBool(a) And AlsBool(b)
            End While
            Return a
        End Function

        Private Function Nicht() As Object
            If Nimm("Not") Then Return Not AlsBool(Nicht())
            Return Vergleich()
        End Function

        Private Function Vergleich() As Object
            Dim a As Object = Summe()
            Dim Op As String = Naechstes()
            If {"=", "<>", "<", ">", "<=", ">="}.Contains(Op) Then
                _Pos += 1
                Dim b As Object = Summe()
                Dim r As Integer
                If (TypeOf a Is Double OrElse TypeOf b Is Double) AndAlso IstZahl(a) AndAlso IstZahl(b) Then
                    r = AlsZahl(a).CompareTo(AlsZahl(b))
                ElseIf TypeOf a Is Date AndAlso TypeOf b Is Date Then
                    r = CDate(a).CompareTo(CDate(b))
                ElseIf TypeOf a Is Boolean AndAlso TypeOf b Is Boolean Then
                    r = CBool(a).CompareTo(CBool(b))
                Else
                    r = String.CompareOrdinal(AlsText(a), AlsText(b))
                End If
                Select Case Op
                    Case "=" : Return r = 0
                    Case "<>" : Return r <> 0
                    Case "<" : Return r < 0
                    Case ">" : Return r > 0
                    Case "<=" : Return r <= 0
                    Case Else : Return r >= 0
                End Select
            End If
            Return a
        End Function

        Private Function Summe() As Object
            Dim a As Object = Produkt()
            Do
                If Nimm("+") Then
                    Dim b As Object = Produkt()
                    If TypeOf a Is Double AndAlso TypeOf b Is Double Then
                        a = CDbl(a) + CDbl(b)
                    Else
                        a = AlsText(a) & AlsText(b)
                    End If
                ElseIf Nimm("-") Then
                    a = AlsZahl(a) - AlsZahl(Produkt())
                Else
                    Return a
                End If
            Loop
        End Function

        Private Function Produkt() As Object
            Dim a As Object = Vorzeichen()
            Do
                If Nimm("*") Then
                    a = AlsZahl(a) * AlsZahl(Vorzeichen())
                ElseIf Nimm("/") Then
                    Dim b As Double = AlsZahl(Vorzeichen())
                    If b = 0 Then Throw New Exception("Division durch 0")
                    a = AlsZahl(a) / b
                Else
                    Return a
                End If
            Loop
        End Function

        Private Function Vorzeichen() As Object
            If Nimm("-") Then Return -AlsZahl(Vorzeichen())
            If Nimm("+") Then Return AlsZahl(Vorzeichen())
            Return Element()
        End Function

        Private Function Element() As Object
            If _Pos >= _Token.Count Then Throw New Exception("Syntaxfehler: die Formel ist unvollständig")
            Dim t As String = _Token(_Pos)
            _Pos += 1
            If t = "(" Then
                Dim w As Object = Oder()
                Erwarte(")")
                Return w
            ElseIf t.StartsWith("""") OrElse t.StartsWith("'") Then
                Return t.Substring(1, t.Length - 2)
            ElseIf Char.IsDigit(t(0)) Then
                Dim z As Double
                If Not Double.TryParse(t, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, z) Then Throw New Exception("Ungültige Zahl: " & t)
                Return z
            ElseIf Char.IsLetter(t(0)) OrElse t(0) = "_"c Then
                If Nimm("(") Then Return Funktion(t)
                If t.Equals("True", StringComparison.OrdinalIgnoreCase) Then Return True
                If t.Equals("False", StringComparison.OrdinalIgnoreCase) Then Return False
                Return NamensWert(t)
            End If
            Throw New Exception("Syntaxfehler in der Formel bei '" & t & "'")
        End Function

        Private Function Funktion(name As String) As Object
            Dim Args As New List(Of Object)
            If Not Nimm(")") Then
                Do
                    Args.Add(Oder())
                Loop While Nimm(",")
                Erwarte(")")
            End If
            Dim Anzahl As Integer
            Select Case name.TrimEnd("$"c).ToUpper
                Case "NOW" : Anzahl = 0
                Case "LEFT" : Anzahl = 2
                Case "VAL" : Anzahl = 1
                ' Only Now, Left and Val, with or without a trailing "$", are known in this stub,
                ' and any other function name, such as Upper$ or Str$, throws "Unbekannte
                ' Funktion". The List & Label formula engine has a large function library that
                ' includes those functions.
                Case Else : Throw New Exception("Unbekannte Funktion: " & name)
            End Select
            If Args.Count <> Anzahl Then Throw New Exception("Die Funktion " & name & " erwartet " & Anzahl & " Parameter")
            Select Case name.TrimEnd("$"c).ToUpper
                Case "NOW"
                    Return Date.Now
                Case "LEFT"
                    Dim s As String = AlsText(Args(0))
                    Return s.Substring(0, CInt(Math.Max(0, Math.Min(s.Length, AlsZahl(Args(1))))))
                Case Else
                    Dim s As String = AlsText(Args(0)).Trim
                    If s.Contains(",") AndAlso Not s.Contains(".") Then s = s.Replace(",", ".")
                    Return Conversion.Val(s)
            End Select
        End Function

        Private Function NamensWert(name As String) As Object
            Dim w As Object = Nothing
            If Not Suchen(name, w) Then Throw New Exception("Unbekannter Name: " & name)
            If IsNothing(w) OrElse IsDBNull(w) Then Return ""
            If TypeOf w Is String OrElse TypeOf w Is Boolean OrElse TypeOf w Is Date Then Return w
            If IsNumeric(w) Then Return Convert.ToDouble(w)
            Return w.ToString
        End Function

        Private Function Suchen(name As String, ByRef w As Object) As Boolean
            If _LL.Variables.Werte.TryGetValue(name, w) Then Return True
            Return _MitFeldern AndAlso _LL.Fields.Werte.TryGetValue(name, w)
        End Function

        Private Shared Function IstZahl(w As Object) As Boolean
            Dim z As Double
            Return TypeOf w Is Double OrElse (TypeOf w Is String AndAlso Double.TryParse(CStr(w).Trim.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture, z))
        End Function

        Private Shared Function AlsZahl(w As Object) As Double
            If TypeOf w Is Double Then Return CDbl(w)
            If Not IstZahl(w) Then Throw New Exception("Der Wert '" & AlsText(w) & "' ist keine Zahl")
            Return Double.Parse(CStr(w).Trim.Replace(",", "."), NumberStyles.Float, CultureInfo.InvariantCulture)
        End Function

        Private Shared Function AlsBool(w As Object) As Boolean
            If TypeOf w Is Boolean Then Return CBool(w)
            If TypeOf w Is Double Then Return CDbl(w) <> 0
            Dim s As String = AlsText(w).Trim
            If s.Equals("True", StringComparison.OrdinalIgnoreCase) Then Return True
            If s.Equals("False", StringComparison.OrdinalIgnoreCase) Then Return False
            Throw New Exception("Der Wert '" & s & "' ist kein Wahrheitswert")
        End Function

        Private Shared Function AlsText(w As Object) As String
            If TypeOf w Is Double Then Return CDbl(w).ToString(CultureInfo.InvariantCulture)
            Return Convert.ToString(w, CultureInfo.CurrentCulture)
        End Function
    End Class

End Namespace
