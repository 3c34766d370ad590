Imports QSTIME10
Namespace Global.QSTIME10
''' <summary>
''' The screen works on the tblStempeluhr rows that match strPcMANR and strPcSTORT. Each action
''' reloads dgv01 from cDB.dtSUF afterwards, so the grid shows what is stored after every save or
''' delete.
''' </summary>
Public Class frm20210_Stempeluhren


    ''' <summary>
    ''' Runs once per change notice. The designer sets the interval to 2000 ms, so lbl98 or lbl99
    ''' stays visible for about two seconds. Disabling the timer keeps it from firing again until a
    ''' save or delete turns it back on.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub
    Private Sub tsb01_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' lngPcOBJNR is set first because every later showMesForm call in this form uses it to pick
    ''' this screen's messages. Code 100 is used instead for the shared permission messages.
    ''' </summary>
    Private Sub frm20210_Stempeluhren_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lngPcOBJNR = 20210
        Call subLIZENZ()

        ' The design-view checkbox only appears when intPcDEV is 1. BUTH04_Click checks the same
        ' flag again before opening the report in design mode.
        If intPcDEV = 1 Then
            chkDEV.Visible = True
        End If

        Try
            With cDB
                ' The read-access check runs before any data is loaded. If tACOFF is False, the
                ' form closes, and Exit Sub stops the rest of Load from filling the grid of a form
                ' that is already closing.
                If .tAC_READ() Then
                    If .tACOFF = False Then
                        ' Keine Berechtigung zum Öffnen
                        If cMES.showMesForm(100, 1, "DE") = False Then
                            strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question,
                                    MessageBoxDefaultButton.Button2)
                        End If
                        Me.Close()
                        Exit Sub
                    End If
                End If
                'SQL String erstellen
                strPcSQL = "SELECT tblStempeluhr.SUNR, tblStempeluhr.SUBEZ, tblStempeluhr.SUDEAKTIV, tblStempeluhr.SUTRANSTYP "
                strPcSQL = strPcSQL & "From tblStempeluhr "
                ' The two '?' placeholders are positional. The values are handed to CRECOMM in the
                ' same order, strPcMANR then strPcSTORT, so the list only holds the current
                ' client's and site's terminals.
                strPcSQL = strPcSQL & "WHERE (((tblStempeluhr.SUMANR)=?) AND ((tblStempeluhr.SUSTORT)=?)) "
                strPcSQL = strPcSQL & "ORDER BY tblStempeluhr.SUNR;"

                .cmSUF = .CRECOMM(strPcSQL, strPcMANR, strPcSTORT)

                If .tSU_OPEN_SQL Then
                    ' The column indexes 0 to 3 follow the order of the SELECT list: SUNR, SUBEZ,
                    ' SUDEAKTIV, SUTRANSTYP. If that order changes, the headers and widths land on
                    ' the wrong columns.
                    With dgv01
                        .DataSource = cDB.dtSUF
                        .Columns(0).Width = 180
                        .Columns(0).HeaderText = "Stempeluhr"
                        .Columns(1).HeaderText = "Bezeichnung"
                        .Columns(1).Width = 350
                        .Columns(2).HeaderText = "deaktiv"
                        .Columns(2).Width = 60
                        .Columns(3).HeaderText = "Trans"
                        .Columns(3).Width = 60
                    End With
                End If
            End With
            txtSUNR.Focus()
        Catch ex As Exception
            ' Only the last 50 characters of the stack trace are kept. The same tail appears under
            ' both "Reason" and "Source".
            strPcERRMES = ex.Message & vbLf &
                "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf &
                "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Stempeluhrverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Positions are computed from half the form height and from offsets off the right edge. For
    ''' example, with Height 728, p is 364, and 364 - 480 gives -116, which is clamped to 0. Panel1
    ''' then sits at the top, and Panel2 sits at 728 - 78 = 650.
    ''' </summary>
    Private Sub frm20210_Stempeluhren_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Format rounds the half size to a whole-number string, and the assignment converts it to
        ' Integer.
        Dim p As Integer = Format(Me.Height / 2, "0")
        Dim p2 As Integer = Format(Me.Width / 2, "0")
        Dim h As Integer

        Panel1.Left = 0
        h = p - 480
        If h < 0 Then
            h = 0
        End If
        Panel1.Top = h
        Panel1.Width = Me.Width

        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' Each button and its "|" separator label keep a fixed distance from the right edge. For
        ' example, at Width 1385, BUTH01 goes to 1235 and LBLH01 to 1215.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170

        BUTH02.Left = Me.Width - 304
        LBLH02.Left = Me.Width - 324

        BUTH03.Left = Me.Width - 451
        LBLH03.Left = Me.Width - 471

        BUTH04.Left = Me.Width - 588
        LBLH04.Left = Me.Width - 608

        BUTH05.Left = Me.Width - 698

        Panel2.Left = 0
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width

        ' The footer items are only moved when the form is wider than 1510. On narrower forms they
        ' keep their designer positions, because Width - 1500 would otherwise push PICFON near or
        ' past the left edge.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735

            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100

            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If

    End Sub
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        ' Both the number and the description must be filled in before any database work starts.
        ' Each missing field shows its own message code, 2 or 3.
        If txtSUNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Bitte geben Sie zunächst die Nummer der Stempeluhr ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        If txtSUBEZ.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                strPcERRTXT = "Die Bezeichnung der Stempeluhr fehlt!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        Try
            With cDB
                ' tSU_FIND looks up the terminal by the number typed in. If drSU comes back as
                ' Nothing, the number is new and a row is created; otherwise the found row is
                ' edited. Only the new row gets SUMANR and SUSTORT, which ties it to the current
                ' client and site.
                If .tSU_OPEN() Then
                    .tSUNR = txtSUNR.Text
                    If .tSU_FIND() Then
                        If .drSU Is Nothing Then
                            ' Creating a row needs tACNEU, while changing an existing row needs
                            ' tACAEN. A user may therefore be allowed to do one but not the other.
                            If .tACNEU = False Then
                                ''keine Berechtigung zum Neuanlegen
                                If cMES.showMesForm(100, 4, "DE") = False Then
                                    strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                                    MessageBox.Show(strPcERRTXT)
                                End If
                                Exit Sub
                            Else
                                'Datensatz neu anlegen
                                .drSU = .dtSU.NewRow
                                .drSU("SUMANR") = strPcMANR
                                .drSU("SUSTORT") = strPcSTORT
                                .drSU("SUNR") = txtSUNR.Text
                                .drSU("SUBEZ") = txtSUBEZ.Text
                                If cbxDEAKTIV.Checked = True Then
                                    .drSU("SUDEAKTIV") = True
                                Else
                                    .drSU("SUDEAKTIV") = False
                                End If
                                ' Only "1" (network drive) and "2" (FTP server) are stored as
                                ' typed. Any other input, such as "3", "a" or an empty box, is
                                ' saved as 0, so CType never sees text it cannot convert.
                                If txtTRANSTYP.Text = "1" Or txtTRANSTYP.Text = "2" Then
                                    .drSU("SUTRANSTYP") = CType(txtTRANSTYP.Text, Integer)
                                Else
                                    .drSU("SUTRANSTYP") = 0
                                End If
                                ' The new row is only added to dtSU here. It reaches the database
                                ' through tSU_UPDATE below, the same as an edited row.
                                cDB.dtSU.Rows.Add(cDB.drSU)
                            End If
                        Else
                            'bestehenden Datensatz ändern
                            If .tACAEN = False Then
                                ''keine Berechtigung zum Ändern
                                If cMES.showMesForm(100, 2, "DE") = False Then
                                    strPcERRTXT = "Keine Berechtigung zum Ändern!"
                                    MessageBox.Show(strPcERRTXT)
                                End If
                                Exit Sub
                            End If
                            .drSU("SUNR") = txtSUNR.Text
                            .drSU("SUBEZ") = txtSUBEZ.Text
                            If cbxDEAKTIV.Checked = True Then
                                .drSU("SUDEAKTIV") = True
                            Else
                                .drSU("SUDEAKTIV") = False
                            End If
                            If txtTRANSTYP.Text = "1" Or txtTRANSTYP.Text = "2" Then
                                .drSU("SUTRANSTYP") = CType(txtTRANSTYP.Text, Integer)
                            Else
                                .drSU("SUTRANSTYP") = 0
                            End If
                        End If
                    End If

                    ' lbl99 and its two-second timer only start if the update reports success.
                    If .tSU_UPDATE() Then
                        lbl99.Visible = True
                        Timer1.Enabled = True
                    End If

                    ' tSU_CLOSE runs before the grid query is rebuilt, so the reload reads the
                    ' state after the save.
                    .tSU_CLOSE()

                    'SQL String erstellen
                    strPcSQL = "SELECT tblStempeluhr.SUNR, tblStempeluhr.SUBEZ, tblStempeluhr.SUDEAKTIV, tblStempeluhr.SUTRANSTYP "
                    strPcSQL = strPcSQL & "From tblStempeluhr "
                    strPcSQL = strPcSQL & "WHERE (((tblStempeluhr.SUMANR)=?) AND ((tblStempeluhr.SUSTORT)=?)) "
                    strPcSQL = strPcSQL & "ORDER BY tblStempeluhr.SUNR;"

                    .cmSUF = .CRECOMM(strPcSQL, strPcMANR, strPcSTORT)

                    If .tSU_OPEN_SQL() Then
                        With dgv01
                            .DataSource = cDB.dtSUF
                            .Columns(0).Width = 180
                            .Columns(0).HeaderText = "Stempeluhr"
                            .Columns(1).HeaderText = "Bezeichnung"
                            .Columns(1).Width = 350
                            .Columns(2).HeaderText = "deaktiv"
                            .Columns(2).Width = 60
                            .Columns(3).HeaderText = "Trans"
                            .Columns(3).Width = 60
                        End With
                    End If
                End If
            End With
            ' The number, description and deactivated flag are cleared after a successful run so
            ' the next entry starts fresh. txtTRANSTYP keeps its value.
            txtSUNR.Text = ""
            txtSUBEZ.Text = ""
            cbxDEAKTIV.Checked = False
            txtSUNR.Focus()
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf &
                "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf &
                "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)

            If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern der Stempeluhr: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Clears the entry fields so the next save creates a row, as long as the typed number is not
    ''' already in the table.
    ''' </summary>
    Private Sub BUTH05_Click(sender As Object, e As EventArgs) Handles BUTH05.Click
        txtSUNR.Text = ""
        txtSUBEZ.Text = ""
        cbxDEAKTIV.Checked = False
        txtSUNR.Focus()
    End Sub
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        If txtSUNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst die zu löschende Stempeluhr aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        ' The checks run in a fixed order: a number must be selected, the user needs delete
        ' permission, and then the user must confirm. Any failed step returns before cDB is
        ' touched.
        If cDB.tACLOE = False Then
            ''keine Berechtigung zum Löschen
            If cMES.showMesForm(100, 3, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question,
                                    MessageBoxDefaultButton.Button2)
            End If
            Exit Sub
        End If

        If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
            strPcERRTXT = "Möchten Sie wirklich löschen?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!",
                                    MessageBoxButtons.YesNo,
                                    MessageBoxIcon.Question,
                                    MessageBoxDefaultButton.Button2)
        End If

        ' 6 is the numeric value of DialogResult.Yes. Anything else, including No, the default
        ' button, cancels the delete.
        If intRESP <> vbYes Then Exit Sub

        Try
            With cDB
                If .tSU_OPEN() Then
                    .tSUNR = txtSUNR.Text
                    ' The row is only marked deleted when tSU_FIND succeeds. tSU_UPDATE then
                    ' writes the removal.
                    If .tSU_FIND Then
                        If .drSU Is Nothing Then Exit Sub
                        .drSU.Delete()
                    End If
                    strPcERRTXT = "Der Stempeluhr  " & txtSUNR.Text & "  wurde gelöscht!"

                    If .tSU_UPDATE() Then
                        ' The deletion is written to the protocol through funPROTOKOLL. lbl98 only
                        ' appears if both the update and the protocol entry succeed.
                        If cMES.funPROTOKOLL(strPcERRTXT) Then
                            lbl98.Visible = True
                            Timer1.Enabled = True
                        End If
                    End If

                    .tSU_CLOSE()

                    'SQL String erstellen
                    strPcSQL = "SELECT tblStempeluhr.SUNR, tblStempeluhr.SUBEZ, tblStempeluhr.SUDEAKTIV, tblStempeluhr.SUTRANSTYP "
                    strPcSQL = strPcSQL & "From tblStempeluhr "
                    strPcSQL = strPcSQL & "WHERE (((tblStempeluhr.SUMANR)=?) AND ((tblStempeluhr.SUSTORT)=?)) "
                    strPcSQL = strPcSQL & "ORDER BY tblStempeluhr.SUNR;"

                    .cmSUF = .CRECOMM(strPcSQL, strPcMANR, strPcSTORT)

                    If .tSU_OPEN_SQL Then
                        With dgv01
                            .DataSource = cDB.dtSUF
                            .Columns(0).Width = 180
                            .Columns(0).HeaderText = "Stempeluhr"
                            .Columns(1).HeaderText = "Bezeichnung"
                            .Columns(1).Width = 350
                            .Columns(2).HeaderText = "deaktiv"
                            .Columns(2).Width = 60
                            .Columns(3).HeaderText = "Trans"
                            .Columns(3).Width = 60
                        End With
                    End If
                End If
                txtSUNR.Text = ""
                txtSUBEZ.Text = ""
                cbxDEAKTIV.Checked = False
                txtSUNR.Focus()
            End With
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf &
                "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf &
                "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                strPcERRTXT = "Fehler beim Löschen Stempeluhr: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub
    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click

        ' Printing is gated by its own right, tACDRU, independent of the read, create, change and
        ' delete rights.
        If cDB.tACDRU = False Then
            ''keine Berechtigung zum Drucken
            If cMES.showMesForm(100, 5, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Drucken!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        ' strPcREPNR, bolPcREPDESIGN and strPcSQLDRU are all set before frmPREVIEW opens modally,
        ' so they hold this screen's values while the dialog runs.
        strPcREPNR = "20210A"
        bolPcREPDESIGN = False

        ' Design mode needs both the developer flag and the ticked checkbox. Opening it is written
        ' to the protocol.
        If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report 20210A im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT) 'Protokoll
        End If
        ' vorbereiten des SQL-Select (strPcSQLDRU)
        strPcSQLDRU = "SELECT tblStempeluhr.SUNR, tblStempeluhr.SUBEZ, tblStempeluhr.SUDEAKTIV "
        strPcSQLDRU = strPcSQLDRU & "From tblStempeluhr "
        ' Unlike the grid query, this text uses the values inline, with each single quote doubled.
        ' For example, O'B becomes 'O''B'. This query also leaves out SUTRANSTYP.
        strPcSQLDRU = strPcSQLDRU & "WHERE (((tblStempeluhr.SUMANR)='" & Replace(strPcMANR, "'", "''") & "') AND ((tblStempeluhr.SUSTORT)='" & Replace(strPcSTORT, "'", "''") & "')) "
        strPcSQLDRU = strPcSQLDRU & "ORDER BY tblStempeluhr.SUNR;"
        frmPREVIEW.ShowDialog()
    End Sub
    Private Sub dgv01_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv01.CellContentClick
    End Sub
    ''' <summary>
    ''' Copies the current row into the edit fields and into cDB.tSUNR and tSUBEZ, so a following
    ''' save or delete works on that terminal. The column positions match the grid SELECT order.
    ''' </summary>
    Private Sub dgv01_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv01.CellClick
        ' Zeilen Index ermitteln
        Dim i As Integer = dgv01.CurrentRow.Index
        txtSUNR.Text = CStr(dgv01.Item(0, i).Value)
        cDB.tSUNR = CStr(dgv01.Item(0, i).Value)
        txtSUBEZ.Text = CStr(dgv01.Item(1, i).Value)
        cDB.tSUBEZ = CStr(dgv01.Item(1, i).Value)

        ' CBool turns the stored SUDEAKTIV value back into the checkbox state. ToString shows the
        ' transfer type as text, for example 2 becomes "2", so a save without changes keeps it.
        cbxDEAKTIV.Checked = CBool(dgv01.Item(2, i).Value)
        txtTRANSTYP.Text = dgv01.Item(3, i).Value.ToString()
    End Sub



End Class
End Namespace
