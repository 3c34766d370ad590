Imports System.Data.OleDb

''' <summary>
''' Edits one employee's planned shifts. Load asks for the employee through the search dialog. It
''' derives the week of the chosen date and shows that employee's shifts in dgvEP, together with the
''' planned hours for the month. Save, delete and the week or month copy all go through cDB's tEP
''' table methods. The form shares state with those methods through program-wide values: lngPcANFDAT
''' and lngPcENDDAT hold the current week as yyyyMMdd numbers, and lngPcDATUM and intPcVONUHR are
''' set before every tEP_FIND call. Each write operation ends by calling subPOSANZ to redraw the
''' list.
''' </summary>
Public Class frm30115_PEP_Woche_Verwalten

    ' Declare Variables **************************************
    '
    Dim strPERSNR As String             ' Personalnummer
    ''' <summary>
    ''' The selected date. The calendar, the date box losing focus and a click in the shift grid all
    ''' update it. Save turns it into lngPcDATUM, and the month copy takes its month from it.
    ''' </summary>
    Dim datDATUM As Date                ' Buchungsdatum zur Berechnung von Woche, Monat und Jahr
    ''' <summary>
    ''' Normally the Monday and Sunday of the selected week. The month copy replaces them with the
    ''' first and last day of the month and leaves them that way.
    ''' </summary>
    Dim datVON, datBIS As Date          ' Datumgrenzen der zu bearbeitenden Woche
    ''' <summary>
    ''' Week number counted with Monday as first day and week 1 as the first week holding four days
    ''' of the new year.
    ''' </summary>
    Dim intWOCHE As Integer             ' Woche
    Dim intMONAT As Integer             ' Monat
    Dim intJAHR As Integer              ' Jahr
    ''' <summary>
    ''' Scratch values shared by both time-box validation handlers.
    ''' </summary>
    Dim intST, intMI As Integer         ' Stunden und Minuten Uhrzeit
    Dim bol30115_1 As Boolean           ' nur eigene Abteilung (Config_30115.cfg EIGABTL=1)
    '
    '**********************************************************************************
    '
    Private Sub frm30115_PEP_Woche_Verwalten_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Resets the object number on every activation, because cMES.showMesForm looks up messages
        ' by lngPcOBJNR and another form may have changed it in the meantime.
        lngPcOBJNR = 30115
    End Sub

    Private Sub frm30115_PEP_Woche_Verwalten_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The config file sits in the folder formed by dropping the last 12 characters of
        ' strPcPROGPATH. Load builds the same path, so both must stay identical.
        Dim strCFILE As String = System.IO.Path.Combine(Mid(strPcPROGPATH, 1, Len(strPcPROGPATH) - 12), "Config_30115.cfg")
        ' The file is deleted and rewritten with EIGABTL=1 or EIGABTL=0. Load only tests the last
        ' character, so either form round-trips.
        If IO.File.Exists(strCFILE) Then
            IO.File.Delete(strCFILE)
        End If
        If chkEIGABTL.Checked Then
            IO.File.WriteAllText(strCFILE, "EIGABTL=1")
        Else
            IO.File.WriteAllText(strCFILE, "EIGABTL=0")
        End If
        ' Releases the personnel table that cDB keeps for this form.
        cDB.tPN_CLOSE()
    End Sub

    ' Open Form and set values ********************************************************************************************************************************
    Private Sub frm30110_PEP_Woche_Verwalten_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Order matters here: config flag, employee search, week bounds, shift list, time lists
        ' and finally the overview grid. CheckedChanged is detached while chkEIGABTL.Checked is
        ' set below, so subTAGANZ does not run before the week bounds are computed.
        Try
            Dim t1 As Integer
            Dim strCDATA As String = ""
            Dim strCFILE As String = System.IO.Path.Combine(Mid(strPcPROGPATH, 1, Len(strPcPROGPATH) - 12), "Config_30115.cfg")
            If IO.File.Exists(strCFILE) Then
                strCDATA = IO.File.ReadAllText(strCFILE)
            End If
            ' A missing or empty file leaves strCDATA empty, so the flag is False. "EIGABTL=1"
            ' makes it True.
            If strCDATA.EndsWith("1") Then
                bol30115_1 = True
            Else
                bol30115_1 = False
            End If
            RemoveHandler chkEIGABTL.CheckedChanged, AddressOf chkEIGABTL_CheckedChanged
            If bol30115_1 Then
                chkEIGABTL.Checked = True
            Else
                chkEIGABTL.Checked = False
            End If
            AddHandler chkEIGABTL.CheckedChanged, AddressOf chkEIGABTL_CheckedChanged
            strPcWOHER = "PEP_WOCHE"
            ' The search dialog is modal, and the chosen employee comes back through cDB.tPNNR.
            frm20175_PersonalSuch.ShowDialog()
            If cDB.tPNNR = "" Then
                ' Close does not end this method: the combo lists and subTAGANZ below still run.
                ' For that reason the data steps are guarded by a second check on tPNNR.
                Close()
            End If
            lngPcOBJNR = 30115
            TXTDATUM.Text = datPcPLADAT
            If cDB.tPNNR <> "" Then
                subPERSANZ()
                ' CDate parses datPcPLADAT's text with the current culture.
                datDATUM = CDate(TXTDATUM.Text)
                ' Example: Wednesday 15.03.2023 gives week 11. CalendarWeek(11, 2023) then returns
                ' Monday 13.03.2023, and datBIS becomes Sunday 19.03.2023.
                intWOCHE = DatePart(DateInterval.WeekOfYear, DateAdd(DateInterval.Day, 4 - Weekday(datDATUM, FirstDayOfWeek.Monday), datDATUM), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
                intJAHR = Format(DateAdd(DateInterval.Day, 4 - Weekday(datDATUM, FirstDayOfWeek.Monday), datDATUM), "yyyy")
                datVON = CalendarWeek(intWOCHE, intJAHR)
                datBIS = DateAdd(DateInterval.Day, 6, datVON)
                ' Format returns a string that is stored into the Long globals, for example
                ' 20230313 and 20230319. subPOSANZ and subANLAGE depend on this yyyyMMdd number
                ' form.
                lngPcANFDAT = Format(datVON, "yyyyMMdd")
                lngPcENDDAT = Format(datBIS, "yyyyMMdd")
                subPOSANZ()
            End If
            '
            ' Combobox VON UHRZEIT: Inhalt anzeigen
            t1 = 0
            ' t1 holds a clock time as the integer HHMM and steps by 15. When the last two digits
            ' reach 60, adding 40 rolls to the next hour: 845 + 15 = 860, then 900. Format(900,
            ' "00:00") gives "09:00". The list runs from 00:00 to 23:45 in 96 entries.
            Do While t1 < 2400
                cbxVONUHR.Items.Add(New ComboItem(Format(t1, "00:00"), ""))
                t1 += 15
                If Microsoft.VisualBasic.Right(t1, 2) = "60" Then
                    t1 += 40
                End If
            Loop
            ' Sets the text only, so no list item is selected. Save reads the text.
            cbxVONUHR.Text = "08:00"
            t1 = 0
            Do While t1 < 2400
                cbxBISUHR.Items.Add(New ComboItem(Format(t1, "00:00"), ""))
                t1 += 15
                If Microsoft.VisualBasic.Right(t1, 2) = "60" Then
                    t1 += 40
                End If
            Loop
            cbxBISUHR.Text = "17:00"
            '
            ' Tabellenüberschriften aufbereiten
            subTAGANZ()
            '
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            ' Errors are first handed to cMES.showMesForm with this form's number and a message
            ' number. Only when that returns False is the built-in text shown in a MessageBox.
            If Not cMES.showMesForm(lngPcOBJNR, 1, "DE") Then
                strPcERRTXT = "Fehler beim Öffnen Verwaltung Personaleinsatz: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End Try
    End Sub
    ' Ausgewählte Personaldaten anzeigen
    Private Sub subPERSANZ()
        Try
            With cDB
                If .tPN_OPEN() Then
                    If .tPN_FIND() Then
                        ' Header line: personnel number, then name and address, built from cDB's
                        ' current personnel record.
                        txtNAME.Text = .tPNNR & "     " & .tPNVOR & " " & .tPNNACH & ", " & .tPNSTRASSE & ", " & .tPNPLZ & " " & .tPNORT
                        txtPNBEMERK.Text = .tPNBEMERKUNG
                        lblZKSALDO.Text = "Saldo Zeitkonto in Minuten: " & .tPNZKSALDO
                        ' tPNWOAZ is scaled by 4.333, roughly 52 weeks divided by 12 months, to
                        ' get a monthly maximum. Example: 2400 becomes 10399.2, which funRUNDEN(…,
                        ' 0) and CInt turn into an Integer before funMinutesToTime formats it.
                        Dim t1 As Integer = .tPNWOAZ
                        t1 = CInt(funRUNDEN(t1 * 4.333, 0))
                        txtMAXAZ.Text = funMinutesToTime(t1, 3)
                    End If
                    ' The table is closed only when tPN_OPEN succeeded.
                    .tPN_CLOSE()
                End If
            End With
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If Not cMES.showMesForm(lngPcOBJNR, 2, "DE") Then
                strPcERRTXT = "Fehler bei Anzeige Personaldaten (PEP): " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End Try
    End Sub
    ' Einsatzzeiten anzeigen
    Private Sub subPOSANZ()
        Dim lngSTARTDAT As Long
        Dim lngENDDAT As Long
        Dim TAG As String = ""
        Dim strDATA() As String
        ' Startdatum und Enddatum der gewählten Woge merken
        lngSTARTDAT = lngPcANFDAT
        lngENDDAT = lngPcENDDAT
        ' The month of the week's Monday decides which rows count toward the planned hours.
        Dim strMONAT As String = Microsoft.VisualBasic.Mid(lngSTARTDAT.ToString, 5, 2)
        ' Day 00 and day 31 cover every day of the month without knowing its length, because
        ' EPDATUM is compared as a yyyyMMdd number. Example: a week 20230227–20230305 widens to
        ' 20230200–20230331, and only "02" rows are summed.
        lngPcANFDAT = (Microsoft.VisualBasic.Left(lngSTARTDAT.ToString, 6)) & "00"
        lngPcENDDAT = (Microsoft.VisualBasic.Left(lngENDDAT.ToString, 6)) & "31"
        Try
            With cDB
                Dim intTIME As Integer
                Dim intWTAG As Integer
                Dim intSTD As Integer
                Dim intMIN As Integer
                Dim strDAT As String
                intTIME = 0
                ' tEP_CLOSE_SQL2 is called first, and the read only goes ahead when it returns
                ' True.
                If .tEP_CLOSE_SQL2() Then
                    '
                    ' SELECT - Anweisung:  Einsatzplan 
                    strPcSQL = "SELECT EPDATUM, EPDATANZ, Format([EPVON],'00\:00') AS ABDAT, Format([EPBIS],'00\:00') AS BISDAT, EPBEMERK, EPID " &
                               "FROM tblEinsatzplan " &
                               "WHERE (((tblEinsatzplan.EPMANR)=?) AND ((tblEinsatzplan.EPSTORT)=?) AND ((tblEinsatzplan.EPPNNR)=?) AND ((tblEinsatzplan.EPDATUM) Between ? And ?)) " &
                               "ORDER BY tblEinsatzplan.EPDATUM, tblEinsatzplan.EPVON;"
                    ' The query text is placed in the shared strPcSQL before this call. Its five
                    ' positional ? marks are, in order: client, location, personnel number, from
                    ' date and to date.
                    If .tEP_OPEN_SQL2() Then
                        ' die Tabelle für die Anzeige vorbereiten
                        dgvEP.Rows.Clear()
                        With dgvEP
                            .ColumnCount = 6
                            .Columns(0).Name = "Tag"
                            .Columns(0).Width = 50
                            .Columns(1).Name = "Datum"
                            .Columns(1).Width = 100
                            .Columns(2).Name = "Beginn"
                            .Columns(2).Width = 75
                            .Columns(3).Name = "Ende"
                            .Columns(3).Width = 75
                            .Columns(4).Name = "Bemerkung"
                            .Columns(4).Width = 240
                            .Columns(5).Name = "ID"
                            .Columns(5).MinimumWidth = 2 ' Mono refuses a width below MinimumWidth (.NET raises it to the minimum)
                            .Columns(5).Width = 2
                        End With
                        '
                        ' Inhalte hinzufügen
                        For Each drEPF2 As DataRow In .dtEPF2.Rows
                            .drEPF2 = drEPF2
                            '
                            intWTAG = Weekday(CDate(Microsoft.VisualBasic.Right(.drEPF2.Item("EPDATUM").ToString, 2) & "." & Microsoft.VisualBasic.Mid(.drEPF2.Item("EPDATUM").ToString, 5, 2) & "." & Microsoft.VisualBasic.Left(.drEPF2.Item("EPDATUM").ToString, 4)), FirstDayOfWeek.Monday)
                            Select Case intWTAG
                                Case 1
                                    TAG = "Mo"
                                Case 2
                                    TAG = "Di"
                                Case 3
                                    TAG = "Mi"
                                Case 4
                                    TAG = "Do"
                                Case 5
                                    TAG = "Fr"
                                Case 6
                                    TAG = "Sa"
                                Case 7
                                    TAG = "So"
                            End Select
                            '
                            ' nur den aktuellen zu betrachtenden Monat addieren
                            If Microsoft.VisualBasic.Mid(.drEPF2.Item("EPDATUM").ToString, 5, 2) = strMONAT Then
                                ' The total is treated as minutes by the hours conversion below.
                                intTIME += TimeDiff(.drEPF2.Item("ABDAT").ToString, .drEPF2.Item("BISDAT").ToString)
                                '
                                ' erste SQL-Anweisung - Zeitmodell-Zuordnung
                                strPcSQL = "SELECT tblZeitmodell.ZMMANR, tblZeitmodell.ZMSTORT, tblZeitmodell.ZMNR, tblZeitmodellTag.ZTTAG, tblZeitmodellTag.ZTP1TYP, "
                                strPcSQL += "tblZeitmodellTag.ZTP1GES, tblZeitmodellTag.ZTP2GES, tblZeitmodellTag.ZTP3GES "
                                strPcSQL += "From tblZeitmodellTag INNER JOIN tblZeitmodell ON tblZeitmodellTag.ZTZMLFD = tblZeitmodell.ZMLFDNR "
                                strPcSQL += "WHERE (((tblZeitmodell.ZMMANR)=?) AND ((tblZeitmodell.ZMSTORT)=?)  AND "
                                strPcSQL += "((tblZeitmodell.ZMNR)=?)  AND ((tblZeitmodellTag.ZTTAG)=?));"
                                ' zweite SQL-Anweisung - Pausenzeiten lesen und abziehen
                                '
                                Dim cnDB3 = New OleDbConnection(strPcCONFIL)
                                Dim cmDB3 = New OleDbCommand(strPcSQL, cnDB3)
                                ' If(…, "") turns a Nothing value into an empty string. The
                                ' parameters are bound by position, so their order must match the
                                ' ? order in the query.
                                cmDB3.Parameters.AddWithValue("@ZMMANR", If(strPcMANR, ""))
                                cmDB3.Parameters.AddWithValue("@ZMSTORT", If(strPcSTORT, ""))
                                cmDB3.Parameters.AddWithValue("@ZMNR", If(cDB.tPNZMNR, ""))
                                cmDB3.Parameters.AddWithValue("@ZTTAG", intWTAG)
                                cnDB3.Open()
                                Dim drDB3 As OleDbDataReader = cmDB3.ExecuteReader
                                ' Each non-null break total ZTP1GES–ZTP3GES is subtracted. This
                                ' happens for every counted row, so a date with two shifts has its
                                ' breaks subtracted twice.
                                While drDB3.Read
                                    If Not drDB3("ZTP1GES") Is DBNull.Value Then
                                        intTIME -= CInt(drDB3.Item("ZTP1GES"))
                                    End If
                                    If Not drDB3("ZTP2GES") Is DBNull.Value Then
                                        intTIME -= CInt(drDB3.Item("ZTP2GES"))
                                    End If
                                    If Not drDB3("ZTP3GES") Is DBNull.Value Then
                                        intTIME -= CInt(drDB3.Item("ZTP3GES"))
                                    End If
                                End While
                                drDB3.Close()
                                cnDB3.Close()
                            End If
                            '
                            strDAT = Microsoft.VisualBasic.Left(.drEPF2.Item("EPDATANZ").ToString, 10)
                            strDATA = {TAG, strDAT, CStr(.drEPF2.Item("ABDAT").ToString), CStr(.drEPF2.Item("BISDAT").ToString), CStr(.drEPF2.Item("EPBEMERK").ToString), CStr(.drEPF2.Item("EPID").ToString)}
                            dgvEP.Rows.Add(strDATA)
                        Next
                        '
                        ' Geplante Zeit in Zeiteinheit AView übertragen
                        If intTIME > 0 Then
                            intSTD = 0
                            intMIN = 0
                            Do Until intTIME < 60
                                intSTD += 1
                                intTIME -= 60
                            Loop
                            intMIN = intTIME
                            LBLPLAN.Text = "geplant in Monat " & strMONAT
                            TXTPLAN.Text = intSTD.ToString & ":" & Format(intMIN, "00")
                        Else
                            TXTPLAN.Text = ""
                        End If
                    End If
                End If
                ' Runs whether or not the open succeeded.
                .tEP_CLOSE_SQL2()
            End With
            ' The week bounds are restored both here and in the Catch, so the month-wide values
            ' never outlive this method.
            lngPcANFDAT = lngSTARTDAT
            lngPcENDDAT = lngENDDAT
        Catch ex As Exception
            lngPcANFDAT = lngSTARTDAT
            lngPcENDDAT = lngENDDAT
            ' This handler fills cMES.strEXMES and strEXROW rather than strPcERRMES.
            cMES.strEXMES = Microsoft.VisualBasic.Left(ex.StackTrace, 100)
            cMES.strEXROW = "Source: " & Microsoft.VisualBasic.Right(ex.Source, 100)
            If Not cMES.showMesForm(lngPcOBJNR, 3, "DE") Then
                strPcERRTXT = "Fehler beim Anzeigen Einsatzdaten: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' January 4 always lies in week 1. Offset maps Monday to 1 and Sunday to 7: DayOfWeek Sunday
    ''' is 0, and (0+6) Mod 7 + 1 = 7. The method steps back to that week's Monday, then adds whole
    ''' weeks. Example for 2023: January 4 is a Wednesday, offset 3, giving Monday 02.01.2023. Week
    ''' 11 adds 70 days, giving 13.03.2023.
    ''' </summary>
    Public Function CalendarWeek(ByVal nWeek As Integer, ByVal nYear As Integer) As Date
        Dim Dummy As Date = New Date(nYear, 1, 4)
        Dim Offset As Integer = ((Dummy.DayOfWeek + 6) Mod 7) + 1
        Return Dummy.AddDays(1 - Offset).AddDays((nWeek - 1) * 7)
    End Function
    Private Sub butUEBER_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub cbxVONUHR_LostFocus(sender As Object, e As EventArgs) Handles cbxVONUHR.LostFocus
        ' "08:30" becomes 830 in intPcVONUHR, and the last two digits give minutes 30. "25:00"
        ' (2500) or "08:75" (75 minutes) is rejected, and focus goes back to the box.
        Dim intVON As Integer
        Dim bolFEHLER As Boolean = Not Integer.TryParse(Replace(cbxVONUHR.Text, ":", ""), intVON)
        If Not bolFEHLER Then
            intPcVONUHR = intVON
            intMI = Microsoft.VisualBasic.Right(intPcVONUHR, 2)
            bolFEHLER = intPcVONUHR > 2359 Or intMI > 59
        End If
        If bolFEHLER Then
            strPcERRMES = cbxVONUHR.Text
            If Not cMES.showMesForm(lngPcOBJNR, 5, "DE") Then
                strPcERRTXT = "Falsches Zeitformat <Beginn Arbeitszeit>: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            cbxVONUHR.Focus()
        End If
    End Sub

    Private Sub cbxBISUHR_LostFocus(sender As Object, e As EventArgs) Handles cbxBISUHR.LostFocus
        ' Hours and minutes are the numbers in the first two and the last two characters. "24:00"
        ' fails the hour test, "17:75" the minute test.
        intST = Val(Microsoft.VisualBasic.Left(cbxBISUHR.Text, 2))
        intMI = Val(Microsoft.VisualBasic.Right(cbxBISUHR.Text, 2))
        If intST > 23 Or intMI > 59 Then
            strPcERRMES = cbxBISUHR.Text
            If Not cMES.showMesForm(lngPcOBJNR, 5, "DE") Then
                strPcERRTXT = "Falsches Zeitformat <Ende Arbeitszeit>: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            cbxBISUHR.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A one-shot timer: it hides both status labels 2000 ms after a save or delete showed one,
    ''' then disables itself.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub
    ' Einsatzplan erfassen
    Private Sub subANLAGE()
        Dim lngDATUMZ As Long
        Dim intWTAG As Integer
        '
        ' Zeitpositionen anlegen
        Try
            With cDB
                ' VB's And does not short-circuit, so all three tables are opened even if one
                ' fails.
                If .tEP_OPEN() And .tZM_OPEN() And .tZT_OPEN() Then
                    ' Status-Parameter vorbereiten
                    .tZMNR = .tPNZMNR
                    ' The start time of the new shifts is part of the key tEP_FIND looks up.
                    intPcVONUHR = CInt(Microsoft.VisualBasic.Left(cbxVONUHR.Text, 2) & Microsoft.VisualBasic.Right(cbxVONUHR.Text, 2))
                    If .tZM_FIND() Then
                        lngDATUMZ = lngPcANFDAT
                        ' yyyyMMdd numbers sort like dates, so this numeric test also works across
                        ' month and year ends.
                        Do Until lngDATUMZ > lngPcENDDAT
                            ' lngPcDATUM is set to the day being processed before tEP_FIND is
                            ' called.
                            lngPcDATUM = lngDATUMZ
                            '
                            ' Wochentag bestimmen
                            Dim dtmDayAufbereit As Date = CDate(Microsoft.VisualBasic.Right(lngPcDATUM, 2) & "." & Microsoft.VisualBasic.Mid(lngPcDATUM, 5, 2) & "." & Microsoft.VisualBasic.Left(lngPcDATUM, 4))
                            intWTAG = Weekday(dtmDayAufbereit, FirstDayOfWeek.Monday)
                            ' Looks up the model's day by weekday, 1 for Monday to 7 for Sunday. A
                            ' day with tZTAZ 0 gets no entry.
                            ' tZT_FIND clears tZTZMLFD on a day without times, so the model is set for every day.
                            .tZTZMLFD = .tZMLFDNR
                            .tZTTAG = intWTAG
                            If .tZT_FIND() And .tZTAZ > 0 Then   ' Zeitmodell hat für den Tag Zeiten gespeichert und Arbeitszeit ist größer null
                                If .tEP_FIND() Then
                                    If .drEP Is Nothing Then
                                        .drEP = .dtEP.NewRow   ' Neue Zeile (Datensatz) anlegen
                                        .drEP.Item("EPMANR") = strPcMANR
                                        .drEP.Item("EPSTORT") = strPcSTORT
                                        .drEP.Item("EPPNNR") = .tPNNR
                                        .drEP.Item("EPDATUM") = lngPcDATUM
                                        .drEP.Item("EPDATANZ") = CDate(Microsoft.VisualBasic.Right(lngPcDATUM, 2) & "." & Microsoft.VisualBasic.Mid(lngPcDATUM, 5, 2) & "." & Microsoft.VisualBasic.Left(lngPcDATUM, 4))
                                        ' "08:30" becomes "08" & "30", which CInt turns into 830.
                                        ' This is the same HHMM integer form the time lists use.
                                        .drEP.Item("EPVON") = CInt(Microsoft.VisualBasic.Left(cbxVONUHR.Text, 2) & Microsoft.VisualBasic.Right(cbxVONUHR.Text, 2))
                                        .drEP.Item("EPBIS") = CInt(Microsoft.VisualBasic.Left(cbxBISUHR.Text, 2) & Microsoft.VisualBasic.Right(cbxBISUHR.Text, 2))
                                        ' Text is a String and never DBNull.Value, so this test is
                                        ' always true and EPBEMERK always receives the text, even
                                        ' when it is empty.
                                        If Not txtBEMERK.Text Is DBNull.Value Then
                                            .drEP.Item("EPBEMERK") = txtBEMERK.Text
                                        End If
                                        .dtEP.Rows.Add(.drEP)  ' und Datensatz in Tabelle an den Schnittstellenspeicher übergeben
                                    End If
                                End If
                            End If
                            ' Nächsten Tag im Monat bearbeiten
                            dtmDayAufbereit = DateAdd(DateInterval.Day, 1, dtmDayAufbereit)
                            ' Next day through date arithmetic, then back to yyyyMMdd. Example:
                            ' 31.03.2023 + 1 gives 01.04.2023, which becomes 20230401.
                            Dim strNEU As String = Format(dtmDayAufbereit, "dd.MM.yyyy")
                            lngDATUMZ = (Microsoft.VisualBasic.Right(strNEU, 4) & Microsoft.VisualBasic.Mid(strNEU, 4, 2) & Microsoft.VisualBasic.Left(strNEU, 2))
                        Loop
                        ' The saved notice is shown before tEP_UPDATE runs and whatever it
                        ' returns.
                        lbl99.Visible = True
                        Timer1.Enabled = True
                        .tEP_UPDATE()
                    End If   ' Suche im Zeitmodell
                End If
                ' The entry table and the time-model tables are closed on every path.
                .tEP_CLOSE()
                .tZM_CLOSE()
                .tZT_CLOSE()
            End With
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            cDB.tEP_CLOSE()
            If Not cMES.showMesForm(lngPcOBJNR, 10, "DE") Then
                strPcERRTXT = "Fehler beim Duplizieren: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End Try
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        ' Takes the date part of SelectionStart's text in the current culture, for example
        ' "15.03.2023". Then the week is recomputed the same way as in Load. The overview grid is
        ' not rebuilt here.
        TXTDATUM.Text = Microsoft.VisualBasic.Left(MonthCalendar1.SelectionStart.ToString, 10)
        MonthCalendar1.Visible = False
        datDATUM = CDate(TXTDATUM.Text)
        intWOCHE = DatePart(DateInterval.WeekOfYear, DateAdd(DateInterval.Day, 4 - Weekday(datDATUM, FirstDayOfWeek.Monday), datDATUM), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
        intJAHR = Format(DateAdd(DateInterval.Day, 4 - Weekday(datDATUM, FirstDayOfWeek.Monday), datDATUM), "yyyy")
        datVON = CalendarWeek(intWOCHE, intJAHR)
        datBIS = DateAdd(DateInterval.Day, 6, datVON)
        lngPcANFDAT = Format(datVON, "yyyyMMdd")
        lngPcENDDAT = Format(datBIS, "yyyyMMdd")
        subPOSANZ()
    End Sub

    Private Sub frm30115_PEP_Woche_Verwalten_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The toolbar is kept right-aligned: each button sits at a fixed distance from the form's
        ' right edge, and each "|" separator 20 px to its left. Example: with Width 1316, ZURÜCK
        ' starts at 1166.
        Dim intHTOh As Integer = Format(Me.Height / 2, "0")
        Dim intBTOW As Integer = Format(Me.Width / 2, "0")
        '
        ' Panel1
        Panel1.Left = 0
        Dim top As Int32 = 0
        Panel1.Top = top
        Panel1.Width = Me.Width
        ' Alpha 180 gives a semi-transparent SteelBlue.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
        '
        ' Schließen-Button um eine konstante Anzahl von Pixel weiter rechts 
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 310
        LBLH02.Left = Me.Width - 330
        BUTH03.Left = Me.Width - 450
        LBLH03.Left = Me.Width - 470
        BUTH04.Left = Me.Width - 590
        LBLH04.Left = Me.Width - 610
        BUTH05.Left = Me.Width - 720
        LBLH05.Left = Me.Width - 740
        BUTH06.Left = Me.Width - 860
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    ' Suchen -> neue Personaldaten auswählen
    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        ' After the modal search, the object number is reset and the new employee is shown for the
        ' same week. When the search returns no personnel number, nothing is refreshed.
        frm20175_PersonalSuch.ShowDialog()
        lngPcOBJNR = 30115
        If cDB.tPNNR <> "" Then
            subPERSANZ()
            subPOSANZ()
        End If
    End Sub

    ' Einsatzdatum <<< Speichern >>> *********************************************************************************
    Private Sub BUTH02_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH02.Click
        ' All three fields must be filled. Otherwise there is only a beep.
        If TXTDATUM.Text = "" Or cbxVONUHR.Text = "" Or cbxBISUHR.Text = "" Then
            Beep()
        Else
            Try
                ' The record date comes from datDATUM, not from re-reading TXTDATUM. datDATUM is
                ' kept current by the calendar, the date box's LostFocus and grid clicks.
                lngPcDATUM = Format(datDATUM, "yyyyMMdd")
                ' The start time as HHMM, for example "08:30" giving 830, set before tEP_FIND.
                intPcVONUHR = Microsoft.VisualBasic.Left(cbxVONUHR.Text, 2) & Microsoft.VisualBasic.Right(cbxVONUHR.Text, 2)
                With cDB
                    If .tEP_OPEN() Then
                        If .tEP_FIND() Then
                            ' No record found means a new entry, which needs create rights
                            ' (tACNEU). An existing record needs change rights (tACAEN), and only
                            ' its times and remark change. The rights messages use the shared
                            ' object number 100.
                            If .drEP Is Nothing Then
                                If Not .tACNEU Then
                                    If Not cMES.showMesForm(100, 4, "DE") Then
                                        strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                                        MessageBox.Show(strPcERRTXT)
                                    End If
                                    .tEP_CLOSE()
                                    Exit Sub
                                End If
                                .drEP = .dtEP.NewRow   ' Neue Zeile (Datensatz) anlegen
                                .drEP.Item("EPMANR") = strPcMANR
                                .drEP.Item("EPSTORT") = strPcSTORT
                                .drEP.Item("EPPNNR") = .tPNNR
                                .drEP.Item("EPDATUM") = lngPcDATUM
                                .drEP.Item("EPDATANZ") = CDate(Microsoft.VisualBasic.Right(lngPcDATUM, 2) & "." & Microsoft.VisualBasic.Mid(lngPcDATUM, 5, 2) & "." & Microsoft.VisualBasic.Left(lngPcDATUM, 4))
                                .drEP.Item("EPVON") = CInt(Microsoft.VisualBasic.Left(cbxVONUHR.Text, 2) & Microsoft.VisualBasic.Right(cbxVONUHR.Text, 2))
                                .drEP.Item("EPBIS") = CInt(Microsoft.VisualBasic.Left(cbxBISUHR.Text, 2) & Microsoft.VisualBasic.Right(cbxBISUHR.Text, 2))
                                If Not txtBEMERK.Text Is DBNull.Value Then
                                    .drEP.Item("EPBEMERK") = txtBEMERK.Text
                                End If
                                .dtEP.Rows.Add(.drEP)       ' und Datensatz in Tabelle an den Schnittstellenspeicher übergeben
                            Else
                                If Not .tACAEN Then
                                    If Not cMES.showMesForm(100, 2, "DE") Then
                                        strPcERRTXT = "Keine Berechtigung zum Ändern!"
                                        MessageBox.Show(strPcERRTXT)
                                    End If
                                    .tEP_CLOSE()
                                    Exit Sub
                                End If
                                .drEP.Item("EPVON") = CInt(Microsoft.VisualBasic.Left(cbxVONUHR.Text, 2) & Microsoft.VisualBasic.Right(cbxVONUHR.Text, 2))
                                .drEP.Item("EPBIS") = CInt(Microsoft.VisualBasic.Left(cbxBISUHR.Text, 2) & Microsoft.VisualBasic.Right(cbxBISUHR.Text, 2))
                                If Not txtBEMERK.Text Is DBNull.Value Then
                                    .drEP.Item("EPBEMERK") = txtBEMERK.Text
                                End If
                            End If
                        End If
                        ' The saved notice appears only when tEP_UPDATE returns True. The list is
                        ' redrawn in either case.
                        If .tEP_UPDATE() Then       ' Satz speichern
                            lbl99.Visible = True    ' Systemmeldung:"Der Datensatz wurde gespeichert."
                            Timer1.Enabled = True
                        End If
                        .tEP_CLOSE()
                        subPOSANZ()
                    End If
                End With
            Catch ex As Exception
                strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
                If Not cMES.showMesForm(lngPcOBJNR, 4, "DE") Then
                    strPcERRTXT = "Fehler beim Speichern Personaleinsatzplanung: " & strPcERRMES
                    MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Exit Sub
            End Try
        End If
    End Sub
    ' Einsatzdatum <<< LÖSCHEN >>> *********************************************************************************
    Private Sub BUTH03_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BUTH03.Click
        ' Without delete rights a Yes/No box is shown, but nothing else happens whatever the
        ' answer.
        If Not cDB.tACLOE Then
            If Not cMES.showMesForm(100, 3, "DE") Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
        Else
            If Not cMES.showMesForm(lngPcOBJNR, 6, "DE") Then
                strPcERRTXT = "Soll das Einsatzdatum wirklich gelöscht werden?"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
            ' Deletion goes ahead only on a Yes answer held in intRESP.
            If intRESP <> vbYes Then
                Exit Sub
            End If
            Try
                ' Only the start time is refreshed here. lngPcDATUM keeps the value last set by a
                ' grid click, a save or a copy run, so the row should be picked in the grid first.
                intPcVONUHR = Replace(cbxVONUHR.Text, ":", "")
                With cDB
                    If .tEP_OPEN() Then
                        If .tEP_FIND() Then
                            ' The record is removed only when found; without one the table is
                            ' closed and nothing else happens.
                            If .drEP Is Nothing Then .tEP_CLOSE() : Exit Sub
                            .drEP.Delete()
                        End If
                        strPcERRTXT = "Das Einsatzdatum  " & lngPcDATUM & "  wurde gelöscht (Pers.Nr. " & .tPNNR & ")!"
                        ' The deleted notice needs both a successful update and a successful log
                        ' entry through cMES.funPROTOKOLL.
                        If .tEP_UPDATE() Then
                            If cMES.funPROTOKOLL(strPcERRTXT) Then
                                lbl98.Visible = True
                                Timer1.Enabled = True
                            End If
                        End If
                        .tEP_CLOSE()
                    End If
                End With
                ' The edit fields are cleared so that a following save does not reuse the deleted
                ' entry's values.
                TXTDATUM.Text = ""
                cbxVONUHR.Text = ""
                cbxBISUHR.Text = ""
                txtBEMERK.Text = ""
                subPOSANZ()
            Catch ex As Exception
                strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
                If Not cMES.showMesForm(lngPcOBJNR, 7, "DE") Then
                    strPcERRTXT = "Fehler beim Löschen Einsatzdatum: " & strPcERRMES
                    MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the entered times into the selected week. It needs create rights and week bounds. The
    ''' range passed to subANLAGE is Monday to Sunday, so Saturday and Sunday receive entries only
    ''' when the time model gives them working time.
    ''' </summary>
    Private Sub BUTH05_Click(sender As Object, e As EventArgs) Handles BUTH05.Click
        If Not cDB.tACNEU Then
            If Not cMES.showMesForm(100, 4, "DE") Then
                strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        If lngPcANFDAT = 0 Or lngPcENDDAT = 0 Then
            If Not cMES.showMesForm(lngPcOBJNR, 8, "DE") Then
                strPcERRMES = "Bitte wählen Sie zunächst einen beliebigen Tag der Woche aus!"
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End If
        strPcERRMES = "Pers.-Nr. " & cDB.tPNNR & ", von Mo. " & Format(datVON, "dd.MM.yyyy") & " bis Fr. " & Format(datBIS, "dd.MM.yyyy") & ", jeweils " & cbxVONUHR.Text & " bis " & cbxBISUHR.Text
        If Not cMES.showMesForm(lngPcOBJNR, 9, "DE") Then
            strPcERRTXT = "Sollen folgende Daten eingetragen werden: " & strPcERRMES
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo)
        End If
        If intRESP <> vbYes Then
            Exit Sub
        Else
            ' subANLAGE uses the week bounds still in the globals, then the list is redrawn.
            subANLAGE()
            subPOSANZ()
        End If
    End Sub

    ''' <summary>
    ''' Copies the entered times into the whole month of datDATUM. The week bounds are saved first
    ''' and restored after the copy so the list still shows the week.
    ''' </summary>
    Private Sub BUTH06_Click(sender As Object, e As EventArgs) Handles BUTH06.Click
        If Not cDB.tACNEU Then
            If Not cMES.showMesForm(100, 4, "DE") Then
                strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        If lngPcANFDAT = 0 Or lngPcENDDAT = 0 Then
            If Not cMES.showMesForm(lngPcOBJNR, 8, "DE") Then
                strPcERRMES = "Bitte wählen Sie zunächst einen beliebigen Tag im Monat aus!"
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        Else
            Dim strANF As String
            Dim strBIS As String
            Dim lngAltANF As Long = lngPcANFDAT
            Dim lngAltEND As Long = lngPcENDDAT
            ' In a date format the digits 0 and 1 are literal. 15.03.2023 therefore gives
            ' "01.03.2023", which becomes 20230301.
            strANF = Format(datDATUM, "01.MM.yyyy")
            datVON = CDate(strANF)
            lngPcANFDAT = Microsoft.VisualBasic.Right(strANF, 4) & Microsoft.VisualBasic.Mid(strANF, 4, 2) & Microsoft.VisualBasic.Left(strANF, 2)
            ' Adding one month and subtracting a day gives the month's last day: 31.03.2023
            ' becomes 20230331, and February 2024 ends on 29.02.2024.
            datBIS = DateAdd(DateInterval.Month, 1, datVON)
            datBIS = DateAdd(DateInterval.Day, -1, datBIS)
            strBIS = Format(datBIS, "dd.MM.yyyy")
            lngPcENDDAT = Microsoft.VisualBasic.Right(strBIS, 4) & Microsoft.VisualBasic.Mid(strBIS, 4, 2) & Microsoft.VisualBasic.Left(strBIS, 2)
            strPcERRMES = "Pers.-Nr. " & cDB.tPNNR & ", vom " & Format(datVON, "dd.MM.yyyy") & " bis " & Format(datBIS, "dd.MM.yyyy") & ", jeweils " & cbxVONUHR.Text & " bis " & cbxBISUHR.Text
            If Not cMES.showMesForm(lngPcOBJNR, 9, "DE") Then
                strPcERRTXT = "Sollen folgende Daten eingetragen werden: " & strPcERRMES
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo)
            End If
            ' A No answer restores lngPcANFDAT and lngPcENDDAT to the week bounds, and leaves
            ' datVON and datBIS at the month's first and last day.
            If intRESP <> vbYes Then
                lngPcANFDAT = lngAltANF
                lngPcENDDAT = lngAltEND
                Exit Sub
            Else
                subANLAGE()
                lngPcANFDAT = lngAltANF
                lngPcENDDAT = lngAltEND
                subPOSANZ()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebinds dgv01 to cDB.dtUP. The table is loaded only for the current department when
    ''' bol30115_1 is set, otherwise in full. Then the headers are labelled. The first four columns
    ''' stay frozen while scrolling.
    ''' </summary>
    Private Sub subTAGANZ()
        Try
            Dim strANF As String = lngPcANFDAT.ToString
            ' This local datVON hides the field of the same name, so the week field is not changed
            ' here.
            Dim datVON As Date = CDate(Microsoft.VisualBasic.Right(strANF, 2) & "." & Microsoft.VisualBasic.Mid(strANF, 5, 2) & "." & Microsoft.VisualBasic.Left(strANF, 4))
            Dim t1 As Integer
            dgv01.DataSource = Nothing
            With cDB
                .dtUP.Clear()
                If bol30115_1 Then
                    .tUP_OPEN_ABTL()
                Else
                    .tUP_OPEN()
                End If
                With dgv01
                    .DataSource = cDB.dtUP
                    .Columns(0).HeaderText = "Abteilung"
                    .Columns(0).Width = 100
                    .Columns(0).Frozen = True
                    .Columns(1).HeaderText = "Bezeichnung"
                    .Columns(1).Width = 200
                    .Columns(1).Frozen = True
                    .Columns(2).HeaderText = "Pers.-Nr."
                    .Columns(2).Width = 100
                    .Columns(2).Frozen = True
                    .Columns(3).HeaderText = "Name"
                    .Columns(3).Width = 200
                    .Columns(3).Frozen = True
                    .Columns(4).HeaderText = "leer"
                    t1 = 5
                    ' Columns 5 to 84 get 80 consecutive days counted from lngPcANFDAT. Starting
                    ' at 20230313, column 5 shows 13 March and column 84 shows 31 May. dtUP must
                    ' therefore supply at least 85 columns.
                    Do Until t1 = 85
                        .Columns(t1).HeaderText = Format(DateAdd(DateInterval.Day, t1 - 5, datVON), "dd/MM").ToString
                        .Columns(t1).Width = 50
                        t1 += 1
                    Loop
                End With
            End With
            ' The progress bar is reset to empty.
            prb01.Maximum = 0
            prb01.Value = 0
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If Not cMES.showMesForm(lngPcOBJNR, 7, "DE") Then
                strPcERRTXT = "Fehler beim Löschen Einsatzdatum: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Exit Sub
        End Try
    End Sub

    Private Sub TXTDATUM_DoubleClick(sender As Object, e As EventArgs) Handles TXTDATUM.DoubleClick
        ' The calendar stays hidden until the date box is double-clicked. Picking a date hides it
        ' again.
        MonthCalendar1.Visible = True
    End Sub

    Private Sub TXTDATUM_LostFocus(sender As Object, e As EventArgs) Handles TXTDATUM.LostFocus
        If TXTDATUM.Text <> "" AndAlso IsDate(TXTDATUM.Text) Then
            ' An empty or unreadable entry keeps the previous datDATUM.
            datDATUM = CDate(TXTDATUM.Text)
        End If
    End Sub

    Private Sub dgvEP_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvEP.CellContentClick
        ' Copies the clicked row into the edit fields so it can be changed or deleted. The grid
        ' date, for example "15.03.2023", also sets lngPcDATUM to 20230315, the value the delete
        ' button relies on.
        Dim intROW As Int32 = dgvEP.CurrentRow.Index.ToString
        Dim strDATUM As String = CStr(dgvEP.Item(1, intROW).Value)
        TXTDATUM.Text = strDATUM
        datDATUM = CDate(strDATUM)
        lngPcDATUM = Microsoft.VisualBasic.Right(strDATUM, 4) & Microsoft.VisualBasic.Mid(strDATUM, 4, 2) & Microsoft.VisualBasic.Left(strDATUM, 2)
        cbxVONUHR.Text = dgvEP.Item(2, intROW).Value
        cbxBISUHR.Text = dgvEP.Item(3, intROW).Value
        txtBEMERK.Text = dgvEP.Item(4, intROW).Value
    End Sub

    Private Sub chkEIGABTL_CheckedChanged(sender As Object, e As EventArgs) Handles chkEIGABTL.CheckedChanged
        ' The flag chooses the department-only load in subTAGANZ and is written to the config file
        ' on closing.
        If chkEIGABTL.Checked Then
            bol30115_1 = True
        Else
            bol30115_1 = False
        End If
        subTAGANZ()
    End Sub

End Class
