Public Class frm20140_Abteilungen

    ''' <summary>
    ''' Runs on every close, including the Close issued from Load when the user lacks the right to
    ''' open this screen.
    ''' </summary>
    Private Sub frm20140_Abteilungen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        cDB.tAB_CLOSE()
    End Sub

    Private Sub frm20140_Abteilungen_Load(sender As Object, e As EventArgs) Handles Me.Load


        ' Set before subLIZENZ and before any cMES.showMesForm(lngPcOBJNR, ...) call, so message
        ' lookups and other shared code see this screen's object number.
        lngPcOBJNR = 20140

        subLIZENZ()

        ' The report-design checkbox appears only when intPcDEV is exactly 1; the print handler
        ' checks the same flag again.
        If intPcDEV = 1 Then
            chkDEV.Visible = True
        End If

        Try
            ' The form closes only when the rights read succeeds and tACOFF is False; Exit Sub
            ' then skips loading the grid. If tAC_READ returns False, the form stays open.
            If cDB.tAC_READ = True Then
                If cDB.tACOFF = False Then
                    If cMES.showMesForm(100, 1, "DE") = False Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    End If
                    Me.Close()
                    Exit Sub
                End If
            End If

            ' The query text goes into strPcSQLAB before tAB_OPEN_SQL is called, and the grid is
            ' bound to cDB.dtABF afterwards. Save and Delete repeat this same query and column
            ' setup, so a change here must be copied to both.
            cDB.tABF_CLOSE()
            strPcSQLAB = "SELECT ABNR, ABBEZ FROM tblAbteilung WHERE ((ABMANR LIKE ?) And (ABSTORT LIKE ?)) ORDER BY ABNR;"
            dgv01.DataSource = Nothing
            If cDB.tAB_OPEN_SQL() Then
                With dgv01
                    .DataSource = cDB.dtABF
                    .Columns(0).HeaderText = "Abteilung"
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 250
                End With
            End If

            txtABNR.Focus()

        Catch exc As Exception
            ' The message adds the last 50 characters of the stack trace twice, once labelled
            ' Reason and once Source.
            strPcERRMES = exc.Message _
                               & vbLf & "Reason: " & Strings.Right(exc.StackTrace, 50) _
                               & vbLf & "Source: " & Strings.Right(exc.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Abteilungsverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Timer1 has a 2000 ms interval and disables itself on its first tick, so a status label stays
    ''' visible for about two seconds.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Copies the current row's number and description into both the text boxes and
    ''' cDB.tABNR/tABBEZ. It uses CurrentRow rather than e.RowIndex, so a click on any cell of a row
    ''' selects that whole row.
    ''' </summary>
    Private Sub dgv01_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgv01.CellClick
        Dim intI As Integer
        intI = dgv01.CurrentRow.Index
        txtABNR.Text = dgv01.Item(0, intI).Value
        cDB.tABNR = dgv01.Item(0, intI).Value
        txtABBEZ.Text = dgv01.Item(1, intI).Value
        cDB.tABBEZ = dgv01.Item(1, intI).Value
    End Sub
    ''' <summary>
    ''' Lays out the form from its current size. Format(..., "0") rounds the half-height, and the
    ''' top panel is placed 480 px above the middle, but never above 0. For example, a height of 724
    ''' gives y = 362 and intZ = -118, so the panel sits at 0. A height of 1200 gives y = 600, so
    ''' the panel sits at 120.
    ''' </summary>
    Private Sub frm20140_Abteilungen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim y, x, intZ As Integer
        y = Format(Me.Height / 2, "0")
        x = Format(Me.Width / 2, "0")
        Panel1.Left = 0
        intZ = y - 480
        If intZ < 0 Then
            intZ = 0
        End If
        Panel1.Top = intZ
        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' The header buttons and separators are placed at fixed offsets from the right edge. With
        ' a width of 1333, ZURÜCK starts at 1183 and DRUCKEN at 743.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 300
        LBLH02.Left = Me.Width - 320
        BUTH03.Left = Me.Width - 440
        LBLH03.Left = Me.Width - 460
        BUTH04.Left = Me.Width - 590

        Panel2.Left = 0
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width

        ' The footer's help, mail and phone items move only on forms wider than 1510 px. Below
        ' that width they keep their designer positions.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If
    End Sub

    Private Sub BUTH01_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    Private Sub BUTH02_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH02.Click
        ' Number, then description: the first empty field found shows its message and stops the
        ' save before any database call.
        If txtABNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie zunächst eine Abteilung ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        If txtABBEZ.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Die Bezeichnung fehlt!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        Try
            ' tABNR must be set before tAB_OPEN and tAB_FIND, because the lookup uses it. An empty
            ' drAB after the find means no department with this number exists yet.
            cDB.tABNR = txtABNR.Text
            If cDB.tAB_OPEN = True Then
                If cDB.tAB_FIND() = True Then
                    If cDB.drAB Is Nothing Then
                        ' A new row needs the create right (tACNEU) and an existing row needs the
                        ' change right (tACAEN). A refusal leaves through Exit Sub, so the text
                        ' boxes are not cleared.
                        If cDB.tACNEU = False Then
                            If cMES.showMesForm(100, 4, "DE") = False Then
                                strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                                MessageBox.Show(strPcERRTXT)
                            End If
                            cDB.tAB_CLOSE()
                            Exit Sub
                        End If
                        cDB.drAB = cDB.dtAB.NewRow()
                        ' A new department is stamped with the current strPcMANR and strPcSTORT,
                        ' so it matches the list query's two filters and appears after the reload.
                        cDB.drAB.Item("ABMANR") = strPcMANR
                        cDB.drAB.Item("ABSTORT") = strPcSTORT
                        cDB.drAB.Item("ABNR") = txtABNR.Text
                        cDB.drAB.Item("ABBEZ") = txtABBEZ.Text
                        cDB.dtAB.Rows.Add(cDB.drAB)
                    Else
                        If cDB.tACAEN = False Then
                            If cMES.showMesForm(100, 2, "DE") = False Then
                                strPcERRTXT = "Keine Berechtigung zum Ändern!"
                                MessageBox.Show(strPcERRTXT)
                            End If
                            cDB.tAB_CLOSE()
                            Exit Sub
                        End If
                        cDB.drAB.Item("ABNR") = txtABNR.Text
                        cDB.drAB.Item("ABBEZ") = txtABBEZ.Text
                    End If
                End If
                ' The saved label and timer start only when tAB_UPDATE reports success. The list
                ' is reloaded and the inputs cleared either way.
                If cDB.tAB_UPDATE() = True Then
                    lbl99.Visible = True
                    Timer1.Enabled = True
                End If
                cDB.tAB_CLOSE()
                cDB.tABF_CLOSE()
                strPcSQLAB = "SELECT ABNR, ABBEZ FROM tblAbteilung WHERE ((ABMANR LIKE ?) And (ABSTORT LIKE ?)) ORDER BY ABNR;"
                If cDB.tAB_OPEN_SQL() Then
                    With dgv01
                        .DataSource = cDB.dtABF
                        .Columns(0).HeaderText = "Abteilung"
                        .Columns(1).HeaderText = "Bezeichnung"
                        .Columns(1).Width = 250
                    End With
                End If
            End If
            txtABNR.Text = ""
            txtABBEZ.Text = ""
            txtABNR.Focus()

        Catch exc As Exception
            strPcERRMES = exc.Message _
                               & vbLf & "Reason: " & Strings.Right(exc.StackTrace, 50) _
                               & vbLf & "Source: " & Strings.Right(exc.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern Abteilung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

    Private Sub BUTH03_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH03.Click

        If txtABNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine Abteilung aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        ' Delete rights are checked before the staff lookup, so a user without the right never
        ' reaches the confirmation.
        If cDB.tACLOE = False Then
            If cMES.showMesForm(100, 3, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
            Exit Sub
        End If

        ' Counts the staff rows whose PNABTL equals this department number within the current
        ' company and site. Any match blocks the delete, and nothing is changed.
        cDB.dt0.Clear()
        strPcSQL = "SELECT ABMANR, ABSTORT, ABNR, PNNR" _
        & " FROM tblAbteilung INNER JOIN tblPersonal ON tblAbteilung.ABNR = tblPersonal.PNABTL AND tblAbteilung.ABMANR = tblPersonal.PNMANR AND tblAbteilung.ABSTORT = tblPersonal.PNSTORT" _
        & " WHERE ((ABMANR LIKE ?) AND (ABSTORT LIKE ?) AND (ABNR LIKE ?));"
        cDB.cm0 = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT, txtABNR.Text})
        If cDB.t0_OPEN_SQL() Then
            intPcGES = cDB.dt0.Rows.Count
            If intPcGES > 0 Then
                If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                    strPcERRTXT = "ACHTUNG! Mindestens eine Personalnummer enthält noch die zu löschende Abteilung!"
                    intRESP = MessageBox.Show(strPcERRTXT, "Löschen nicht möglich!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
                Exit Sub
            End If
        End If

        If cMES.showMesForm(lngPcOBJNR, 7, "DE") = False Then
            strPcERRTXT = "Soll die Abteilung wirklich gelöscht werden?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If
        ' 6 is the numeric value of DialogResult.Yes, so any other answer in intRESP ends the
        ' delete here.
        If intRESP <> vbYes Then
            Exit Sub
        End If

        Try
            cDB.tABNR = txtABNR.Text
            If cDB.tAB_OPEN = True Then
                If cDB.tAB_FIND() = True Then
                    ' Delete only marks the row. The record is removed from the database when
                    ' tAB_UPDATE succeeds.
                    If cDB.drAB Is Nothing Then cDB.tAB_CLOSE() : Exit Sub
                    cDB.drAB.Delete()
                End If
                strPcERRTXT = "Die Abteilung " & " " & txtABNR.Text & " " & " wurde gelöscht!"
                If cDB.tAB_UPDATE() = True Then
                    ' The deleted label appears only if both the update and the log entry from
                    ' funPROTOKOLL succeed.
                    If cMES.funPROTOKOLL(strPcERRTXT) = True Then
                        lbl98.Visible = True
                        Timer1.Enabled = True
                    End If
                End If
                cDB.tAB_CLOSE()
                ' Releases the previous list's command, adapter and table before the list query is
                ' run again. This path differs from Load and Save, which call tABF_CLOSE.
                cDB.cmABF.Dispose()
                cDB.daABF.Dispose()
                cDB.dtABF.Clear()
                cDB.dtABF.Dispose()
                strPcSQLAB = "SELECT ABNR, ABBEZ FROM tblAbteilung WHERE ((ABMANR LIKE ?) And (ABSTORT LIKE ?)) ORDER BY ABNR;"
                If cDB.tAB_OPEN_SQL() Then
                    With dgv01
                        .DataSource = cDB.dtABF
                        .Columns(0).HeaderText = "Abteilung"
                        .Columns(1).HeaderText = "Bezeichnung"
                        .Columns(1).Width = 250
                    End With
                End If
            End If
            txtABNR.Text = ""
            txtABBEZ.Text = ""
            txtABNR.Focus()

        Catch exc As Exception
            strPcERRMES = exc.Message _
                               & vbLf & "Reason: " & Strings.Right(exc.StackTrace, 50) _
                               & vbLf & "Source: " & Strings.Right(exc.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                strPcERRTXT = "Fehler beim Löschen Abteilung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Handles the DRUCKEN button (BUTH04). It sets the report number, design flag and print query
    ''' in shared variables before the preview form is shown.
    ''' </summary>
    Private Sub BUTH05_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH04.Click
        strPcREPNR = "20140A"
        bolPcREPDESIGN = False
        ' Design mode needs both the developer flag and the checked box. Each opening in design
        ' mode is written to the log.
        If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report 20140A im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT)
        End If
        ' The filter values are placed into the SQL text directly, with each apostrophe doubled so
        ' it stays inside the quoted literal. For example, A'B becomes A''B.
        strPcSQLDRU = "SELECT * FROM tblAbteilung WHERE ((ABMANR LIKE '" & Replace(strPcMANR, "'", "''") & "') And (ABSTORT LIKE '" & Replace(strPcSTORT, "'", "''") & "')) ORDER BY ABNR;"
        frmPREVIEW.Show()
        frmPREVIEW.WindowState = FormWindowState.Maximized
    End Sub
End Class
