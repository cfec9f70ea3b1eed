' Lets the user choose, for each enabled price number, how the sales price is preset and whether
' VAT is included, and also set the EVKNULLKALK flag. All of these are stored as supplier
' parameters in the LIEFPARAMETER section. Load builds three grid columns in a fixed order, fills
' one row per price number from the stored values with defaults, and shows a help note.
' FormClosing walks the same rows and writes each cell back by column position, so it depends on
' the column order set up in Load.
Imports PureComponents.EntrySet
Public Class FrmEinstLiefVKPreisgruppe
    Private Sub FrmEinstLiefVKPreisgruppe_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim _NR As String
        Dim _VK As String
        Dim _VKINKLMWST As String

        ' Cell 0 holds the row's price number as text and becomes the key suffix. Cells 1 and 2
        ' follow Load's column order: the preset choice, then the VAT flag as "1" or "0".
        For ZEILE As Integer = 0 To Me.DGVVKPreisvorgabe.Rows.Count - 1
            _NR = CStr(DGVVKPreisvorgabe.Rows(ZEILE).Cells(0).Value)
            _VK = CStr(DGVVKPreisvorgabe.Rows(ZEILE).Cells(1).Value)
            _VKINKLMWST = CStr(DGVVKPreisvorgabe.Rows(ZEILE).Cells(2).Value)
            FBSetProgrammParameter("VKINKLMWST" & _NR, FBProgramParameterType.STRING, _VKINKLMWST, "LIEFPARAMETER", FB_CON_LieferantTabelle)
            FBSetProgrammParameter("VKVorgabe" & _NR, FBProgramParameterType.STRING, _VK, "LIEFPARAMETER", FB_CON_LieferantTabelle)
        Next

        ' Written once after the loop, separately from the grid rows.
        FBSetProgrammParameter("EVKNULLKALK", FBProgramParameterType.BOOLEAN, (chkEVKNullKALK.Checked), "LIEFPARAMETER", FB_CON_LieferantTabelle)

    End Sub
    Private Sub FrmEinstLiefVKPreisgruppe_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim _NR As String
        Dim _VK As String
        Dim _VKINKLMWST As String

        ' Columns are added as text, combo and checkbox, giving them indices 0, 1 and 2, which
        ' FormClosing reads by position.
        Dim SPALTEVKBez As New DataGridViewTextBoxColumn
        Dim SPALTEVK As New DataGridViewComboBoxColumn
        Dim SPALTEVKINKLMWST As New DataGridViewCheckBoxColumn
        Dim ZEILE As String()

        DGVVKPreisvorgabe.Columns.Add(SPALTEVKBez)
        SPALTEVKBez.HeaderText = "VK"
        SPALTEVKBez.Name = "VK"
        SPALTEVKBez.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        SPALTEVKBez.DefaultCellStyle.Format = "##"
        ' The number column is read-only, so the key suffix written back on close cannot be edited
        ' by the user.
        SPALTEVKBez.ReadOnly = True
        SPALTEVKBez.SortMode = DataGridViewColumnSortMode.NotSortable

        ' A stored preset is shown as a choice only if it equals one of these five strings; the
        ' load default KALKULATION is the first.
        SPALTEVK.Items.Add("KALKULATION")
        SPALTEVK.Items.Add("EK PREIS")
        SPALTEVK.Items.Add("EVK BRUTTO")
        SPALTEVK.Items.Add("EVK NETTO")
        SPALTEVK.Items.Add("MANUELL")
        SPALTEVK.Name = "VKVORGABE"
        SPALTEVK.DataPropertyName = "VKVORGABE"
        SPALTEVK.HeaderText = "Preisvorgabe"
        SPALTEVK.DisplayMember = "VKVORGABE"
        SPALTEVK.SortMode = DataGridViewColumnSortMode.NotSortable
        SPALTEVK.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        DGVVKPreisvorgabe.Columns.Add(SPALTEVK)

        SPALTEVKINKLMWST.DataPropertyName = "VKINKLMWST"
        SPALTEVKINKLMWST.HeaderText = "inkl. MwSt?"
        SPALTEVKINKLMWST.Name = "VKINKLMWST"
        ' String true and false values let the checkbox cell take the "1"/"0" strings read from
        ' and saved to the parameters directly.
        SPALTEVKINKLMWST.TrueValue = "1"
        SPALTEVKINKLMWST.FalseValue = "0"

        DGVVKPreisvorgabe.Columns.Add(SPALTEVKINKLMWST)

        ' The upper bound is inclusive, so there are BPAnzahl_freigeschalteter_Preise + 1 rows.
        ' With a value of 3, rows 0 to 3 read the keys VKVORGABE0 through VKVORGABE3.
        For ROW As Integer = 0 To BPAnzahl_freigeschalteter_Preise
            _NR = ROW.ToString
            _VK = CStr(FBGetProgrammParameter("VKVORGABE" & ROW.ToString, FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle))
            ' An unset preset falls back to KALKULATION.
            If _VK = "" Then _VK = "KALKULATION"

            _VKINKLMWST = CStr(FBGetProgrammParameter("VKINKLMWST" & ROW.ToString, FBProgramParameterType.STRING, "LIEFPARAMETER", FB_CON_LieferantTabelle))
            ' A missing VAT flag defaults to "1", which shows the box as checked.
            If _VKINKLMWST = "" Then _VKINKLMWST = "1"

            ' The array order matches the column order, so Rows.Add fills the number, preset and
            ' VAT flag cells.
            ZEILE = New String() {_NR, _VK, _VKINKLMWST}
            DGVVKPreisvorgabe.Rows.Add(ZEILE)

        Next

        chkEVKNullKALK.Checked = CBool(FBGetProgrammParameter("EVKNULLKALK", FBProgramParameterType.BOOLEAN, "LIEFPARAMETER", FB_CON_LieferantTabelle))
        ' The note says prices come from the surcharge calculations set up in büro+, that only
        ' this grid's checkbox decides whether VAT is added, and that EK prices must always be
        ' net.
        Meldung = "Hinweis:" & vbNewLine
        Meldung += "Die Preise werden errechnet anhand der Zuschlagskalkulationen, die im büro+ hinterlegt sind." & vbNewLine
        Meldung += "büro+: Bearbeiten --> Parameter --> Artikel --> Zuschlagskalkulationen" & vbNewLine
        Meldung += "In den Zuschlagskalkulationen kann zusätzlich hinterlegt werden, ob der Preis 'ist netto' ist." & vbNewLine
        Meldung += "Diese Einstellung spielt für SelvoLio KEINE Rolle - ob die MwSt. draufgerechnet wird oder nicht entscheidet alleine der hier gesetzte Haken." & vbNewLine
        Meldung += "Die EK Preise müssen immer als NETTO Preise angegeben werden!" & vbNewLine
        Meldung += "Das bei der Feldzuweisung berücksichtigen - und gegebenenfalls da korrekt auf 'Netto-Preis' berechnen lassen."

        lblHinweis.Text = Meldung

    End Sub


End Class
