' Loads and saves this settings form's field values. On load it calls Unterschiedfeld_hinzufügen,
' fills the controls from LIEFPARAMETER and sets the CSV file combo. On closing it writes the grid
' layout, the form fields and the open field assignment back, then closes the preview form.
Imports PureComponents.DBUtils
Imports PureComponents.EntrySet

Partial Public Class FrmEinstLiefFelder
    Inherits System.Windows.Forms.Form

    Private Sub FrmEinstLiefFelder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        'Grid Spaltensortierung/Layout sichern
        Dim gridLayoutOrder As String = LightGrid_SaveColumnLayoutOrder(DGVFelder)
        ' The layout string goes into APPPARAMETER under LAYOUT_ARTIKEL.
        FBSetProgrammParameter("LAYOUT_ARTIKEL", FBProgramParameterType.STRING, gridLayoutOrder, "APPPARAMETER", Nothing)

        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        ' The assignment box is "indirekt": the open row's formula and flags are saved here.
        FeldzuweisungSpeichern()

        If My.Forms.FrmVorschau.Visible Then
            ' Any error from closing the preview is swallowed, so this form still finishes
            ' closing.
            Try
                My.Forms.FrmVorschau.Close()
            Catch ex As Exception

            End Try
        End If

    End Sub


    Private Sub FrmEinstLiefFelder_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Protokoll.WriteEntry("Modul: Einstellungen->Felder (Artikel) wurde aufgerufen", BPLogLevel.DebugInfo)

        Unterschiedfeld_hinzufügen()
        Pure_Formularfelder_Laden(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        CSVDateicombo_setzen(Me)

        ' Both text boxes share one KeyDown handler.
        AddHandler txtArtikUebernehmen.KeyDown, AddressOf Pure_FeldKeyDown
        AddHandler txtFeldzuweisung.KeyDown, AddressOf Pure_FeldKeyDown

        'Konvertierung der Knöpfe
        cmdKleinGroß.Image = ImageListKleinGroß.Images(0)
        ' The text is cleared so only the image shows, and the Tag starts as MACHGROSS to match
        ' image 0.
        cmdKleinGroß.Text = ""
        cmdKleinGroß.Tag = "MACHGROSS"

    End Sub

End Class
