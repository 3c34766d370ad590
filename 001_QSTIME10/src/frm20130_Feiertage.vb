''' <summary>
''' Maintains the holiday rows of the current company and location, one calendar year at a time.
''' subANZEIGEN loads the year in txtJAHR into dgvFT through a range on the yyyyMMdd number
''' FTDATLNG. Every handler that changes data closes the table and the SQL view through cDB, then
''' calls subANZEIGEN again to rebuild the grid. A grid click copies date and name into txtDATUM and
''' txtBEZ, which save and delete use as key and new name. NEU deletes the year and rebuilds it from
''' fixed dates, an Easter calculation and the state code strPcSTOBULA.
''' </summary>
Public Class frm20130_Feiertage
    ''' <summary>
    ''' Set to 1 at the start of BUTH05_Click and back to 0 when the generation has run.
    ''' </summary>
    Dim intNEU As Integer
    ''' <summary>
    ''' A date as a yyyyMMdd number, e.g. 20251225. Every handler fills it before it becomes
    ''' FTDATLNG and before FTDATUM is rebuilt from its digits.
    ''' </summary>
    Dim lngDATUM As Long
    ''' <summary>
    ''' intJAHR is the year taken from txtJAHR. intREJA is the year before it. intTAG is a signed
    ''' day offset for the Buß- und Bettag step.
    ''' </summary>
    Dim intJAHR, intREJA, intTAG As Integer
    ''' <summary>
    ''' Dates worked out from Easter Sunday (datOSTSO) and the Buß- und Bettag date. They are kept
    ''' as fields, but only BUTH05_Click reads them.
    ''' </summary>
    Dim datKARFR, datOSTSO, datOSTMO, datCHRHI, datPFISO, datPFIMO, datFROLN, datBBTAG As Date
    Dim datDATUM As Date

    Private Sub txtJAHR_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtJAHR.KeyPress
        ' Any key that reNUMGANZ rejects is marked handled, so it never reaches the text box.
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub
    Private Sub frm20130_Feiertage_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Releases the holiday table through cDB whichever way the form is closed.
        cDB.tFT_CLOSE()
    End Sub
    Private Sub frm20130_Feiertage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This form's number in lngPcOBJNR. It is passed to cMES.showMesForm as the first argument
        ' in the error paths.
        lngPcOBJNR = 20130
        subLIZENZ()
        Try
            ' Access gate. When the access data can be read and tACOFF is False, a message is
            ' shown and the form closes before any data is loaded.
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

            ' Starts on the current year, so the first load shows this year's holidays.
            txtJAHR.Text = Format(Now, "yyyy")
            intNEU = 0
            subANZEIGEN()

        Catch ex As Exception
            ' Only the last 50 characters of the stack trace are kept. They appear twice, once
            ' after "Reason:" and once after "Source:".
            strPcERRMES = ex.Message + vbLf + "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf + "Source: " & Strings.Right(ex.StackTrace, 50)
            ' MessageBox.Show is used as the fallback only when showMesForm returns False.
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Feiertagsverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    Private Sub subANZEIGEN()
        ' Builds the range of yyyyMMdd numbers for the year. For 2025 the start is 20250000 and
        ' the end 20259999, which covers every date from 20250101 to 20251231. txtJAHR must hold a
        ' whole number, or CLng throws.
        lngPcANFDAT = CLng(txtJAHR.Text) * 10000
        lngPcENDDAT = lngPcANFDAT + 9999
        ' Unbound while refilled: under Mono the date-sorted grid does not show the new rows otherwise.
        dgvFT.DataSource = Nothing
        ' Empties the grid's data table first, so rows from the year shown before do not stay in
        ' the grid.
        cDB.dtFTF.Clear()
        ' The four placeholders follow the WHERE order: company, location, then the two range
        ' bounds. The query lives in the shared strPcSQL, which cDB.tFT_OPEN_SQL is called with
        ' next.
        strPcSQL = "SELECT FTDATUM, FTBEZ FROM tblFeiertage " &
                "WHERE ((FTMANR LIKE ?) And (FTSTORT LIKE ?) And (FTDATLNG Between ? And ?)) " &
                "ORDER BY FTLFDNR;"
        If cDB.tFT_OPEN_SQL = True Then
            With dgvFT
                .DataSource = cDB.dtFTF
                .Columns(0).HeaderText = "Datum"
                .Columns(1).HeaderText = "Bezeichnung"
                .Columns(1).Width = 320
                ' The grid is sorted by date for display, even though the query orders by FTLFDNR.
                .Sort(dgvFT.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            End With
        End If
    End Sub
    Private Sub tsb01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' One-shot: hides the success and deleted labels and stops itself, so the label shows for one 2000 ms
        ' interval per enable.
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub

    Private Sub txtDATUM_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDATUM.KeyPress
        ' Lets through only characters that reNUMDAT accepts, so typed dates stay within that
        ' pattern.
        e.Handled = Not reNUMDAT.IsMatch(e.KeyChar)
    End Sub
    Private Sub butMINUS_Click(sender As Object, e As EventArgs) Handles butMINUS.Click
        ' The year text becomes an Integer by implicit conversion. Text that is not a number
        ' throws here.
        intJAHR = txtJAHR.Text
        intJAHR -= 1
        txtJAHR.Text = intJAHR
        ' The SQL view is closed before subANZEIGEN opens it again with the new year's bounds.
        cDB.tFT_CLOSE_SQL()
        subANZEIGEN()
    End Sub
    Private Sub butPLUS_Click(sender As Object, e As EventArgs) Handles butPLUS.Click
        ' Same as butMINUS_Click, one year forward.
        intJAHR = txtJAHR.Text
        intJAHR += 1
        txtJAHR.Text = intJAHR
        cDB.tFT_CLOSE_SQL()
        subANZEIGEN()
    End Sub
    Private Sub dgvFT_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFT.CellClick
        ' Takes the grid's current row rather than e.RowIndex. Date and name go into the edit
        ' fields, where BUTH02 and BUTH03 use the date as the key.
        Dim LFR As Integer = dgvFT.CurrentRow.Index
        txtDATUM.Text = dgvFT.Item(0, LFR).Value
        txtBEZ.Text = dgvFT.Item(1, LFR).Value
    End Sub

    Private Sub BUTHELP_Click(sender As Object, e As EventArgs) Handles BUTHELP.Click
        frm90100_Hilfe.ShowDialog()
    End Sub
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        Try
            If cDB.tFT_OPEN() = True Then
                ' The date text becomes a Date by implicit conversion, then a yyyyMMdd number,
                ' e.g. "24.12.2025" gives 20251224. That number is the search key set in
                ' tFTDATLNG.
                datDATUM = txtDATUM.Text
                lngDATUM = Format(datDATUM, "yyyyMMdd")
                cDB.tFTDATLNG = lngDATUM
                If cDB.tFT_FIND() = True Then
                    ' drFT is Nothing when no holiday exists on that date. Then a new row is
                    ' added, which needs the tACNEU right. Otherwise only the name of the found
                    ' row is replaced, which needs tACAEN.
                    If cDB.drFT Is Nothing Then
                        If cDB.tACNEU = False Then
                            If cMES.showMesForm(100, 4, "DE") = False Then
                                strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                                MessageBox.Show(strPcERRTXT)
                            End If
                            ' Leaves without saving, closing or reloading, so the entered date and
                            ' name stay in the fields.
                            Exit Sub
                        End If
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = txtBEZ.Text()
                        ' FTDATUM is rebuilt from the digits of lngDATUM as dd.MM.yyyy text, e.g.
                        ' 20251224 gives "24.12.2025", and CDate turns it into a Date.
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                    Else
                        If cDB.tACAEN = False Then
                            If cMES.showMesForm(100, 2, "DE") = False Then
                                strPcERRTXT = "Keine Berechtigung zum Ändern!"
                                MessageBox.Show(strPcERRTXT)
                            End If
                            Exit Sub
                        End If
                        cDB.drFT.Item("FTBEZ") = txtBEZ.Text()
                    End If
                End If
                ' On a successful write, lbl99 is shown and Timer1 hides it again.
                If cDB.tFT_UPDATE() = True Then
                    lbl99.Visible = True
                    Timer1.Enabled = True
                End If
                ' Closes the table and the view, reloads the year and clears the inputs, so the
                ' next entry starts empty.
                cDB.tFT_CLOSE()
                cDB.tFT_CLOSE_SQL()
                subANZEIGEN()
                txtDATUM.Text = ""
                txtBEZ.Text = ""
                txtDATUM.Focus()
            End If

        Catch ex As Exception
            strPcERRMES = ex.Message + vbLf + "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf + "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern des Feiertages: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        Try
            If cDB.tFT_OPEN() = True Then
                ' Works out the key the same way as the save handler. Only an existing row is
                ' deleted, and this needs tACLOE.
                datDATUM = txtDATUM.Text
                lngDATUM = Format(datDATUM, "yyyyMMdd")
                cDB.tFTDATLNG = lngDATUM
                If cDB.tFT_FIND() = True Then
                    If Not cDB.drFT Is Nothing Then
                        If cDB.tACLOE = False Then
                            If cMES.showMesForm(100, 3, "DE") = False Then
                                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                                MessageBox.Show(strPcERRTXT)
                            End If
                            Exit Sub
                        End If
                        ' Delete only marks the row. The following tFT_UPDATE writes the deletion,
                        ' and only then is it logged through funPROTOKOLL and lbl98 shown.
                        cDB.drFT.Delete()
                        ' The log text holds the date as its yyyyMMdd number, e.g. 20251224.
                        strPcERRTXT = "Der Feiertag  " + lngDATUM.ToString + "  wurde gelöscht!"
                        If cDB.tFT_UPDATE() = True Then
                            If cMES.funPROTOKOLL(strPcERRTXT) = True Then
                                lbl98.Visible = True
                                Timer1.Enabled = True
                            End If
                        End If
                    End If
                End If
                If cDB.tFT_UPDATE() = True Then
                    lbl99.Visible = True
                    Timer1.Enabled = True
                End If
                ' As after saving: release the table and view, reload the year, clear the fields.
                cDB.tFT_CLOSE()
                cDB.tFT_CLOSE_SQL()
                subANZEIGEN()
                txtDATUM.Text = ""
                txtBEZ.Text = ""
                txtDATUM.Focus()
            End If

        Catch ex As Exception
            strPcERRMES = ex.Message + vbLf + "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf + "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                strPcERRTXT = "Fehler beim Löschen des Feiertages: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        ' The printout is set up only through shared settings: report number, design flag and the
        ' SQL in strPcSQLDRU. frmPREVIEW then opens with them.
        strPcREPNR = "20130A"
        bolPcREPDESIGN = False
        ' Design mode needs both intPcDEV = 1 and a ticked chkDEV. The designer sets chkDEV to
        ' hidden.
        If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report 20130A im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT)
        End If
        strPcSQLDRU = "SELECT tblFeiertage.FTDATUM, tblFeiertage.FTBEZ, tblFeiertage.FTANF, Format([FTDATUM],'yyyy') AS FTJAHR,  Format([FTDATUM],'ddd') AS FTWOTAG "
        strPcSQLDRU += "FROM tblFeiertage "
        ' Each single quote in company and location is doubled, so the value stays inside its
        ' quoted SQL literal.
        strPcSQLDRU += "WHERE (((tblFeiertage.FTMANR) Like '" + Replace(strPcMANR, "'", "''") + "') AND "
        strPcSQLDRU += "((tblFeiertage.FTSTORT) Like '" + Replace(strPcSTORT, "'", "''") + "') AND "
        ' Filters by the formatted year of FTDATUM. Fix(Val()) turns the year text into a whole
        ' number, and text without a leading number gives 0.
        strPcSQLDRU += "((Format([FTDATUM],'yyyy'))=" + CStr(Fix(Val(txtJAHR.Text))) + ")) "
        strPcSQLDRU += "ORDER BY tblFeiertage.FTDATLNG;"
        frmPREVIEW.Show()
        frmPREVIEW.WindowState = System.Windows.Forms.FormWindowState.Maximized
    End Sub
    Private Sub frm20130_Feiertage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim intMIT1, intMIT2 As Integer
        ' Half the form height, rounded by Format. It places the header panel, e.g. height 790
        ' gives 395 and a top of 0 after clamping.
        intMIT1 = Format(Me.Height / 2, "0")
        intMIT2 = Format(Me.Width / 2, "0")

        Panel1.Left = 0
        ' The header sits 480 pixels above the middle but never above the top edge.
        Dim intP1A As Integer = intMIT1 - 480
        If intP1A < 0 Then intP1A = 0
        Panel1.Top = intP1A
        Panel1.Width = Me.Width
        ' Alpha 180 gives a half-transparent SteelBlue.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
        ' Header buttons and separators are anchored to the right edge in steps of 140 pixels. At
        ' a width of 1440, ZURÜCK sits at 1290, SPEICHERN at 1140, LÖSCHEN at 1000, DRUCKEN at 860
        ' and NEU at 750.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 300
        LBLH02.Left = Me.Width - 320
        BUTH03.Left = Me.Width - 440
        LBLH03.Left = Me.Width - 460
        BUTH04.Left = Me.Width - 580
        LBLH04.Left = Me.Width - 600
        BUTH05.Left = Me.Width - 690

        Panel2.Left = 0
        ' The footer stays 78 pixels above the bottom at full form width.
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width
        ' The footer contents move only above 1510 pixels width. Below that they keep their
        ' designer positions.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If

    End Sub
    Private Sub BUTH05_Click(sender As Object, e As EventArgs) Handles BUTH05.Click
        Try
            intNEU = 1
            ' The answer is read from the shared intRESP. Only vbYes goes on to delete and rebuild
            ' the year.
            cMES.showMesForm(lngPcOBJNR, 4, "DE")
            If intRESP <> vbYes Then
                Exit Sub
            End If

            intJAHR = txtJAHR.Text
            intREJA = intJAHR - 1
            ' Same yyyyMMdd range as in subANZEIGEN. The DELETE below removes every holiday of the
            ' year for this company and location before rebuilding it.
            lngPcANFDAT = CLng(txtJAHR.Text) * 10000
            lngPcENDDAT = lngPcANFDAT + 9999
            If intNEU = 1 Then
                ' The SQL view is closed before the DELETE runs. New rows are added only if
                ' tFIL_EXECUTE succeeds.
                cDB.tFT_CLOSE_SQL()
                strPcSQL = "DELETE tblFeiertage.FTMANR, tblFeiertage.FTSTORT, tblFeiertage.FTDATLNG, tblFeiertage.* FROM(tblFeiertage) " &
                    "WHERE (((tblFeiertage.FTMANR)=?) AND ((tblFeiertage.FTSTORT)=?) AND ((tblFeiertage.FTDATLNG) Between ? And ?));"
                ' The parameters follow the order of the placeholders: company, location, start
                ' and end number.
                cDB.cm0 = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT, lngPcANFDAT, lngPcENDDAT})
                If cDB.tFIL_EXECUTE() = True Then

                    If cDB.tFT_OPEN() = True Then
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        ' Fixed dates come from the previous year, intREJA. The added 10000 moves
                        ' that to the chosen year, e.g. 2024 × 10000 = 20240000, plus 10101 gives
                        ' 20250101 for 2025.
                        lngDATUM = intREJA * 10000
                        lngDATUM += 10101
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "Neujahr"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        ' Holidays that only some states have are added only when strPcSTOBULA is
                        ' in the listed codes. Case Else adds nothing.
                        Select Case strPcSTOBULA
                            Case "BW", "BY", "ST"
                                cDB.drFT = cDB.dtFT.NewRow
                                cDB.drFT.Item("FTMANR") = strPcMANR
                                cDB.drFT.Item("FTSTORT") = strPcSTORT
                                lngDATUM = intREJA * 10000
                                lngDATUM += 10106
                                cDB.drFT.Item("FTDATLNG") = lngDATUM
                                cDB.drFT.Item("FTBEZ") = "Hl. Drei Könige"
                                cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                                cDB.dtFT.Rows.Add(cDB.drFT)
                            Case Else
                        End Select
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        lngDATUM = intREJA * 10000
                        lngDATUM += 10501
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "Maifeiertag"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        Select Case strPcSTOBULA
                            Case "SL"
                                cDB.drFT = cDB.dtFT.NewRow
                                cDB.drFT.Item("FTMANR") = strPcMANR
                                cDB.drFT.Item("FTSTORT") = strPcSTORT
                                lngDATUM = intREJA * 10000
                                lngDATUM += 10815
                                cDB.drFT.Item("FTDATLNG") = lngDATUM
                                cDB.drFT.Item("FTBEZ") = "Mariä Himmelfahrt"
                                cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                                cDB.dtFT.Rows.Add(cDB.drFT)
                            Case Else
                        End Select
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        lngDATUM = intREJA * 10000
                        lngDATUM += 11003
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "Tag der deutschen Einheit"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        Select Case strPcSTOBULA
                            ' Reformationstag is added for each listed state code on 31 October
                            ' (11031 → yyyy1031).
                            Case "BB", "MV", "SN", "ST", "TH", "NI", "HB", "HH", "SH"
                                cDB.drFT = cDB.dtFT.NewRow
                                cDB.drFT.Item("FTMANR") = strPcMANR
                                cDB.drFT.Item("FTSTORT") = strPcSTORT
                                lngDATUM = intREJA * 10000
                                lngDATUM += 11031
                                cDB.drFT.Item("FTDATLNG") = lngDATUM
                                cDB.drFT.Item("FTBEZ") = "Reformationstag"
                                cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                                cDB.dtFT.Rows.Add(cDB.drFT)
                            Case Else
                        End Select
                        Select Case strPcSTOBULA
                            Case "BW", "BY", "NW", "RP", "SL"
                                cDB.drFT = cDB.dtFT.NewRow
                                cDB.drFT.Item("FTMANR") = strPcMANR
                                cDB.drFT.Item("FTSTORT") = strPcSTORT
                                lngDATUM = intREJA * 10000
                                lngDATUM += 11101
                                cDB.drFT.Item("FTDATLNG") = lngDATUM
                                cDB.drFT.Item("FTBEZ") = "Allerheiligen"
                                cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                                cDB.dtFT.Rows.Add(cDB.drFT)
                            Case Else
                        End Select
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        lngDATUM = intREJA * 10000
                        lngDATUM += 11225
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "1. Weihnachtstag"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        lngDATUM = intREJA * 10000
                        lngDATUM += 11226
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "2. Weihnachtstag"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        'Ostern
                        Dim lngZYKL As Long = intJAHR Mod 19

                        Dim lngJHDT As Long = intJAHR \ 100

                        Dim lngMOND As Long = (8 * lngJHDT + 13) \ 25 - 2

                        Dim lngSONN As Long = lngJHDT - (intJAHR \ 400) - 2

                        ' Mod binds tighter than +, so (15 − 4 + 13) Mod 30 = 24 is added to 19 ×
                        ' 11 = 209. 233 Mod 30 gives 23 for 2025. The result stays in 0..29.
                        Dim lngVOLL As Long = ((19 * (intJAHR Mod 19)) + (15 - lngMOND + lngSONN) Mod 30) Mod 30
                        ' Exception rules: 29 always becomes 28, and 28 becomes 27 only when the
                        ' cycle position is above 10.
                        If lngVOLL = 28 Then
                            If lngZYKL > 10 Then lngVOLL = 27
                        ElseIf lngVOLL = 29 Then
                            lngVOLL = 28
                        End If

                        ' Days from the full-moon offset to the next Sunday, 0..6. For 2025: (13 +
                        ' 138 + 2 + 8 + 6) Mod 7 = 167 Mod 7 = 6.
                        Dim lngWOTG As Long = (lngSONN + 6 * lngVOLL + 2 * (intJAHR Mod 4) + 4 * (intJAHR Mod 7) + 6) Mod 7
                        ' DateSerial carries March days over into April. 23 + 6 + 22 = 51 gives 20
                        ' April 2025. The possible range is 22 March to 25 April.
                        datOSTSO = DateSerial(intJAHR, 3, lngVOLL + lngWOTG + 22)
                        ' Good Friday is two days earlier, 18 April 2025. The moving holidays that
                        ' follow are offsets from Easter Sunday.
                        datKARFR = DateAdd("d", -2, datOSTSO)
                        lngDATUM = Format(datKARFR, "yyyyMMdd")
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "Karfreitag"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        lngDATUM = Format(datOSTSO, "yyyyMMdd")
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "Ostersonntag"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        datOSTMO = DateAdd("d", 1, datOSTSO)
                        lngDATUM = Format(datOSTMO, "yyyyMMdd")
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "Ostermontag"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        ' Ascension is Easter plus 39 days. For 2025 that is 29 May, and Whit
                        ' Sunday and Monday (+49, +50) fall on 8 and 9 June.
                        datCHRHI = DateAdd("d", 39, datOSTSO)
                        lngDATUM = Format(datCHRHI, "yyyyMMdd")
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "Christi Himmelfahrt"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        datPFISO = DateAdd("d", 49, datOSTSO)
                        lngDATUM = Format(datPFISO, "yyyyMMdd")
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "Pfingstsonntag"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        datPFIMO = DateAdd("d", 50, datOSTSO)
                        lngDATUM = Format(datPFIMO, "yyyyMMdd")
                        cDB.drFT = cDB.dtFT.NewRow
                        cDB.drFT.Item("FTMANR") = strPcMANR
                        cDB.drFT.Item("FTSTORT") = strPcSTORT
                        cDB.drFT.Item("FTDATLNG") = lngDATUM
                        cDB.drFT.Item("FTBEZ") = "Pfingstmontag"
                        cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                        cDB.dtFT.Rows.Add(cDB.drFT)
                        Select Case strPcSTOBULA
                            Case "BW", "BY", "HE", "NW", "RP", "SL"
                                ' Corpus Christi is Easter plus 60 days, 19 June 2025, and is
                                ' added for these states only.
                                datFROLN = DateAdd("d", 60, datOSTSO)
                                lngDATUM = Format(datFROLN, "yyyyMMdd")
                                cDB.drFT = cDB.dtFT.NewRow
                                cDB.drFT.Item("FTMANR") = strPcMANR
                                cDB.drFT.Item("FTSTORT") = strPcSTORT
                                cDB.drFT.Item("FTDATLNG") = lngDATUM
                                cDB.drFT.Item("FTBEZ") = "Fronleichnam"
                                cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                                cDB.dtFT.Rows.Add(cDB.drFT)
                            ' For SN and TH the flow jumps to a message that Corpus Christi may
                            ' need to be entered by hand. All other codes skip it through GoTo
                            ' nein.
                            Case "SN", "TH"
                                GoTo weiterlm
                            Case Else
                        End Select
                        GoTo nein
weiterlm:
                        If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                            strPcERRTXT = "Fronleichnam muss evtl. manuell erfasst werden!"
                            MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
nein:
                        Select Case strPcSTOBULA
                            Case "SN"
                                ' Buß- und Bettag in SN: from 25 December, go back its
                                ' Monday-based weekday number to the Sunday before, then 28 days
                                ' and 4 more to a Wednesday. 2025: Thursday = 4, minus 36 days
                                ' gives 19 November.
                                datBBTAG = DateSerial(intJAHR, 12, 25)
                                intTAG = Weekday(datBBTAG, FirstDayOfWeek.Monday) + 28 + 4
                                intTAG = intTAG * -1
                                datBBTAG = DateAdd("d", intTAG, datBBTAG)
                                lngDATUM = Format(datBBTAG, "yyyyMMdd")
                                cDB.drFT = cDB.dtFT.NewRow
                                cDB.drFT.Item("FTMANR") = strPcMANR
                                cDB.drFT.Item("FTSTORT") = strPcSTORT
                                cDB.drFT.Item("FTDATLNG") = lngDATUM
                                cDB.drFT.Item("FTBEZ") = "Buß- und Bettag"
                                cDB.drFT.Item("FTDATUM") = CDate(Strings.Right(lngDATUM, 2) + "." + Mid(lngDATUM, 5, 2) + "." + Strings.Left(lngDATUM, 4))
                                cDB.dtFT.Rows.Add(cDB.drFT)
                            Case Else
                        End Select
                    End If
                    ' All added rows are written in one tFT_UPDATE. The table is closed and the
                    ' year reloaded whether or not the write succeeded.
                    If cDB.tFT_UPDATE = True Then
                        lbl99.Visible = True
                        Timer1.Enabled = True
                    End If
                    cDB.tFT_CLOSE()
                    subANZEIGEN()
                End If
                intNEU = 0
            Else
                subANZEIGEN()
            End If
        Catch ex As Exception
            strPcERRMES = ex.Message + vbLf + "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf + "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Fehler beim Errechnen der Feiertage: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try


    End Sub
    Private Sub txtDATUM_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txtDATUM.MouseDoubleClick
        ' A double-click on the date field opens the hidden calendar. Choosing a date writes it
        ' back and hides the calendar again.
        MonthCalendar1.Visible = True
    End Sub
    Private Sub MonthCalendar1_DateSelected(sender As Object, e As DateRangeEventArgs)
        txtDATUM.Text = Strings.Left(MonthCalendar1.SelectionStart.ToString, 10)
        MonthCalendar1.Visible = False
    End Sub
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' Takes the first 10 characters of SelectionStart.ToString, i.e. the date part under the
        ' current culture, e.g. "19.11.2025".
        txtDATUM.Text = Strings.Left(MonthCalendar1.SelectionStart.ToString, 10)
        MonthCalendar1.Visible = False
    End Sub


End Class
