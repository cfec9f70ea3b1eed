Option Explicit On
Option Strict On

Imports FirebirdSql.Data.FirebirdClient
Imports PureComponents.EntrySet.Controls
Imports PureComponents.EntrySet.Messages
Imports PureComponents.EntrySet.ConfigurationDatabase
Imports PureComponents.EntrySet.ConfigurationDatabase.FBConfigurationDatabase
Module mdlPureComponentsFB

    ''' <summary>
    ''' Builds one UPDATE statement for the table named by BSource.DataMember. It takes each
    ''' data-bound control of the form and maps the name prefix to a column: "combo" is 5 characters
    ''' so Mid starts at 6, and "txt", "nud" and "chk" start at 4. Example: txtName with text O'Hara
    ''' yields "Name = 'O''Hara'". Controls with no bindings, or with "indirekt" in their Tag, are
    ''' skipped. Controls with other prefixes are also skipped.
    ''' </summary>
    Public Function FBFormulardatenSavePure_Bindsource(ByVal FRM As Form, ByVal BSource As BindingSource) As Boolean
        Dim strSQL As String = ""
        Dim str As String = ""

        strSQL = "Update " & BSource.DataMember & " SET "

        Dim bools As Integer = 0

        For Each ctl In AllControls(FRM)
            If Not IsNothing(ctl.DataBindings) AndAlso ctl.DataBindings.Count > 0 Then
                If InStr(StringNotNothing(ctl.Tag, "").ToLower, "indirekt") > 0 Then
                    GoTo nechste
                End If
            Else
                GoTo nechste
            End If
            If ctl.Name.StartsWith("combo", StringComparison.CurrentCultureIgnoreCase) Then
                If ctl.GetType.ToString = "PureComponents.EntrySet.Controls.ComboBox" Then
                    ' Replacestr is called with "'" and "''" so the text can sit inside the
                    ' single-quoted SQL literal.
                    str = Replacestr(CType(ctl, PureComponents.EntrySet.Controls.ComboBox).Text, "'", "''")
                Else
                    str = Replacestr(CType(ctl, System.Windows.Forms.ComboBox).Text, "'", "''")
                End If

                strSQL = strSQL & BSource.DataMember & "." & Mid(ctl.Name, 6) & " = '" & str & "',"
            ElseIf ctl.Name.StartsWith("txt", StringComparison.CurrentCultureIgnoreCase) Then
                If ctl.GetType.ToString = "PureComponents.EntrySet.Controls.EditBox" Then
                    str = Replacestr(CType(ctl, PureComponents.EntrySet.Controls.EditBox).Text, "'", "''")
                Else
                    str = Replacestr(CType(ctl, System.Windows.Forms.TextBox).Text, "'", "''")
                End If
                strSQL = strSQL & BSource.DataMember & "." & Mid(ctl.Name, 4) & " = '" & str & "',"
            ElseIf ctl.Name.StartsWith("nud", StringComparison.CurrentCultureIgnoreCase) Then
                If ctl.GetType.ToString = "PureComponents.EntrySet.Controls.SpinEditBox" Then
                    str = Replacestr(CType(ctl, PureComponents.EntrySet.Controls.SpinEditBox).Text, "'", "''")
                Else
                    str = Replacestr(CType(ctl, System.Windows.Forms.NumericUpDown).Text, "'", "''")
                End If
                strSQL = strSQL & BSource.DataMember & "." & Mid(ctl.Name, 4) & " = '" & str & "',"
            ElseIf ctl.Name.StartsWith("chk", StringComparison.CurrentCultureIgnoreCase) Then
                ' chkListbox controls are skipped. Other chk controls are cast only to the
                ' PureComponents CheckBox and written unquoted as 1 or 0.
                If ctl.Name.StartsWith("chkListbox", StringComparison.CurrentCultureIgnoreCase) Then
                Else
                    If CType(ctl, PureComponents.EntrySet.Controls.CheckBox).Checked Then
                        bools = 1
                    Else
                        bools = 0
                    End If
                    strSQL = strSQL & BSource.DataMember & "." & Mid(ctl.Name, 4) & " = " & bools & ","
                End If
            Else
            End If
nechste:
        Next 'ctl


        ' Removes the comma left after the last assignment.
        strSQL = Left(strSQL, Len(strSQL) - 1)

        ' The WHERE clause uses bpparameter2.id with BPParameter2_ID only for that table. Every
        ' other DataMember is filtered by bpparameter.id with BPParameter_ID.
        If BSource.DataMember.ToLower = "bpparameter2" Then
            strSQL = strSQL & " Where bpparameter2.id = " & BPParameter2_ID & ";"
        Else
            strSQL = strSQL & " Where bpparameter.id = " & BPParameter_ID & ";"
        End If

        FBExecuteSQLNonQuery(strSQL, Nothing, "")

        ' Returns True once the execute call has returned.
        Return True

    End Function

End Module
