Imports combit.ListLabel19
Imports System.Threading

Partial Public Class frm30110_PEP_Woche
    Inherits System.Windows.Forms.Form


#Region "ANLAGE"
    ''' <summary>
    ''' Copies each source row of dtEPF forward by whole weeks. For every row, icnti runs from 1 to
    ''' intWOCHE, and each chosen offset writes a row dated 7 * icnti days after the source. With
    ''' bolUEBNAE False every offset is copied. With True only offsets 2, 4, 6 and 8 are copied:
    ''' intWOCHE = 5 gives copies at +14 and +28 days, and a value above 8 adds nothing more.
    ''' </summary>
    Private Sub subANLAGE(ByVal bolUEBNAE As Boolean, ByVal intWOCHE As Integer)
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Builds the source command from the employee, location, week range and department
            ' globals. The tables opened next read from it.
            cDB.cmEPF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT, lngPcWOANF, lngPcWOEND, strPcABTL)

            ' VB's And does not short-circuit, so all five open calls run. If any of them returns
            ' False, nothing is copied, nothing is closed and lbl99 is not shown.
            If cDB.tPN_OPEN() And cDB.tPK_OPEN() And cDB.tFT_OPEN() And cDB.tEP_OPEN() And cDB.tEP_OPEN_SQL() Then

                intPcGES = cDB.dtEPF.Rows.Count
                If intPcGES > 0 Then
                    ' The loop variable is the shared field cDB.drEPF, so the current source row
                    ' is visible to cDB for the whole body.
                    For Each cDB.drEPF In cDB.dtEPF.Rows
                        Dim bolPAR As Boolean
                        Dim datPAR As Date
                        For icnti As Integer = 1 To intWOCHE
                            bolPAR = False
                            Select Case bolUEBNAE
                                Case True
                                    If icnti = 2 And intWOCHE >= icnti Then bolPAR = True
                                    If icnti = 4 And intWOCHE >= icnti Then bolPAR = True
                                    If icnti = 6 And intWOCHE >= icnti Then bolPAR = True
                                    If icnti = 8 And intWOCHE >= icnti Then bolPAR = True
                                Case False
                                    bolPAR = True
                            End Select
                            If bolPAR Then
                                ' Example: with icnti = 3 the target date is 21 days after the
                                ' source row's EPDATANZ, on the same weekday.
                                datPAR = DateAdd(DateInterval.Day, 7 * icnti, CDate(cDB.drEPF("EPDATANZ")))
                                ' lngPcDATUM holds the target as a yyyyMMdd number. The dtFT
                                ' filter below compares against it.
                                lngPcDATUM = Format(datPAR, "yyyyMMdd")
                                intPcVONUHR = CInt(cDB.drEPF("EPVON"))
                                cDB.tPNNR = CStr(cDB.drEPF("EPPNNR"))
                                ' A target is written only when tPN_FIND succeeds and tPK_FIND
                                ' succeeds with tPKID equal to zero.
                                If cDB.tPN_FIND Then
                                    If cDB.tPK_FIND And cDB.tPKID = 0 Then
                                        ' Any dtFT row with the same employee, location and target
                                        ' date skips this copy entirely.
                                        strPcKRIT = "FTMANR = '" & strPcMANR & "' AND FTSTORT = '" & strPcSTORT & "' AND FTDATLNG =" & lngPcDATUM
                                        dtROWS = cDB.dtFT.Select(strPcKRIT)
                                        If dtROWS.Length = 0 Then
                                            ' bolNEU is reset on every copy. When tEP_FIND
                                            ' succeeds with tEPDATUM zero, a new row is created.
                                            ' Otherwise the fields below are written into the row
                                            ' cDB.drEP already holds.
                                            bolNEU = False
                                            If cDB.tEP_FIND And cDB.tEPDATUM = 0 Then
                                                cDB.drEP = cDB.dtEP.NewRow
                                                bolNEU = True
                                            End If
                                            cDB.drEP("EPMANR") = strPcMANR
                                            cDB.drEP("EPSTORT") = strPcSTORT
                                            cDB.drEP("EPPNNR") = cDB.tPNNR
                                            ' EPDATANZ is recomputed the same way as datPAR.
                                            ' EPDATUM is then derived from that stored value, so
                                            ' the two stay consistent.
                                            cDB.drEP("EPDATANZ") = DateAdd(DateInterval.Day, 7 * icnti, CDate(cDB.drEPF("EPDATANZ")))
                                            cDB.drEP("EPDATUM") = CLng(Format(CDate(cDB.drEP("EPDATANZ")), "yyyyMMdd"))
                                            cDB.drEP("EPVON") = cDB.drEPF("EPVON")
                                            cDB.drEP("EPBIS") = cDB.drEPF("EPBIS")
                                            ' A null remark is stored as an empty string.
                                            If cDB.drEPF("EPBEMERK") IsNot DBNull.Value Then
                                                cDB.drEP("EPBEMERK") = cDB.drEPF("EPBEMERK")
                                            Else
                                                cDB.drEP("EPBEMERK") = ""
                                            End If
                                            ' Only rows created above are added. A reused row is
                                            ' changed in place, and tEP_UPDATE saves either kind
                                            ' after every copy.
                                            If bolNEU Then cDB.dtEP.Rows.Add(cDB.drEP)
                                            cDB.tEP_UPDATE()
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    Next
                    cDB.tEP_CLOSE()
                End If
                cDB.tPN_CLOSE()
                cDB.tPK_CLOSE()
                cDB.tEP_CLOSE_SQL()
                cDB.tFT_CLOSE()
                ' Shows the confirmation label. Timer1's first tick hides it again.
                lbl99.Visible = True
                Timer1.Enabled = True
            End If
            ' The cursor is reset on both the normal path and the error path.
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            ' Builds the error text from the message and the last 50 characters of the stack
            ' trace.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            ' showMesForm gets the first chance to report the error. The plain message box appears
            ' only when it returns False.
            If Not cMES.showMesForm(lngPcOBJNR, 10, "DE") Then
                strPcERRTXT = "Fehler beim Duplizieren: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Turns itself off on the first tick, so lbl99 stays visible for one timer interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub
#End Region

#Region "Drucken"
    ''' <summary>
    ''' Mono lays each page out on the paper as it stands and leaves Landscape aside (Windows turns it):
    ''' there the page of a landscape print is turned here, so that the preview and the page bounds
    ''' come out landscape.
    ''' </summary>
    Private Sub PrintDocument1_QueryPageSettings(ByVal sender As Object, ByVal e As System.Drawing.Printing.QueryPageSettingsEventArgs) Handles PrintDocument1.QueryPageSettings
        If e.PageSettings.Landscape And Environment.OSVersion.Platform = PlatformID.Unix Then
            e.PageSettings.PaperSize = New System.Drawing.Printing.PaperSize(e.PageSettings.PaperSize.PaperName, e.PageSettings.PaperSize.Height, e.PageSettings.PaperSize.Width)
        End If
    End Sub

    ''' <summary>
    ''' Draws one page per call. When intSEITE is 0 it draws page one (the grid with five columns,
    ''' the labels left of X 1078 and the lblT blocks left of X 1180), then sets intSEITE to 1 and
    ''' asks for another page. Otherwise it draws page two (the grid with two columns and the labels
    ''' further right), then resets intSEITE to 0 and ends the job.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim FontP As Font
        Dim intPrintPosi As Integer
        ' Vertical shift from form coordinates to page coordinates: a label at form Y 134 prints
        ' at 70.
        Dim intY0 As Integer = 64
        Dim strTEXT As String
        Dim datCHANGE As Date
        Dim strPcDATUM As String
        FontP = New Font("Courier New", 12, FontStyle.Bold)

        ' lngPcANFDAT is a yyyyMMdd number, rearranged here into dd.MM.yyyy text. CDate parses
        ' that text using the current culture.
        strPcDATUM = Strings.Right(CStr(lngPcANFDAT), 2) & "." & Mid(CStr(lngPcANFDAT), 5, 2) & "." & Strings.Left(CStr(lngPcANFDAT), 4)
        datCHANGE = CDate(strPcDATUM)
        ' DateToWeek returns the year followed by a two-digit week. Right 2 is the week and Left 4
        ' is the year, so the title shows week/year. Only the part of txtABNR before the first
        ' space is used.
        strPcINH = "Wochenplan Abteilung " & txtABNR.Text.Split(New Char() {" "c})(0) & " " & txtABTL.Text & "  Kw. " & Strings.Right(DateToWeek(datCHANGE), 2) & "/" & Strings.Left(DateToWeek(datCHANGE), 4)
        e.Graphics.DrawString(strPcINH, FontP, Brushes.Black, 65, 12)
        FontP = New Font("Courier New", 6, FontStyle.Regular)

        strPcINH = Format(Now(), "dd.MM.yyyy HH:mm") & " QUISY Time Rev. " & My.Application.Info.Version.ToString
        ' Print timestamp and application version, placed at the top right.
        e.Graphics.DrawString(strPcINH, FontP, Brushes.Black, 915, 12)

        If intSEITE = 0 Then ' 1. Seite, linke Spalte
            Dim intZ As Integer
            For intZ = 1 To 48
                intY = 70
                Select Case intZ
                    Case 1, 5, 9, 13, 17, 21, 25, 29, 33, 37, 41, 45
                        e.Graphics.DrawLine(Pens.Gray, 40, intY + 15 * (intZ - 1), 1145, intY + 15 * (intZ - 1))
                    Case Else
                        If intZ Mod 2 = 0 Then
                            e.Graphics.DrawLine(Pens.LightGray, 60, intY + 15 * (intZ - 1), 1140, intY + 15 * (intZ - 1))
                        Else
                            e.Graphics.DrawLine(Pens.Silver, 60, intY + 15 * (intZ - 1), 1140, intY + 15 * (intZ - 1))
                        End If
                End Select
            Next
            ' The closing line at intZ 49 lies at 70 + 15 * 48 = 790, the same y where the
            ' vertical lines end.
            intZ = 49
            e.Graphics.DrawLine(Pens.Gray, 40, intY + 15 * (intZ - 1), 1145, intY + 15 * (intZ - 1))
            ' The six vertical lines mark five column blocks on page one.
            e.Graphics.DrawLine(Pens.Gray, 60, 70, 60, 790)
            e.Graphics.DrawLine(Pens.Gray, 278, 70, 278, 790)
            e.Graphics.DrawLine(Pens.Gray, 496, 70, 496, 790)
            e.Graphics.DrawLine(Pens.Gray, 712, 70, 712, 790)
            e.Graphics.DrawLine(Pens.Gray, 928, 70, 928, 790)
            e.Graphics.DrawLine(Pens.Gray, 1145, 70, 1145, 790)

            FontP = New Font("Courier New", 8, FontStyle.Regular)
            Dim mCurrentMatrix As New Drawing2D.Matrix()
            Dim Pen1 As New Pen(Color.Black, 1)
            ' Text labels are drawn in gray at their form position, shifted 5 right and intY0 up.
            ' lbl99 and every lblT label are excluded, and only labels left of X 1078 belong to
            ' page one.
            For intZ = Me.Controls.Count - 1 To 0 Step -1
                If TypeOf Controls(intZ) Is Label Then
                    If Me.Controls.Item(intZ).Name <> "lbl99" And Strings.Left(Me.Controls.Item(intZ).Name, 4) <> "lblT" Then
                        If Controls(intZ).Location.X < 1078 Then
                            e.Graphics.DrawString(Me.Controls.Item(intZ).Text, Me.Controls.Item(intZ).Font, Brushes.Gray, Me.Controls.Item(intZ).Location.X + 5, Me.Controls.Item(intZ).Location.Y - intY0)
                        End If
                    End If
                End If
            Next

            ' Draws each lblT label as an outlined block filled with its BackColor. The form X is
            ' mapped to a print X through the table below. If an X is not in the table,
            ' intPrintPosi keeps the value from the previous label, or 0 for the first one.
            For intZ = Me.Controls.Count - 1 To 0 Step -1
                If TypeOf Controls(intZ) Is Label Then
                    If Strings.Left(Me.Controls.Item(intZ).Name, 4) = "lblT" And Controls(intZ).Location.X < 1180 Then
                        Select Case Controls(intZ).Location.X
                            Case 65 : intPrintPosi = 67
                            Case 87 : intPrintPosi = 88
                            Case 109 : intPrintPosi = 109
                            Case 131 : intPrintPosi = 130 + 0
                            Case 153 : intPrintPosi = 151
                            Case 175 : intPrintPosi = 172
                            Case 197 : intPrintPosi = 193 + 0
                            Case 219 : intPrintPosi = 212
                            Case 241 : intPrintPosi = 235
                            Case 263 : intPrintPosi = 256
                            Case 291 : intPrintPosi = 283
                            Case 313 : intPrintPosi = 304
                            Case 335 : intPrintPosi = 325
                            Case 357 : intPrintPosi = 346
                            Case 379 : intPrintPosi = 367
                            Case 401 : intPrintPosi = 388
                            Case 423 : intPrintPosi = 409
                            Case 445 : intPrintPosi = 430
                            Case 467 : intPrintPosi = 451
                            Case 489 : intPrintPosi = 472
                            Case 517 : intPrintPosi = 500
                            Case 539 : intPrintPosi = 521
                            Case 561 : intPrintPosi = 542
                            Case 583 : intPrintPosi = 563
                            Case 605 : intPrintPosi = 584
                            Case 627 : intPrintPosi = 605
                            Case 649 : intPrintPosi = 626
                            Case 671 : intPrintPosi = 647
                            Case 693 : intPrintPosi = 668
                            Case 715 : intPrintPosi = 689
                            Case 743 : intPrintPosi = 716
                            Case 765 : intPrintPosi = 737
                            Case 787 : intPrintPosi = 758
                            Case 809 : intPrintPosi = 779
                            Case 831 : intPrintPosi = 800
                            Case 853 : intPrintPosi = 821
                            Case 875 : intPrintPosi = 842
                            Case 897 : intPrintPosi = 863
                            Case 919 : intPrintPosi = 884
                            Case 941 : intPrintPosi = 905
                            Case 969 : intPrintPosi = 933
                            Case 991 : intPrintPosi = 954
                            Case 1013 : intPrintPosi = 975
                            Case 1035 : intPrintPosi = 996
                            Case 1057 : intPrintPosi = 1017
                            Case 1079 : intPrintPosi = 1038
                            Case 1101 : intPrintPosi = 1059
                            Case 1123 : intPrintPosi = 1080
                            Case 1145 : intPrintPosi = 1101
                            Case 1167 : intPrintPosi = 1122
                        End Select
                        ' The block is 4 units narrower than the label and one unit lower than the
                        ' shifted label top.
                        Dim rect As Rectangle = New Rectangle(intPrintPosi, Controls(intZ).Location.Y - intY0 + 1, Controls(intZ).Size.Width - 4, Controls(intZ).Size.Height)
                        e.Graphics.DrawRectangle(Pen1, rect)
                        Dim Brush1 As New System.Drawing.SolidBrush(Controls(intZ).BackColor)
                        e.Graphics.FillRectangle(Brush1, rect)
                    End If
                End If
            Next

            ' The rotated text uses intY = -47 as its vertical offset.
            intY = -47
            ' RotateAt(90) about the origin maps a drawn point (x, y) to page point (-y, x). A
            ' negative intPrintPosi therefore becomes a positive page X, and the text runs top to
            ' bottom.
            mCurrentMatrix.RotateAt(90, New PointF(0, 0))
            For intZ = Me.Controls.Count - 1 To 0 Step -1
                If TypeOf Controls(intZ) Is Label Then
                    If Strings.Left(Me.Controls.Item(intZ).Name, 4) = "lblT" And Controls(intZ).Location.X < 1180 Then
                        Dim Brush1 As New System.Drawing.SolidBrush(Me.Controls.Item(intZ).ForeColor)
                        e.Graphics.Transform = mCurrentMatrix
                        strTEXT = Me.Controls.Item(intZ).Text
                        Select Case Me.Controls.Item(intZ).Location.X
                            ' Example: a label at form X 65 draws at (Y - 47, -78), which lands at
                            ' page X 78 and page Y equal to the label's Y minus 47.
                            Case 65 : intPrintPosi = -78
                            Case 87 : intPrintPosi = -99
                            Case 109 : intPrintPosi = -120
                            Case 131 : intPrintPosi = -141
                            Case 153 : intPrintPosi = -162
                            Case 175 : intPrintPosi = -183
                            Case 197 : intPrintPosi = -204
                            Case 219 : intPrintPosi = -225
                            Case 241 : intPrintPosi = -246
                            Case 263 : intPrintPosi = -267
                            Case 291 : intPrintPosi = -294
                            Case 313 : intPrintPosi = -315
                            Case 335 : intPrintPosi = -336
                            Case 357 : intPrintPosi = -357
                            Case 379 : intPrintPosi = -378
                            Case 401 : intPrintPosi = -399
                            Case 423 : intPrintPosi = -420
                            Case 445 : intPrintPosi = -441
                            Case 467 : intPrintPosi = -462
                            Case 489 : intPrintPosi = -483
                            Case 517 : intPrintPosi = -511
                            Case 539 : intPrintPosi = -532
                            Case 561 : intPrintPosi = -553
                            Case 583 : intPrintPosi = -574
                            Case 605 : intPrintPosi = -595
                            Case 627 : intPrintPosi = -616
                            Case 649 : intPrintPosi = -637
                            Case 671 : intPrintPosi = -658
                            Case 693 : intPrintPosi = -679
                            Case 715 : intPrintPosi = -700
                            Case 743 : intPrintPosi = -727
                            Case 765 : intPrintPosi = -748
                            Case 787 : intPrintPosi = -769
                            Case 809 : intPrintPosi = -790
                            Case 831 : intPrintPosi = -811
                            Case 853 : intPrintPosi = -832
                            Case 875 : intPrintPosi = -853
                            Case 897 : intPrintPosi = -874
                            Case 919 : intPrintPosi = -895
                            Case 941 : intPrintPosi = -916
                            Case 969 : intPrintPosi = -944
                            Case 991 : intPrintPosi = -965
                            Case 1013 : intPrintPosi = -986
                            Case 1035 : intPrintPosi = -1007
                            Case 1057 : intPrintPosi = -1028
                            Case 1079 : intPrintPosi = -1049
                            Case 1101 : intPrintPosi = -1070
                            Case 1123 : intPrintPosi = -1091
                            Case 1145 : intPrintPosi = -1112
                            Case 1167 : intPrintPosi = -1133
                        End Select
                        strTEXT = Me.Controls.Item(intZ).Text
                        e.Graphics.DrawString(strTEXT, FontP, Brush1, Me.Controls.Item(intZ).Location.Y + intY, intPrintPosi)
                    End If
                End If
            Next
            ' Later drawing on this page is no longer rotated.
            e.Graphics.ResetTransform()
            ' Setting intSEITE to 1 with HasMorePages True makes the next PrintPage call draw page
            ' two.
            intSEITE = 1
            e.HasMorePages = True

        Else ' 2. Seite rechte Spalte
            Dim intZ As Integer
            ' Same row pattern as page one, but across the narrower span from 45 to 517.
            For intZ = 1 To 48
                intY = 70
                Select Case intZ
                    Case 1, 5, 9, 13, 17, 21, 25, 29, 33, 37, 41, 45
                        e.Graphics.DrawLine(Pens.Gray, 45, intY + 15 * (intZ - 1), 517, intY + 15 * (intZ - 1))
                    Case Else
                        If intZ Mod 2 = 0 Then
                            e.Graphics.DrawLine(Pens.LightGray, 65, intY + 15 * (intZ - 1), 516, intY + 15 * (intZ - 1))
                        Else
                            e.Graphics.DrawLine(Pens.Silver, 65, intY + 15 * (intZ - 1), 516, intY + 15 * (intZ - 1))
                        End If
                End Select
            Next
            intZ = 49
            e.Graphics.DrawLine(Pens.Gray, 45, intY + 15 * (intZ - 1), 517, intY + 15 * (intZ - 1))
            ' Three vertical lines mark two column blocks on page two.
            e.Graphics.DrawLine(Pens.Gray, 65, 70, 65, 790)
            e.Graphics.DrawLine(Pens.Gray, 291, 70, 291, 790)
            e.Graphics.DrawLine(Pens.Gray, 517, 70, 517, 790)

            FontP = New Font("Courier New", 8, FontStyle.Regular)
            Dim mCurrentMatrix As New Drawing2D.Matrix()
            Dim Pen1 As New Pen(Color.Black, 1)
            For intZ = Me.Controls.Count - 1 To 0 Step -1
                If TypeOf Controls(intZ) Is Label Then
                    If Me.Controls.Item(intZ).Name <> "lbl99" And Strings.Left(Me.Controls.Item(intZ).Name, 4) <> "lblT" Then
                        If Controls(intZ).Location.X > 1077 Then
                            ' Labels right of X 1077 move 1120 units left onto page two: form X
                            ' 1195 prints at 75.
                            e.Graphics.DrawString(Me.Controls.Item(intZ).Text, Me.Controls.Item(intZ).Font, Brushes.Gray, Me.Controls.Item(intZ).Location.X - 1120, Me.Controls.Item(intZ).Location.Y - intY0)
                        End If
                    End If
                    ' lblST and lblM30 labels are drawn on page two at any X, 10 units right of
                    ' their form position.
                    If Strings.Left(Me.Controls.Item(intZ).Name, 5) = "lblST" Then
                        e.Graphics.DrawString(Me.Controls.Item(intZ).Text, Me.Controls.Item(intZ).Font, Brushes.Gray, Me.Controls.Item(intZ).Location.X + 10, Me.Controls.Item(intZ).Location.Y - intY0)
                    End If
                    If Strings.Left(Me.Controls.Item(intZ).Name, 6) = "lblM30" Then
                        e.Graphics.DrawString(Me.Controls.Item(intZ).Text, Me.Controls.Item(intZ).Font, Brushes.Gray, Me.Controls.Item(intZ).Location.X + 10, Me.Controls.Item(intZ).Location.Y - intY0)
                    End If
                End If
            Next

            For intZ = Me.Controls.Count - 1 To 0 Step -1
                If TypeOf Controls(intZ) Is Label Then
                    If Strings.Left(Me.Controls.Item(intZ).Name, 4) = "lblT" Then
                        ' Only lblT blocks right of X 1167 appear here, shifted 1126 units left.
                        ' These blocks are 2 units narrower, not 4.
                        If Controls(intZ).Location.X > 1167 Then
                            Dim rect As Rectangle = New Rectangle(Controls(intZ).Location.X - 1126, Controls(intZ).Location.Y - intY0 + 1, Controls(intZ).Size.Width - 2, Controls(intZ).Size.Height)
                            e.Graphics.DrawRectangle(Pen1, rect)
                            Dim Brush1 As New System.Drawing.SolidBrush(Controls(intZ).BackColor)
                            e.Graphics.FillRectangle(Brush1, rect)
                        End If
                    End If
                End If
            Next


            intY = -47
            mCurrentMatrix.RotateAt(90, New PointF(0, 0))
            For intZ = Me.Controls.Count - 1 To 0 Step -1
                If TypeOf Controls(intZ) Is Label Then
                    If Strings.Left(Me.Controls.Item(intZ).Name, 4) = "lblT" Then
                        If Controls(intZ).Location.X > 1167 Then
                            Dim Brush1 As New System.Drawing.SolidBrush(Me.Controls.Item(intZ).ForeColor)
                            e.Graphics.Transform = mCurrentMatrix
                            strTEXT = Me.Controls.Item(intZ).Text
                            Select Case Me.Controls.Item(intZ).Location.X
                                ' Same rotation rule as page one: form X 1195 gives -80, which
                                ' prints at page X 80.
                                Case 1195 : intPrintPosi = -80
                                Case 1217 : intPrintPosi = -101
                                Case 1239 : intPrintPosi = -122
                                Case 1261 : intPrintPosi = -143
                                Case 1283 : intPrintPosi = -164
                                Case 1305 : intPrintPosi = -185
                                Case 1327 : intPrintPosi = -206
                                Case 1349 : intPrintPosi = -227
                                Case 1371 : intPrintPosi = -248
                                Case 1393 : intPrintPosi = -269
                                Case 1399 : intPrintPosi = -285
                                Case 1421 : intPrintPosi = -306
                                Case 1443 : intPrintPosi = -327
                                Case 1465 : intPrintPosi = -348
                                Case 1487 : intPrintPosi = -369
                                Case 1509 : intPrintPosi = -390
                                Case 1531 : intPrintPosi = -411
                                Case 1553 : intPrintPosi = -433
                                Case 1575 : intPrintPosi = -454
                                Case 1597 : intPrintPosi = -475
                            End Select
                            e.Graphics.DrawString(strTEXT, FontP, Brush1, Me.Controls.Item(intZ).Location.Y + intY, intPrintPosi)
                        End If
                    End If
                End If
            Next
            e.Graphics.ResetTransform()
            ' Ends the job. Resetting intSEITE to 0 lets the next print or preview start again at
            ' page one.
            e.HasMorePages = False
            intSEITE = 0

        End If

    End Sub

    ''' <summary>
    ''' Returns the ISO 8601 week as the year followed by two week digits. A date on or after the
    ''' Monday of next year's week 1 returns next year with "01". A date before this year's week 1
    ''' takes the week of Dec 28 of the previous year, which always lies in that year's last week.
    ''' Otherwise the week is days since the week-1 Monday \ 7 + 1: 10 days gives 10 \ 7 + 1 = 2,
    ''' shown as "02".
    ''' </summary>
    Public Function DateToWeek(dDate As DateTime) As String
        Dim dStart, dEnd As DateTime
        dStart = CalendarWeek(1, dDate.Year)
        dEnd = CalendarWeek(1, dDate.Year + 1)
        If dDate >= dEnd Then Return CStr(dDate.Year + 1) & "01"
        If dDate < dStart Then Return CStr(dDate.Year - 1) & DatePart(DateInterval.WeekOfYear, New DateTime(dDate.Year - 1, 12, 28), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
        Return CStr(dDate.Year) & Format(dDate.Subtract(dStart).Days \ 7 + 1, "00")
    End Function

    ''' <summary>
    ''' Returns the Monday of ISO week nWeek. January 4 always falls in week 1. nAdd turns DayOfWeek
    ''' (Sunday 0) into 1 for Monday through 7 for Sunday. If January 4 is a Thursday, nAdd = (4 +
    ''' 6) Mod 7 + 1 = 4, so the result steps back three days to the Monday, then adds 7 days per
    ''' further week.
    ''' </summary>
    Public Function CalendarWeek(nWeek As Integer, nYear As Integer) As DateTime
        Dim FirstMo As New DateTime(nYear, 1, 4)
        Dim nAdd As Integer = (FirstMo.DayOfWeek + 6) Mod 7 + 1
        Return FirstMo.AddDays(1 - nAdd).AddDays((nWeek - 1) * 7)
    End Function
#End Region

#Region "FUNCTIONS"
    Private Sub BUTH01_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the plan-management dialog only when tPN_CLOSE returns True. It passes the caller tag
    ''' and datAKT through globals, and redisplays with subANZEIGEN(1) whether or not the dialog
    ''' opened.
    ''' </summary>
    Private Sub BUTH02_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH02.Click
        If cDB.tPN_CLOSE Then
            strPcWOHER = "PEP_WOCHE"
            datPcPLADAT = datAKT
            frm30115_PEP_Woche_Verwalten.ShowDialog()
        End If
        subANZEIGEN(1)
    End Sub
#End Region

#Region "SELECTIONS"
    ''' <summary>
    ''' Splits the department entry at its first space: an entry like "12 Sales" puts "12" into
    ''' txtABNR and strPcABTL and "Sales" into txtABTL. Text with no space changes nothing.
    ''' </summary>
    Private Sub cbxABTL_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As EventArgs)
        strPcINH = txtABNR.Text
        intPcEND = InStr(1, strPcINH, " ")
        If intPcEND > 0 Then
            txtABNR.Text = Strings.Left(strPcINH, intPcEND - 1)
            strPcABTL = Strings.Left(strPcINH, intPcEND - 1)
            ' Mid starts at the space itself and takes up to 50 characters. Trim then removes the
            ' space.
            txtABTL.Text = Trim(Mid(strPcINH, intPcEND, 50))
            subANZEIGEN(1)
            ' Sends a TAB keystroke so focus moves to the next control after the refresh.
            SendKeys.Send("{TAB}")
        End If
    End Sub
#End Region

#Region "Drucken"
    ''' <summary>
    ''' lngPcOBJNR is set to 30120 while the access check runs. It is put back to 30110 only when
    ''' access is refused, and on the other paths it stays 30120.
    ''' </summary>
    Private Sub BUTH07_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH07.Click
        lngPcOBJNR = 30120
        ' The print dialog opens when tAC_READ returns False, or when it succeeds with tACOFF
        ' True.
        If cDB.tAC_READ Then
            If Not cDB.tACOFF Then
                If Not cMES.showMesForm(100, 1, "DE") Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                lngPcOBJNR = 30110
                Exit Sub
            End If
        End If
        frm30120_PEP_Woche_Druck.ShowDialog()
    End Sub

    ''' <summary>
    ''' intSEITE is reset before the preview so that a run that stopped partway still starts at page
    ''' one. The preview lays out the two landscape pages side by side in one row.
    ''' </summary>
    Private Sub BUTH06_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH06.Click
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            intSEITE = 0
            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.DocumentName = "Wochenplan"
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.PrintPreviewControl.Rows = 1
            PrintPreviewDialog1.PrintPreviewControl.Columns = 2
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the context menu directly below the button, at its left edge.
    ''' </summary>
    Private Sub BUTH05_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH05.Click
        ContextMenuStrip1.Show(BUTH05, 0, BUTH05.Height)
    End Sub


#End Region
End Class
