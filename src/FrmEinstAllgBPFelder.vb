''' <summary>
''' Settings page "büro+ Felder": shows the ERP field list stored in BPFELDER (main database) and
''' reads it anew from büro+ on request (MdlBPFelderFB.BPFelder_TabelleAnlegen).
''' </summary>
Public Class FrmEinstAllgBPFelder

    Private Sub FrmEinstAllgBPFelder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        BPFelder_anzeigen()
    End Sub

    Private Sub CmdBPFelderEinlesen_Click(sender As Object, e As EventArgs) Handles cmdBPFelderEinlesen.Click
        Cursor.Current = Cursors.WaitCursor
        Protokoll.WriteEntry("büro+ Feldliste wird neu eingelesen.", 999)
        MdlBPFelderFB.BPFelder_TabelleAnlegen()
        BPFelder_anzeigen()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub BPFelder_anzeigen()
        DGVBPFelder.DataSource = Nothing
        If Not FBExistsTable("BPFELDER") Then Exit Sub
        FBFillDataset("BPFELDER", FBDataAdapter_BPFelder, "", "Select * from BPFELDER order by TABELLE, FELDNAME")
        If FBDataset.Tables.Contains("BPFELDER") Then
            DGVBPFelder.DataSource = FBDataset.Tables("BPFELDER")
        End If
    End Sub
End Class
