''' <summary>
''' Deletes the clock-in bookings for a chosen date, personnel and department range, then rebuilds
''' them from the staff deployment plan, one header per person and day plus start, break and end
''' time rows. The Load handler fills the range fields with the previous calendar month and wide
''' department and personnel bounds. The lookup buttons, the calendar and the department LostFocus
''' handlers can then narrow those fields. BUTH02_Click reads the fields directly and does the whole
''' job. Its header and position rows are built in memory on tables held by cDB and written back
''' only at the end, positions only after the headers save. Form size and position go to My.Settings
''' on closing and come back on the next load.
''' </summary>
Public Class frm30200_PEP_Stempeluhr
    Dim strDAT As String
    Dim strVONABTL As String
    Dim strBISABTL As String
    Dim strVONPN As String
    Dim strBISPN As String
    Dim strVONDAT As String
    Dim strBISDAT As String
    ''' <summary>
    ''' Names the date field that last had focus, so MonthCalendar1_DateChanged knows which text box
    ''' receives the picked date; an empty value means the pick is discarded.
    ''' </summary>
    Dim strFELDNAME As String


    Private Sub btnBACK_Click(sender As Object, e As EventArgs)
        Me.Close()

    End Sub

    Private Sub frm30200_PEP_Stempeluhr_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' An empty saved position means nothing has been stored yet, so the designer size and
        ' location are kept.
        If My.Settings.frm30200_PEP_Stempeluhr_Position.IsEmpty Then
        Else
            Me.Size = My.Settings.frm30200_PEP_Stempeluhr_Size
            Me.Location = My.Settings.frm30200_PEP_Stempeluhr_Position

        End If
        ' Lizenz prüfen
        '*************************************************************************************************
        lngPcOBJNR = 30200
        ' lngPcOBJNR must be set before the licence check, and it also stays the object number
        ' used for every message lookup on this form.
        modDECLARATIVES.subLIZENZ()
        '*************************************************************************************************
        strVONABTL = "!*"
        strBISABTL = "zzz*"
        txtVONABTL.Text = strVONABTL
        txtBISABTL.Text = strBISABTL
        strVONPN = "!*"
        strBISPN = "zzz*"
        txtVONPN.Text = strVONABTL
        txtBISPN.Text = strBISABTL
        ' Formats one month back as yyyyMM and parses it again, which gives the first day of the
        ' previous month; if today is in March, the range becomes 01.02. to the last day of
        ' February.
        strDAT = Format(DateAdd(DateInterval.Month, -1, Now), "yyyyMM")
        Dim tmpDate As DateTime = DateTime.ParseExact(strDAT, "yyyyMM", Nothing)
        Dim strVONDAT As String = tmpDate.ToString("dd.MM.yyyy")
        txtVONDAT.Text = strVONDAT
        ' Adding a month and then subtracting a day gives the last day of that month, so 28, 29,
        ' 30 and 31 day months all come out right.
        tmpDate = tmpDate.AddMonths(1)
        tmpDate = tmpDate.AddDays(-1)
        Dim strBISDAT As String = tmpDate.ToString("dd.MM.yyyy")
        txtBISDAT.Text = strBISDAT

    End Sub

    ''' <summary>
    ''' Runs the whole rebuild: it checks the password and personnel fields, asks for confirmation,
    ''' deletes the old rows in the range, then walks the plan query and creates new header and
    ''' position rows.
    ''' </summary>
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        MonthCalendar1.Visible = False
        strFELDNAME = ""
        Dim intLFDBUCH As Integer = 0
        Dim intFELDER As Integer = 0
        Dim lngLFDNR As Long
        Dim i As Integer
        Dim intIST As Integer
        Dim intSOLL As Integer

        Try
            Dim strPWD As String
            ' The function password is the current date as eight digits, year, month, day; any
            ' other entry stops the run before anything is deleted.
            strPWD = Format(Now, "yyyyMMdd")
            ' Abfrage Funktionskennwort
            If txtPWD.Text <> strPWD Then
                If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                    strPcERRTXT = "Bitte erfassen Sie das gültige Funktionskennwort!"
                    MessageBox.Show(strPcERRTXT)
                End If
                Exit Sub
            End If
            ' Abfrage von und bis Personalnummer (bei manueller Eingabe)
            If txtVONPN.Text = "" Or txtBISPN.Text = "" Then
                ' Both personnel bounds must be filled, which the department LostFocus handlers
                ' can leave empty when no staff fall in the department range.
                If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                    strPcERRTXT = "Bitte erfassen Sie  von/bis Personalnummer!"
                    MessageBox.Show(strPcERRTXT)
                End If
                Exit Sub
            End If
            ' Abfrage Frage ob löschen UND neue Buchungen generieren?
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Möchten Sie wirklich die alten Buchungen löschen und die Buchungen aus dem Einsatzplan in die Stempeluhr übernehmen?"
                ' 6 is the value of DialogResult.Yes, so anything other than Yes, including the
                ' default No button, ends the run without changes.
                intPcRSLT = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If intPcRSLT <> 6 Then
                    Exit Sub
                End If
            End If
            ' Booking dates are stored as numeric yyyyMMdd, so the dd.MM.yyyy text is converted
            ' here; text that CDate cannot parse throws and lands in the outer Catch before any
            ' delete.
            strVONDAT = Format(CDate(txtVONDAT.Text), "yyyyMMdd")
            strBISDAT = Format(CDate(txtBISDAT.Text), "yyyyMMdd")


            ' Lösche alte Daten
            strPcINH = "Benutzer " & strPcUSER & " löscht Buchungsdaten von/bis " & strVONDAT & "/" & strBISDAT & " / PN " & txtVONPN.Text & "/" & txtBISPN.Text & " / ABTL. " & txtVONABTL.Text & "/" & txtBISABTL.Text & "  mit der Funktion 'Übernehme Buchungen aus Einsatzplan in Stempeluhr."
            ' The deletion is logged with user, date range, personnel and department bounds before
            ' it is executed.
            cMES.funPROTOKOLL(strPcINH)
            ' Header deletion statement; it reuses the same WHERE text as the position delete, so
            ' both act on exactly the same set of headers.
            strPcSQL = "DELETE tblBuchungenKopfdaten.*, tblBuchungenKopfdaten.BKMANR, tblBuchungenKopfdaten.BKSTORT, tblBuchungenKopfdaten.BKDATUM, "
            strPcSQL += "tblBuchungenKopfdaten.BKPNNR, tblBuchungenKopfdaten.BKABTL "
            strPcSQL += "FROM(tblBuchungenKopfdaten) "
            ' OleDb binds "?" placeholders by position, so the eight parameters added below must
            ' keep this order: firm, location, date from/to, personnel from/to, department
            ' from/to.
            Dim strWHERE As String = "WHERE (((tblBuchungenKopfdaten.BKMANR) Like ?) AND "
            strWHERE += "((tblBuchungenKopfdaten.BKSTORT) Like ?) AND "
            strWHERE += "((tblBuchungenKopfdaten.BKDATUM) Between ? And ?) AND "
            strWHERE += "((tblBuchungenKopfdaten.BKPNNR) Between ? And ?) AND "
            strWHERE += "((tblBuchungenKopfdaten.BKABTL) Between ? And ?))"
            strPcSQL += strWHERE & ";"

            ' One command and one connection run both deletes, and the connection is closed on
            ' both the success and the error path.
            Using olecmdPcTMP As New OleDb.OleDbCommand
                olecmdPcTMP.Connection = cDB.conFIL
                olecmdPcTMP.Connection.Open()
                ' the positions of these headers first, with the same parameters
                olecmdPcTMP.CommandText = "DELETE tblBuchungenPositionen.* FROM tblBuchungenPositionen WHERE tblBuchungenPositionen.BPBULFD In (SELECT tblBuchungenKopfdaten.BKLFDNR FROM tblBuchungenKopfdaten " & strWHERE & ");"
                ' Dates are passed as Long to match the numeric BKDATUM column, while the
                ' personnel and department bounds stay text, so Between compares them as strings.
                olecmdPcTMP.Parameters.AddWithValue("?", strPcMANR)
                olecmdPcTMP.Parameters.AddWithValue("?", strPcSTORT)
                olecmdPcTMP.Parameters.AddWithValue("?", CLng(strVONDAT))
                olecmdPcTMP.Parameters.AddWithValue("?", CLng(strBISDAT))
                olecmdPcTMP.Parameters.AddWithValue("?", txtVONPN.Text)
                olecmdPcTMP.Parameters.AddWithValue("?", txtBISPN.Text)
                olecmdPcTMP.Parameters.AddWithValue("?", txtVONABTL.Text)
                olecmdPcTMP.Parameters.AddWithValue("?", txtBISABTL.Text)
                Try
                    olecmdPcTMP.ExecuteNonQuery()
                    ' Positions must go first, because their subquery finds the headers' BKLFDNR
                    ' values; deleting headers first would leave the positions without a match and
                    ' in the table.
                    olecmdPcTMP.CommandText = strPcSQL
                    olecmdPcTMP.ExecuteNonQuery()
                    olecmdPcTMP.Connection.Close()
                Catch ex As Exception
                    olecmdPcTMP.Connection.Close()
                    ' Only the first 100 characters of the stack trace are kept for the message
                    ' form; on this error the method returns and no bookings are generated.
                    cMES.strEXMES = Microsoft.VisualBasic.Left(ex.StackTrace, 100)
                    cMES.strEXROW = "Source: " & Microsoft.VisualBasic.Right(ex.Source, 100)

                    If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                        strPcERRTXT = "Fehler beim Löschen der alten Buchungssätze (PEP-Buchungen in Stempeluhr)!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    Exit Sub
                End Try
            End Using
            ' Buchungssätze neu generieren
            With cDB

                ' DISTINCT plan rows joined to personnel and time model give, per person and date,
                ' the start and end times, department, cost centre, date for the weekday and the
                ' time model number needed to find the time table.
                strPcSQL = "SELECT DISTINCT tblZeitmodell.ZMMANR, tblZeitmodell.ZMSTORT, tblEinsatzplan.EPDATUM, tblEinsatzplan.EPPNNR, tblPersonal.PNABTL, "
                strPcSQL += "tblPersonal.PNKST, tblEinsatzplan.EPVON, tblEinsatzplan.EPBIS, tblEinsatzplan.EPTYP, tblEinsatzplan.EPDATANZ, "
                strPcSQL += "tblZeitmodell.ZMLFDNR "
                strPcSQL += "FROM (tblPersonal INNER JOIN tblZeitmodell ON (tblPersonal.PNSTORT = tblZeitmodell.ZMSTORT) AND "
                strPcSQL += "(tblPersonal.PNMANR = tblZeitmodell.ZMMANR) AND (tblPersonal.PNZMNR = tblZeitmodell.ZMNR)) INNER JOIN "
                strPcSQL += "tblEinsatzplan ON (tblPersonal.PNNR = tblEinsatzplan.EPPNNR) AND (tblPersonal.PNSTORT = tblEinsatzplan.EPSTORT) AND "
                strPcSQL += "(tblPersonal.PNMANR = tblEinsatzplan.EPMANR) "
                strPcSQL += "WHERE (((tblZeitmodell.ZMMANR) Like ?) AND ((tblZeitmodell.ZMSTORT) Like ?) AND "
                strPcSQL += "((tblEinsatzplan.EPDATUM) Between ? And ?) AND ((tblEinsatzplan.EPPNNR) Between ? And ?) AND "
                strPcSQL += "((tblPersonal.PNABTL) Between ? And ?));"

                ' The parameter values follow the same eight-slot order as the placeholders; here
                ' the dates go in as yyyyMMdd strings.
                .cmEPF = .CRECOMM(strPcSQL, {strPcMANR, strPcSTORT, strVONDAT, strBISDAT, txtVONPN.Text, txtBISPN.Text, txtVONABTL.Text, txtBISABTL.Text})


                ' All six tables must open; if any fails, nothing is generated and no message is
                ' shown.
                If .tEP_OPEN_SQL() And .tZT_OPEN() And .tBUK_OPEN() And .tBUP_OPEN() And .tFT_OPEN() And .tPK_OPEN() Then

                    ' Anzahl Sätze ermitteln
                    ' alle Datensätze aus tblEinsatzplan (EPF_OPEN_SQL) werden zyklisch durchlaufen

                    intPcGES = .dtEPF.Rows.Count
                    ' The bar maximum is the number of plan rows, but its value only advances for
                    ' rows that pass the holiday lookup.
                    prb01.Maximum = intPcGES

                    ' Each plan row is one person working on one date; every row that reaches the
                    ' booking stage adds positions, but only new person-date combinations add a
                    ' header.
                    For Each .drEPF In .dtEPF.Rows

                        prb01.Value = intFELDER
                        prb01.Refresh()

                        ' The holiday lookup is keyed by the plan date; rows for which tFT_FIND
                        ' fails are skipped and not counted in intFELDER.
                        .tFTDATLNG = .drEPF("EPDATUM")
                        ' Suchen erster Feiertagssatz
                        ' falls gefunden (-1) liegt ein Feiertagssatz vor, der nicht gebucht werden darf
                        ' das ist bei Programmstart zu beachten!!!

                        If .tFT_FIND() Then
                            ' kein gebuchter Arztbesuch vorhanden
                            If .tFTLFDNR = 0 Then
                                ' The person and date set here are the keys tPK_FIND uses to look
                                ' for recorded absences.
                                .tPNNR = .drEPF("EPPNNR")
                                ' Suchen Personalkopfdaten
                                lngPcDATUM = .drEPF("EPDATUM")
                                If .tPK_FIND() Then
                                    ' keine gebuchte Abwesenheit vorhanden
                                    If .tPKID = 0 Then
                                        ' suchen, ob schon Buchungssätze vorhanden sind (nicht EPVON/EPBIS)
                                        ' tBUK-Array sortiert aufsteigend nach lfdNr
                                        ' Key 0 = strMANR INT4
                                        ' Key 1 = strPNNR INT4
                                        ' Key 2 = lngDatum

                                        lngPcDATUM = .drEPF("EPDATUM")
                                        ' The keys are set again before tBUK_FIND, which looks for
                                        ' an existing header for this person and date.
                                        .tPNNR = .drEPF("EPPNNR")

                                        If .tBUK_FIND() Then

                                            ' When tBUK_FIND fails, the row gets neither a header
                                            ' nor positions.
                                            bolPcNEW = False
                                            ' tBUK_sort
                                            ' 0 = lfdNr (Seriennummer in der verwendet wird)
                                            ' 1 = Datum (sortierreihenfolge fallend, jüngstes vorn)
                                            ' 2 = Kst
                                            ' 3 = Abtl
                                            ' 4 = Zeitkonto
                                            ' 5 = Steuerparameter
                                            ' 6 = Sollstunden je Tag
                                            ' 7 = Buchungsstunden
                                            ' 8 = ÜZ vom Vortag
                                            ' 9 = GLZ je Monat
                                            ' 10 = Zeit aus FT-Stunden, Punkt 1/Sa, Punkt 2/So
                                            ' 11 = Zeit aus TA-Stunden

                                            ' wenn BUKLFDNR = 0, dann noch keine Buchung vorhanden
                                            If .tBUKLFDNR = 0 Then
                                                ' A header number of 0 means no header exists yet
                                                ' for this person and date, so a new one is created
                                                ' with a fresh serial number.
                                                bolPcNEW = True
                                                ' tblProzessnummer adressieren
                                                ' lfdNr max suchen
                                                ' export_nr max suchen
                                                .tPF_OPEN()
                                                ' The number counter is read, used as this header's
                                                ' number and stored incremented by one, so the next
                                                ' new header gets the following number.
                                                .tPF_FIND()
                                                lngLFDNR = .tPFBUNR
                                                .tPFBUNR += 1
                                                .drPF("PFBUNR") = .tPFBUNR
                                                .tPF_UPDATE()
                                                .tPF_CLOSE()
                                                ' neuen Kopfsatz erzeugen
                                                .drBUK = .dtBUK.NewRow
                                                ' New header fields come from the session's firm and
                                                ' location and from the plan row; BKSNR is fixed at
                                                ' 1.
                                                .drBUK("BKMANR") = strPcMANR
                                                .drBUK("BKSTORT") = strPcSTORT
                                                .drBUK("BKDATUM") = CLng(.drEPF("EPDATUM"))
                                                .drBUK("BKPNNR") = CStr(.drEPF("EPPNNR"))
                                                .drBUK("BKLFDNR") = lngLFDNR
                                                .drBUK("BKKST") = CStr(.drEPF("PNKST"))
                                                .drBUK("BKABTL") = CStr(.drEPF("PNABTL"))
                                                .drBUK("BKSNR") = 1
                                                ' Weekday with Monday as first day gives 1 for
                                                ' Monday through 7 for Sunday; the same value
                                                ' selects the time table row below.
                                                .drBUK("BKZTAG") = Weekday(.drEPF("EPDATANZ"), FirstDayOfWeek.Monday)

                                                ' Suche Zeittabelle zur ZeitmodellLFDNR  und des Wochentages
                                                ' Zeitmodell und Zeittabellen MÜSSEN übereinstimmen,
                                                ' d.h. manchmal geht es nur um die Existenz des Wochentagssatzes
                                                .tZTZMLFD = .drEPF("ZMLFDNR")
                                                .tZTTAG = Weekday(.drEPF("EPDATANZ"), FirstDayOfWeek.Monday)
                                                ' Target times and break slots are copied from the
                                                ' time table only when a row exists for this time
                                                ' model and weekday; otherwise the header keeps only
                                                ' its key fields.
                                                If .tZT_FIND() Then
                                                    .drBUK("BKTAZ") = .tZTAZ
                                                    .drBUK("BKKERNANF") = .tZTAANF
                                                    .drBUK("BKTAZ") = .tZTAZ
                                                    .drBUK("BKZAANF") = .tZTAANF
                                                    .drBUK("BKKERNEND") = .tZTAEND
                                                    .drBUK("BKZAEND") = .tZTAEND
                                                    .drBUK("BKSANF") = .tZTAANF
                                                    .drBUK("BKZANF") = 0
                                                    .drBUK("BKSEND") = .tZTEND
                                                    .drBUK("BKZEND") = 0
                                                    .drBUK("BKKARANF") = .tZTKARANF
                                                    .drBUK("BKZKARANF") = 0
                                                    .drBUK("BKKAREND") = .tZTKAREND
                                                    .drBUK("BKZKAREND") = 0
                                                    .drBUK("BKP1TYP") = .tZTP1TYP
                                                    .drBUK("BKP1ANF") = .tZTP1ANF
                                                    .drBUK("BKP1END") = .tZTP1END
                                                    .drBUK("BKP1GES") = .tZTP1GES
                                                    .drBUK("BKP2TYP") = .tZTP2TYP
                                                    .drBUK("BKP2ANF") = .tZTP2ANF
                                                    .drBUK("BKP2END") = .tZTP2END
                                                    .drBUK("BKP2GES") = .tZTP2GES
                                                    .drBUK("BKP3TYP") = .tZTP3TYP
                                                    .drBUK("BKP3ANF") = .tZTP3ANF
                                                    .drBUK("BKP3END") = .tZTP3END
                                                    .drBUK("BKP3GES") = .tZTP3GES

                                                End If
                                                ' The header exists only in the in-memory table
                                                ' until tBUK_UPDATE runs after the loop; intLFDBUCH
                                                ' counts these new headers for the final message.
                                                .dtBUK.Rows.Add(.drBUK)
                                                intLFDBUCH += 1
                                            Else
                                                ' BUKLFDNR nach Buchung einsetzen
                                                lngLFDNR = .tBUKLFDNR
                                            End If


                                            ' neuen "Kost-Kommen-Satz" erzeugen
                                            ' immer notwendig
                                            .drBUP = .dtBUP.NewRow
                                            ' Every position carries the header number in BPBULFD,
                                            ' either the fresh one or the existing tBUKLFDNR,
                                            ' which ties it to its header.
                                            .drBUP("BPBULFD") = lngLFDNR
                                            .drBUP("BPZEIT") = CInt(.drEPF("EPVON"))
                                            .drBUP("BPBSKEY") = 1000
                                            .dtBUP.Rows.Add(.drBUP)

                                            ' Zeittabelle für den aktuellen Satz suchen (Pausen)
                                            .tZTZMLFD = .drEPF("ZMLFDNR")
                                            .tZTTAG = Weekday(.drEPF("EPDATANZ"), FirstDayOfWeek.Monday)
                                            ' The time table is looked up again because the header
                                            ' branch may have been skipped; with no match, all
                                            ' three break types are set to 0 so no break rows are
                                            ' written.
                                            If Not .tZT_FIND() OrElse .drZT Is Nothing Then
                                                .tZTP1TYP = 0
                                                .tZTP2TYP = 0
                                                .tZTP3TYP = 0
                                            End If

                                            ' Only break type 1 writes a pair of rows, start at
                                            ' the slot's begin time and end after its length; type
                                            ' 2 and any other value write nothing.
                                            Select Case .tZTP1TYP
                                                Case 1
                                                    ' neue Pausen-Buchungen erzeugen

                                                    .drBUP = .dtBUP.NewRow
                                                    .drBUP("BPBULFD") = lngLFDNR
                                                    .drBUP("BPZEIT") = .tZTP1ANF
                                                    .drBUP("BPBSKEY") = 2050
                                                    .dtBUP.Rows.Add(.drBUP)

                                                    ' Times are HHMM numbers, so minutes are added one
                                                    ' at a time and a minute part of 60 jumps ahead by
                                                    ' 40; for a start of 1150 and a length of 20 the
                                                    ' result is 1210.
                                                    intIST = .tZTP1ANF
                                                    intSOLL = .tZTP1GES
                                                    ' With a length of 0 the loop does not run and the
                                                    ' break end equals its start.
                                                    For i = 1 To intSOLL
                                                        intIST += 1
                                                        If Microsoft.VisualBasic.Right(CStr(intIST), 2) = "60" Then
                                                            intIST += 40
                                                        End If
                                                    Next

                                                    .drBUP = .dtBUP.NewRow
                                                    .drBUP("BPBULFD") = lngLFDNR
                                                    .drBUP("BPZEIT") = intIST
                                                    .drBUP("BPBSKEY") = 1050
                                                    .dtBUP.Rows.Add(.drBUP)

                                                ' Type 2 is accepted without producing any rows.
                                                Case 2
                                            End Select

                                            ' Second break slot, handled exactly like the first
                                            ' with its own begin and length.
                                            Select Case .tZTP2TYP
                                                Case 1
                                                    ' neue Pausen-Buchungen erzeugen

                                                    .drBUP = .dtBUP.NewRow
                                                    .drBUP("BPBULFD") = lngLFDNR
                                                    .drBUP("BPZEIT") = .tZTP2ANF
                                                    .drBUP("BPBSKEY") = 2050
                                                    .dtBUP.Rows.Add(.drBUP)

                                                    intIST = .tZTP2ANF
                                                    intSOLL = .tZTP2GES
                                                    For i = 1 To intSOLL
                                                        intIST += 1
                                                        If Microsoft.VisualBasic.Right(CStr(intIST), 2) = "60" Then
                                                            intIST += 40
                                                        End If
                                                    Next

                                                    .drBUP = .dtBUP.NewRow
                                                    .drBUP("BPBULFD") = lngLFDNR
                                                    .drBUP("BPZEIT") = intIST
                                                    .drBUP("BPBSKEY") = 1050
                                                    .dtBUP.Rows.Add(.drBUP)

                                                Case 2
                                            End Select

                                            ' Third break slot, handled the same way; the break
                                            ' rows are added in slot order between the start and
                                            ' end rows.
                                            Select Case .tZTP3TYP
                                                Case 1
                                                    ' neue Pausen-Buchungen erzeugen

                                                    .drBUP = .dtBUP.NewRow
                                                    .drBUP("BPBULFD") = lngLFDNR
                                                    .drBUP("BPZEIT") = .tZTP3ANF
                                                    .drBUP("BPBSKEY") = 2050
                                                    .dtBUP.Rows.Add(.drBUP)

                                                    intIST = .tZTP3ANF
                                                    intSOLL = .tZTP3GES
                                                    For i = 1 To intSOLL
                                                        intIST += 1
                                                        If Microsoft.VisualBasic.Right(CStr(intIST), 2) = "60" Then
                                                            intIST += 40
                                                        End If
                                                    Next

                                                    .drBUP = .dtBUP.NewRow
                                                    .drBUP("BPBULFD") = lngLFDNR
                                                    .drBUP("BPZEIT") = intIST
                                                    .drBUP("BPBSKEY") = 1050
                                                    .dtBUP.Rows.Add(.drBUP)

                                                Case 2
                                            End Select

                                            ' The end row is written last for every booked plan
                                            ' row, using the planned end time EPBIS.
                                            .drBUP = .dtBUP.NewRow
                                            .drBUP("BPBULFD") = lngLFDNR
                                            .drBUP("BPZEIT") = CInt(.drEPF("EPBIS"))
                                            .drBUP("BPBSKEY") = 2000
                                            .dtBUP.Rows.Add(.drBUP)

                                        End If ' Sätze in tblBUK vorhanden


                                    End If
                                End If ' Suche PK (auch Abwesenheitszeiten)

                            End If
                            ' Counts every row that passed the holiday lookup, whether or not
                            ' bookings were written, and feeds the progress bar on the next pass.
                            intFELDER += 1
                        End If '  Suche FT und AT
                    Next

                    ' Positions are saved only after the headers save; if either update fails, the
                    ' count message is not shown.
                    If .tBUK_UPDATE() Then
                        If .tBUP_UPDATE() Then

                            strPcERRTXT = "Es wurden " & intLFDBUCH & " Buchungssätze erstellt."
                            MessageBox.Show(strPcERRTXT, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If

                End If
            End With

            ' The progress bar is reset only on this normal path; the outer Catch exits without
            ' touching it.
            prb01.Maximum = 0
            prb01.Value = 0

        Catch ex As Exception
            ' The full stack trace is handed over here, unlike the 100-character cut in the delete
            ' handler.
            cMES.strEXMES = ex.StackTrace
            cMES.strEXROW = "Source: " & Microsoft.VisualBasic.Right(ex.Source, 100)

            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern PEP-Buchungen in Stempeluhr!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Focus on a date field routes the next calendar pick to that field.
    ''' </summary>
    Private Sub txtVONDAT_GotFocus(sender As Object, e As EventArgs) Handles txtVONDAT.GotFocus
        strFELDNAME = "txtVONDAT"
    End Sub
    Private Sub txtBISDAT_GotFocus(sender As Object, e As EventArgs) Handles txtBISDAT.GotFocus
        strFELDNAME = "txtBISDAT"
    End Sub
    Private Sub cbxVONABTL_GotFocus(sender As Object, e As EventArgs)
        strFELDNAME = ""
    End Sub

    ''' <summary>
    ''' Writes the picked date into the field named by strFELDNAME and hides the calendar; with any
    ''' other value it only hides the calendar.
    ''' </summary>
    Private Sub MonthCalendar1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        Select Case strFELDNAME
            Case "txtVONDAT"
                ' The first ten characters of the date's string form are used, which under a
                ' German culture is dd.MM.yyyy and matches what CDate parses later.
                txtVONDAT.Text = Microsoft.VisualBasic.Left(MonthCalendar1.SelectionStart.ToString, 10)
            Case "txtBISDAT"
                txtBISDAT.Text = Microsoft.VisualBasic.Left(MonthCalendar1.SelectionStart.ToString, 10)
        End Select
        MonthCalendar1.Visible = False
    End Sub

    Private Sub frm30200_PEP_Stempeluhr_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Half the height and width are rounded through Format before being turned into integers.
        Dim intMIDLE1 As Integer = Format(Me.Height / 2, "0")
        Dim intMIDLE2 As Integer = Format(Me.Width / 2, "0")
        Dim intH As Integer
        Panel1.Left = 0
        ' The panel sits 480 pixels above the vertical middle, but never above the top; a height
        ' of 1200 gives a top of 120.
        intH = intMIDLE1 - 480
        If intH < 0 Then intH = 0
        Panel1.Top = intH
        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
        ' The buttons and label are anchored by hand to the right edge on every resize.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 304


    End Sub

    Private Sub frm30200_PEP_Stempeluhr_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Size and position are saved on every close and restored by the Load handler.
        My.Settings.frm30200_PEP_Stempeluhr_Size = Me.Size
        My.Settings.frm30200_PEP_Stempeluhr_Position = Me.Location
        My.Settings.Save()

    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    Private Sub txtVONDAT_DoubleClick(sender As Object, e As EventArgs) Handles txtVONDAT.DoubleClick
        MonthCalendar1.Visible = True
    End Sub

    Private Sub txtBISDAT_DoubleClick(sender As Object, e As EventArgs) Handles txtBISDAT.DoubleClick
        MonthCalendar1.Visible = True
    End Sub

    Private Sub butVONABTL_Click(sender As Object, e As EventArgs) Handles butVONABTL.Click
        ' Suchfeldbefüllung aufrufen
        strPcSUAUS1 = ""
        ' Both result variables are cleared before the search dialog opens, so an empty result
        ' after it closes means nothing was picked and the field stays unchanged.
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"
        frmSUCHE.ShowDialog()
        ' Only a non-empty pick overwrites the department lower bound.
        If strPcSUAUS1 <> "" Then
            txtVONABTL.Text = strPcSUAUS1
            strVONABTL = strPcSUAUS1
        End If
    End Sub

    Private Sub butBISABTL_Click(sender As Object, e As EventArgs) Handles butBISABTL.Click
        ' Suchfeldbefüllung aufrufen
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtBISABTL.Text = strPcSUAUS1
            strBISABTL = strPcSUAUS1
        End If
    End Sub

    Private Sub butVONPN_Click(sender As Object, e As EventArgs) Handles butVONPN.Click
        ' Suchfeldbefüllung aufrufen
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Personal"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtVONPN.Text = strPcSUAUS1
            strVONPN = strPcSUAUS1
        End If
    End Sub

    Private Sub butBISPN_Click(sender As Object, e As EventArgs) Handles butBISPN.Click
        ' Suchfeldbefüllung aufrufen
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Personal"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtBISPN.Text = strPcSUAUS1
            strBISPN = strPcSUAUS1
        End If
    End Sub

    Private Sub txtVONABTL_TextChanged(sender As Object, e As EventArgs) Handles txtVONABTL.TextChanged


    End Sub

    Private Sub txtVONABTL_LostFocus(sender As Object, e As EventArgs) Handles txtVONABTL.LostFocus
        ' An emptied lower department field falls back to the default lower bound.
        If txtVONABTL.Text = "" Then
            strVONABTL = "!*"
            txtVONABTL.Text = strVONABTL
        End If
        strVONABTL = txtVONABTL.Text
        strBISABTL = txtBISABTL.Text
        ' Lists the staff of the departments in the range for the current firm and location,
        ' sorted by personnel number so the first and last rows are the lowest and highest
        ' numbers.
        strPcSQL = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblAbteilung.ABNR, tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR FROM tblAbteilung INNER JOIN tblPersonal ON (tblAbteilung.ABNR = tblPersonal.PNABTL) AND (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) AND (tblAbteilung.ABMANR = tblPersonal.PNMANR) WHERE (((tblPersonal.PNMANR) Like ?) AND ((tblPersonal.PNSTORT) Like ?) AND ((tblAbteilung.ABNR) Between ? And ?)) ORDER BY tblPersonal.PNNR;"
        cDB.cmPNF = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT, strVONABTL, strBISABTL})

        ' ab 07.06.2019: nach Einschränkung der Abteilung wurde nicht die Personalnummer ab geändert
        ' daher versuch 01 6 Zeilen darunter
        txtVONPN.Text = ""
        ' Both personnel bounds are cleared first; if the query finds no staff or fails to open,
        ' they stay empty and BUTH02_Click will refuse to run.
        txtBISPN.Text = ""
        strVONPN = ""
        strBISPN = ""
        '.. 1. von/bis Personalnummer

        If cDB.tPN_OPEN_SQL() Then

            ' The first row sets the lower bound once, and each row overwrites the upper bound, so
            ' after the loop it holds the last and highest number.
            For Each cDB.drPNF In cDB.dtPNF.Rows
                If strVONPN = "" Then
                    strVONPN = cDB.drPNF("PNNR")
                    txtVONPN.Text = strVONPN
                End If
                ' Each pass overwrites the upper bound, so only the value from the last row
                ' remains.
                strBISPN = cDB.drPNF("PNNR")
                txtBISPN.Text = cDB.drPNF("PNNR").ToString

            Next
            Call cDB.tPN_CLOSE_SQL()
        End If
    End Sub

    Private Sub txtBISABTL_TextChanged(sender As Object, e As EventArgs) Handles txtBISABTL.TextChanged

    End Sub
    Private Sub txtBISABTL_LostFocus(sender As Object, e As EventArgs) Handles txtBISABTL.LostFocus
        ' Same as the lower department handler, but an emptied upper field falls back to the
        ' default upper bound.
        If txtBISABTL.Text = "" Then
            strBISABTL = "zzz*"
            txtBISABTL.Text = strBISABTL
        End If
        strVONABTL = txtVONABTL.Text
        strBISABTL = txtBISABTL.Text
        strPcSQL = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblAbteilung.ABNR, tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR FROM tblAbteilung INNER JOIN tblPersonal ON (tblAbteilung.ABNR = tblPersonal.PNABTL) AND (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) AND (tblAbteilung.ABMANR = tblPersonal.PNMANR) WHERE (((tblPersonal.PNMANR) Like ?) AND ((tblPersonal.PNSTORT) Like ?) AND ((tblAbteilung.ABNR) Between ? And ?)) ORDER BY tblPersonal.PNNR;"
        cDB.cmPNF = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT, strVONABTL, strBISABTL})

        ' ab 07.06.2019: nach Einschränkung der Abteilung wurde nicht die Personalnummer ab geändert
        ' daher versuch 01 6 Zeilen darunter
        txtVONPN.Text = ""
        txtBISPN.Text = ""
        strVONPN = ""
        strBISPN = ""
        '.. 1. von/bis Personalnummer

        If cDB.tPN_OPEN_SQL() Then

            ' Same first/last logic: the lowest personnel number becomes the lower bound and the
            ' last row's number the upper bound.
            For Each cDB.drPNF In cDB.dtPNF.Rows
                If strVONPN = "" Then
                    strVONPN = cDB.drPNF("PNNR")
                    txtVONPN.Text = strVONPN
                End If
                strBISPN = cDB.drPNF("PNNR")
                txtBISPN.Text = cDB.drPNF("PNNR").ToString

            Next
            Call cDB.tPN_CLOSE_SQL()
        End If

    End Sub
End Class
