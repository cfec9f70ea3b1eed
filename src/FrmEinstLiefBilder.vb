Option Strict Off
Option Explicit On
Imports System.IO

''' <summary>
''' Supplier settings page "Bilder": the parameters that the picture import reads
''' (IMPORTBILDER, LOKALDATEIBILDER[TYP/TRENNER/QUOTE/HASHEADER/CODE], LOKALDATEIBILDERARTNR, WEBBILDn,
''' LOKALBILDn). Control names give the LIEFPARAMETER names (Pure_Formularfelder_Laden/_Schreiben).
''' The formula boxes work like those of the Dokumente page: drop a column from the preview,
''' double-click to mark a box, the marked box is evaluated against the preview row.
''' </summary>
Public Class FrmEinstLiefBilder

    Dim MarkierteTextbox As TextBox

    Private Sub FrmEinstLiefBilder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Pure_Formularfelder_Laden(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        CSVDateicombo_setzen(Me)

        MarkierteTextbox = txtLokaldateiBilderArtNr
        MarkierteTextbox.BackColor = Color.LightGreen
        For Each ctl In AllControls(Me)
            If ctl.Name.ToUpper.StartsWith("TXTWEBBILD") Or ctl.Name.ToUpper.StartsWith("TXTLOKALBILD") Or ctl.Name.ToUpper = "TXTLOKALDATEIBILDERARTNR" Then
                AddHandler ctl.DragDrop, AddressOf BildDRAGDROP
                AddHandler ctl.DragOver, AddressOf BildDRAGOVER
                AddHandler ctl.MouseDoubleClick, AddressOf BildMouseDoubleClick
                AddHandler ctl.TextChanged, AddressOf BildTextchanged
                AddHandler ctl.KeyDown, AddressOf Pure_FeldKeyDown
            End If
        Next
        BilderDarstellen(chkImportBilder.Checked)
        lblVorschau.Text = ""
    End Sub

    Private Sub FrmEinstLiefBilder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        If FrmVorschau.Visible Then
            FrmVorschau.Close()
        End If
    End Sub

    Private Sub ChkImportBilder_CheckedChanged(sender As Object, e As EventArgs) Handles chkImportBilder.CheckedChanged
        If Not chkImportBilder.Checked And FrmVorschau.Visible Then
            FrmVorschau.Close()
        End If
        BilderDarstellen(chkImportBilder.Checked)
    End Sub

    ' Everything but the import switch follows the switch; the file type then decides the
    ' CSV fields.
    Sub BilderDarstellen(Darstellen As Boolean)
        For Each ctl As Control In AllControls(Me)
            Dim Feldname As String = ctl.Name.ToUpper
            If Feldname.StartsWith("TXT") Or Feldname.StartsWith("COMBO") Or Feldname.StartsWith("CMD") Or Feldname.StartsWith("CHK") Then
                If Feldname <> "CHKIMPORTBILDER" Then ctl.Enabled = Darstellen
            End If
        Next
        If Darstellen Then Dateitypfelder_aktivieren(Me)
    End Sub

    Private Sub ComboLokaldateiBilderTyp_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboLokaldateiBilderTyp.SelectedIndexChanged
        Dateitypfelder_aktivieren(Me)
    End Sub

    Private Sub CmdLokaldateiBilder_Click(sender As Object, e As EventArgs) Handles cmdLokaldateiBilder.Click
        Dim Dia As New OpenFileDialog
        Dia.Filter = "CSV Dateien (.csv)|*.csv|TXT Dateien (.txt)|*.txt|XLS Dateien (.xls)|*.xls|XLSX Dateien (.xlsx)|*.xlsx|DBF Dateien (.dbf)|*.dbf|Alle Dateien (*.*)|*.*"
        Dia.Multiselect = False
        Try
            Dia.InitialDirectory = Path.GetDirectoryName(txtLokaldateiBilder.Text)
        Catch ex As Exception
        End Try
        If Dia.ShowDialog() = DialogResult.OK Then
            txtLokaldateiBilder.Text = Dia.FileName
            ' The file type follows the extension; unknown types become csv.
            Dim ext As String = Path.GetExtension(Dia.FileName).TrimStart("."c).ToLower
            Select Case ext
                Case "mdb", "csv", "dbf", "txt", "xls", "xlsx"
                    ComboLokaldateiBilderTyp.Text = ext
                Case Else
                    ComboLokaldateiBilderTyp.Text = "csv"
            End Select
            Dateitypfelder_aktivieren(Me)
        End If
    End Sub

    Private Sub CmdBilderVorschau_Click(sender As Object, e As EventArgs) Handles cmdBilderVorschau.Click
        If FrmVorschau.Visible Then
            FrmVorschau.Close()
        End If
        ' The picture file is read as the import reads it, but into the preview table.
        Pure_Formularfelder_Schreiben(Me, "LIEFPARAMETER", FB_CON_LieferantTabelle, Nothing)
        If Sylvan_Dateieinlesen(GetQuelldateiCSVIWerte("BILDER", "LIEFERANT")) Then
            FrmVorschau.Show()
            Vorschau_aktualisieren()
        Else
            MessageBox.Show(Meldung)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates the marked (green) box against the selected preview row into lblVorschau. Called
    ''' by FrmVorschau when another row is selected.
    ''' </summary>
    Public Sub Vorschau_aktualisieren()
        If Not FormIsVisible("frmVorschau") Then
            lblVorschau.Text = "<KEINE PREISTABELLE GEÖFFNET!>"
            Exit Sub
        End If
        LL19.LL_CurrentDataRow = FrmVorschau.GetCurrentVorschauDataRow()
        If IsNothing(LL19.LL_CurrentDataRow) Then Exit Sub
        If MarkierteTextbox.Text = "" Then
            lblVorschau.Text = ""
            Exit Sub
        End If
        LL_Define_Vars()
        Try
            lblVorschau.Text = LL19.LL.EvaluateExpression(MarkierteTextbox.Text, False)
            lblVorschau.BackColor = Color.LightGreen
        Catch ex As Exception
            lblVorschau.Text = "FEHLER:" & ex.Message
            lblVorschau.BackColor = Color.LightPink
        End Try
    End Sub

    Private Sub BildTextchanged(sender As Object, e As EventArgs)
        If CType(sender, TextBox).BackColor = Color.LightGreen Then Vorschau_aktualisieren()
    End Sub

    Private Sub BildMouseDoubleClick(sender As Object, e As MouseEventArgs)
        ' zweimal links klicken = Textbox markieren und Vorschau aktualisieren
        MarkierteTextbox.BackColor = Color.White
        MarkierteTextbox = CType(sender, TextBox)
        MarkierteTextbox.BackColor = Color.LightGreen
        Vorschau_aktualisieren()
    End Sub

    Private Sub BildDRAGOVER(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
            CType(sender, TextBox).Select(TextBoxCursorPos(sender, e.X, e.Y), 0)
            CType(sender, TextBox).Focus()
        End If
    End Sub

    Private Sub BildDRAGDROP(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.Text) Then
            Dim feldname As String = CType(e.Data.GetData(DataFormats.StringFormat), String)
            ' Wenn ein Feld schon belegt ist, dann immer ein + als Trennzeichen dazwischenstellen
            Feldname_einfuegen(CType(sender, TextBox), feldname)
        End If
    End Sub
End Class
