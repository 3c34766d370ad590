Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class frm30110_PEP_Woche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the week grid, and when intANZTYP is not 0 also lays out the shift labels and
    ''' rebuilds the holiday-planning table; with 0 it stops after the grid is drawn.
    ''' </summary>
    Private Sub subANZEIGEN(ByVal intANZTYP As Integer)
        Dim i As Integer
        Dim lblT() As Label
        Dim intFARBE As Integer
        Dim intFONT As Integer
        Dim strPNINIT As String = ""
        Dim fELb As New System.Drawing.Font("Courier New", 8, System.Drawing.FontStyle.Regular)
        Dim strANFDAT As String
        Dim EP_MONAT As Integer
        Dim datZAHL As Date
        Dim datZAHL1 As Date
        Dim intPKTAGNR As Integer
        Dim intPcCNT As Integer
        Dim intZ As Integer
        Dim intPcMINVON As Integer
        Dim intPcMINBIS As Integer
        Dim intPcVON As Integer
        Dim intPcBIS As Integer
        Dim intPcCOL As Integer
        Dim intPcOFFSET As Integer
        Dim intPcH As Integer
        Dim intPcZZ As Integer
        Dim z As Integer
        Try
            ' strBUG is set to a new code before each step, so the error message in the Catch
            ' block names the last step that was reached.
            strBUG = "101"
            ' Volle Stundenanzahl
            For i = 1 To 12
                Select Case i
                    Case 1
                        ' Each hour label shows i + intSTUNDE - 1; with intSTUNDE = 7 the twelve
                        ' labels read 7 to 18.
                        lblST01.Text = i + (intSTUNDE - 1)
                    Case 2
                        lblST02.Text = i + (intSTUNDE - 1)
                    Case 3
                        lblST03.Text = i + (intSTUNDE - 1)
                    Case 4
                        lblST04.Text = i + (intSTUNDE - 1)
                    Case 5
                        lblST05.Text = i + (intSTUNDE - 1)
                    Case 6
                        lblST06.Text = i + (intSTUNDE - 1)
                    Case 7
                        lblST07.Text = i + (intSTUNDE - 1)
                    Case 8
                        lblST08.Text = i + (intSTUNDE - 1)
                    Case 9
                        lblST09.Text = i + (intSTUNDE - 1)
                    Case 10
                        lblST10.Text = i + (intSTUNDE - 1)
                    Case 11
                        lblST11.Text = i + (intSTUNDE - 1)
                    Case 12
                        lblST12.Text = i + (intSTUNDE - 1)
                End Select
            Next
            strBUG = "102"
            shaco.Parent = Me
            rect1.Parent = shaco
            lishp.Parent = shaco
            strBUG = "103"
            ReDim datTAG(7)
            Array.Clear(datTAG, 0, 6)
            ' Weekday with Monday = 1 and Sunday = 7, which the date formulas below depend on.
            intTAG = Weekday(datAKT, FirstDayOfWeek.Monday)

            If cDB.tFT_OPEN Then
                strBUG = "104"
                For i = 0 To 6
                    strBUG = "105"
                    ' Adds i + 1 - intTAG days to datAKT; for a Wednesday (intTAG 3), i = 0 gives
                    ' datAKT minus 2 days, the Monday. For a Sunday, intTAG is 7, so index 0 falls
                    ' on the Monday before.
                    datTAG(i) = DateAdd(DateInterval.Day, (intTAG - i - 1) * -1, datAKT)
                    If i = 0 Then
                        lngPcWOANF = Format(datTAG(i), "yyyyMMdd")
                        datPcWOANF = datTAG(i)
                    End If
                    If i = 6 Then
                        lngPcWOEND = Format(datTAG(i), "yyyyMMdd")
                        datPcWOEND = datTAG(i)
                    End If
                    strBUG = "106"
                    Select Case i
                        Case 0
                            lblMO1.Text = Format(datTAG(i), "dddd, dd.MM.yyyy")
                        Case 1
                            lblDI1.Text = Format(datTAG(i), "dddd, dd.MM.yyyy")
                        Case 2
                            lblMI1.Text = Format(datTAG(i), "dddd, dd.MM.yyyy")
                        Case 3
                            lblDO1.Text = Format(datTAG(i), "dddd, dd.MM.yyyy")
                        Case 4
                            lblFR1.Text = Format(datTAG(i), "dddd, dd.MM.yyyy")
                        Case 5
                            lblSA1.Text = Format(datTAG(i), "dddd, dd.MM.yyyy")
                        Case 6
                            lblSO1.Text = Format(datTAG(i), "dddd, dd.MM.yyyy")
                    End Select
                    ' Every caption is emptied first, so a holiday name from the week shown before
                    ' is not left on screen when the new day has none.
                    Select Case i
                        Case 0
                            lblMO2.Text = ""
                        Case 1
                            lblDI2.Text = ""
                        Case 2
                            lblMI2.Text = ""
                        Case 3
                            lblDO2.Text = ""
                        Case 4
                            lblFR2.Text = ""
                        Case 5
                            lblSA2.Text = ""
                        Case 6
                            lblSO2.Text = ""
                    End Select
                    strBUG = "107"
                    ' Builds the yyyyMMdd number used by FTDATLNG: for 29.03.2024, 2024 * 10000 +
                    ' 329 gives 20240329.
                    lngPcANFDAT = CLng(Format(datTAG(i), "yyyy")) * 10000
                    intRECH = Format(datTAG(i), "MMdd")
                    lngPcANFDAT += intRECH
                    ' Filters the cached holiday table by the current MANR, STORT and numeric
                    ' date; only the first matching row's FTBEZ becomes the caption.
                    strPcKRIT = "FTMANR = '" & strPcMANR & "' AND FTSTORT = '" & strPcSTORT & "' AND FTDATLNG =" & lngPcANFDAT
                    dtROWS = cDB.dtFT.Select(strPcKRIT)
                    If dtROWS.Length > 0 Then
                        strBUG = "108"
                        If dtROWS(0)("FTDATLNG") Is DBNull.Value = False Then
                            strBUG = "109"
                            If CLng(dtROWS(0)("FTDATLNG")) = lngPcANFDAT Then
                                strBUG = "110"
                                Select Case i
                                    Case 0
                                        lblMO2.Text = dtROWS(0)("FTBEZ")
                                    Case 1
                                        lblDI2.Text = dtROWS(0)("FTBEZ")
                                    Case 2
                                        lblMI2.Text = dtROWS(0)("FTBEZ")
                                    Case 3
                                        lblDO2.Text = dtROWS(0)("FTBEZ")
                                    Case 4
                                        lblFR2.Text = dtROWS(0)("FTBEZ")
                                    Case 5
                                        lblSA2.Text = dtROWS(0)("FTBEZ")
                                    Case 6
                                        lblSO2.Text = dtROWS(0)("FTBEZ")
                                End Select
                            End If
                        End If
                    End If
                Next
            End If
            strBUG = "111"
            ' Removes the previous grid before it is drawn again, so repeated redraws after
            ' scrolling do not pile up shapes.
            shaco.Shapes.Clear()
            ' Zeilen
            For i = 1 To 48
                strBUG = "112"
                lishp = New LineShape
                lishp.Parent = shaco
                lishp.Name = "lishp" & i
                intPcOFFSET = 133
                Select Case i
                    ' Every fourth line is a full hour and starts at x = 19, so it also runs under
                    ' the hour labels; the lines in between start at x = 58.
                    Case 1, 5, 9, 13, 17, 21, 25, 29, 33, 37, 41, 45
                        lishp.X1 = 19
                        lishp.X2 = 1642
                        lishp.Y1 = intPcOFFSET + (15 * (i - 1))
                        lishp.Y2 = intPcOFFSET + (15 * (i - 1))
                        lishp.BorderColor = Color.Silver
                    Case Else
                        lishp.X1 = 58
                        lishp.X2 = 1642
                        lishp.Y1 = intPcOFFSET + (15 * (i - 1))
                        lishp.Y2 = intPcOFFSET + (15 * (i - 1))
                        ' Even rows (quarter past and quarter to) are dashed light gray; odd rows
                        ' that are not hour lines (half past) stay solid silver.
                        If i Mod 2 = 0 Then
                            lishp.BorderColor = Color.LightGray
                            lishp.BorderStyle = Drawing2D.DashStyle.DashDotDot
                        Else
                            lishp.BorderColor = Color.Silver
                        End If
                End Select
            Next
            strBUG = "113"
            ' Seven columns of 226 pixels starting at x = 60, one per weekday from Monday to
            ' Sunday.
            intPcCOL = 59
            For i = 1 To 7
                rect1 = New RectangleShape
                rect1.Parent = shaco
                rect1.Name = "rect" & i
                rect1.Top = 133
                rect1.Width = 226
                rect1.Height = 720
                rect1.Left = intPcCOL + (226 * (i - 1)) + 1
                rect1.BorderColor = Color.LightGray
                rect1.BackStyle = BackStyle.Opaque
                If i = intTAG Then
                    strBUG = "114"
                    If Format(datAKT, "yyyyMMdd") = Format(Now, "yyyyMMdd") Then
                        rect1.Left = intPcCOL + (226 * (i - 1)) + 1
                        rect1.BorderColor = Color.LightGray
                    Else
                        rect1.Left = intPcCOL + (226 * (i - 1)) + 1
                        rect1.BorderColor = Color.LightGray
                    End If
                Else
                    strBUG = "115"
                    rect1.Left = intPcCOL + (226 * (i - 1)) + 1
                    rect1.BorderColor = Color.LightGray
                End If
                rect1.BorderWidth = 2
            Next
            strBUG = "116"
            ' Paints the grid at once, before any database work below.
            Me.Refresh()
            If intANZTYP = 0 Then
                strBUG = "117"
                Return
            End If

            ' Alle Controls, die wir hinzugefügt haben, löschen
            strBUG = "118"
            ' Runs backwards because Dispose takes the label out and shifts the indexes of later
            ' controls; only labels named with the lblT prefix, the shift blocks made below, go.
            For i = Me.Controls.Count - 1 To 0 Step -1
                ' Ist das Control ein Label?
                If TypeOf Me.Controls.Item(i) Is Label Then
                    ' Ist es ein von uns erstelltes Control?
                    If Strings.Left(Me.Controls.Item(i).Name, 4) = "lblT" Then
                        ' ja also löschen
                        ToolTip1.SetToolTip(Me.Controls.Item(i), Nothing)
                        Me.Controls.Item(i).Dispose()
                    End If
                End If
            Next i
            ' Scroll position is reset before the labels are added, so their Top and Left values
            ' are measured from the unscrolled form; AutoScroll is turned back on at the end.
            Me.AutoScrollPosition = New Point(0, 0)
            Me.AutoScroll = False

            ' Room for 70 labels: each day gets a block of ten indexes starting at day * 10, and
            ' the loop stops after ten columns per day.
            ReDim lblT(69)
            strBUG = "119"
            For EP_MONAT = 0 To 6
                Select Case EP_MONAT
                    Case 0
                        ' Label columns start 5 pixels inside each day rectangle (65 = 60 + 5, and
                        ' each next value adds 226).
                        intPcCOL = 65
                    Case 1
                        intPcCOL = 291
                    Case 2
                        intPcCOL = 517
                    Case 3
                        intPcCOL = 743
                    Case 4
                        intPcCOL = 969
                    Case 5
                        intPcCOL = 1195
                    Case 6
                        intPcCOL = 1421
                End Select
                strBUG = "120"
                ' Recomputes the day with the same formula as above, so these dates are set even
                ' when the holiday table did not open.
                datTAG(EP_MONAT) = DateAdd(DateInterval.Day, (intTAG - EP_MONAT - 1) * -1, datAKT)
                lngPcDATUM = Format(datTAG(EP_MONAT), "yyyyMMdd")
                ' Emptied before each day's query so that only that day's shifts are iterated.
                cDB.dtEPF.Clear()
                strPNINIT = ""
                strPcSQL = "SELECT tblEinsatzplan.EPMANR, tblEinsatzplan.EPSTORT, tblEinsatzplan.EPDATUM, tblEinsatzplan.EPPNNR, tblEinsatzplan.EPVON, " &
                    "tblEinsatzplan.EPBIS, tblEinsatzplan.EPBEMERK, tblPersonal.PNFARBE, tblPersonal.PNFONT, tblPersonal.PNVOR, tblPersonal.PNNACH " &
                    "FROM tblEinsatzplan INNER JOIN tblPersonal ON (tblEinsatzplan.EPPNNR = tblPersonal.PNNR) AND (tblEinsatzplan.EPSTORT = " &
                    "tblPersonal.PNSTORT) AND (tblEinsatzplan.EPMANR = tblPersonal.PNMANR) " &
                    "WHERE (((tblEinsatzplan.EPMANR)=?) AND ((tblEinsatzplan.EPSTORT)=?) AND ((tblEinsatzplan.EPDATUM)=?) AND ((tblPersonal.PNABTL)=?)) " &
                    "ORDER BY tblEinsatzplan.EPPNNR, tblEinsatzplan.EPVON;"
                cDB.cmEPF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, lngPcDATUM, strPcABTL)
                strBUG = "121"
                If cDB.tEP_OPEN_SQL Then
                    strBUG = "122"
                    intPcGES = cDB.dtEPF.Rows.Count
                    If intPcGES > 0 Then
                        strBUG = "123"
                        intPcCNT = EP_MONAT * 10
                        intZ = 0
                        For Each dRow As DataRow In cDB.dtEPF.Rows
                            cDB.drEPF = dRow
                            strBUG = "124"
                            If strPNINIT = "" Then
                                strPNINIT = cDB.drEPF("EPPNNR")
                            End If
                            ' When the row belongs to the same employee as the previous one,
                            ' intPcCNT and intZ step back by one, so the extra shift is drawn in
                            ' that employee's column; a new employee moves on to the next column.
                            If intZ > 0 Then
                                If strPNINIT = CStr(cDB.drEPF("EPPNNR")) Then
                                    intPcCNT -= 1
                                    intZ -= 1
                                Else
                                    strPNINIT = cDB.drEPF("EPPNNR")
                                End If
                            End If
                            strBUG = "125"
                            intFARBE = cDB.drEPF("PNFARBE")
                            intFONT = cDB.drEPF("PNFONT")
                            ' The visible window in HHMM form runs from intSTUNDE * 100 to 12
                            ' hours later, e.g. 700 to 1900 when intSTUNDE is 7.
                            intPcMINVON = intSTUNDE * 100
                            intPcMINBIS = intSTUNDE * 100 + 1200
                            intPcVON = cDB.drEPF("EPVON")
                            intPcBIS = cDB.drEPF("EPBIS")
                            z = intPcMINVON
                            intPcOFFSET = 133
                            intPcH = 0
                            intPcZZ = 1

                            ' Steps through the window in quarter hours of HHMM values; the loop
                            ' ends because z starts on a full hour and every step lands on a full
                            ' hour again, so it reaches intPcMINBIS exactly.
                            Do Until z = intPcMINBIS
                                strBUG = "126"
                                ' Each quarter hour before the shift start moves the label down 15
                                ' pixels, and each quarter hour inside [EPVON, EPBIS) adds 15
                                ' pixels of height. With the window at 700 and a shift from 830 to
                                ' 1000, six quarters come before it (top 133 + 90 = 223) and six
                                ' lie inside it (height 90).
                                If z < intPcVON Then
                                    intPcOFFSET = intPcOFFSET + 15
                                End If
                                If z >= intPcVON And z < intPcBIS Then
                                    intPcH = intPcH + 15
                                End If
                                z += 15
                                ' When the minutes reach 60, adding 40 rolls over to the next
                                ' hour: 745 + 15 = 760, then + 40 = 800.
                                If Strings.Right(Format(z, "0000"), 2) = "60" Then
                                    z += 40
                                End If
                                intPcZZ += 1
                            Loop
                            strBUG = "127"
                            lblT(intPcCNT) = New Label
                            lblT(intPcCNT).Name = "lblT" & intPcCNT
                            lblT(intPcCNT).Top = intPcOFFSET
                            ' Columns are 22 pixels apart and labels 16 wide, so ten columns use
                            ' 214 of the 226 pixels of a day.
                            lblT(intPcCNT).Left = intPcCOL + (intZ * 22)
                            lblT(intPcCNT).Height = intPcH
                            lblT(intPcCNT).Width = 16
                            lblT(intPcCNT).Text = CStr(cDB.drEPF("PNNACH")) & ",  " & CStr(cDB.drEPF("PNVOR"))
                            If cDB.drEPF("EPBEMERK") Is DBNull.Value Then
                            Else
                                strBUG = "128"
                                ToolTip1.SetToolTip(lblT(intPcCNT), cDB.drEPF("EPBEMERK"))
                            End If
                            ' Colours are stored as ARGB integers on the employee record, one for
                            ' the block and one for the text.
                            lblT(intPcCNT).BackColor = System.Drawing.Color.FromArgb(intFARBE)
                            lblT(intPcCNT).ForeColor = System.Drawing.Color.FromArgb(intFONT)
                            lblT(intPcCNT).Font = fELb
                            Me.Controls.Add(lblT(intPcCNT))
                            intPcCNT += 1
                            intZ += 1
                            strBUG = "129"
                            ' At most ten employee columns are shown per day; any further rows of
                            ' that day are skipped.
                            If intZ > 9 Then Exit For
                        Next
                    End If
                End If
            Next
            ' From here lngPcANFDAT holds the Monday of the shown week as yyyyMMdd; it starts the
            ' calendar range and is the base for the day offsets.
            lngPcANFDAT = CInt(Format(datTAG(0), "yyyyMMdd"))
            lngPcENDDAT = CInt(Format(DateAdd(DateInterval.Day, 80, datTAG(0)), "yyyyMMdd"))

            strANFDAT = lngPcANFDAT.ToString
            intPKTAGNR = 0
            ' Turns the yyyyMMdd string into dd.MM.yyyy text, which is assigned to the Date
            ' variable.
            datZAHL1 = Strings.Right(strANFDAT, 2) & "." & Mid(strANFDAT, 5, 2) & "." & Strings.Left(strANFDAT, 4)

            ' The temporary holiday-planning table is emptied completely before it is filled
            ' again.
            strPcSQL = "DELETE ttmpUrlaubsplanung.* FROM ttmpUrlaubsplanung;"
            cDB.tTMP_EXECUTE()

            strPcSQL = "SELECT tblAbteilung.ABNR, tblAbteilung.ABBEZ, tblPersonalKalender.PKPNNR, tblPersonal.PNNACH, tblPersonal.PNVOR, tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP "
            strPcSQL += "From tblAbteilung INNER JOIN (tblPersonal INNER JOIN tblPersonalKalender ON (tblPersonal.PNNR = tblPersonalKalender.PKPNNR) AND "
            strPcSQL += "(tblPersonal.PNSTORT = tblPersonalKalender.PKSTORT) And (tblPersonal.PNMANR = tblPersonalKalender.PKMANR)) ON "
            strPcSQL += "(tblAbteilung.ABNR = tblPersonal.PNABTL) And (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) And (tblAbteilung.ABMANR = tblPersonal.PNMANR) "
            strPcSQL += "WHERE (((tblPersonalKalender.PKMANR)=?) AND ((tblPersonalKalender.PKSTORT)=?) AND "
            strPcSQL += "((tblPersonalKalender.PKDATUM)>=? And (tblPersonalKalender.PKDATUM)<=?)) "
            strPcSQL += "ORDER BY tblPersonalKalender.PKDATUM;"

            cDB.cmPKF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, lngPcANFDAT, lngPcENDDAT)

            With cDB
                .tUP_CLOSE()
                .dtPKF.Clear()
                If .tPK_OPEN_SQL And .tUP_OPEN Then
                    intPcGES = cDB.dtPKF.Rows.Count
                    intPcZ = 1
                    ' The progress bar counts the calendar rows; its value only moves forward for
                    ' rows where tUP_FIND returns True.
                    PRB01.Maximum = intPcGES
                    For Each dRow As DataRow In cDB.dtPKF.Rows
                        cDB.drPKF = dRow
                        PRB01.Value = intPcZ
                        .tUPPNNR = .drPKF("PKPNNR").ToString
                        .tUPABTLNR = .drPKF("ABNR").ToString
                        If .tUP_FIND() Then
                            ' An empty tUPPNNR after the lookup leads to a new row with name and
                            ' department; otherwise the values go into the drUP row already held
                            ' by cDB.
                            If .tUPPNNR = "" Then
                                bolPcNEW = True
                                .drUP = cDB.dtUP.NewRow
                                .drUP("UPPNNR") = .drPKF("PKPNNR").ToString
                                .drUP("UPNAME") = .drPKF("PNNACH").ToString & ", " & .drPKF("PNVOR").ToString
                                .drUP("UPABTLNR") = .drPKF("ABNR").ToString
                                .drUP("UPABTLTX") = .drPKF("ABBEZ").ToString
                            Else
                                bolPcNEW = False
                            End If
                            strANFDAT = .drPKF("PKDATUM").ToString
                            datZAHL = Strings.Right(strANFDAT, 2) & "." & Mid(strANFDAT, 5, 2) & "." & Strings.Left(strANFDAT, 4)
                            ' The column index is the number of days since the week's Monday plus
                            ' 5, so the week's Monday goes to index 5. Entries 75 or more days
                            ' after it reach 80 or higher and are skipped.
                            intPKTAGNR = DateDiff(DateInterval.Day, datZAHL1, datZAHL)
                            intPKTAGNR += 5
                            If intPKTAGNR < 80 Then
                                If .drPKF("PKTYP") Is DBNull.Value = False Then
                                    .drUP(intPKTAGNR) = .drPKF("PKTYP").ToString
                                End If
                            End If
                            ' A new row is added to dtUP only once, after its first day value has
                            ' been set; tUP_UPDATE then runs for new and existing rows alike.
                            If bolPcNEW Then
                                .dtUP.Rows.Add(.drUP)
                            End If
                            .tUP_UPDATE()
                            intPcZ += 1
                        End If
                    Next
                    .tUP_CLOSE()
                End If
            End With
            ' After the fill the progress bar is reset and hidden.
            PRB01.Maximum = 0
            PRB01.Value = 0
            PRB01.Visible = False
            strBUG = ""
            Me.AutoScroll = True
        Catch ex As Exception
            ' The message combines the exception text, the last strBUG checkpoint and the last 50
            ' characters of the stack trace.
            strPcERRMES = ex.Message & ControlChars.Lf & "BUG: " & strBUG & ControlChars.Lf & "Reason: " & Strings.Right(ex.StackTrace, 50) & ControlChars.Lf & "Source: " & Strings.Right(ex.StackTrace, 50)
            ' A MessageBox is shown only when showMesForm returns False.
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") Then
                ' alles OK
            Else
                strPcERRTXT = ("Fehler beim Anzeigen Personaleinsatzplanung: " & strPcERRMES)
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub butUP_Click(sender As Object, e As EventArgs) Handles butUP.Click
        ' Moves the window one hour earlier, no earlier than 0, and redraws everything, shift
        ' labels included.
        intSTUNDE -= 1
        If intSTUNDE < 0 Then
            intSTUNDE = 0
        End If
        subANZEIGEN(1)
    End Sub

    Private Sub butDOWN_Click(sender As Object, e As EventArgs) Handles butDOWN.Click
        ' Moves the window one hour later, no later than 12, so the grid ends at 24 at the latest.
        intSTUNDE += 1
        If intSTUNDE > 12 Then
            intSTUNDE = 12
        End If
        subANZEIGEN(1)
    End Sub
End Class
