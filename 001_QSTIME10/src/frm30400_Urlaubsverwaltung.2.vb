Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class frm30400_Urlaubsverwaltung
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblPERS1 As System.Windows.Forms.Label
    Friend WithEvents lblPERS2 As System.Windows.Forms.Label
    Friend WithEvents lblPERS3 As System.Windows.Forms.Label
    Friend WithEvents lblPERS4 As System.Windows.Forms.Label
    Friend WithEvents lblPERS5 As System.Windows.Forms.Label
    Friend WithEvents lblPERS6 As System.Windows.Forms.Label
    Friend WithEvents lblPERS7 As System.Windows.Forms.Label
    Friend WithEvents lblPERS8 As System.Windows.Forms.Label
    Friend WithEvents lblPERS9 As System.Windows.Forms.Label
    Friend WithEvents lblPERS10 As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents txtABTL As System.Windows.Forms.TextBox
    Friend WithEvents butABTL As System.Windows.Forms.Button
    Friend WithEvents txtABNR As System.Windows.Forms.TextBox
    Friend WithEvents TimerStart As System.Windows.Forms.Timer

    ''' <summary>
    ''' The month whose heading is drawn in OrangeRed when it falls inside the window; it only
    ''' matches when intAKTJA matches as well.
    ''' </summary>
    Dim intAKTMO As Integer
    Dim intAKTJA As Integer
    ''' <summary>
    ''' Index into arrlblTAG used for the bar labels created in subANZEIGEN; it is reset to 1 before
    ''' the bars are drawn.
    ''' </summary>
    Dim intANZLBL As Integer
    Dim intLEFT As Integer
    Dim intTOP As Integer
    Dim intHEIGHT As Integer
    Dim strDATAKT As String
    Dim datRECH As Date
    Dim intLBL As Integer
    ''' <summary>
    ''' Weekday of the 1st of a month with Monday as 1, so it is also the grid cell index that holds
    ''' day 1.
    ''' </summary>
    Dim intERSTTAG As Integer
    Dim intLETZTAG As Integer
    Dim strLBLTX As String
    Dim intTAG As Integer
    ''' <summary>
    ''' Slot (0 to 9) of the employee whose calendar row is being processed.
    ''' </summary>
    Dim intZPERS As Integer
    Dim intZ As Integer

    ''' <summary>
    ''' Redraws the whole overview. It labels the six month headings, writes the day numbers into
    ''' the fixed grid labels, and loads the department's calendar rows for the window into arrLBL.
    ''' It then shows the legend and adds one coloured label per run of consecutive marked days. The
    ''' month buttons call it after changing intANFMO/intANFJA.
    ''' </summary>
    Private Sub subANZEIGEN(ByVal intANZTYP As Integer)
        Try
            Dim fontARIAL10 As New Font("Courier New", 8, FontStyle.Regular)

            ' Wipes marks from the previous window so that only rows loaded in this call are
            ' drawn.
            For intZ1 As Integer = 0 To 59
                For intZ2 As Integer = 0 To 37
                    arrLBL(intZ1, intZ2) = 0
                Next intZ2
            Next intZ1

            ' Each of the six entries is rewritten by the day-number pass below before it is read.
            Array.Clear(intERSTTG, 0, 5)
            Array.Clear(strARRPERS, 0, strARRPERS.Length)
            Array.Clear(strARRVOR, 0, strARRVOR.Length)
            Array.Clear(strARRNACH, 0, strARRNACH.Length)
            Array.Clear(intBACK, 0, intBACK.Length)
            Array.Clear(intFRONT, 0, intFRONT.Length)

            intZPERS = 0
            intMO = intANFMO
            intJA = intANFJA

            ' First pass: heading text and colour for each column. The month counter wraps from 12
            ' to 1 and advances the year, so a window starting in November shows November,
            ' December, then January to April of the next year.
            For intZ1 As Integer = 1 To 6
                If intMO = intAKTMO And intJA = intAKTJA Then
                    bolAKTMOJA = True
                Else
                    bolAKTMOJA = False
                End If

                Select Case intMO
                    Case 1
                        strMOTEXT = "JANUAR"
                    Case 2
                        strMOTEXT = "FEBRUAR"
                    Case 3
                        strMOTEXT = "MÄRZ"
                    Case 4
                        strMOTEXT = "APRIL"
                    Case 5
                        strMOTEXT = "MAI"
                    Case 6
                        strMOTEXT = "JUNI"
                    Case 7
                        strMOTEXT = "JULI"
                    Case 8
                        strMOTEXT = "AUGUST"
                    Case 9
                        strMOTEXT = "SEPTEMBER"
                    Case 10
                        strMOTEXT = "OKTOBER"
                    Case 11
                        strMOTEXT = "NOVEMBER"
                    Case 12
                        strMOTEXT = "DEZEMBER"
                End Select

                ' Appends the year to the month name to form the heading text.
                strMOTEXT = strMOTEXT & " " & intJA

                Select Case intZ1
                    Case 1
                        lblMONAT1.Text = strMOTEXT
                        If bolAKTMOJA = True Then
                            lblMONAT1.ForeColor = Color.OrangeRed
                        Else
                            lblMONAT1.ForeColor = Color.Black
                        End If
                    Case 2
                        lblMONAT2.Text = strMOTEXT
                        If bolAKTMOJA = True Then
                            lblMONAT2.ForeColor = Color.OrangeRed
                        Else
                            lblMONAT2.ForeColor = Color.Black
                        End If
                    Case 3
                        lblMONAT3.Text = strMOTEXT
                        If bolAKTMOJA = True Then
                            lblMONAT3.ForeColor = Color.OrangeRed
                        Else
                            lblMONAT3.ForeColor = Color.Black
                        End If

                    Case 4
                        lblMONAT4.Text = strMOTEXT
                        If bolAKTMOJA = True Then
                            lblMONAT4.ForeColor = Color.OrangeRed
                        Else
                            lblMONAT4.ForeColor = Color.Black
                        End If
                    Case 5
                        lblMONAT5.Text = strMOTEXT
                        If bolAKTMOJA = True Then
                            lblMONAT5.ForeColor = Color.OrangeRed
                        Else
                            lblMONAT5.ForeColor = Color.Black
                        End If
                    Case 6
                        lblMONAT6.Text = strMOTEXT
                        If bolAKTMOJA = True Then
                            lblMONAT6.ForeColor = Color.OrangeRed
                        Else
                            lblMONAT6.ForeColor = Color.Black
                        End If
                End Select

                intMO += 1
                If intMO = 13 Then
                    intMO = 1
                    intJA += 1
                End If
            Next intZ1

            intMO = intANFMO
            intJA = intANFJA

            ' Second pass: fills the 37 day cells of each column with day numbers aligned to
            ' weekday. 37 cells cover the worst case of a 31-day month whose 1st is a Sunday (cell
            ' 7 + 31 - 1 = 37).
            For intZ1 As Integer = 0 To 5
                strDATAKT = "01." & Format(intMO, "00") & "." & intJA.ToString
                ' The text is built as day.month.year and converted with CDate under the current
                ' culture, so it is read as the 1st of the month only where that culture puts the
                ' day first.
                datRECH = CDate(strDATAKT)


                intERSTTAG = Weekday(datRECH, FirstDayOfWeek.Monday)
                intERSTTG(intZ1) = intERSTTAG
                ' Last day of the month = first of the next month minus one day, so intLETZTAG is
                ' 28 to 31 with leap years handled by DateAdd.
                datRECH = DateAdd(DateInterval.Month, 1, datRECH)
                datRECH = DateAdd(DateInterval.Day, -1, datRECH)
                intLETZTAG = Format(datRECH, "dd")
                intTAG = 1

                For intZ2 As Integer = 1 To 37
                    ' Cells before the 1st and after the last day stay blank. Example: a 30-day
                    ' month starting on a Wednesday gives intERSTTAG = 3, cells 1-2 blank, "1." in
                    ' cell 3, "30." in cell 32, and cells 33-37 blank.
                    If intZ2 < intERSTTAG Or intZ2 > intERSTTAG + intLETZTAG - 1 Then
                        strLBLTX = ""
                    Else
                        strLBLTX = intTAG.ToString & "."
                        intTAG += 1
                    End If
                    ' Grid labels are looked up by name: column n (1 to 6) and cell c give "L" &
                    ' n*100+c, for example column 2, cell 5 is "L205".
                    intLBL = (intZ1 + 1) * 100 + intZ2
                    Controls("L" & intLBL.ToString).Text = strLBLTX
                Next intZ2

                intMO += 1
                If intMO = 13 Then
                    intMO = 1
                    intJA += 1
                End If
            Next intZ1

            ' Without a selected department the headings and day numbers are already shown and the
            ' bars from the previous call are left in place; no rows are loaded.
            If strPcABTL = "" Then Exit Sub

            If strPcABTL Is System.DBNull.Value Or strPcABTL = "" Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine Abteilung aus!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' strBUG records the last step reached so that the error message below can report
            ' where an exception occurred.
            strBUG = "118"
            ' Removes the bar labels added by the previous call, recognised by their "lblT" name
            ' prefix. The loop runs backwards because Dispose takes each one out and shifts the
            ' indices of later controls.
            For intZ1 As Integer = Me.Controls.Count - 1 To 0 Step -1
                If TypeOf (Me.Controls.Item(intZ1)) Is Label Then
                    If Microsoft.VisualBasic.Left(Me.Controls.Item(intZ1).Name, 4) = "lblT" Then
                        Me.Controls.Item(intZ1).Dispose()
                    End If
                End If
            Next intZ1

            ' Scrolling is reset to the origin before new labels are added, so their Top and Left
            ' values are measured from the unscrolled client area.
            AutoScrollPosition = New Point(0, 0) 'Turns it off
            AutoScroll = False

            strBUG = "120"
            strDATAKT = "01." & Format(intANFMO, "00") & "." & intANFJA.ToString
            datRECH = CDate(strDATAKT)
            ' Window start as a yyyyMMdd number (for example the 1st of November becomes Y1101),
            ' matching the numeric form in which PKDATUM is compared and parsed below.
            lngPcANFDAT = Format(datRECH, "yyyyMMdd")

            intMO = intANFMO
            intJA = intANFJA

            ' Window end is the day before the first of the month six months later. A November
            ' start gives month 17, wrapped to May of the next year, so the end is the last day of
            ' April and the range covers exactly six months.
            intMO += 6
            If intMO > 12 Then
                intJA += 1
                intMO = intMO - 12
            End If

            strDATAKT = "01." & Format(intMO, "00") & "." & intJA.ToString
            datRECH = CDate(strDATAKT)
            datRECH = DateAdd(DateInterval.Day, -1, datRECH)
            lngPcENDDAT = Format(datRECH, "yyyyMMdd")

            cDB.dtPKF.Clear()
            ' Joins employees to their calendar entries and to their department on number, site
            ' and MANR keys. The positional ? parameters are filled in order MANR, site,
            ' department, start date, end date. Sorting by PNNR keeps each employee's rows
            ' together and in date order.
            strPcSQL = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblAbteilung.ABNR, tblPersonal.PNNR, tblPersonalKalender.PKDATUM, tblPersonal.PNNACH, tblPersonal.PNVOR, "
            strPcSQL = strPcSQL & "tblPersonalKalender.PKTYP, tblPersonal.PNFARBE, tblPersonal.PNFONT "
            strPcSQL = strPcSQL & "From tblAbteilung INNER JOIN (tblPersonal INNER JOIN tblPersonalKalender ON (tblPersonal.PNNR = tblPersonalKalender.PKPNNR) AND "
            strPcSQL = strPcSQL & "(tblPersonal.PNSTORT = tblPersonalKalender.PKSTORT) And (tblPersonal.PNMANR = tblPersonalKalender.PKMANR)) ON "
            strPcSQL = strPcSQL & "(tblAbteilung.ABNR = tblPersonal.PNABTL) And (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) And (tblAbteilung.ABMANR = tblPersonal.PNMANR) "
            strPcSQL = strPcSQL & "WHERE (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND ((tblAbteilung.ABNR)=?) AND ((tblPersonalKalender.PKDATUM) Between ? And ?)) "
            strPcSQL = strPcSQL & "ORDER BY tblPersonal.PNNR, tblPersonalKalender.PKDATUM;"
            With cDB
                .cmPKF = .CRECOMM(strPcSQL, strPcMANR, strPcSTORT, strPcABTL, lngPcANFDAT, lngPcENDDAT)
                strBUG = "121"

                ' Rows are only processed when tPK_OPEN_SQL returns True; otherwise the legend and
                ' bars stay empty.
                If .tPK_OPEN_SQL Then
                    strBUG = "122"
                    intPcGES = .dtPKF.Rows.Count
                    If intPcGES > 0 Then
                        strBUG = "123"
                        For Each .drPKF In .dtPKF.Rows
                            strBUG = "124"
                            ' Finds the employee's slot: an existing slot with the same PNNR, or
                            ' else the first empty one, so slots follow the order of first
                            ' appearance. With more than ten employees no slot is found, and
                            ' the days of those further employees are not drawn.
                            For intZ1 As Integer = 0 To 9
                                If strARRPERS(intZ1) <> .drPKF("PNNR").ToString Then
                                    If strARRPERS(intZ1) = "" Then
                                        strARRPERS(intZ1) = .drPKF("PNNR").ToString
                                        strARRVOR(intZ1) = .drPKF("PNVOR").ToString
                                        strARRNACH(intZ1) = .drPKF("PNNACH").ToString
                                        intBACK(intZ1) = .drPKF("PNFARBE")
                                        intFRONT(intZ1) = .drPKF("PNFONT")
                                        intZPERS = intZ1
                                        Exit For
                                    End If
                                Else
                                    intZPERS = intZ1
                                    Exit For
                                End If
                            Next intZ1
                            ' PKDATUM is read as text yyyyMMdd; characters 5-6 give the month. The
                            ' Mod 12 turns it into the column offset across a year change.
                            ' Example: start month 11 and an entry in month 2 give (2 - 11 + 12)
                            ' Mod 12 = 3, the fourth column.
                            intMO = Mid(.drPKF("PKDATUM").ToString, 5, 2)
                            intZ = (intMO - intANFMO + 12) Mod 12
                            ' Day cell = day - 1 + first-day cell of that column, so it matches
                            ' the cell that shows the day number. Example: the 1st of a month
                            ' starting on Wednesday lands in cell 0 + 3 = 3.
                            intTAG = CInt(Microsoft.VisualBasic.Right(.drPKF("PKDATUM").ToString, 2)) - 1
                            intTAG += intERSTTG(intZ)

                            If strARRPERS(intZPERS) = .drPKF("PNNR").ToString Then arrLBL(intZ * 10 + intZPERS, intTAG) = 1
                        Next
                    End If
                End If
            End With

            ' All ten legend labels are hidden first, so slots left empty in this window do not
            ' keep text from an earlier one.
            lblPERS1.Visible = False
            lblPERS2.Visible = False
            lblPERS3.Visible = False
            lblPERS4.Visible = False
            lblPERS5.Visible = False
            lblPERS6.Visible = False
            lblPERS7.Visible = False
            lblPERS8.Visible = False
            lblPERS9.Visible = False
            lblPERS10.Visible = False
            intANZLBL = 1

            Dim arrlblTAG(59) As Label
            For intZ1 As Integer = 0 To 9
                If strARRPERS(intZ1) <> "" Then
                    Select Case intZ1
                        Case 0
                            lblPERS1.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            ' PNFARBE and PNFONT hold ARGB integers; the same colours are reused
                            ' for that employee's bars.
                            lblPERS1.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS1.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS1.Visible = True
                        Case 1
                            lblPERS2.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            lblPERS2.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS2.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS2.Visible = True
                        Case 2
                            lblPERS3.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            lblPERS3.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS3.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS3.Visible = True
                        Case 3
                            lblPERS4.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            lblPERS4.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS4.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS4.Visible = True
                        Case 4
                            lblPERS5.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            lblPERS5.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS5.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS5.Visible = True
                        Case 5
                            lblPERS6.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            lblPERS6.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS6.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS6.Visible = True
                        Case 6
                            lblPERS7.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            lblPERS7.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS7.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS7.Visible = True
                        Case 7
                            lblPERS8.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            lblPERS8.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS8.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS8.Visible = True
                        Case 8
                            lblPERS9.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            lblPERS9.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS9.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS9.Visible = True
                        Case 9
                            lblPERS10.Text = strARRPERS(intZ1) & "   " & strARRNACH(intZ1) & ", " & strARRVOR(intZ1)
                            lblPERS10.BackColor = Color.FromArgb(intBACK(intZ1))
                            lblPERS10.ForeColor = Color.FromArgb(intFRONT(intZ1))
                            lblPERS10.Visible = True
                    End Select
                End If

                ' Each month column has a fixed left edge. Each employee's bar is offset by 18
                ' pixels per slot and is 16 wide, so the bars of up to ten people sit side by side
                ' in every column. Example: slot 2 in the first column starts at 152 + 36 = 188.
                For intZ2 As Integer = 0 To 5
                    Select Case intZ2
                        Case 0
                            intLEFT = 152
                        Case 1
                            intLEFT = 394
                        Case 2
                            intLEFT = 629
                        Case 3
                            intLEFT = 859
                        Case 4
                            intLEFT = 1091
                        Case 5
                            intLEFT = 1331
                    End Select

                    intLEFT += intZ1 * 18

                    intTOP = 0
                    intHEIGHT = 0

                    ' Scans the day cells and merges each run of consecutive marked days into one
                    ' label. The run starts at 152 + (cell + 1) * 20 and is 20 pixels per day.
                    ' Example: cells 10-12 marked gives top 372 and height 60. The label is added
                    ' when the first unmarked cell after the run is reached; the pass runs one step past
                    ' cell 37, so a run that reaches the last cell is added too.
                    For intZ3 As Integer = 0 To 38
                        If intZ3 < 38 AndAlso arrLBL(intZ2 * 10 + intZ1, intZ3) = 1 Then
                            If intTOP = 0 Then
                                intTOP = 152 + (intZ3 + 1) * 20
                            End If
                            intHEIGHT += 20
                        Else
                            If intTOP > 0 Then
                                arrlblTAG(intANZLBL) = New Label
                                ' The "lblT" prefix is what the removal loop at the start of the
                                ' next redraw relies on.
                                arrlblTAG(intANZLBL).Name = "lblT" & Format(intANZLBL, "00")
                                arrlblTAG(intANZLBL).Top = intTOP
                                arrlblTAG(intANZLBL).Height = intHEIGHT
                                arrlblTAG(intANZLBL).Width = 16
                                arrlblTAG(intANZLBL).Left = intLEFT
                                arrlblTAG(intANZLBL).BackColor = Color.FromArgb(intBACK(intZ1))
                                arrlblTAG(intANZLBL).ForeColor = Color.FromArgb(intFRONT(intZ1))
                                arrlblTAG(intANZLBL).Font = fontARIAL10
                                Me.Controls.Add(arrlblTAG(intANZLBL))

                                intTOP = 0
                                intHEIGHT = 0
                            End If
                        End If
                    Next intZ3
                Next intZ2
            Next intZ1

        Catch ex As Exception
            ' The message combines the exception text, the strBUG step and the last 50 characters
            ' of the stack trace. The MessageBox appears only when cMES.showMesForm returns False
            ' for this form's object number.
            strPcERRMES = ex.Message & vbLf & "BUG: " & strBUG & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Fehler beim Anzeigen Urlaubsverwaltung: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub frm30400_Urlaubsverwaltung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets the object number used by the error handler and the access checks for this form.
        lngPcOBJNR = 30400
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    Private Sub frm30400_Urlaubsverwaltung_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps Panel1 roughly centred vertically (top = half the form height - 480, never
        ' negative) and full width. The buttons and labels are positioned by their distance from
        ' the right edge.
        Dim HY As Integer = Format(Me.Height / 2, "0")
        Dim WY As Integer = Format(Me.Width / 2, "0")

        Panel1.Left = 0
        Dim iii As Integer = HY - 480
        If iii < 0 Then iii = 0
        Panel1.Top = iii
        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        BUTH01.Left = Me.Width - 130
        LBLH01.Left = Me.Width - 150

        BUTH02.Left = Me.Width - 280
        LBLH02.Left = Me.Width - 300

        BUTH03.Left = Me.Width - 500
    End Sub

    ''' <summary>
    ''' Opens the holiday request form. lngPcOBJNR is switched to 30300 first so that the access
    ''' check applies to that form. When access is refused, the number is set back to 30400 and this
    ''' form stays open. When tAC_READ returns False, the check is skipped and the form opens.
    ''' </summary>
    Private Sub BUTH03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BUTH03.Click
        lngPcOBJNR = 30300
        If cDB.tAC_READ = True Then
            If cDB.tACOFF = False Then
                If cMES.showMesForm(100, 1, "DE") = False Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 30400
                Exit Sub
            End If
        End If

        ' This form closes first; the request form is then shown as its default instance and
        ' maximised.
        Me.Close()
        frm30300_Urlaubsantrag.Show()
        frm30300_Urlaubsantrag.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Moves the window one month earlier, wrapping from January to December of the previous year,
    ''' and redraws.
    ''' </summary>
    Private Sub butMOBACK_Click(sender As Object, e As EventArgs)
        intANFMO -= 1
        If intANFMO = 0 Then
            intANFMO = 12
            intANFJA -= 1
        End If
        subANZEIGEN(1)
    End Sub

    ''' <summary>
    ''' Moves the window one month later, wrapping from December to January of the next year, and
    ''' redraws.
    ''' </summary>
    Private Sub butMOFORTH_Click(sender As Object, e As EventArgs)
        intANFMO += 1
        If intANFMO = 13 Then
            intANFMO = 1
            intANFJA += 1
        End If
        subANZEIGEN(1)
    End Sub
End Class
