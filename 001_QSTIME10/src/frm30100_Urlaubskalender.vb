' Shows one year of a person's absence calendar in a 12 × 31 grid, where row n is month n+1 and
' column n is day n, and lets selected days be set or cleared. subANZEIGEN redraws the grid from
' scratch in this order: cells reset, nonexistent days and weekends shaded, stored calendar
' entries, then open leave requests on days still empty. subSPEICHERN replaces each changed day by
' a delete plus an optional insert, logs it through cDB.funPROT_DSGVO and redraws. The person
' number is copied once at Load into strPNNR and is lent to cDB.tPNNR while saving, because the
' log reads it there. Calendar dates are stored as yyyymmdd numbers.
Imports System.Data.OleDb
''' <summary>
''' Personalkalender (30100), aus dem Personalstamm (PERS.KALENDER) für die dort gewählte Person
''' (cDB.tPNNR): Jahresübersicht (Monate × Tage) der Einträge in tblPersonalKalender (Urlaub,
''' Sonderurlaub, Krankheit …, PKTYP) und der offenen Urlaubsanträge (tblUrlaubsantrag, Status 1/2,
''' als "A"). Markierte Tage lassen sich mit einer Abwesenheitsart belegen oder leeren; jede Änderung
''' wird in tblProtokollDSGVO protokolliert.
''' </summary>
Public Class frm30100_Urlaubskalender

    ''' <summary>
    ''' Copy of cDB.tPNNR taken at open. While it is empty the display stops after shading and
    ''' saving does nothing.
    ''' </summary>
    Dim strPNNR As String = ""
    ''' <summary>
    ''' The displayed year; the year buttons change it without any limit.
    ''' </summary>
    Dim intJAHR As Integer
    ''' <summary>
    ''' Index = month - 1, matching the grid rows.
    ''' </summary>
    Dim strMONATE() As String = {"Januar", "Februar", "März", "April", "Mai", "Juni", "Juli", "August", "September", "Oktober", "November", "Dezember"}

    Private Sub frm30100_Urlaubskalender_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lngPcOBJNR = 30100
        subLIZENZ()
        Try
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
            ' Each item's Value is the first letter of its text, so "K = krank" gives "K". That
            ' letter is stored in PKTYP and selects the colour in funFARBE.
            For Each strTYP As String In New String() {"U = Urlaub", "H = 1/2 Urlaubstag", "S = Sonderurlaub", "Z = Zeitausgleich", "K = krank", "C = Kind krank", "L = Berufsschule", "B = Fortbildung", "F = Fehlzeit", "W = Ausgl.Wo.Arb.Zeit"}
                cbxTYP.Items.Add(New ComboItem(strTYP, Strings.Left(strTYP, 1)))
            Next
            ' Preselecting the first type means SelectedItem is set when Eintragen is clicked.
            cbxTYP.SelectedIndex = 0
            dgv01.Columns.Add("MONAT", "Monat")
            dgv01.Columns(0).Width = 90
            ' Freezing keeps the month name visible while the day columns scroll.
            dgv01.Columns(0).Frozen = True
            ' The column index equals the day number and the row index is month - 1; subANZEIGEN
            ' and subSPEICHERN both compute cells from this.
            For intTAG As Integer = 1 To 31
                dgv01.Columns.Add("T" & intTAG, intTAG.ToString)
                dgv01.Columns(intTAG).Width = 30
                dgv01.Columns(intTAG).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
            For intMON As Integer = 1 To 12
                dgv01.Rows.Add(strMONATE(intMON - 1))
            Next
            strPNNR = cDB.tPNNR & ""
            lblPERS.Text = "Bitte wählen Sie zunächst im Personalstamm eine/n Mitarbeiter/in aus!"
            If strPNNR <> "" Then
                ' If no person row is found, the label keeps the prompt text.
                Dim dtPN As DataTable = funLESEN("SELECT PNNACH, PNVOR FROM tblPersonal WHERE PNMANR=? AND PNSTORT=? AND PNNR=?;", strPcMANR, strPcSTORT, strPNNR)
                If dtPN.Rows.Count > 0 Then lblPERS.Text = "Pers.-Nr.: " & strPNNR & "   " & dtPN.Rows(0)("PNNACH").ToString & ", " & dtPN.Rows(0)("PNVOR").ToString
            End If
            intJAHR = Today.Year
            subANZEIGEN()
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Personalkalender: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Liest die SQL-Abfrage mit den positionalen Parametern über cDB.conFIL in eine Tabelle.
    ''' </summary>
    Private Function funLESEN(ByVal strSQL As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        ' The values are passed on as the ParamArray and fill the placeholders in order.
        Using cm As OleDbCommand = cDB.CRECOMM(strSQL, values)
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

    Private Function funFARBE(ByVal strTYP As String) As Color
        ' Types share colours in pairs and "A" marks an open request. Any other value, including
        ' "", gives white, so a stored type not listed here paints a weekend cell white.
        Select Case strTYP
            Case "U", "H" : Return Color.LightGreen
            Case "S", "Z" : Return Color.LightSkyBlue
            Case "K", "C" : Return Color.LightCoral
            Case "L", "B" : Return Color.Khaki
            Case "F", "W" : Return Color.Orange
            Case "A" : Return Color.LightYellow
        End Select
        Return Color.White
    End Function

    ''' <summary>
    ''' Baut das Jahr intJAHR auf: Tage, die es nicht gibt, dunkel; Samstag/Sonntag grau; dann die
    ''' Kalendereinträge und die offenen Anträge der Person.
    ''' </summary>
    Private Sub subANZEIGEN()
        Try
            lblJAHR.Text = intJAHR.ToString
            ' All 372 cells are reset. Days past the month's length turn DimGray, e.g. February 30
            ' and 31, and February 29 outside leap years.
            For intMON As Integer = 1 To 12
                For intTAG As Integer = 1 To 31
                    With dgv01.Rows(intMON - 1).Cells(intTAG)
                        .Value = ""
                        .ToolTipText = ""
                        If intTAG > Date.DaysInMonth(intJAHR, intMON) Then
                            .Style.BackColor = Color.DimGray
                        ElseIf Weekday(New Date(intJAHR, intMON, intTAG), FirstDayOfWeek.Monday) > 5 Then
                            .Style.BackColor = Color.Gainsboro
                        Else
                            .Style.BackColor = Color.White
                        End If
                    End With
                Next
            Next
            If strPNNR = "" Then Exit Sub

            strPcSQL = "SELECT PKDATUM, PKTYP, PKBEMERK FROM tblPersonalKalender WHERE PKMANR=? AND PKSTORT=? AND PKPNNR=? AND PKDATUM Between ? And ?;"
            ' The range year*10000+101 to year*10000+1231 covers the whole year because PKDATUM is
            ' a yyyymmdd number.
            For Each drPK As DataRow In funLESEN(strPcSQL, strPcMANR, strPcSTORT, strPNNR, CLng(intJAHR) * 10000 + 101, CLng(intJAHR) * 10000 + 1231).Rows
                Dim lngDAT As Long = CLng(drPK("PKDATUM"))
                ' The row comes from the month digits and the column from the day digits. For key
                ' year*10000+315, (key \ 100) Mod 100 = 3 gives row 2, and key Mod 100 = 15 gives
                ' column 15.
                With dgv01.Rows(CInt((lngDAT \ 100) Mod 100) - 1).Cells(CInt(lngDAT Mod 100))
                    .Value = Trim(drPK("PKTYP").ToString)
                    .ToolTipText = drPK("PKBEMERK").ToString
                    .Style.BackColor = funFARBE(.Value.ToString)
                End With
            Next

            ' Requests with UASTATUS below 3 count as open.
            strPcSQL = "SELECT UAVONDAT, UABISDAT FROM tblUrlaubsantrag WHERE UAMANR=? AND UASTORT=? AND UAPNNR=? AND UASTATUS<3;"
            For Each drUA As DataRow In funLESEN(strPcSQL, strPcMANR, strPcSTORT, strPNNR).Rows
                ' Requests without valid from and to dates are skipped.
                If IsDate(drUA("UAVONDAT")) And IsDate(drUA("UABISDAT")) Then
                    Dim datTAG As Date = CDate(drUA("UAVONDAT")).Date
                    While datTAG <= CDate(drUA("UABISDAT")).Date
                        ' A request crossing the year change paints only its days within intJAHR;
                        ' the walk still steps through every day of the request.
                        If datTAG.Year = intJAHR Then
                            With dgv01.Rows(datTAG.Month - 1).Cells(datTAG.Day)
                                ' Stored calendar entries take precedence, so "A" only fills cells
                                ' that are still empty.
                                If .Value.ToString = "" Then
                                    .Value = "A"
                                    .ToolTipText = "Urlaubsantrag offen"
                                    .Style.BackColor = funFARBE("A")
                                End If
                            End With
                        End If
                        datTAG = datTAG.AddDays(1)
                    End While
                End If
            Next
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Fehler beim Anzeigen Personalkalender: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Schreibt (strTYP &lt;&gt; "") oder leert (strTYP = "") die markierten Tage in tblPersonalKalender.
    ''' </summary>
    Private Sub subSPEICHERN(ByVal strTYP As String)
        If strPNNR = "" Then Exit Sub
        ' funPROT_DSGVO logs cDB.tPNNR as the person, so it must hold this calendar's person
        ' during the loop. The previous value is restored after the Try, also after an error.
        Dim strALTPNNR As String = cDB.tPNNR
        Try
            cDB.tPNNR = strPNNR
            For Each dgc As DataGridViewCell In dgv01.SelectedCells
                ' Skips the month column and days that do not exist, e.g. column 30 in the
                ' February row.
                If dgc.ColumnIndex >= 1 AndAlso dgc.ColumnIndex <= Date.DaysInMonth(intJAHR, dgc.RowIndex + 1) Then
                    Dim strALT As String = dgc.Value.ToString
                    ' "A" only displays a request and is not stored in tblPersonalKalender, so it
                    ' counts as empty.
                    If strALT = "A" Then strALT = ""
                    ' Unchanged days are neither written nor logged; clearing an already empty day
                    ' does nothing.
                    If strALT <> strTYP Then
                        ' Rebuilds the key from grid position: row 2, column 15 gives year*10000 +
                        ' 315.
                        Dim lngDAT As Long = CLng(intJAHR) * 10000 + (dgc.RowIndex + 1) * 100 + dgc.ColumnIndex
                        ' The delete runs first, so the day ends up with only the new entry, or
                        ' with none when clearing.
                        strPcSQL = "DELETE FROM tblPersonalKalender WHERE PKMANR=? AND PKSTORT=? AND PKPNNR=? AND PKDATUM=?;"
                        ' Each statement is handed to tFIL_EXECUTE through cDB.cm0.
                        cDB.cm0 = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, strPNNR, lngDAT)
                        cDB.tFIL_EXECUTE()
                        If strTYP <> "" Then
                            strPcSQL = "INSERT INTO tblPersonalKalender (PKMANR, PKSTORT, PKPNNR, PKDATUM, PKTYP, PKBEMERK) VALUES (?, ?, ?, ?, ?, ?);"
                            ' The remark from txtBEMERK is written to every selected day.
                            cDB.cm0 = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, strPNNR, lngDAT, strTYP, txtBEMERK.Text)
                            cDB.tFIL_EXECUTE()
                        End If
                        ' The date key goes in as the booking date, together with the old and new
                        ' type, where "" means no entry.
                        cDB.funPROT_DSGVO(lngDAT.ToString, "Personalkalender", strALT, strTYP, "Änderung Personalkalender")
                    End If
                End If
            Next
        Catch ex As Exception
            ' An error stops the loop; days already processed stay written, and the redraw below
            ' shows them.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern Personalkalender: " & strPcERRMES
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
        cDB.tPNNR = strALTPNNR
        ' The redraw shows the stored state, including requests that now surface on cleared days.
        subANZEIGEN()
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    'Jahr zurück
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        intJAHR -= 1
        subANZEIGEN()
    End Sub

    'Jahr vor
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        intJAHR += 1
        subANZEIGEN()
    End Sub

    'Eintragen: markierte Tage mit der gewählten Art belegen
    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        ' Setting days needs the create right.
        If cDB.tACNEU = False Then
            If cMES.showMesForm(100, 4, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        ' The stored type is the letter held in the selected item's Value.
        subSPEICHERN(CType(cbxTYP.SelectedItem, ComboItem).Value.ToString)
    End Sub

    'Entfernen: Einträge der markierten Tage löschen
    Private Sub BUTH05_Click(sender As Object, e As EventArgs) Handles BUTH05.Click
        ' Clearing days needs the delete right.
        If cDB.tACLOE = False Then
            If cMES.showMesForm(100, 3, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        ' When the message form is shown it sets intRESP itself. The fallback box defaults to No.
        If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
            strPcERRTXT = "Sollen die Einträge der markierten Tage gelöscht werden?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If
        ' Only Yes clears the days; the empty type makes subSPEICHERN delete without inserting.
        If intRESP = vbYes Then subSPEICHERN("")
    End Sub
End Class
