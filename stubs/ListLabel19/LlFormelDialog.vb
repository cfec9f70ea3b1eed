' Stand-in for combit List & Label 19 (combit.ListLabel19): the formula edit dialog behind
' LlDlgEditLine, a plain form written from the callers in src/: the formula in a text box, the
' defined names to pick from (a double-click inserts one at the cursor), OK and Abbrechen.
Imports System.Drawing
Imports System.Windows.Forms

Namespace combit.ListLabel19

    Friend Class LlFormelDialog
        Inherits Form

        Private ReadOnly txtFormel As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 10)}
        Private ReadOnly lstNamen As New ListBox With {.Dock = DockStyle.Right, .Width = 260, .Sorted = True}

        Friend Sub New(ll As ListLabel, formel As String, titel As String, mitFeldern As Boolean)
            Text = titel
            Size = New Size(760, 360)
            StartPosition = FormStartPosition.CenterParent
            txtFormel.Text = formel
            lstNamen.Items.AddRange(ll.Variables.Namen.ToArray)
            If mitFeldern Then lstNamen.Items.AddRange(ll.Fields.Namen.ToArray)
            AddHandler lstNamen.DoubleClick, Sub()
                                                 If lstNamen.SelectedItem IsNot Nothing Then txtFormel.SelectedText = CStr(lstNamen.SelectedItem)
                                                 txtFormel.Focus()
                                             End Sub

            Dim cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Right}
            Dim cmdAbbrechen As New Button With {.Text = "Abbrechen", .DialogResult = DialogResult.Cancel, .Dock = DockStyle.Right}
            Dim pnlKnöpfe As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
            pnlKnöpfe.Controls.Add(cmdOK)
            pnlKnöpfe.Controls.Add(cmdAbbrechen)
            Controls.Add(txtFormel)
            Controls.Add(lstNamen)
            Controls.Add(pnlKnöpfe)
            AcceptButton = cmdOK
            CancelButton = cmdAbbrechen
        End Sub

        Friend ReadOnly Property Formel As String
            Get
                Return txtFormel.Text
            End Get
        End Property
    End Class

End Namespace
