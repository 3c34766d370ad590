' Lists one person's stamp bookings for one day and lets the user add, change or delete them
' through positional OleDb queries built by cDB.CRECOMM. Load checks the read right, fills the
' booking-type list and computes lngDAT. subANZEIGEN then finds the day's header row, keeps its
' number in lngBKLFDNR and rebuilds the grid from that header's positions. Each action button
' validates input with funEINGABE, puts its statement into the shared strPcSQL and passes the
' parameters to subAUSFUEHREN, which executes, logs old and new values and redisplays. A new
' booking first creates the header through funKOPF while lngBKLFDNR is still 0, so subANZEIGEN
' must have run before any button is used.
Imports System.Data.OleDb
''' <summary>
''' Buchungskorrektur (40300), modal aus Anwesenheit (frm40140): zeigt die Stempelbuchungen
''' (tblBuchungenPositionen) von strPcPERSNR/strPcPERSNAME am Tag datPcTAGDAT und lässt Buchungen
''' hinzufügen, ändern und löschen. Fehlt der Kopfsatz des Tages (tblBuchungenKopfdaten), legt NEU
''' ihn mit der nächsten Buchungsnummer aus tblParameter (PFBUNR) an, wie die Übernahme der
''' Planzeiten. Jede Änderung wird in tblProtokollDSGVO protokolliert.
''' </summary>
Public Class frm40300_BuchungKorrektur

    ''' <summary>
    ''' Serves as the BKDATUM key when the header is read or created, and as the record key passed
    ''' to the DSGVO log.
    ''' </summary>
    Dim lngDAT As Long                  'Buchungstag yyyyMMdd
    ''' <summary>
    ''' subANZEIGEN sets it from the header query and funKOPF sets it when creating a header; every
    ''' position insert uses it as BPBULFD, so it must be current before BUTH02 runs.
    ''' </summary>
    Dim lngBKLFDNR As Long              'laufende Nr. des Kopfsatzes, 0 = noch keiner

    ' Load läuft bei jedem ShowDialog der Standardinstanz erneut.
    Private Sub frm40300_BuchungKorrektur_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Later message calls in this form pass lngPcOBJNR as their first argument, so it must be
        ' set before any of them.
        lngPcOBJNR = 40300
        ' Opening is refused only when tAC_READ is True and tACOFF is False; the form then closes
        ' before any data is read.
        If cDB.tAC_READ = True Then
            If cDB.tACOFF = False Then
                ' The built-in German text is shown only when showMesForm returns False; the same
                ' pattern recurs for every message in this form.
                If cMES.showMesForm(100, 1, "DE") = False Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                Me.Close()
                Exit Sub
            End If
        End If
        ' The items survive between showings of the same instance, so the list is filled only on
        ' the first Load; each 2xxx code pairs with the 1xxx code of the same last three digits,
        ' e.g. 2050 Pause Beginn and 1050 Pause Ende.
        If cbxKEY.Items.Count = 0 Then
            For Each intKEY As Integer In New Integer() {1000, 2000, 2050, 1050, 2100, 1100, 2150, 1150, 2250, 1250}
                cbxKEY.Items.Add(New ComboItem(intKEY & " = " & funKEYTEXT(intKEY), intKEY))
            Next
        End If
        lngDAT = CLng(Format(datPcTAGDAT, "yyyyMMdd"))
        lblPERS.Text = "Pers.-Nr.: " & strPcPERSNR & "   " & strPcPERSNAME & "     Tag: " & Format(datPcTAGDAT, "dddd, dd.MM.yyyy")
        txtZEIT.Text = ""
        ' Resets the booking type to the first item, 1000 Kommen, on every Load.
        cbxKEY.SelectedIndex = 0
        subANZEIGEN()
    End Sub

    ''' <summary>
    ''' Any code outside the ten listed gives the empty string, so such a booking shows a blank type
    ''' in the grid.
    ''' </summary>
    Private Function funKEYTEXT(ByVal intKEY As Integer) As String
        Select Case intKEY
            Case 1000 : Return "Kommen"
            Case 2000 : Return "Gehen"
            Case 2050 : Return "Pause Beginn"
            Case 1050 : Return "Pause Ende"
            Case 2100 : Return "Dienstgang Beginn"
            Case 1100 : Return "Dienstgang Ende"
            Case 2150 : Return "Fahrtzeit Beginn"
            Case 1150 : Return "Fahrtzeit Ende"
            Case 2250 : Return "Auftrag Beginn"
            Case 1250 : Return "Auftrag Ende"
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Liest die SQL-Abfrage mit den positionalen Parametern über cDB.conFIL in eine Tabelle.
    ''' </summary>
    Private Function funLESEN(ByVal strSQL As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using cm As OleDbCommand = cDB.CRECOMM(strSQL, values)
            ' The connection is closed in Finally even when the reader throws, so a connection
            ' that was already open before the call is closed afterwards as well.
            If cm.Connection.State <> ConnectionState.Open Then cm.Connection.Open()
            Try
                Using dr As OleDbDataReader = cm.ExecuteReader
                    dt.Load(dr)
                End Using
            Finally
                cm.Connection.Close()
            End Try
        End Using
        Return dt
    End Function

    Private Sub subANZEIGEN()
        Try
            ' Reset first, so that a missing header or a failing query leaves 0 and the next new
            ' booking creates a header.
            lngBKLFDNR = 0
            Dim dtBK As DataTable = funLESEN("SELECT BKLFDNR FROM tblBuchungenKopfdaten WHERE BKMANR=? AND BKSTORT=? AND BKDATUM=? AND BKPNNR=?;", strPcMANR, strPcSTORT, lngDAT, strPcPERSNR)
            ' If several headers match, only the first row is used.
            If dtBK.Rows.Count > 0 Then lngBKLFDNR = CLng(dtBK.Rows(0)("BKLFDNR"))
            Dim dt As New DataTable
            dt.Columns.Add("LFDNR", GetType(Long))
            dt.Columns.Add("Uhrzeit", GetType(String))
            dt.Columns.Add("Schlüssel", GetType(Integer))
            dt.Columns.Add("Buchungsart", GetType(String))
            ' Without a header the grid still gets an empty table with the same four columns, so
            ' the column settings below always find them.
            If lngBKLFDNR <> 0 Then
                For Each drBP As DataRow In funLESEN("SELECT BPLFDNR, BPZEIT, BPBSKEY FROM tblBuchungenPositionen WHERE BPBULFD=? ORDER BY BPZEIT;", lngBKLFDNR).Rows
                    ' BPZEIT is stored as an hhmm number; Format with "00:00" turns 730 into
                    ' "07:30" and 1545 into "15:45".
                    dt.Rows.Add(CLng(drBP("BPLFDNR")), Format(CInt(drBP("BPZEIT")), "00:00"), CInt(drBP("BPBSKEY")), funKEYTEXT(CInt(drBP("BPBSKEY"))))
                Next
            End If
            With dgv01
                .DataSource = dt
                ' Column 0 holds BPLFDNR, hidden from the user but read by the change and delete
                ' buttons to target the row.
                .Columns(0).Visible = False
                .Columns(1).Width = 100
                .Columns(2).Width = 100
                .Columns(3).Width = 250
            End With
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Buchungskorrektur: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked row's time and type into the edit fields; a code missing from cbxKEY
    ''' leaves the previous selection in place.
    ''' </summary>
    Private Sub dgv01_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv01.CellClick
        If dgv01.CurrentRow Is Nothing Then Exit Sub
        txtZEIT.Text = dgv01.CurrentRow.Cells(1).Value.ToString
        For intI As Integer = 0 To cbxKEY.Items.Count - 1
            If CInt(CType(cbxKEY.Items(intI), ComboItem).Value) = CInt(dgv01.CurrentRow.Cells(2).Value) Then cbxKEY.SelectedIndex = intI
        Next
    End Sub

    ''' <summary>
    ''' Prüft Uhrzeit (hh:mm) und Buchungsart; liefert die Zeit als hhmm oder -1.
    ''' </summary>
    Private Function funEINGABE() As Integer
        ' Only "h:mm" or "hh:mm" with exactly two minute digits passes: "7:30" gives 730, while
        ' "24:00", "7:5" or a missing type show the message and return -1, which every caller
        ' treats as a stop.
        Dim strTEIL() As String = Trim(txtZEIT.Text).Split(":"c)
        If strTEIL.Length = 2 AndAlso IsNumeric(strTEIL(0)) AndAlso IsNumeric(strTEIL(1)) AndAlso strTEIL(1).Length = 2 AndAlso cbxKEY.SelectedItem IsNot Nothing Then
            Dim intSTD As Integer = CInt(strTEIL(0))
            Dim intMIN As Integer = CInt(strTEIL(1))
            If intSTD >= 0 And intSTD <= 23 And intMIN >= 0 And intMIN <= 59 Then Return intSTD * 100 + intMIN
        End If
        If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
            strPcERRTXT = "Bitte geben Sie Uhrzeit (hh:mm) und Buchungsart ein!"
            MessageBox.Show(strPcERRTXT)
        End If
        txtZEIT.Focus()
        Return -1
    End Function

    ''' <summary>
    ''' Legt den Kopfsatz des Tages an (Kostenstelle/Abteilung aus tblPersonal, Buchungsnummer aus
    ''' tblParameter.PFBUNR).
    ''' </summary>
    Private Function funKOPF() As Boolean
        ' Without a personnel row funKOPF returns False with no message, and the new booking is
        ' dropped.
        Dim dtPN As DataTable = funLESEN("SELECT PNKST, PNABTL FROM tblPersonal WHERE PNMANR=? AND PNSTORT=? AND PNNR=?;", strPcMANR, strPcSTORT, strPcPERSNR)
        If dtPN.Rows.Count = 0 Then Return False
        With cDB
            ' tPF_OPEN and tPF_FIND load the parameter row into drPF; when it is missing a message
            ' is shown and no header is created.
            .tPF_OPEN()
            .tPF_FIND()
            If .drPF Is Nothing Then
                If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                    strPcERRTXT = "Bitte unbedingt die Einstellungen eingeben!"
                    MessageBox.Show(strPcERRTXT)
                End If
                .tPF_CLOSE()
                Return False
            End If
            ' The current PFBUNR becomes this header's number and the stored counter is raised
            ' before the insert, e.g. PFBUNR 500 gives header 500 and leaves 501; if the insert
            ' then fails, the number stays used.
            lngBKLFDNR = .tPFBUNR
            .drPF("PFBUNR") = .tPFBUNR + 1
            .tPF_UPDATE()
            .tPF_CLOSE()
            strPcSQL = "INSERT INTO tblBuchungenKopfdaten (BKMANR, BKSTORT, BKDATUM, BKPNNR, BKLFDNR, BKKST, BKABTL, BKSNR, BKZTAG) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?);"
            ' BKSNR is always 1, and BKZTAG is the weekday counted from Monday = 1 to Sunday = 7.
            .cm0 = .CRECOMM(strPcSQL, strPcMANR, strPcSTORT, lngDAT, strPcPERSNR, lngBKLFDNR, dtPN.Rows(0)("PNKST").ToString, dtPN.Rows(0)("PNABTL").ToString, 1, Weekday(datPcTAGDAT, FirstDayOfWeek.Monday))
            ' Returns the insert's success; lngBKLFDNR already holds the new number even when the
            ' insert fails.
            Return .tFIL_EXECUTE()
        End With
    End Function

    ''' <summary>
    ''' Führt strPcSQL mit den Parametern aus und protokolliert die Änderung (DSGVO).
    ''' </summary>
    Private Sub subAUSFUEHREN(ByVal strALT As String, ByVal strNEU As String, ByVal ParamArray values() As Object)
        Try
            ' The caller must set strPcSQL right before this call, and values must follow its ?
            ' placeholders in order, because OleDb parameters are positional.
            cDB.cm0 = cDB.CRECOMM(strPcSQL, values)
            ' Only a successful statement is logged; the old and new texts use the "hh:mm code"
            ' form.
            If cDB.tFIL_EXECUTE() Then
                cDB.tPNNR = strPcPERSNR
                cDB.funPROT_DSGVO(lngDAT.ToString, "Buchung", strALT, strNEU, "Buchungskorrektur")
            End If
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern Buchung: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
        ' Runs after success and after an error alike, so the grid reflects what is stored.
        subANZEIGEN()
    End Sub

    ''' <summary>
    ''' Gives the selected row as "hh:mm code", e.g. "07:30 1000", the same form used for the new
    ''' value in the log.
    ''' </summary>
    Private Function funZEILE() As String
        Return dgv01.CurrentRow.Cells(1).Value.ToString & " " & dgv01.CurrentRow.Cells(2).Value.ToString
    End Function

    'Neue Buchung
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        ' Each action button checks its own right (tACNEU, tACAEN or tACLOE) before any input is
        ' read.
        If cDB.tACNEU = False Then
            If cMES.showMesForm(100, 4, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        Dim intZEIT As Integer = funEINGABE()
        If intZEIT < 0 Then Exit Sub
        Dim intKEY As Integer = CInt(CType(cbxKEY.SelectedItem, ComboItem).Value)
        ' The header is created on the day's first booking; if that fails nothing is inserted.
        If lngBKLFDNR = 0 Then
            If Not funKOPF() Then Exit Sub
        End If
        strPcSQL = "INSERT INTO tblBuchungenPositionen (BPBULFD, BPZEIT, BPBSKEY) VALUES (?, ?, ?);"
        ' For an insert the logged old value is empty and the new value reads e.g. "07:30 1000".
        subAUSFUEHREN("", Format(intZEIT, "00:00") & " " & intKEY, lngBKLFDNR, intZEIT, intKEY)
    End Sub

    'Markierte Buchung ändern
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        If dgv01.CurrentRow Is Nothing Then Exit Sub
        If cDB.tACAEN = False Then
            If cMES.showMesForm(100, 2, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Ändern!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        Dim intZEIT As Integer = funEINGABE()
        If intZEIT < 0 Then Exit Sub
        Dim intKEY As Integer = CInt(CType(cbxKEY.SelectedItem, ComboItem).Value)
        strPcSQL = "UPDATE tblBuchungenPositionen SET BPZEIT = ?, BPBSKEY = ? WHERE BPLFDNR = ?;"
        ' funZEILE is evaluated before the update runs, so the log gets the values as they were;
        ' the WHERE uses the row's hidden BPLFDNR.
        subAUSFUEHREN(funZEILE(), Format(intZEIT, "00:00") & " " & intKEY, intZEIT, intKEY, CLng(dgv01.CurrentRow.Cells(0).Value))
    End Sub

    'Markierte Buchung löschen
    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        If dgv01.CurrentRow Is Nothing Then Exit Sub
        If cDB.tACLOE = False Then
            If cMES.showMesForm(100, 3, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
            strPcERRTXT = "Soll die Buchung " & funZEILE() & " gelöscht werden?"
            ' Button2 makes No the default answer.
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If
        ' Deletion goes ahead only when the shared intRESP holds vbYes at this point.
        If intRESP <> vbYes Then Exit Sub
        strPcSQL = "DELETE FROM tblBuchungenPositionen WHERE BPLFDNR = ?;"
        ' For a delete the logged new value is empty.
        subAUSFUEHREN(funZEILE(), "", CLng(dgv01.CurrentRow.Cells(0).Value))
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub
End Class
