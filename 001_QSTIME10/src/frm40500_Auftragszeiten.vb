''' <summary>
''' Form that rebuilds the order-time work table for a date range and opens a report preview. Its
''' state lives in shared globals: strPcWOHER says which date box the calendar writes to, and
''' strPcSQL carries every statement to the cDB helpers. BUTH02_Click does the work in fixed phases:
''' clear the work table, read the booking rows, write one row per employee and day, add the four
''' kinds of totals, then set the report number and print query for the preview.
''' </summary>
Public Class frm40500_Auftragszeiten
    Dim intMONAT, intJAHR As Integer
    Dim strVONAUF, strBISAUF As String
    Private Sub frm40500_Auftragszeiten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' A Point of (0,0) counts as empty, so on first use the form keeps its designer size
            ' and the screen-centred start position.
            If My.Settings.frm40500_Auftragszeiten_Position.IsEmpty = True Then
            Else
                Me.Size = My.Settings.frm40500_Auftragszeiten_Size
                Me.Location = My.Settings.frm40500_Auftragszeiten_Position
            End If

            ' The object number has to be set before any cMES.showMesForm call in this form,
            ' because every later message lookup here passes lngPcOBJNR.
            lngPcOBJNR = 40500
            ' The form stays open unless cDB.tAC_READ succeeds and tACOFF is False.
            If cDB.tAC_READ() Then
                If cDB.tACOFF = False Then
                    ' When cMES.showMesForm returns False, a built-in German text is shown
                    ' instead. The Yes/No answer is stored in intRESP, but the form closes
                    ' whichever button is pressed.
                    If cMES.showMesForm(CLng(100), 1, "DE") = False Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    End If
                    Me.Close()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub frm40500_Auftragszeiten_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Format returns a string, which VB converts to Integer on assignment. For example, a
        ' height of 1101 gives 550.5, which formats as "550" or "551" depending on rounding.
        Dim _Height As Integer = Format(Me.Height / 2, "0")
        Dim _Width As Integer = Format(Me.Width / 2, "0")
        Panel1.Left = 0
        ' The header panel moves down as the window grows. For example, a height of 1100 gives 550
        ' - 480 = 70. Any height below 960 makes the value negative, and it is clamped to 0 so the
        ' panel stays visible at the top.
        Dim _MT As Integer = _Height - 480
        If _MT < 0 Then
            _MT = 0
        End If
        Panel1.Top = _MT
        Panel1.Width = Me.Width
        ' Alpha 180 lets the form's white background show through the steel blue.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
        ' The two buttons and the separator are placed from the right edge, so they keep their gap
        ' from it after any resize. For a width of 900: ZURÜCK at 750, "|" at 730, DRUCKEN at 586.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 314
        prb01.Width = Me.Width
    End Sub
    Private Sub BUTH01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub
    Private Sub CAL1_DateChanged(sender As Object, e As System.Windows.Forms.DateRangeEventArgs) Handles CAL1.DateChanged
        ' strPcWOHER is set by the GotFocus handlers of the two date boxes, so the chosen date
        ' goes into whichever box was focused last. Any other value leaves both boxes unchanged.
        Select Case strPcWOHER
            Case "VONDAT"
                ' This takes the first ten characters of the date as formatted by the current
                ' culture. That gives "05.03.2017" only under a dd.MM.yyyy culture, which is the
                ' form that BUTH02_Click later slices.
                txtVONDAT.Text = Microsoft.VisualBasic.Left(CAL1.SelectionStart.ToString, 10)
            Case "BISDAT"
                txtBISDAT.Text = Microsoft.VisualBasic.Left(CAL1.SelectionStart.ToString, 10)
        End Select
        ' The calendar hides after every pick; a double-click on a date box shows it again.
        CAL1.Visible = False
    End Sub

    Private Sub txtVONDAT_GotFocus(sender As Object, e As System.EventArgs) Handles txtVONDAT.GotFocus
        strPcWOHER = "VONDAT"
    End Sub

    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        ' strPntemp and intBuchdat together hold the employee and day of the group being summed. A
        ' change in either one closes the group and writes its row.
        Dim strPntemp As String = ""
        Dim intTIMEVONDAT, intTIMEBISDAT As Integer

        Dim intBuchdat As Integer = 0
        Dim strZEIT As String = ""
        Dim strAUFNR As String = ""

        Dim tempTSVO, tempTSBIS As TimeSpan

        ' Minute counters for the current group: intZEITBIS is order minutes and intZEITPa is
        ' break minutes. intZEITVO is shift-length minutes, worked out on the end-of-shift
        ' booking.
        Dim intZEITVO As Integer = 0
        Dim intZEITBIS As Integer = 0
        Dim intZEITPa As Integer = 0

        ' Any text that IsDate accepts is formatted as yyyyMMdd: "5.3.2017" gives "20170305",
        ' which VB converts to the Integer 20170305, the same yyyymmdd form as BKDATUM.
        If IsDate(txtVONDAT.Text) = True Then
            intTIMEVONDAT = Format(CDate(txtVONDAT.Text), "yyyyMMdd")
        Else
            ' Message 2 is the "from date" error and message 3 (below) the "to date" error. As at
            ' load, the German text is only a fallback used when showMesForm returns False.
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Feld <von Datum> ist falsch!"
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            txtVONDAT.Focus()
            Exit Sub
        End If
        If IsDate(txtBISDAT.Text) = True Then
            intTIMEBISDAT = Format(CDate(txtBISDAT.Text), "yyyyMMdd")
        Else
            If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                strPcERRTXT = "Feld <bis Datum> ist falsch!"
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            txtBISDAT.Focus()
            Exit Sub
        End If
        Cursor.Current = Cursors.WaitCursor
        ' Time slots in "HH:mm" text. strBUKEY(2) holds the start of order work, strBUKEY(3) the
        ' start of a break, and strBUKEY(1) the shift start. strZTO(2) holds the end of order work
        ' and strZTO(3) the end of a break. A new String array starts as Nothing, and VB's =
        ' treats Nothing as equal to "". The slots are cleared again at each new employee or day.
        Dim strBUKEY(50) As String
        Array.Clear(strBUKEY, 0, 50)

        Dim strZTO(50) As String
        Array.Clear(strZTO, 0, 50)

        Dim strZTG(50) As String
        Array.Clear(strZTG, 0, 50)

        Dim intZEITTMP, intZEITREST As Integer

        Try
            With cDB
                ' The work table is emptied first, so each run reflects only the chosen range and
                ' the report never mixes results from earlier runs.
                strPcSQL = "DELETE ttmpAuftragZeiten.* FROM ttmpAuftragZeiten; "
                .tTMP_EXECUTE()

                ' The query fetches five booking kinds for the active client (strPcMANR) and site
                ' (strPcSTORT): 2250/1250 are start/end of order work and need a non-empty order
                ' number in BPGPS; 2050/1050 are start/end of a break; 2000 is end of shift.
                ' Sorting by employee, date and time is what lets the loop below find group breaks
                ' and pair each start with the end that follows it.
                strPcSQL = "SELECT tblBuchungenPositionen.BPGPS, tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR, tblBuchungenKopfdaten.BKDATUM, tblBuchungenPositionen.BPZEIT, "
                strPcSQL = strPcSQL & "tblBuchungenPositionen.BPBSKEY "
                strPcSQL = strPcSQL & "From tblPersonal INNER JOIN (tblBuchungenKopfdaten INNER JOIN tblBuchungenPositionen ON tblBuchungenKopfdaten.BKLFDNR = tblBuchungenPositionen.BPBULFD) "
                strPcSQL = strPcSQL & "ON (tblPersonal.PNNR = tblBuchungenKopfdaten.BKPNNR) And (tblPersonal.PNSTORT = tblBuchungenKopfdaten.BKSTORT) And "
                strPcSQL = strPcSQL & "(tblPersonal.PNMANR = tblBuchungenKopfdaten.BKMANR) "
                strPcSQL = strPcSQL & "WHERE (((tblBuchungenKopfdaten.BKDATUM) Between ? And ?) AND ((tblBuchungenPositionen.BPBSKEY)=1050) AND "
                strPcSQL = strPcSQL & "((tblBuchungenKopfdaten.BKMANR)=?) And ((tblBuchungenKopfdaten.BKSTORT)=?)) Or " ' Pausen
                strPcSQL = strPcSQL & "(((tblBuchungenPositionen.BPGPS) Is Not Null And (tblBuchungenPositionen.BPGPS)<>'') AND "
                strPcSQL = strPcSQL & "((tblBuchungenKopfdaten.BKDATUM) Between ? And ?) And ((tblBuchungenPositionen.BPBSKEY)=1250) And "
                strPcSQL = strPcSQL & "((tblBuchungenKopfdaten.BKMANR)=?) And ((tblBuchungenKopfdaten.BKSTORT)=?)) Or " ' Aufträge DE
                strPcSQL = strPcSQL & "(((tblBuchungenKopfdaten.BKDATUM) Between ? And ?) And ((tblBuchungenPositionen.BPBSKEY)=2050) And "
                strPcSQL = strPcSQL & "((tblBuchungenKopfdaten.BKMANR)=?) And ((tblBuchungenKopfdaten.BKSTORT)=?)) Or " ' PAUSE AT
                strPcSQL = strPcSQL & "(((tblBuchungenPositionen.BPGPS) Is Not Null And (tblBuchungenPositionen.BPGPS)<>'') AND "
                strPcSQL = strPcSQL & "((tblBuchungenKopfdaten.BKDATUM) Between ? And ?) And ((tblBuchungenPositionen.BPBSKEY)=2250) And "
                strPcSQL = strPcSQL & "((tblBuchungenKopfdaten.BKMANR)=?) And ((tblBuchungenKopfdaten.BKSTORT)=?)) Or " 'AT
                strPcSQL = strPcSQL & "(((tblBuchungenKopfdaten.BKDATUM) Between ? And ?) And ((tblBuchungenPositionen.BPBSKEY)=2000) And "
                strPcSQL = strPcSQL & "((tblBuchungenKopfdaten.BKMANR)=?) And ((tblBuchungenKopfdaten.BKSTORT)=?)) " 'AT ENDE
                strPcSQL = strPcSQL & "ORDER BY tblPersonal.PNNR, tblBuchungenKopfdaten.BKDATUM, tblBuchungenPositionen.BPZEIT;"

                ' The placeholders are positional, so the parameters repeat as five identical
                ' blocks of from-date, to-date, client and site, one block per OR branch in the
                ' WHERE clause.
                .cmBUKF = cDB.CRECOMM(strPcSQL, intTIMEVONDAT, intTIMEBISDAT, strPcMANR, strPcSTORT, _
                                      intTIMEVONDAT, intTIMEBISDAT, strPcMANR, strPcSTORT, _
                                      intTIMEVONDAT, intTIMEBISDAT, strPcMANR, strPcSTORT, _
                                      intTIMEVONDAT, intTIMEBISDAT, strPcMANR, strPcSTORT, _
                                      intTIMEVONDAT, intTIMEBISDAT, strPcMANR, strPcSTORT)
                ' All five tables must open, or no rows are written. The close calls further down
                ' still run in either case.
                If .tBUK_OPEN_SQL() = True And .tPN_OPEN() = True And .tKS_OPEN() = True And .tAB_OPEN() = True And .tAZ_OPEN() = True Then
                    intPcGES = cDB.dtBUKF.Rows.Count
                    intPcZ = 1
                    prb01.Maximum = intPcGES
                    For Each .drBUKF In .dtBUKF.Rows
                        prb01.Value = intPcZ
                        ' A new employee or date ends the previous group. On the very first row
                        ' strPntemp is still "", so nothing is written.
                        If .drBUKF.Item("PNNR").ToString <> strPntemp Or CInt(.drBUKF.Item("BKDATUM")) <> intBuchdat Then
                            ' A group with no order booking leaves strAUFNR empty and is skipped.
                            ' Only one row is written per employee and day, and it carries the
                            ' order number from that group's last 2250 or 1250 booking.
                            If strPntemp <> "" And strAUFNR <> "" Then
                                ' Schreibe Arbeitstage
                                .drAZ = .dtAZ.NewRow
                                .drAZ.Item("AZAUFNR") = strAUFNR
                                .tPNNR = strPntemp

                                ' If the employee is not found, the name, department and
                                ' cost-centre columns stay unset, but the date and minutes are
                                ' still written.
                                If .tPN_FIND() Then
                                    .drAZ.Item("AZPNNR") = .tPNNR
                                    .drAZ.Item("AZNACH") = .tPNNACH
                                    .drAZ.Item("AZVOR") = .tPNVOR
                                    .tABNR = .tPNABTL
                                    .drAZ.Item("AZABNR") = .tABNR
                                    If .tAB_FIND() = True Then
                                        .drAZ.Item("AZABBEZ") = .tABBEZ
                                    Else
                                        ' The placeholder text marks a department number that has
                                        ' no master record, so the report shows the gap instead of
                                        ' a blank.
                                        .drAZ.Item("AZABBEZ") = "F E H L T"
                                    End If
                                    .drAZ.Item("AZKSTNR") = .tPNKST
                                    ' An empty cost centre skips the lookup, so AZKSBEZ is left
                                    ' unset rather than marked as missing.
                                    If .tPNKST <> "" Then
                                        .tKSNR = .tPNKST
                                        If .tKS_FIND() = True Then
                                            .drAZ.Item("AZKSBEZ") = .tKSBEZ
                                        Else
                                            .drAZ.Item("AZKSBEZ") = "F E H L T"
                                        End If
                                    End If
                                End If
                                .drAZ.Item("AZBUDAT") = intBuchdat
                                ' This turns yyyymmdd back into display form: 20170305 gives "05"
                                ' & "." & "03" & "." & "2017" = "05.03.2017".
                                .drAZ.Item("AZBUDATTX") = Microsoft.VisualBasic.Right(intBuchdat.ToString, 2) & "." & Mid(intBuchdat.ToString, 5, 2) & "." & Microsoft.VisualBasic.Left(intBuchdat.ToString, 4)
                                ' Net minutes are order minutes less break minutes. For example,
                                ' 480 - 30 = 450.
                                .drAZ.Item("AZPNMIN") = intZEITBIS - intZEITPa
                                ' Integer division splits the minutes into hours and remainder:
                                ' 450 \ 60 = 7 and 450 - 420 = 30, stored as "7:30".
                                intZEITTMP = CInt(.drAZ.Item("AZPNMIN")) \ 60
                                intZEITREST = CInt(.drAZ.Item("AZPNMIN")) - (intZEITTMP * 60)
                                .drAZ.Item("AZPNSUM") = intZEITTMP & ":" & Format(intZEITREST, "00")
                                .dtAZ.Rows.Add(.drAZ)
                                ' tAZ_UPDATE is called once per added row, so each day's row is
                                ' saved as soon as it is built.
                                .tAZ_UPDATE()

                            End If
                            ' A new group starts here. The minute counters, the order number and
                            ' the strBUKEY and strZTO slots are reset.
                            strAUFNR = ""
                            strPntemp = .drBUKF.Item("PNNR").ToString
                            intBuchdat = .drBUKF.Item("BKDATUM")

                            intZEITVO = 0
                            intZEITBIS = 0
                            intZEITPa = 0
                            Array.Clear(strBUKEY, 0, 50)
                            Array.Clear(strZTO, 0, 50)
                        End If
                        Select Case CInt(.drBUKF.Item("BPBSKEY"))
                            Case 1000
                                ' BPZEIT holds a time as an hhmm number. Padding it to four digits
                                ' makes 745 into "0745", then "07:45", which TimeSpan.Parse reads
                                ' as 7 h 45 min.
                                strZEIT = Format(CInt(.drBUKF.Item("BPZEIT")), "0000")
                                strBUKEY(1) = Microsoft.VisualBasic.Left(strZEIT, 2) & ":" & Microsoft.VisualBasic.Right(strZEIT, 2)
                            Case 2050
                                strZEIT = Format(CInt(.drBUKF.Item("BPZEIT")), "0000")
                                strBUKEY(3) = Microsoft.VisualBasic.Left(strZEIT, 2) & ":" & Microsoft.VisualBasic.Right(strZEIT, 2)
                            Case 2250
                                strZEIT = Format(CInt(.drBUKF.Item("BPZEIT")), "0000")
                                strBUKEY(2) = Microsoft.VisualBasic.Left(strZEIT, 2) & ":" & Microsoft.VisualBasic.Right(strZEIT, 2)
                                If .drBUKF.Item("BPGPS") Is System.DBNull.Value Then
                                Else
                                    strAUFNR = .drBUKF.Item("BPGPS").ToString
                                End If
                            Case 2000
                                ' When no shift start is stored, the start of order work is used
                                ' instead, or 06:00 if that is missing too.
                                If strBUKEY(1) = "" Then
                                    If strBUKEY(2) <> "" Then
                                        strBUKEY(1) = strBUKEY(2)
                                    Else
                                        strBUKEY(1) = "06:00"
                                    End If
                                End If
                                strZEIT = Format(CInt(.drBUKF.Item("BPZEIT")), "0000")
                                strZTO(1) = Microsoft.VisualBasic.Left(strZEIT, 2) & ":" & Microsoft.VisualBasic.Right(strZEIT, 2)
                                tempTSVO = TimeSpan.Parse(strBUKEY(1))
                                tempTSBIS = TimeSpan.Parse(strZTO(1))
                                ' TimeSpan.Subtract can give a negative span. Hours*60 + Minutes
                                ' keeps the sign and drops any whole days.
                                Dim tempDIFF As TimeSpan = tempTSBIS.Subtract(tempTSVO)
                                intZEITVO = (tempDIFF.Hours) * 60 + (tempDIFF.Minutes)
                                If intZEITVO < 0 Then
                                    ' Adding 1440 minutes handles a span that passes midnight. For
                                    ' 22:00 to 06:00 the difference is -16 h, so -960 + 1440 =
                                    ' 480.
                                    intZEITVO = intZEITVO + 1440
                                End If
                                ' If no end of order work has been stored yet, the end of shift
                                ' closes the open order span from strBUKEY(2). A day without an
                                ' order start has no order minutes.
                                If strZTO(2) = "" And strBUKEY(2) <> "" Then
                                    strZEIT = Format(CInt(.drBUKF.Item("BPZEIT")), "0000")
                                    strZTO(2) = Microsoft.VisualBasic.Left(strZEIT, 2) & ":" & Microsoft.VisualBasic.Right(strZEIT, 2)
                                    tempTSVO = TimeSpan.Parse(strBUKEY(2))
                                    tempTSBIS = TimeSpan.Parse(strZTO(2))
                                    Dim tempDIFF2 As TimeSpan = tempTSBIS.Subtract(tempTSVO)
                                    intZEITTMP = (tempDIFF2.Hours) * 60 + (tempDIFF2.Minutes)
                                    If intZEITTMP < 0 Then
                                        intZEITTMP = intZEITTMP + 1440
                                    End If
                                    intZEITBIS = intZEITBIS + intZEITTMP
                                End If
                            Case 1050
                                strZEIT = Format(CInt(.drBUKF.Item("BPZEIT")), "0000")
                                strZTO(3) = Microsoft.VisualBasic.Left(strZEIT, 2) & ":" & Microsoft.VisualBasic.Right(strZEIT, 2)
                                ' A break end is paired with the latest break start in
                                ' strBUKEY(3). For 12:00 to 12:30 this adds 30 to intZEITPa, and
                                ' several breaks in one day add up. A break end without a start
                                ' adds nothing.
                                tempTSVO = TimeSpan.Parse(If(strBUKEY(3) = "", strZTO(3), strBUKEY(3)))
                                tempTSBIS = TimeSpan.Parse(strZTO(3))
                                Dim tempDIFF2 As TimeSpan = tempTSBIS.Subtract(tempTSVO)
                                ' The midnight rule is the same as above. For 23:50 to 00:10 the
                                ' span is -23 h -40 min = -1420, and +1440 gives 20.
                                intZEITTMP = (tempDIFF2.Hours) * 60 + (tempDIFF2.Minutes)
                                If intZEITTMP < 0 Then
                                    intZEITTMP = intZEITTMP + 1440
                                End If
                                intZEITPa = intZEITPa + intZEITTMP
                            Case 1250
                                strZEIT = Format(CInt(.drBUKF.Item("BPZEIT")), "0000")
                                strZTO(2) = Microsoft.VisualBasic.Left(strZEIT, 2) & ":" & Microsoft.VisualBasic.Right(strZEIT, 2)
                                ' An order end is paired with the latest order start in
                                ' strBUKEY(2). For 07:30 to 11:45 this adds 255 minutes to
                                ' intZEITBIS. Several order spans in one day add up, but only the
                                ' last order number is kept. An order end without a start adds
                                ' nothing.
                                tempTSVO = TimeSpan.Parse(If(strBUKEY(2) = "", strZTO(2), strBUKEY(2)))
                                tempTSBIS = TimeSpan.Parse(strZTO(2))
                                Dim tempDIFF2 As TimeSpan = tempTSBIS.Subtract(tempTSVO)
                                intZEITTMP = (tempDIFF2.Hours) * 60 + (tempDIFF2.Minutes)
                                If intZEITTMP < 0 Then
                                    intZEITTMP = intZEITTMP + 1440
                                End If
                                intZEITBIS = intZEITBIS + intZEITTMP
                                If .drBUKF.Item("BPGPS") Is System.DBNull.Value Then
                                Else
                                    strAUFNR = .drBUKF.Item("BPGPS").ToString
                                End If
                        End Select
                        intPcZ = intPcZ + 1
                    Next
                    ' The loop writes a group only when the next group starts, so the last
                    ' employee and day are written here. If no rows were read, strAUFNR is still
                    ' "" and nothing is written.
                    If strAUFNR <> "" Then
                        ' Schreibe Arbeitstage
                        .drAZ = .dtAZ.NewRow
                        .drAZ.Item("AZAUFNR") = strAUFNR
                        .tPNNR = strPntemp

                        If .tPN_FIND() Then
                            .drAZ.Item("AZPNNR") = .tPNNR
                            .drAZ.Item("AZNACH") = .tPNNACH
                            .drAZ.Item("AZVOR") = .tPNVOR
                            .tABNR = .tPNABTL
                            .drAZ.Item("AZABNR") = .tABNR
                            If .tAB_FIND() = True Then
                                .drAZ.Item("AZABBEZ") = .tABBEZ
                            Else
                                .drAZ.Item("AZABBEZ") = "F E H L T"
                            End If
                            .drAZ.Item("AZKSTNR") = .tPNKST
                            If .tPNKST <> "" Then
                                .tKSNR = .tPNKST
                                If .tKS_FIND() = True Then
                                    .drAZ.Item("AZKSBEZ") = .tKSBEZ
                                Else
                                    .drAZ.Item("AZKSBEZ") = "F E H L T"
                                End If
                            End If
                        End If
                        .drAZ.Item("AZBUDAT") = intBuchdat
                        .drAZ.Item("AZBUDATTX") = Microsoft.VisualBasic.Right(intBuchdat.ToString, 2) & "." & Mid(intBuchdat.ToString, 5, 2) & "." & Microsoft.VisualBasic.Left(intBuchdat.ToString, 4)
                        .drAZ.Item("AZPNMIN") = intZEITBIS - intZEITPa
                        intZEITTMP = CInt(.drAZ.Item("AZPNMIN")) \ 60
                        intZEITREST = CInt(.drAZ.Item("AZPNMIN")) - (intZEITTMP * 60)
                        .drAZ.Item("AZPNSUM") = intZEITTMP & ":" & Format(intZEITREST, "00")
                        .dtAZ.Rows.Add(.drAZ)
                        .tAZ_UPDATE()
                    End If
                End If
                ' The tables are closed whether or not they opened, before the same table is
                ' opened again for the totals queries below.
                .tBUK_CLOSE_SQL()
                .tPN_CLOSE()
                .tKS_CLOSE()
                .tAB_CLOSE()
                .tAZ_CLOSE()

                ' Summe Auftrag bilden
                strPcSQL = "SELECT ttmpAuftragZeiten.AZAUFNR, Sum(ttmpAuftragZeiten.AZPNMIN) AS SUMAZPNMIN FROM ttmpAuftragZeiten GROUP BY ttmpAuftragZeiten.AZAUFNR "
                strPcSQL = strPcSQL & "ORDER BY ttmpAuftragZeiten.AZAUFNR;"
                ' Each total is added in two steps: a grouped SELECT, then one UPDATE per group
                ' that writes the sum to all rows with that key. For example, order rows of 450
                ' and 315 minutes give 765, stored as "12:45" and 765 in every row of that order.
                If .tAZ_OPEN_SQL() Then
                    For Each .drAZF In .dtAZF.Rows
                        intZEITTMP = CInt(.drAZF.Item("SUMAZPNMIN")) \ 60
                        intZEITREST = CInt(.drAZF.Item("SUMAZPNMIN")) - (intZEITTMP * 60)
                        strZEIT = intZEITTMP & ":" & Format(intZEITREST, "00")
                        strPcSQL = "UPDATE ttmpAuftragZeiten SET ttmpAuftragZeiten.AZAUFSUM = '" & strZEIT & "', ttmpAuftragZeiten.AZAUFMIN = " & CInt(.drAZF.Item("SUMAZPNMIN")) & " "
                        ' Single quotes in the order number are doubled so the text literal stays
                        ' valid in the SQL.
                        strPcSQL = strPcSQL & "WHERE (((ttmpAuftragZeiten.AZAUFNR)='" & Replace(.drAZF.Item("AZAUFNR").ToString, "'", "''") & "'));"
                        .tTMP_EXECUTE()
                    Next
                    .tAZ_CLOSE_SQL()
                End If
                ' Summe Tag bilden
                strPcSQL = "SELECT ttmpAuftragZeiten.AZBUDAT, Sum(ttmpAuftragZeiten.AZPNMIN) AS SUMAZPNMIN FROM ttmpAuftragZeiten GROUP BY ttmpAuftragZeiten.AZBUDAT "
                strPcSQL = strPcSQL & "ORDER BY ttmpAuftragZeiten.AZBUDAT;"
                If .tAZ_OPEN_SQL() Then
                    For Each .drAZF In .dtAZF.Rows
                        intZEITTMP = CInt(.drAZF.Item("SUMAZPNMIN")) \ 60
                        intZEITREST = CInt(.drAZF.Item("SUMAZPNMIN")) - (intZEITTMP * 60)
                        strZEIT = intZEITTMP & ":" & Format(intZEITREST, "00")
                        strPcSQL = "UPDATE ttmpAuftragZeiten SET ttmpAuftragZeiten.AZTAGSUM = '" & strZEIT & "', ttmpAuftragZeiten.AZTAGMIN = " & CInt(.drAZF.Item("SUMAZPNMIN")) & " "
                        ' AZBUDAT is numeric, so the day key goes in without quotes. The day total
                        ' adds up all employees and orders on that date.
                        strPcSQL = strPcSQL & "WHERE (((ttmpAuftragZeiten.AZBUDAT)=" & CInt(.drAZF.Item("AZBUDAT")) & "));"
                        .tTMP_EXECUTE()
                    Next
                    .tAZ_CLOSE_SQL()
                End If
                ' Summe Abteilung bilden
                strPcSQL = "SELECT ttmpAuftragZeiten.AZABNR, Sum(ttmpAuftragZeiten.AZPNMIN) AS SUMAZPNMIN FROM ttmpAuftragZeiten GROUP BY ttmpAuftragZeiten.AZABNR "
                strPcSQL = strPcSQL & "ORDER BY ttmpAuftragZeiten.AZABNR;"
                If .tAZ_OPEN_SQL() Then
                    For Each .drAZF In .dtAZF.Rows
                        intZEITTMP = CInt(.drAZF.Item("SUMAZPNMIN")) \ 60
                        intZEITREST = CInt(.drAZF.Item("SUMAZPNMIN")) - (intZEITTMP * 60)
                        strZEIT = intZEITTMP & ":" & Format(intZEITREST, "00")
                        strPcSQL = "UPDATE ttmpAuftragZeiten SET ttmpAuftragZeiten.AZABSUM = '" & strZEIT & "', ttmpAuftragZeiten.AZABMIN = " & CInt(.drAZF.Item("SUMAZPNMIN")) & " "
                        ' As with orders, quotes in the department number are doubled. Rows whose
                        ' department came from a failed employee lookup share whatever key they
                        ' hold.
                        strPcSQL = strPcSQL & "WHERE (((ttmpAuftragZeiten.AZABNR)='" & Replace(.drAZF.Item("AZABNR").ToString, "'", "''") & "'));"
                        .tTMP_EXECUTE()
                    Next
                    .tAZ_CLOSE_SQL()
                End If
                ' Summe Kostenstelle bilden
                strPcSQL = "SELECT ttmpAuftragZeiten.AZKSTNR, Sum(ttmpAuftragZeiten.AZPNMIN) AS SUMAZPNMIN FROM ttmpAuftragZeiten GROUP BY ttmpAuftragZeiten.AZKSTNR "
                strPcSQL = strPcSQL & "ORDER BY ttmpAuftragZeiten.AZKSTNR;"
                If .tAZ_OPEN_SQL() Then
                    For Each .drAZF In .dtAZF.Rows
                        intZEITTMP = CInt(.drAZF.Item("SUMAZPNMIN")) \ 60
                        intZEITREST = CInt(.drAZF.Item("SUMAZPNMIN")) - (intZEITTMP * 60)
                        strZEIT = intZEITTMP & ":" & Format(intZEITREST, "00")
                        strPcSQL = "UPDATE ttmpAuftragZeiten SET ttmpAuftragZeiten.AZKSSUM = '" & strZEIT & "', ttmpAuftragZeiten.AZKSMIN = " & CInt(.drAZF.Item("SUMAZPNMIN")) & " "
                        ' Cost-centre totals follow the same pattern. Rows from an empty cost
                        ' centre are grouped together under the empty key.
                        strPcSQL = strPcSQL & "WHERE (((ttmpAuftragZeiten.AZKSTNR)='" & Replace(.drAZF.Item("AZKSTNR").ToString, "'", "''") & "'));"
                        .tTMP_EXECUTE()
                    Next
                    .tAZ_CLOSE_SQL()
                End If
            End With
            Cursor.Current = Cursors.Default
            ' Each sort option picks a report number and a print query that sorts by its own key,
            ' then employee, then date. If no option is checked, neither global is set here, and
            ' the preview gets whatever they held before.
            If rbt01.Checked = True Then
                strPcREPNR = "40500A"
                strPcSQLDRU = "SELECT ttmpAuftragZeiten.AZAUFNR, ttmpAuftragZeiten.AZAUFSUM, ttmpAuftragZeiten.AZPNNR, ttmpAuftragZeiten.AZNACH, ttmpAuftragZeiten.AZVOR, "
                strPcSQLDRU = strPcSQLDRU & "ttmpAuftragZeiten.AZBUDATTX, ttmpAuftragZeiten.AZPNSUM "
                strPcSQLDRU = strPcSQLDRU & "From ttmpAuftragZeiten "
                strPcSQLDRU = strPcSQLDRU & "ORDER BY ttmpAuftragZeiten.AZAUFNR, ttmpAuftragZeiten.AZPNNR, ttmpAuftragZeiten.AZBUDAT;"
            End If
            If rbt02.Checked = True Then
                strPcREPNR = "40500B"
                strPcSQLDRU = "SELECT ttmpAuftragZeiten.AZABNR, ttmpAuftragZeiten.AZABBEZ, ttmpAuftragZeiten.AZABSUM, ttmpAuftragZeiten.AZPNNR, ttmpAuftragZeiten.AZNACH, ttmpAuftragZeiten.AZVOR, "
                strPcSQLDRU = strPcSQLDRU & "ttmpAuftragZeiten.AZBUDATTX, ttmpAuftragZeiten.AZAUFNR, ttmpAuftragZeiten.AZPNSUM "
                strPcSQLDRU = strPcSQLDRU & "From ttmpAuftragZeiten "
                strPcSQLDRU = strPcSQLDRU & "ORDER BY ttmpAuftragZeiten.AZABNR, ttmpAuftragZeiten.AZPNNR, ttmpAuftragZeiten.AZBUDAT;"
            End If
            If rbt03.Checked = True Then
                strPcREPNR = "40500C"
                strPcSQLDRU = "SELECT ttmpAuftragZeiten.AZKSTNR, ttmpAuftragZeiten.AZKSBEZ, ttmpAuftragZeiten.AZKSSUM, ttmpAuftragZeiten.AZPNNR, ttmpAuftragZeiten.AZNACH, ttmpAuftragZeiten.AZVOR, "
                strPcSQLDRU = strPcSQLDRU & "ttmpAuftragZeiten.AZBUDATTX, ttmpAuftragZeiten.AZAUFNR, ttmpAuftragZeiten.AZPNSUM "
                strPcSQLDRU = strPcSQLDRU & "From ttmpAuftragZeiten "
                strPcSQLDRU = strPcSQLDRU & "ORDER BY ttmpAuftragZeiten.AZKSTNR, ttmpAuftragZeiten.AZPNNR, ttmpAuftragZeiten.AZBUDAT;"
            End If

            bolPcREPDESIGN = False
            ' Design mode needs both the global developer flag and the checkbox. Opening the
            ' report that way is written to the log through cMES.funPROTOKOLL.
            If intPcDEV = 1 And chkDEV.CheckState = CheckState.Checked Then
                bolPcREPDESIGN = True
                strPcERRTXT = "+ + +   Report " & strPcREPNR & " im Designmodus geöffnet.   + + +"
                cMES.funPROTOKOLL(strPcERRTXT)
            End If
            ' The preview receives the date texts as typed, not the yyyymmdd numbers used in the
            ' query.
            strPcDRUPARA1 = txtVONDAT.Text
            strPcDRUPARA2 = txtBISDAT.Text

            ' The preview is shown without waiting, so this handler ends while the report is still
            ' open.
            frmPREVIEW_TMP.Show()
            frmPREVIEW_TMP.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            ' Only the last 50 characters of the stack trace are kept, together with the exception
            ' source and strBUG.
            strPcERRMES = ex.Message & Chr(10) & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & Chr(10) & "Source: " & ex.Source & "/" & strBUG
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Erstellen Arbeitsdatei (Auftragszeiten): " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' The cursor is reset here too, because the error path skips the reset after the
            ' totals.
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub txtBISDAT_GotFocus(sender As Object, e As System.EventArgs) Handles txtBISDAT.GotFocus
        ' This marks the "to" box as the target for the next calendar pick; the handler for the
        ' "from" box does the same for VONDAT.
        strPcWOHER = "BISDAT"
    End Sub

    Private Sub txtVONDAT_DoubleClick(sender As Object, e As EventArgs) Handles txtVONDAT.DoubleClick
        ' A double-click first gives the box focus, and that GotFocus event has already set
        ' strPcWOHER to this box when the calendar appears.
        CAL1.Visible = True
    End Sub

    Private Sub txtBISDAT_DoubleClick(sender As Object, e As EventArgs) Handles txtBISDAT.DoubleClick
        CAL1.Visible = True
    End Sub
End Class
