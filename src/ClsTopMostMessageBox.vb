Imports System.Drawing
Imports System.Windows.Forms

Public Class ClsTopMostMessageBox

    ''' <summary>
    ''' Shows the message box owned by a tiny topmost helper form, so the box appears above other
    ''' applications' windows.
    ''' </summary>
    Public Shared Function Show(message As String, title As String, buttons As MessageBoxButtons, icons As MessageBoxIcon) As DialogResult
        Dim topmostForm As Form = New Form()

        'Create a tiny form that doesn't appear on the screen
        topmostForm.Size = New Size(1, 1)
        topmostForm.StartPosition = FormStartPosition.Manual
        Dim rect = SystemInformation.VirtualScreen
        topmostForm.Location = New Point(rect.Bottom + 10, rect.Right + 10)
        topmostForm.Show()
        'Make this form the active form and make it TopMost
        topmostForm.Focus()
        topmostForm.BringToFront()
        topmostForm.TopMost = True
        'Finally show the MessageBox with the form just created as its owner
        Dim result As DialogResult = MessageBox.Show(topmostForm, message, title, buttons, icons)

        ' The helper form only exists to own the box. It is disposed once the box closes, and
        ' disposal errors are ignored.
        Try
            topmostForm.Dispose()
        Catch ex As Exception
        End Try

        Return result
    End Function
End Class
