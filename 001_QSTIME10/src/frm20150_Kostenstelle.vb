''' <summary>
''' Lists, saves and deletes cost centres. Each save or delete ends by closing and disposing the
''' list objects in cDB and rebuilding the grid from a fresh query, so the grid always reflects the
''' table after the change.
''' </summary>
Public Class frm20150_Kostenstelle

	Private Sub frm20150_Kostenstelle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Must be set before anything else, because the later showMesForm calls in this form pass
		' lngPcOBJNR as their message form number.
		lngPcOBJNR = 20150
		Call subLIZENZ()

		If intPcDEV = 1 Then
			'frmDEV Layout ändern: Nur zum programmieren und gestalten!!!
			chkDEV.Visible = True
		End If

		Try
			'-----------------------------------------------------------------------------------------
			'ACCOUNT für die Berechnung holen 	
			If cDB.tAC_READ Then
				' The form is refused only when tAC_READ is true and tACOFF is false. When
				' tAC_READ is false the rights check is skipped entirely and the list loads.
				If cDB.tACOFF = False Then
					'ACCOUNT = tacOFF öffnen ist distinct an ACOD gebunden
					'prüfen der Berechtigung!!!
					If cMES.showMesForm(100, 1, "DE") = False Then
						strPcERRTXT = "Keine Berechtigung zum Öffnen!"
						' The Yes/No answer goes into intRESP, but the form closes whichever
						' button is pressed.
						intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
					End If
					' Closing from inside Load needs the Exit Sub that follows, so the grid query
					' below never runs for a refused user.
					Me.Close()
					Exit Sub
				End If
			End If
			'-----------------------------------------------------------------------------------------
			Call cDB.tKSF_CLOSE()
			' The query text goes into the shared strPcSQL right before the parameterless
			' tKS_OPEN_SQL call. The same three steps are repeated after save and delete.
			strPcSQL = "SELECT KSNR, KSBEZ FROM tblKostenstelle WHERE ((KSMANR LIKE ?) And (KSSTORT LIKE ?)) ORDER BY KSNR;"
			If cDB.tKS_OPEN_SQL() Then
				With dgv01
					.DataSource = cDB.dtKSF
					.Columns(0).HeaderText = "Kostenstelle"
					.Columns(1).HeaderText = "Bezeichnung"
					.Columns(1).Width = 250
				End With
			End If
			txtKSNR.Focus()
		Catch ex As Exception
			' Only the last 50 characters of the stack trace are kept, which keeps the message box
			' short.
			strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
			If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
				strPcERRTXT = "Fehler beim Öffnen Kostenstellenverwaltung: " & strPcERRMES
				MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If

		End Try
	End Sub

	Private Sub tsb03_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		txtKSNR.Text = ""
		txtKSBEZ.Text = ""
		txtKSNR.Focus()
	End Sub

	''' <summary>
	''' Only handles a click on an existing row; with no current row the text boxes keep whatever
	''' they held.
	''' </summary>
	Private Sub dgv01_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv01.CellClick
		Dim intROW As Integer
		If dgv01.CurrentRow Is Nothing Then
			Exit Sub
		End If
		intROW = dgv01.CurrentRow.Index
		' Column 0 is KSNR and column 1 is KSBEZ, matching the SELECT order, so each value is
		' copied both into the edit boxes and into cDB.
		txtKSNR.Text = dgv01.Item(0, intROW).Value
		cDB.tKSNR = dgv01.Item(0, intROW).Value
		txtKSBEZ.Text = dgv01.Item(1, intROW).Value
		cDB.tKSBEZ = dgv01.Item(1, intROW).Value
	End Sub

	''' <summary>
	''' Fires once, 2000 ms after a save or delete shows its status label, then disables itself so
	''' the label is not hidden again later.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		lbl98.Visible = False
		lbl99.Visible = False
		Timer1.Enabled = False
	End Sub

	Private Sub BUTH01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH01.Click
		Me.Close()
	End Sub

	Private Sub BUTH02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH02.Click
		' The number is validated before the description, so an entry with both fields empty only
		' reports the missing number.
		If txtKSNR.Text = "" Then
			If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
				strPcERRTXT = "Bitte geben Sie zunächst eine Kostenstelle ein!"
				MessageBox.Show(strPcERRTXT)
			End If
			Exit Sub
		End If
		If txtKSBEZ.Text = "" Then
			If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
				strPcERRTXT = "Die Bezeichnung fehlt!"
				MessageBox.Show(strPcERRTXT)
			End If
			Exit Sub
		End If
		Try
			' The key from the text box, not the grid selection, is placed in cDB.tKSNR before
			' tKS_OPEN and tKS_FIND run, so typing a new number creates a new record.
			cDB.tKSNR = txtKSNR.Text
			If cDB.tKS_OPEN Then
				If cDB.tKS_FIND Then
					' drKS being Nothing after a successful find selects the insert branch;
					' otherwise the found row is updated. Only the right for the branch actually
					' taken is checked.
					If cDB.drKS Is Nothing Then
						'NEU 
						If cDB.tACNEU = False Then
							'ACCOUNT prüfen
							If cMES.showMesForm(100, 4, "DE") = False Then
								strPcERRTXT = "Keine Berechtigung zum Anlegen!"
								MessageBox.Show(strPcERRTXT)
							End If
							Exit Sub
						End If
						cDB.drKS = cDB.dtKS.NewRow
						' A new row carries the current company and site from strPcMANR and
						' strPcSTORT, not values typed by the user.
						cDB.drKS("KSMANR") = strPcMANR
						cDB.drKS("KSSTORT") = strPcSTORT
						cDB.drKS("KSNR") = txtKSNR.Text
						cDB.drKS("KSBEZ") = txtKSBEZ.Text
						cDB.dtKS.Rows.Add(cDB.drKS)
					Else
						'AEN GEFUNDEN
						'ACCOUNT prüfen ändern
						If cDB.tACAEN = False Then
							If cMES.showMesForm(100, 2, "DE") = False Then
								strPcERRTXT = "Keine Berechtigung zum Ändern!"
								MessageBox.Show(strPcERRTXT)
							End If
							Exit Sub
						End If
						cDB.drKS("KSNR") = txtKSNR.Text
						cDB.drKS("KSBEZ") = txtKSBEZ.Text
					End If
				End If
				If cDB.tKS_UPDATE Then
					lbl99.Visible = True
					Timer1.Enabled = True
				End If
				' The old list command, adapter and table are torn down before the rebuild. The
				' grid stays bound to the cleared dtKSF until its DataSource is replaced a few
				' lines later.
				Call cDB.tKS_CLOSE()
				cDB.cmKSF.Dispose()
				cDB.daKSF.Dispose()
				cDB.dtKSF.Clear()
				cDB.dtKSF.Dispose()

				strPcSQL = "SELECT KSNR, KSBEZ FROM tblKostenstelle WHERE ((KSMANR LIKE ?) And (KSSTORT LIKE ?)) ORDER BY KSNR;"
				If cDB.tKS_OPEN_SQL() Then
					With dgv01
						.DataSource = cDB.dtKSF
						.Columns(0).HeaderText = "Kostenstelle"
						.Columns(1).HeaderText = "Bezeichnung"
						.Columns(1).Width = 250
					End With
				End If
			End If

			' The fields are cleared even when tKS_OPEN fails, so a failed open leaves no visible
			' trace besides the missing status label.
			txtKSNR.Text = ""
			txtKSBEZ.Text = ""
			txtKSNR.Focus()

		Catch ex As Exception
			strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
			If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
				strPcERRTXT = "Fehler beim Speichern Kostenstelle: " & strPcERRMES
				MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		End Try
	End Sub

	Private Sub BUTH03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH03.Click
		If txtKSNR.Text = "" Then
			If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
				strPcERRTXT = "Bitte wählen Sie zunächst eine Kostenstelle aus!"
				MessageBox.Show(strPcERRTXT)
			End If
			Exit Sub
		End If
		'-----------------------------------------------------------------------------------------------------------------
		'prüfen ACCOUNT ACLOE
		If cDB.tACLOE = False Then
			'Keine Berechtigung löschen
			If cMES.showMesForm(100, 3, "DE") = False Then
				strPcERRTXT = "Keine Berechtigung zum Löschen!"
				intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
			End If
			Exit Sub
		End If
		'------------------------------------------------------------------------------------------------------------------
		'Datensätze in Verknüpfung suchen
		'------------------------------------------------------------------------------------------------------------------
		strPcSQL = "SELECT KSMANR, KSSTORT, KSNR, PNNR FROM tblKostenstelle INNER JOIN tblPersonal ON tblKostenstelle.KSNR = tblPersonal.PNKST AND tblKostenstelle.KSMANR = tblPersonal.PNMANR AND tblKostenstelle.KSSTORT = tblPersonal.PNSTORT WHERE ((KSMANR LIKE ?) AND (KSSTORT LIKE ?) AND (KSNR LIKE ?));"
		' The parameters are passed in the order company, site, number, matching the three LIKE
		' placeholders. The join returns one row per staff record of this client and site whose PNKST equals this cost
		' centre.
		cDB.dt0.Clear()
		cDB.cm0 = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, txtKSNR.Text)
		' If this lookup fails to open, the usage check is skipped and deletion continues to the
		' confirmation.
		If cDB.t0_OPEN_SQL Then
			intPcGES = cDB.dt0.Rows.Count
			If intPcGES > 0 Then 'Mindestens ein Datensatz gefunden
				'Kostenstelle ist noch in Personalnummer vergeben!
				If Not cMES.showMesForm(lngPcOBJNR, 5, "DE") Then
					strPcERRTXT = "ACHTUNG! Mindestens eine Personalnummer enthält noch die zu löschende Kostenstelle!"
					intRESP = MessageBox.Show(strPcERRTXT, "Löschen nicht möglich!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				End If
				Exit Sub
			End If
		End If

		If Not cMES.showMesForm(lngPcOBJNR, 7, "DE") Then
			strPcERRTXT = "Soll die Kostenstelle wirklich gelöscht werden?"
			intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
		End If
		' DialogResult.Yes has the value 6. When showMesForm returns True no box is shown here, so
		' intRESP keeps the value it had before and that value decides.
		If intRESP <> vbYes Then
			Exit Sub
		End If

		Try
			'Lizensiert. Kostenstelle holen und löschen.
			cDB.tKSNR = txtKSNR.Text
			If cDB.tKS_OPEN Then
				If cDB.tKS_FIND Then
					' An unknown number finds no row: nothing to delete.
					If cDB.drKS Is Nothing Then Exit Sub
					cDB.drKS.Delete()
				End If
				strPcERRTXT = "Die Kostenstelle  " & txtKSNR.Text & "  wurde gelöscht!"
				If cDB.tKS_UPDATE Then
					' The deletion is logged only after a successful update, and the status label
					' appears only if logging succeeds.
					If cMES.funPROTOKOLL(strPcERRTXT) = True Then
						lbl98.Visible = True
						Timer1.Enabled = True
					End If
				End If
				Call cDB.tKS_CLOSE()
				cDB.cmKSF.Dispose()
				cDB.daKSF.Dispose()
				cDB.dtKSF.Clear()
				cDB.dtKSF.Dispose()
				strPcSQL = "SELECT KSNR, KSBEZ FROM tblKostenstelle WHERE ((KSMANR LIKE ?) And (KSSTORT LIKE ?)) ORDER BY KSNR;"
				If cDB.tKS_OPEN_SQL() Then
					With dgv01
						.DataSource = cDB.dtKSF
						.Columns(0).HeaderText = "Kostenstelle"
						.Columns(1).HeaderText = "Bezeichnung"
						.Columns(1).Width = 250
					End With
				End If
			End If

			txtKSNR.Text = ""
			txtKSBEZ.Text = ""
			txtKSNR.Focus()

		Catch ex As Exception
			strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
			If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
				strPcERRTXT = "Fehler beim Löschen Kostenstelle: " & strPcERRMES
				MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		End Try
	End Sub

	Private Sub BUTH04_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH04.Click
		'20150 - Listenreport
		strPcREPNR = "20150A"
		bolPcREPDESIGN = False 'ACHTUNG: False = neuer Bericht, True = in Design-Ansicht öffnen!!

		' Design mode needs both the developer flag and the checkbox, which Load only makes
		' visible when intPcDEV is 1.
		If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
			'frmDEV Layout ändern: Nur zum programmieren und gestalten!!!
			bolPcREPDESIGN = True
			strPcERRTXT = "+ + +   Report 20150A im Designmodus geöffnet.   + + +"
			cMES.funPROTOKOLL(strPcERRTXT)
		End If

		' Single quotes in company and site are doubled because these values are embedded as
		' literals here, unlike the placeholder queries above. strPcREPNR and strPcSQLDRU are set
		' before frmPREVIEW is shown.
		strPcSQLDRU = "SELECT * FROM tblKostenstelle WHERE ((KSMANR LIKE '" & Replace(strPcMANR, "'", "''") & "') And (KSSTORT LIKE '" & Replace(strPcSTORT, "'", "''") & "')) ORDER BY KSNR;"
		frmPREVIEW.Show()
		frmPREVIEW.WindowState = FormWindowState.Maximized
	End Sub

	Private Sub frm20150_Kostenstelle_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
		'--------------------------------------------------------------------------------------------------------------
		Dim intMIDDLE_Y As Integer
		Dim intMIDDLE_X As Integer
        ' The halves are formatted to whole numbers and then converted to Integer. For example, a
        ' height of 1200 gives 600, so Panel1.Top becomes 120.
        intMIDDLE_Y = Format(Me.Height / 2, "0")
        intMIDDLE_X = Format(Me.Width / 2, "0")


        'Panel Menu STANDARD
		'--------------------------------------------------------------------------------------------------------------
		Panel1.Left = 0
		' For a height of 800 the middle is 400, and 400 − 480 is negative, so Panel1 is pinned at
		' the top instead of moving off screen.
		If intMIDDLE_Y - 480 < 0 Then
			Panel1.Top = 0
		Else
			Panel1.Top = intMIDDLE_Y - 480
		End If
        Panel1.Width = Me.Width

		' An alpha of 180 out of 255 is applied to SteelBlue on every resize.
		Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
		
		Panel2.Left = 0
		' Keeps the footer 78 pixels above the bottom edge; with a height of 800 its Top is 722.
		Panel2.Top = Me.Height - 78
		Panel2.Width = Me.Width

        ' The footer items are placed by fixed offsets from the right edge. At a width of 1400,
        ' the help button lands at −100, off the left side.
        lblFON.Left = Me.Width - 700
        PictureBox2.Left = Me.Width - 735
        lblMAIL.Left = Me.Width - 1050
        BUTMAIL.Left = Me.Width - 1100
        BUTHELP.Left = Me.Width - 1500
        lblHELP.Left = Me.Width - 1450

        ' Each separator sits 20 pixels left of its button. At a width of 1400, ZURÜCK is at 1250
        ' and its bar is at 1230.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170

        BUTH02.Left = Me.Width - 300
        LBLH02.Left = Me.Width - 320

        BUTH03.Left = Me.Width - 440
        LBLH03.Left = Me.Width - 460

        ' DRUCKEN has no separator of its own; the bar at Width − 460 belongs to LÖSCHEN.
        BUTH04.Left = Me.Width - 590

    End Sub

    
End Class
