Partial Public Class frm30400_Urlaubsverwaltung
    Inherits System.Windows.Forms.Form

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

    ' Diese Prozedur verwaltet den Ausdruck
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Draws the whole plan onto a single page because HasMorePages is never set. The grid has
        ' six columns, each 175 units wide, between x=40 and x=1090, and rows 15 units high
        ' starting at y=100. The page is filled from the labels currently on the form, so it
        ' prints whatever the screen shows.
        Dim intPosX As Integer              ' POSITION X
        ' Subtracted from the converted Y position of each calendar cell, which moves the cells up
        ' into the grid area of the page.
        Dim intKOPF As Integer = 43         ' HÖHE DER ÜBERSCHRIFTEN DER SPALTEN
        Dim intPosY As Integer              ' POSITION AUF SEITE
        Dim intHOEHE As Integer             ' HÖHE DES EINTRAGS
        Dim dblPOs As Double                ' VORÜBERGEHEND
        Dim strDATUM As String
        Dim datDATUM As Date

        ' Schriftart NavÜberblick
        '-----------------------------------------------------------------------------------------
        Dim tFont0 = New Font("Courier New", 12, FontStyle.Bold)
        ' Reads lngPcANFDAT as year, month and day digits and rebuilds them as dd.MM.yyyy. For
        ' example, 20240315 gives the day "15", the month "03" and the year "2024", which makes
        ' "15.03.2024".
        strDATUM = Strings.Right(lngPcANFDAT, 2) & "." & Mid(lngPcANFDAT, 5, 2) & "." & Strings.Left(lngPcANFDAT, 4)
        datDATUM = CDate(strDATUM)
        strPcINH = "Urlaubsplan Abteilung " & Me.txtABNR.Text & " " & Me.txtABTL.Text
        e.Graphics.DrawString(strPcINH, tFont0, Brushes.Black, 65, 12)
        tFont0.Dispose()

        ' Schriftart Beschriftungen
        '-----------------------------------------------------------------------------------------
        Dim tFont1 = New Font("Courier New", 6, FontStyle.Regular)
        ' The right side of the header shows the print time and the running application version.
        strPcINH = Format(Now, "dd.MM.yyyy HH:mm") & " QUISY Time Rev. " & My.Application.Info.Version.ToString
        e.Graphics.DrawString(strPcINH, tFont1, Brushes.Black, 800, 12)
        tFont1.Dispose()

        ' Kopfinfo
        '-----------------------------------------------------------------------------------------
        Dim z As Integer
        For z = 1 To 38
            intPosY = 100
            e.Graphics.DrawLine(Pens.Gray, 40, intPosY + (15 * (z - 1)), 1090, intPosY + (15 * (z - 1)))
        Next

        ' Linien ziehen
        '-----------------------------------------------------------------------------------------
        e.Graphics.DrawLine(Pens.Gray, 40, 100, 40, 655)
        ' The vertical lines are 175 units apart and bound the six month columns. The month
        ' headings, the day texts and the l-label texts all use these x values plus one or two
        ' units.
        e.Graphics.DrawLine(Pens.Gray, 215, 100, 215, 655)
        e.Graphics.DrawLine(Pens.Gray, 390, 100, 390, 655)
        e.Graphics.DrawLine(Pens.Gray, 565, 100, 565, 655)
        e.Graphics.DrawLine(Pens.Gray, 740, 100, 740, 655)
        e.Graphics.DrawLine(Pens.Gray, 915, 100, 915, 655)
        e.Graphics.DrawLine(Pens.Gray, 1090, 100, 1090, 655)

        ' Namensfelder im Bericht einfügen
        '-----------------------------------------------------------------------------------------
        Dim strA As String
        Dim strB As String
        Dim penRectangle As New Pen(Color.Black, 1)

        ' Walks the controls from the last index to the first, so control 0, which is frontmost in
        ' the WinForms z-order, is painted last. Only Label controls are printed, and the length
        ' and prefix of each label's name decide where and how it is drawn.
        For x As Integer = Me.Controls.Count - 1 To 0 Step -1
            If TypeOf Me.Controls(x) Is Label Then
                Dim fgColor As System.Drawing.Color = Me.Controls(x).ForeColor
                ' This brush carries the label's own text colour. The holiday texts ignore it and
                ' are drawn in gray.
                Dim foreBrush As SolidBrush = New SolidBrush(fgColor)
                Dim bgColor As System.Drawing.Color = Me.Controls(x).BackColor
                Dim backBrush As SolidBrush = New SolidBrush(bgColor)

                ' Namen eintragen
                '-----------------------------------------------------------------------------------------
                strA = Strings.Left(Me.Controls(x).Name, 7)
                If strA = "lblPERS" Then
                    If Me.Controls(x).Visible Then
                        strB = Strings.Right(Me.Controls(x).Name, 2)
                        ' Suffixes S1 to S5 fill the left legend column at x=40, and S6 to S9 and
                        ' "10" fill the column at x=390. Rows are 25 units apart from y=660, so
                        ' lblPERS10 lands at 390,760.
                        Select Case strB
                            Case "S1"
                                intPosX = 40 : intPosY = 660
                            Case "S2"
                                intPosX = 40 : intPosY = 685
                            Case "S3"
                                intPosX = 40 : intPosY = 710
                            Case "S4"
                                intPosX = 40 : intPosY = 735
                            Case "S5"
                                intPosX = 40 : intPosY = 760
                            Case "S6"
                                intPosX = 390 : intPosY = 660
                            Case "S7"
                                intPosX = 390 : intPosY = 685
                            Case "S8"
                                intPosX = 390 : intPosY = 710
                            Case "S9"
                                intPosX = 390 : intPosY = 735
                            Case "10"
                                intPosX = 390 : intPosY = 760
                        End Select
                        ' The box is the label's size less 4 units in width. It is filled with
                        ' the label's back colour, outlined, and then the name is written at its
                        ' top-left corner.
                        Dim ProtokollKasten As New Rectangle(intPosX, intPosY, Controls(x).Size.Width - 4, Controls(x).Size.Height)
                        Dim bgBrush As SolidBrush = New SolidBrush(Controls(x).BackColor)
                        e.Graphics.FillRectangle(bgBrush, ProtokollKasten)
                        bgBrush.Dispose()
                        e.Graphics.DrawRectangle(penRectangle, ProtokollKasten)
                        e.Graphics.DrawString(Controls(x).Text, Controls(x).Font, foreBrush, intPosX, intPosY)
                    End If

                Else
                    ' Four-character names such as l312 are day texts. The first two characters
                    ' choose the column, giving x=392 for "l3", and the last two give the row:
                    ' 85+12*15=265. CInt throws if those two characters are not digits.
                    Select Case Len(Me.Controls(x).Name)
                        Case 4
                            strB = Strings.Left(Me.Controls(x).Name, 2)
                            Select Case strB
                                Case "l1"
                                    intPosY = 85 + (CInt(Strings.Right(Me.Controls(x).Name, 2)) * 15) : e.Graphics.DrawString(Controls(x).Text, Controls(x).Font, foreBrush, 42, intPosY)
                                Case "l2"
                                    intPosY = 85 + (CInt(Strings.Right(Me.Controls(x).Name, 2)) * 15) : e.Graphics.DrawString(Controls(x).Text, Controls(x).Font, foreBrush, 217, intPosY)
                                Case "l3"
                                    intPosY = 85 + (CInt(Strings.Right(Me.Controls(x).Name, 2)) * 15) : e.Graphics.DrawString(Controls(x).Text, Controls(x).Font, foreBrush, 392, intPosY)
                                Case "l4"
                                    intPosY = 85 + (CInt(Strings.Right(Me.Controls(x).Name, 2)) * 15) : e.Graphics.DrawString(Controls(x).Text, Controls(x).Font, foreBrush, 567, intPosY)
                                Case "l5"
                                    intPosY = 85 + (CInt(Strings.Right(Me.Controls(x).Name, 2)) * 15) : e.Graphics.DrawString(Controls(x).Text, Controls(x).Font, foreBrush, 742, intPosY)
                                Case "l6"
                                    intPosY = 85 + (CInt(Strings.Right(Me.Controls(x).Name, 2)) * 15) : e.Graphics.DrawString(Controls(x).Text, Controls(x).Font, foreBrush, 917, intPosY)
                            End Select

                        ' Six-character names are calendar cells. Screen pixels are scaled by
                        ' 15/20 to page units and then shifted.
                        Case 6
                            ' Umrechnung der Koordinaten
                            '-----------------------------------------------------------------------------------------
                            dblPOs = (Me.Controls(x).Location.X / 20) * 15
                            ' For example, Location.X 400 becomes 400/20*15=300, and subtracting
                            ' 53 gives 247.
                            intPosX = CInt(dblPOs) - 53

                            dblPOs = (Me.Controls(x).Size.Height / 20) * 15
                            ' A cell 20 pixels high prints 20/20*15-2=13 units tall. The width is
                            ' always 12.
                            intHOEHE = CInt(dblPOs) - 2

                            dblPOs = (Me.Controls(x).Location.Y / 20) * 15
                            ' Location.Y 200 becomes 150, and after intKOPF is subtracted the cell
                            ' is drawn at 107.
                            intPosY = CInt(dblPOs)

                            Dim ProtokollEintrag As New Rectangle(intPosX, intPosY - intKOPF, 12, intHOEHE)
                            Dim bgBrush As SolidBrush = New SolidBrush(Controls(x).BackColor)
                            e.Graphics.FillRectangle(bgBrush, ProtokollEintrag)
                            bgBrush.Dispose()
                            e.Graphics.DrawRectangle(penRectangle, ProtokollEintrag)

                        ' Seven-character names starting with lblWT are holiday texts. The row
                        ' comes from the last two digits, but x is the unscaled screen X minus 55.
                        Case 7
                            ' Feiertage Text einfügen
                            '-----------------------------------------------------------------------------------------
                            strB = Strings.Left(Me.Controls(x).Name, 5)
                            Select Case strB
                                Case "lblWT"
                                    intPosY = 85 + (CInt(Strings.Right(Me.Controls(x).Name, 2)) * 15)
                                    e.Graphics.DrawString(Controls(x).Text, Controls(x).Font, Brushes.Gray, Me.Controls(x).Location.X - 55, intPosY)
                            End Select

                        ' Nine-character names lblMONAT1 to lblMONAT6 are the month headings. They
                        ' are placed at y=80, just above the grid, and one unit right of each
                        ' column line.
                        Case 9
                            ' Datumsbezeichnung
                            '-----------------------------------------------------------------------------------------
                            strA = Strings.Left(Me.Controls(x).Name, 8)
                            If strA = "lblMONAT" Then
                                intPosY = 80
                                strB = Strings.Right(Me.Controls(x).Name, 1)
                                Select Case strB
                                    Case "1"
                                        intPosX = 41
                                    Case "2"
                                        intPosX = 216
                                    Case "3"
                                        intPosX = 391
                                    Case "4"
                                        intPosX = 566
                                    Case "5"
                                        intPosX = 741
                                    Case "6"
                                        intPosX = 916
                                End Select
                                e.Graphics.DrawString(Controls(x).Text, Controls(x).Font, foreBrush, intPosX, intPosY)
                            End If
                    End Select
                End If
                foreBrush.Dispose()
                backBrush.Dispose()
            End If
        Next
        penRectangle.Dispose()
    End Sub

    ''' <summary>
    ''' If the printer dialog is cancelled, nothing is printed. Otherwise the chosen printer and
    ''' landscape orientation are applied, and the preview shows pages two side by side in one row.
    ''' Printing from the preview runs PrintDocument1_PrintPage again.
    ''' </summary>
    Private Sub BUTH02_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUTH02.Click
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.DocumentName = "Urlaubsplan"
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.WindowState = FormWindowState.Maximized
            PrintPreviewDialog1.PrintPreviewControl.Rows = 1
            PrintPreviewDialog1.PrintPreviewControl.Columns = 2
            PrintPreviewDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The search result variables are cleared before the dialog opens, so an empty strPcSUAUS1
    ''' afterwards leaves the department fields and the display unchanged.
    ''' </summary>
    Private Sub butABTL_Click(sender As Object, e As EventArgs) Handles butABTL.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            ' The number and name written here also appear in the printed title.
            Me.txtABNR.Text = strPcSUAUS1
            Me.txtABTL.Text = strPcSUAUS2
            ' strPcABTL is assigned before subANZEIGEN(1) runs.
            strPcABTL = strPcSUAUS1
            Call subANZEIGEN(1)
            ' Moves the focus on to the next control once the department has been chosen.
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Runs the start-up work that opens the screen at the current month.
    ''' </summary>
    Private Sub TimerStart_Tick(sender As Object, e As EventArgs) Handles TimerStart.Tick
        TimerStart.Enabled = False
        AutoScroll = True
        intANFMO = Today.Date.Month
        intANFJA = Today.Date.Year
        intAKTMO = intANFMO
        intAKTJA = intANFJA
        intMO = intANFMO
        intJA = intANFJA
        ' subANZEIGEN(0) runs only after all the month and year fields have been set to today.
        Call subANZEIGEN(0)
    End Sub
End Class
