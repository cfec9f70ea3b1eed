''' <summary>
''' A settings host window that shows one child settings form at a time as a borderless MDI child
''' docked to fill it. Each button passes a form name to Open_MDIForm_by_Name. The shared Einstform
''' variable holds the child currently shown. Opening a new child closes the previous one first, and
''' asking again for the child already shown does nothing. On load the mail settings child opens and
''' the log level is set from a program parameter. On closing, the child is closed and the main form
''' is shown and refreshed.
''' </summary>
Public Class FrmEinstAllgemein
	Private Sub FrmEinstAllgemein_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
		Try
			' Errors while closing the child are swallowed so that the main form is still restored
			' below.
			If Not IsNothing(Einstform) Then Einstform.Close()
		Catch ex As Exception
		End Try
		Try
			FrmHauptform.Hintergrundbild_laden()
		Catch ex As Exception
		End Try
		Protokoll.WriteEntry("Einstellungen wurden beendet", 999)
		FrmHauptform.Visible = True
		FrmHauptform.Menueleistefuellen()
		FrmHauptform.MenueDarstellung(True)
		FrmHauptform.Status_Eintragen()
	End Sub

	Private Sub FrmEinstAllgemein_Load(sender As Object, e As EventArgs) Handles Me.Load
		' Cleared so that the first open triggered below is not skipped as a repeat request.
		Einstform = Nothing
		lblDEMO.Visible = SelvolioLizenz.IST_Demoversion
		' The Maxdebug parameter, taken as False when null, switches the log level between 10 and
		' 0.
		If BooleanNotDBnull(FBGetProgrammParameter("Maxdebug", FBProgramParameterType.BOOLEAN, "APPPARAMETER", Nothing), False) Then
			Protokoll_Protokollierstufe = 10
		Else
			Protokoll_Protokollierstufe = 0
		End If
		' Opens the mail settings child as the starting page.
		cmdMail.PerformClick()
	End Sub

	Private Sub CmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
		Me.Close()
	End Sub

	Private Sub CmdMail_Click(sender As Object, e As EventArgs) Handles cmdMail.Click
		Open_MDIForm_by_Name("FrmEinstAllgMail")
	End Sub

	Private Sub CmdSelvoLio_Click(sender As Object, e As EventArgs) Handles cmdSelvoLio.Click
		Open_MDIForm_by_Name("FrmEinstAllgSellaTix")
	End Sub

	Private Sub CmdLieferanten_Click(sender As Object, e As EventArgs) Handles cmdLieferanten.Click
		Open_MDIForm_by_Name("FrmEinstAllgLief")
	End Sub

	Public Sub Open_MDIForm_by_Name(Formularname As String, Optional EinstFormularname As String = "")
		Dim ALLType As Type() = System.Reflection.Assembly.GetExecutingAssembly.GetTypes
		' With no second name, a request for the child already shown is ignored, compared
		' case-insensitively. For example, "frmeinstallgmail" while FrmEinstAllgMail is open exits
		' here.
		If Not IsNothing(Einstform) And EinstFormularname = "" Then
			If Einstform.Name.ToUpper = Formularname.ToUpper Then Exit Sub
		End If
		Try
			If Not IsNothing(Einstform) Then Einstform.Close()
		Catch ex As Exception
		End Try
		Einstform = Nothing

		Cursor.Current = Cursors.WaitCursor
		Try
			Einstform = ObjectFinder.CreateForm(Formularname)
			Einstform.MdiParent = Me
			Einstform.Dock = DockStyle.Fill
			Einstform.FormBorderStyle = FormBorderStyle.None
			Einstform.AutoScroll = True
			Einstform.Show()
		Catch ex As Exception
			' If creating the form by the given name fails, the assembly's types deriving directly
			' from Form are searched for a case-insensitive name match. Creation is then retried
			' with that type's exact spelling.
			For Each MYType As Type In ALLType
				If UCase(MYType.BaseType.ToString) = "SYSTEM.WINDOWS.FORMS.FORM" Then
					If MYType.Name.ToUpper = Formularname.ToUpper Then
						Formularname = MYType.Name
						Try
							Einstform = ObjectFinder.CreateForm(Formularname)
							Einstform.MdiParent = Me
							Einstform.Dock = DockStyle.Fill
							Einstform.FormBorderStyle = FormBorderStyle.None
							Einstform.AutoScroll = True
							Einstform.Show()
							' Skips the error report, so the message only appears when no retry
							' succeeds.
							GoTo Formular_geoeffnet
						Catch ex2 As Exception

						End Try
					End If
				End If
			Next
			Cursor.Current = Cursors.Default
			Meldung = "Das eingebettete MDI Formular: " & Formularname & " konnte nicht geöffnet werden - stimmt die Schreibweise?" & vbNewLine & ex.Message
			Protokoll.WriteErrorEntry(Meldung)
			MessageBox.Show(Meldung)
		End Try
' Both success paths end here to restore the cursor.
Formular_geoeffnet:
		Cursor.Current = Cursors.Default
	End Sub

	Private Sub CmdWartung_Click(sender As Object, e As EventArgs) Handles cmdWartung.Click
		Open_MDIForm_by_Name("FrmEinstAllgWartung")
	End Sub

	Private Sub PBoxCS_DoubleClick(sender As Object, e As EventArgs) Handles PBoxCS.DoubleClick
	End Sub

	Private Sub CmdFBDBView_Click(sender As Object, e As EventArgs) Handles cmdFBDBView.Click
		FBDataBaseConnection_for_Reorg = Nothing
		Open_MDIForm_by_Name("FrmEinstReorgFBSql")
	End Sub

	Private Sub CmdBPSpeedtest_Click(sender As Object, e As EventArgs) Handles cmdBPSpeedtest.Click
		Open_MDIForm_by_Name("FrmEinstReorgBPSpeedtest")
	End Sub

	Private Sub CMDBPFelder_Click(sender As Object, e As EventArgs) Handles CMDBPFelder.Click
		Open_MDIForm_by_Name("FrmEinstAllgBPFelder")
	End Sub

	Private Sub CmdCleanup_Click(sender As Object, e As EventArgs) Handles CmdCleanup.Click
		Open_MDIForm_by_Name("FrmEinstAllgCleanup")
	End Sub
End Class
