' Shows a live preview of the field-assignment formula in txtFeldzuweisung, evaluated against the
' current row of the preview form, and stores the identifiers the formula uses. Typing in the box
' and a row change in the preview both lead to Feldzuweisung_Textchange. It needs a selected grid
' row, an open preview, a target ID and a data row. It then writes the identifier list to
' Feldzuweisungen for lblID and evaluates the formula into lblVorschau. Pink marks errors, empty
' mandatory fields and over-long strings; green marks success.
Partial Public Class FrmEinstLiefFelder
    Inherits System.Windows.Forms.Form

    Private Sub TxtFeldzuweisung_TextChanged(sender As Object, e As EventArgs) Handles txtFeldzuweisung.TextChanged
        ' While the preview form is hidden, the label is hidden and cleared and nothing is
        ' evaluated.
        If FrmVorschau.Visible = False Then
            lblVorschau.Visible = False
            lblVorschau_Hinweis.Visible = False
            lblVorschau.Text = ""
            Exit Sub
        Else
            lblVorschau.Visible = True
            lblVorschau_Hinweis.Visible = True
            Feldzuweisung_Textchange()
        End If
    End Sub
    ''' <summary>
    ''' Called when the preview row changes, so the unchanged formula is evaluated again against the
    ''' new row.
    ''' </summary>
    Public Sub Vorschau_Reihe_geändert()
        Feldzuweisung_Textchange()
    End Sub
    Public Sub Feldzuweisung_Textchange()
        If IsNothing(DGVFelder.CurrentRow) Then
            Exit Sub
        End If

        If FormIsVisible("frmVorschau") = False Then
            lblVorschau.Text = "<KEINE PREISTABELLE GEÖFFNET!>"
            lblVorschau.Style.BackColor = Color.LightPink
            lblVorschau.Visible = False
            lblVorschau_Hinweis.Visible = False
            cmdLL_FX.Enabled = False
            Exit Sub
        End If

        cmdLL_FX.Enabled = True
        lblVorschau.Visible = True
        lblVorschau_Hinweis.Visible = True

        ' Empty text and the literal "ID" both count as no target field, since the UPDATE below
        ' needs a row ID.
        If lblID.Text = "" Or lblID.Text = "ID" Then
            lblVorschau.Text = "<KEIN ZIELFELD AUSGEWÄHLT>"
            lblVorschau.Style.BackColor = Color.LightPink
            cmdLL_FX.Enabled = False
            Exit Sub
        End If
        LL19.LL_CurrentDataRow = FrmVorschau.GetCurrentVorschauDataRow()

        ' Without a data row the method stops early, leaving the label as set above.
        If IsNothing(LL19.LL_CurrentDataRow) = True Then
            Exit Sub
        End If
        LL_Define_Vars()

        txtFeldzuweisung.BackColor = Color.LightGreen
        lblVorschau.Style.BackColor = Color.White

        Dim formular As String = txtFeldzuweisung.Text

        Dim Attribut As String = lblFeldname.Text
        Formular_FX_LetztesZielFeld = lblFeldname.Text
        LL_Define_Fields(lblFeldname.Text, True)

        Dim HasFields As Boolean
        If LL19.LL.Fields.Count > 0 Then
            HasFields = True
        Else
            HasFields = False
        End If
        Dim result As String = ""
        ' An empty formula clears the stored identifier list; a failure of that update is silently
        ' ignored.
        If formular.Trim = "" Then
            lblVorschau.Text = ""
            Try
                Dim SQL = "Update Feldzuweisungen set UsedIdentifiers='' " & "where ID=" & CLng(Val(lblID.Text)) & ";"
                FBExecuteSQLNonQuery(SQL, FB_CON_LieferantTabelle, result)
            Catch ex As Exception
            End Try
        Else
            'Get identifiers from Textbox and save in database
            Try
                ' Single quotes are doubled to keep the SQL literal intact; Val turns "12abc" into
                ' 12 and non-numeric text into 0.
                Dim SQL = "Update Feldzuweisungen set UsedIdentifiers='" & Replace(LL19.LL_Get_UsedIdentifierslist(formular), "'", "''") & "' " & "where ID=" & CLng(Val(lblID.Text)) & ";"
                FBExecuteSQLNonQuery(SQL, FB_CON_LieferantTabelle, result)

                ' Any exception from the update or evaluation becomes a "FEHLER:" message and is
                ' logged.
                lblVorschau.Text = Replacestr(LL19.LL.EvaluateExpression(formular, HasFields), "¶", vbNewLine)
            Catch ex As Exception
                Meldung = "FEHLER:" & ex.Message
                lblVorschau.Text = Meldung
                Protokoll.WriteErrorEntry("Lieferantenfelder Feldzuweisung_Textchange:" & Meldung)
            End Try
        End If

        If Ist_Pflichtfeld = True And lblVorschau.Text.Trim = "" Then
            lblVorschau.Text = "FEHLER: Pflichtfeld nicht gefüllt"
        End If
        ' Errors are detected only by the "FEHLER" prefix, which covers exception texts and the
        ' mandatory-field message.
        If lblVorschau.Text.StartsWith("FEHLER") Then
            lblVorschau.Style.BackColor = Color.LightPink
        Else
            lblVorschau.Style.BackColor = Color.LightGreen
        End If

        ' With length 10 and a 12-character STRING result, the label turns pink and gets the hint;
        ' a length of 0 skips the check.
        If Val(lblFeldlaenge.Text) > 0 And lblFeldtyp.Text = "STRING" Then
            If lblVorschau.Text.Length > Val(lblFeldlaenge.Text) Then
                lblVorschau.Style.BackColor = Color.LightPink
                lblVorschau.Text = lblVorschau.Text & "    !! [FELD ZU LANG - evtl. mit LEFT$(xxx," & lblFeldlaenge.Text & ") arbeiten.]"
            End If
        End If
    End Sub
End Class
