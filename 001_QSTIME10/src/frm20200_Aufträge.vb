Public Class frm20200_Aufträge

    ''' <summary>
    ''' Holds the entry date parsed from txtAUERFDAT during a save. Both the new-row and the change
    ''' branch assign it just before writing AUERFDAT, so it keeps no state that matters between
    ''' clicks.
    ''' </summary>
    Dim datDATUM As Date

    Private Sub frm20200_Aufträge_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set first so that every later showMesForm call on this form that passes lngPcOBJNR uses
        ' message numbers of object 20200.
        lngPcOBJNR = 20200
        Call subLIZENZ()

        If intPcDEV = 1 Then
            chkDEV.Visible = True
        End If

        Try
            ' The open check applies only when tAC_READ returns True. If the open permission
            ' tACOFF is then missing, the form closes before the grid is filled, and Exit Sub
            ' keeps the rest of Load from running on a closing form.
            If cDB.tAC_READ Then
                'Keine Öffnenberechtigung 
                If Not cDB.tACOFF Then
                    If Not cMES.showMesForm(100, 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    End If
                    Me.Close()
                    Exit Sub
                End If
            End If

            ' The four selected columns fix the grid column indices 0 to 3. The header code below
            ' and dgv01_CellClick both rely on this order, so adding or reordering columns here
            ' shifts what they read.
            strPcSQL = "SELECT tblAuftrag.AUNR, tblAuftrag.AUBEZ, tblAuftrag.AUERFDAT, tblAuftrag.AUERLEDIGT "
            strPcSQL = strPcSQL & "FROM tblAuftrag "
            strPcSQL = strPcSQL & "WHERE (((tblAuftrag.AUMANR)=?) AND ((tblAuftrag.AUSTORT)=?)) "
            strPcSQL = strPcSQL & "ORDER BY tblAuftrag.AUNR;"
            ' The two ? placeholders are positional. The arguments must stay in the order company
            ' number, then site, matching AUMANR then AUSTORT in the WHERE clause.
            cDB.cmAUF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT)
            If cDB.tAU_OPEN_SQL Then
                With dgv01
                    .DataSource = cDB.dtAUF

                    .Columns(0).HeaderText = "Auftr.-Nr."

                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 350

                    .Columns(2).HeaderText = "Erf.-Dat."
                    .Columns(2).Width = 100

                    .Columns(3).HeaderText = "erledigt"
                    .Columns(3).Width = 60

                End With
            End If
            txtAUNR.Focus()

        Catch ex As Exception
            ' Reason and Source both take the same last 50 characters of the stack trace. A
            ' shorter trace is kept whole, because Right never pads.
            strPcERRMES = ex.Message & vbLf & _
          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If Not cMES.showMesForm(lngPcOBJNR, 4, "DE") Then
                strPcERRTXT = "Fehler beim Öffnen Auftragsverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub dgv01_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv01.CellClick

        ' CurrentRow is Nothing when the grid has no rows, for example a company and site with no
        ' orders. Without this check the index read below would fail.
        If dgv01.CurrentRow Is Nothing Then
            Exit Sub
        End If

        Dim intROW As Integer = dgv01.CurrentRow.Index
        ' Cells are read by index, following the SELECT order. The number and name are also copied
        ' into cDB.tAUNR and cDB.tAUBEZ, so cDB holds the selected order alongside the text boxes.
        txtAUNR.Text = dgv01(0, intROW).Value
        cDB.tAUNR = dgv01(0, intROW).Value
        txtAUBEZ.Text = dgv01(1, intROW).Value
        cDB.tAUBEZ = dgv01(1, intROW).Value
        txtAUERFDAT.Text = dgv01(2, intROW).Value
        cbxERLEDIGT.Checked = dgv01(3, intROW).Value

    End Sub

    ''' <summary>
    ''' Timer1 runs every 2000 ms as set in the designer. Disabling it on the first tick makes it
    ''' one-shot, so each "changed" or "deleted" message shows for about two seconds.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        'Speichern 

        If txtAUNR.Text = "" Then
            If Not cMES.showMesForm(lngPcOBJNR, 1, "DE") Then
                strPcERRTXT = "Bitte geben Sie zunächst eine Auftragsnummer ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        If txtAUBEZ.Text = "" Then
            If Not cMES.showMesForm(lngPcOBJNR, 2, "DE") Then
                strPcERRTXT = "Die Auftragsbezeichnung fehlt!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        Try
            With cDB
                ' Save does not use the grid selection. It looks the order up again by the number
                ' typed in txtAUNR, so editing the number and saving targets a different order.
                If .tAU_OPEN Then

                    .tAUNR = txtAUNR.Text
                    ' When tAU_FIND returns True, drAU being Nothing means no order with this
                    ' number exists, so a row is created. Otherwise the found row is changed. When
                    ' tAU_FIND returns False, neither branch runs but tAU_UPDATE below is still
                    ' called.
                    If .tAU_FIND Then

                        If .drAU Is Nothing Then 'NEUANLAGE

                            'Anlegenberechtigung 
                            If Not .tACNEU Then
                                If Not cMES.showMesForm(100, 4, "DE") Then
                                    strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                                    MessageBox.Show(strPcERRTXT)
                                End If
                                Exit Sub
                            End If

                            ' Company and site come from strPcMANR and strPcSTORT, the same values
                            ' that filter the grid, so a new order shows up in the reloaded list.
                            .drAU = .dtAU.NewRow
                            .drAU("AUMANR") = strPcMANR
                            .drAU("AUSTORT") = strPcSTORT
                            .drAU("AUNR") = txtAUNR.Text
                            .drAU("AUBEZ") = txtAUBEZ.Text
                            ' CDate throws on empty or unparsable text. That jumps to the Catch
                            ' block with message 3, and the fields are not cleared.
                            datDATUM = CDate(txtAUERFDAT.Text)
                            .drAU("AUERFDAT") = datDATUM
                            If cbxERLEDIGT.Checked Then
                                .drAU("AUERLEDIGT") = True
                            Else
                                .drAU("AUERLEDIGT") = False
                            End If
                            .dtAU.Rows.Add(cDB.drAU)

                        Else 'ÄNDERN

                            'Ändernberechtigung 
                            If Not .tACAEN Then
                                If Not cMES.showMesForm(100, 2, "DE") Then
                                    strPcERRTXT = "Keine Berechtigung zum Ändern!"
                                    MessageBox.Show(strPcERRTXT)
                                End If
                                Exit Sub
                            End If

                            .drAU("AUNR") = txtAUNR.Text
                            .drAU("AUBEZ") = txtAUBEZ.Text
                            datDATUM = CDate(txtAUERFDAT.Text)
                            .drAU("AUERFDAT") = datDATUM
                            If cbxERLEDIGT.Checked Then
                                .drAU("AUERLEDIGT") = True
                            Else
                                .drAU("AUERLEDIGT") = False
                            End If

                        End If

                    End If

                    ' lbl99 is shown only when tAU_UPDATE returns True. The timer then hides it.
                    If .tAU_UPDATE Then
                        lbl99.Visible = True
                        Timer1.Enabled = True
                    End If

                    .tAU_CLOSE()

                    ' This is the same query and column setup as in Load, repeated after tAU_CLOSE
                    ' so the grid rebinds to a fresh dtAUF that contains the saved row.
                    strPcSQL = "SELECT tblAuftrag.AUNR, tblAuftrag.AUBEZ, tblAuftrag.AUERFDAT, tblAuftrag.AUERLEDIGT "
                    strPcSQL = strPcSQL & "FROM tblAuftrag "
                    strPcSQL = strPcSQL & "WHERE (((tblAuftrag.AUMANR)=?) AND ((tblAuftrag.AUSTORT)=?)) "
                    strPcSQL = strPcSQL & "ORDER BY tblAuftrag.AUNR;"
                    cDB.cmAUF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT)

                    If cDB.tAU_OPEN_SQL Then
                        With dgv01
                            .DataSource = cDB.dtAUF

                            .Columns(0).HeaderText = "Auftr.-Nr."

                            .Columns(1).HeaderText = "Bezeichnung"
                            .Columns(1).Width = 350

                            .Columns(2).HeaderText = "Erf.-Dat."
                            .Columns(2).Width = 100

                            .Columns(3).HeaderText = "erledigt"
                            .Columns(3).Width = 60

                        End With
                    End If

                    txtAUNR.Focus()

                End If
            End With

            ' The fields are cleared after every save that raises no exception, including the path
            ' where tAU_FIND failed and nothing was written.
            txtAUNR.Text = ""
            txtAUBEZ.Text = ""
            cbxERLEDIGT.Checked = False
            txtAUERFDAT.Text = ""
            txtAUNR.Focus()

        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & _
          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If Not cMES.showMesForm(lngPcOBJNR, 3, "DE") Then
                strPcERRTXT = "Fehler beim Speichern Auftrag: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Clearing the fields is all "new" needs. The save decides between insert and change only by
    ''' looking up the typed number.
    ''' </summary>
    Private Sub BUTH05_Click(sender As Object, e As EventArgs) Handles BUTH05.Click
        txtAUNR.Text = ""
        txtAUBEZ.Text = ""
        cbxERLEDIGT.Checked = False
        txtAUERFDAT.Text = ""
        txtAUNR.Focus()
    End Sub

    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click

        If txtAUNR.Text = "" Then
            If Not cMES.showMesForm(lngPcOBJNR, 1, "DE") Then
                strPcERRTXT = "Bitte wählen Sie zunächst den zu löschenden Auftrag aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        'Löschberechtigung 
        If Not cDB.tACLOE Then
            If Not cMES.showMesForm(100, 3, "DE") Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
            Exit Sub
        End If

        ' This confirmation runs only after the permission check passed. When showMesForm returns
        ' True, no MessageBox is shown here, and intRESP keeps whatever value it had before.
        If Not cMES.showMesForm(lngPcOBJNR, 4, "DE") Then
            strPcERRTXT = "Möchten Sie wirklich löschen?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If
        ' 6 is the value of DialogResult.Yes. Any other answer, including No as the default
        ' button, cancels the delete.
        If Not intRESP = vbYes Then
            Exit Sub
        End If

        Try
            If cDB.tAU_OPEN() Then
                cDB.tAUNR = txtAUNR.Text
                If cDB.tAU_FIND Then
                    ' DataRow.Delete only marks the row as deleted in its table. tAU_UPDATE is
                    ' called afterwards.
                    If cDB.drAU Is Nothing Then Exit Sub
                    cDB.drAU.Delete()
                End If
                ' The message is built before the update, so it can be written by funPROTOKOLL as
                ' the log entry. lbl98 appears only when both the update and the logging return
                ' True.
                strPcERRTXT = "Der Auftrag  " & txtAUNR.Text & "  wurde gelöscht!"
                If cDB.tAU_UPDATE Then
                    If cMES.funPROTOKOLL(strPcERRTXT) Then
                        lbl98.Visible = True
                        Timer1.Enabled = True
                    End If
                End If
                cDB.tAU_CLOSE()
                cDB.tAU_OPEN_SQL()
            End If

            txtAUNR.Text = ""
            txtAUBEZ.Text = ""
            cbxERLEDIGT.Checked = False
            txtAUERFDAT.Text = ""
            txtAUNR.Focus()

        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & _
         "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
         "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If Not cMES.showMesForm(lngPcOBJNR, 6, "DE") Then
                strPcERRTXT = "Fehler beim Löschen Auftrag: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click

        'Drucken

        'Druckberechtigung
        If Not cDB.tACDRU Then
            If Not cMES.showMesForm(100, 5, "DE") Then
                strPcERRTXT = "Keine Berechtigung zum Drucken!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        ' strPcREPNR names the List & Label report file.
        strPcREPNR = "20200A" 'Dateiname QUISY Time List&Label - Report

        ' Design mode is reset to False on every print. It is turned on only when intPcDEV is 1
        ' and the checkbox, which Load makes visible only in that case, is checked.
        bolPcREPDESIGN = False 'Reportdesign vorher editieren 
        If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report 20200A im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT)
        End If

        ' Unlike the grid query, this statement embeds the company and site as literals. Each
        ' single quote is doubled, so a value containing ' stays inside one SQL string literal.
        strPcSQLDRU = "SELECT tblAuftrag.AUNR, tblAuftrag.AUBEZ, tblAuftrag.AUERFDAT, tblAuftrag.AUERLEDIGT "
        strPcSQLDRU = strPcSQLDRU & "FROM tblAuftrag "
        strPcSQLDRU = strPcSQLDRU & "WHERE (((tblAuftrag.AUMANR)='" & Replace(strPcMANR, "'", "''") & "') AND ((tblAuftrag.AUSTORT)='" & Replace(strPcSTORT, "'", "''") & "')) "
        strPcSQLDRU = strPcSQLDRU & "ORDER BY tblAuftrag.AUNR;"

        ' strPcREPNR, bolPcREPDESIGN and strPcSQLDRU are all assigned before the preview form is
        ' shown.
        frmPREVIEW.Show()
        frmPREVIEW.WindowState = FormWindowState.Maximized

    End Sub

    Private Sub MonthCalendar1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' Only the first ten characters of the culture-formatted date and time are kept. With a
        ' dd.MM.yyyy short date this is the date part without the time, which the save later
        ' parses back with CDate.
        txtAUERFDAT.Text = Microsoft.VisualBasic.Left(MonthCalendar1.SelectionStart.ToString, 10)
        MonthCalendar1.Visible = False
    End Sub

    Private Sub frm20200_Aufträge_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Format with "0" rounds half the height to a whole number. With a height of 1000, Y is
        ' 500 and the title panel top is 500 − 480 = 20. With a height of 900 the top would be
        ' −30, so it is clamped to 0.
        Dim Y As Integer = CInt(Format((Me.Height / 2), "0"))
        Dim X As Integer = CInt(Format((Me.Width / 2), "0"))

        'Panel1 (Titel)
        Panel1.Left = 0
        Dim intTOP As Integer = Y - 480
        If intTOP < 0 Then
            intTOP = 0
        End If
        Panel1.Top = intTOP
        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
        ' Header buttons are anchored to the right edge by fixed offsets. With a width of 1546,
        ' ZURÜCK sits at 1396, SPEICHERN at 1242 and NEU at 848, and each separator label sits 20
        ' pixels left of its button.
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
        ' Footer items are moved only when the form is wider than 1510. Below that they keep their
        ' designer positions, which avoids negative offsets such as 1400 − 1500.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If

    End Sub

    ''' <summary>
    ''' A double-click on the date field opens the calendar. Picking a date in
    ''' MonthCalendar1_DateChanged fills the field and hides the calendar again.
    ''' </summary>
    Private Sub txtAUERFDAT_DoubleClick(sender As Object, e As EventArgs) Handles txtAUERFDAT.DoubleClick
        MonthCalendar1.Visible = True
    End Sub
End Class
