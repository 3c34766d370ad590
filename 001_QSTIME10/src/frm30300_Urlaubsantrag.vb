Imports System.ComponentModel
Imports System.Data.OleDb
Imports combit.ListLabel19

Imports System
Imports System.Media
Imports sev

''' <summary>
''' Code-behind for the holiday-request form: the grid shows either the request list or a planning
''' grid, the fields below edit one request, and saving it writes to or clears the staff calendar.
''' The private fields hold state that the grid click, the save and the planning view share.
''' </summary>
Public Class frm30300_Urlaubsantrag
    ''' <summary>
    ''' Switch for BUTH03: False while dgv01 shows the request list, True while it shows the
    ''' planning grid. Each click flips it.
    ''' </summary>
    Private bolURLI As Boolean = False
    ''' <summary>
    ''' Start of the planning window as a yyyyMMdd integer. 0 means nothing has been picked, so the
    ''' planning view starts today. dgv01_CellClick sets it from the chosen request's from-date.
    ''' </summary>
    Private intVONDAT As Integer = 0
    ''' <summary>
    ''' Used in two ways: as the day cursor in the approval loop of BUTH02_Click, and as the first
    ''' day of the planning grid in BUTH03_Click. Its value therefore depends on which of the two
    ''' ran last.
    ''' </summary>
    Private datVONDAT As Date
    Private strBISDAT As String
    ''' <summary>
    ''' End of the planning window as a yyyyMMdd integer, always 80 days after the start.
    ''' </summary>
    Private intBISDAT As Integer
    ''' <summary>
    ''' Scratch date for the calendar day being handled, in both the approval loop and the planning
    ''' fill.
    ''' </summary>
    Private datDATUM As Date
    Private datBISDAT As Date
    ''' <summary>
    ''' First day of the approved range. It stays fixed while datVONDAT moves forward, so the loop
    ''' can still tell when it is on the first day and apply the half-day rule.
    ''' </summary>
    Private datERSTDAT As Date
    Private strDATUM As String
    ''' <summary>
    ''' Column index in the planning table: days since datVONDAT plus 5, because columns 0 to 4 hold
    ''' department, name and an empty column.
    ''' </summary>
    Private intZTAG As Integer
    ''' <summary>
    ''' Name of the date text box that last got focus. MonthCalendar1_DateChanged uses it to decide
    ''' which box receives the chosen date.
    ''' </summary>
    Private strFELDNAME As String
    ''' <summary>
    ''' Weekday-off flags, Monday through Sunday, read from tblParameter on load. True marks the day
    ''' as off, and the approval loop writes no calendar row for it.
    ''' </summary>
    Private bolFREIMO As Boolean = False
    Private bolFREIDI As Boolean = False
    Private bolFREIMI As Boolean = False
    Private bolFREIDO As Boolean = False
    Private bolFREIFR As Boolean = False
    Private bolFREISA As Boolean = False
    Private bolFREISO As Boolean = False
    Private bolFREIFT As Boolean = False
    ''' <summary>
    ''' Number of working days per week, counted from the flags that are False. With Saturday and
    ''' Sunday off it comes to 5.
    ''' </summary>
    Private intANZTAG As Integer = 0

    ''' <summary>
    ''' Runs on load. It reads the weekday flags for the current company and location, binds the
    ''' full request list to dgv01 and fills both combo boxes with their codes.
    ''' </summary>
    Private Sub frm30300_Urlaubsantrag_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Uses its own connection built from strPcCONFIL. The Using blocks dispose the command
            ' and the connection even if a read fails.
            Using conPAR As New OleDb.OleDbConnection(strPcCONFIL)
                Dim strSQL As String = "SELECT * FROM tblParameter WHERE (((tblParameter.PFMANR)=?) AND ((tblParameter.PFSTORT)=?));"
                Using cmPAR As New OleDbCommand(strSQL, conPAR)
                    cmPAR.Parameters.AddWithValue("@p1", strPcMANR)
                    cmPAR.Parameters.AddWithValue("@p2", strPcSTORT)
                    conPAR.Open()
                    ' If more than one parameter row matches, each row overwrites the flags, so
                    ' the last row read wins.
                    Dim dbrPAR As OleDb.OleDbDataReader = cmPAR.ExecuteReader()
                    If dbrPAR.HasRows Then
                        While dbrPAR.Read
                            ' CBool fails on a DBNull field. The outer Catch then reports the
                            ' error, and any flags not yet read keep their default of False.
                            bolFREIMO = CBool(dbrPAR("PFFREIMO"))
                            bolFREIDI = CBool(dbrPAR("PFFREIDI"))
                            bolFREIMI = CBool(dbrPAR("PFFREIMI"))
                            bolFREIDO = CBool(dbrPAR("PFFREIDO"))
                            bolFREIFR = CBool(dbrPAR("PFFREIFR"))
                            bolFREISA = CBool(dbrPAR("PFFREISA"))
                            bolFREISO = CBool(dbrPAR("PFFREISO"))
                            bolFREIFT = CBool(dbrPAR("PFFREIFT"))
                            ' Reset for every row, so the count only reflects the row that is read
                            ' last.
                            intANZTAG = 0
                            If bolFREIMO = False Then intANZTAG += 1
                            If bolFREIDI = False Then intANZTAG += 1
                            If bolFREIMI = False Then intANZTAG += 1
                            If bolFREIDO = False Then intANZTAG += 1
                            If bolFREIFR = False Then intANZTAG += 1
                            If bolFREISA = False Then intANZTAG += 1
                            If bolFREISO = False Then intANZTAG += 1
                        End While
                    End If
                    dbrPAR.Close()
                    conPAR.Close()
                    conPAR.Dispose()
                End Using
            End Using


            ' Closes the previous list query before cmUAF is replaced with the new command.
            cDB.tUA_CLOSE_SQL()
            ' The 14 selected columns come in this fixed order, and the header captions below are
            ' assigned by index 0 to 13 in that same order.
            strPcSQL = "SELECT tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR, tblUrlaubsantrag.UAVONDAT, tblUrlaubsantrag.UABISDAT, "
            strPcSQL += "tblUrlaubsantrag.UAURLTYP, tblUrlaubsantrag.UAERFDAT, tblUrlaubsantrag.UABEARBDAT, tblUrlaubsantrag.UAGENDAT, tblUrlaubsantrag.UAABGELDAT, "
            strPcSQL += "tblUrlaubsantrag.UABESCHDAT, tblUrlaubsantrag.UALOESCH, tblUrlaubsantrag.UALOECHEF, tblUrlaubsantrag.UABEMERK "
            strPcSQL += "From tblUrlaubsantrag "
            ' LIKE with values that contain no wildcards behaves as an equality test on company
            ' and location.
            strPcSQL += "WHERE (((tblUrlaubsantrag.UAMANR) Like ?) AND ((tblUrlaubsantrag.UASTORT) Like ?)) "
            ' Sorting by status first puts status 1 (entered) at the top.
            strPcSQL += "ORDER BY tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR;"

            ' The values are listed in the same order as the ? placeholders, because OleDb binds
            ' parameters by position and not by name.
            cDB.cmUAF = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT})

            ' The grid is bound and given captions only when the query opens successfully.
            ' Otherwise it stays as it was.
            If cDB.tUA_OPEN_SQL() Then
                With dgv01
                    .DataSource = cDB.dtUAF
                    .Columns(0).HeaderText = "Status"
                    .Columns(1).HeaderText = "Pers.-Nr."
                    .Columns(2).HeaderText = "lfd. Nr."
                    .Columns(3).HeaderText = "von Dat."
                    .Columns(4).HeaderText = "bis Dat."
                    .Columns(5).HeaderText = "Typ"
                    .Columns(6).HeaderText = "erfasst"
                    .Columns(7).HeaderText = "in Bearb."
                    .Columns(8).HeaderText = "genehm."
                    .Columns(9).HeaderText = "abgelehnt"
                    .Columns(10).HeaderText = "gelesen"
                    .Columns(11).HeaderText = "gelöscht"
                    .Columns(12).HeaderText = "Lö.geles."
                    .Columns(13).HeaderText = "Bemerkung"
                End With
            End If

            ' Each item's text has the form "code = wording". The LostFocus handlers later split
            ' it into the bare code and the label text.
            cbxSTATUS.Items.Add(New ComboItem("1 = erfasst", ""))
            cbxSTATUS.Items.Add(New ComboItem("2 = in Bearbeitung", ""))
            cbxSTATUS.Items.Add(New ComboItem("3 = genehmigt", ""))
            cbxSTATUS.Items.Add(New ComboItem("4 = abgelehnt", ""))
            cbxSTATUS.Items.Add(New ComboItem("8 = gelesen durch Mitarbeiter/in", ""))
            cbxSTATUS.Items.Add(New ComboItem("9 = gelöscht", ""))

            cbxURLTYP.Items.Add(New ComboItem("1 = Tarifurlaub", ""))
            cbxURLTYP.Items.Add(New ComboItem("2 = Sonderurlaub", ""))
            cbxURLTYP.Items.Add(New ComboItem("3 = Überstundenausgleich", ""))

        Catch ex As Exception
            ' Both Reason and Source contain the last 50 characters of the stack trace. This same
            ' message pattern is used in every Catch in the form.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            ' When showMesForm returns False, the code falls back to a plain MessageBox with the
            ' raw error text.
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Places the header panel, footer panel, buttons and grid relative to the current window size
    ''' whenever the window is resized.
    ''' </summary>
    Private Sub frm30300_Urlaubsantrag_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        ' Format with "0" rounds half the height to whole text, which is then converted to
        ' Integer. A height of 1014 gives 507.
        Dim intHOHE As Integer = Format(Me.Height / 2, "0")
        Dim intBREIT As Integer = Format(Me.Width / 2, "0")

        Panel1.Left = 0
        ' The header sits 480 px above the vertical centre and is clamped at 0. A height of 1014
        ' gives 507 - 480 = 27.
        Dim intTOP As Integer = intHOHE - 480
        If intTOP < 0 Then intTOP = 0
        Panel1.Top = intTOP
        Panel1.Width = Me.Width
        ' An alpha of 180 makes the header panel partly transparent over the steel blue.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' The header buttons are anchored to the right edge. From right to left they are back,
        ' save, new request and holiday list, with a separator label 20 px to the left of each
        ' button.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 300
        LBLH02.Left = Me.Width - 320
        BUTH04.Left = Me.Width - 490
        LBLH03.Left = Me.Width - 510
        BUTH03.Left = Me.Width - 740

        Panel2.Left = 0
        ' Keeps the footer panel 78 px above the bottom edge and as wide as the form.
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width

        ' The contact controls are moved only when the form is wider than 1510 px. At exactly
        ' 1510, PICFON would land at x = 10. Narrower forms keep the designer positions.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735

            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100

            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If

        ' The grid takes the remaining height and width. A 1014 × 1723 form gives a grid of 494 ×
        ' 1623.
        dgv01.Height = Me.Height - 520
        dgv01.Width = Me.Width - 100


    End Sub

    ''' <summary>
    ''' Closing the form also raises the Closing and FormClosing handlers below, which bring other
    ''' forms back.
    ''' </summary>
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Re-enables the selection form held by clsMAIN once this form closes.
    ''' </summary>
    Private Sub frm30300_Urlaubsantrag_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim frmAUSW = clsMAIN.frmAuswahl
        frmAUSW.Enabled = True
    End Sub


    ''' <summary>
    ''' Loads the clicked request into the edit fields. The number comes from column 2 of the
    ''' current row, which is "lfd. Nr." in the request-list layout; the planning grid loads nothing.
    ''' </summary>
    Private Sub dgv01_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv01.CellClick
        If bolURLI = True Then Exit Sub
        Try
            ' When the grid has no current row, CurrentRow is Nothing. The exception that follows
            ' is reported by the Catch.
            Dim intROW As Integer = dgv01.CurrentRow.Index
            cDB.tUALFDNR = dgv01.Item(2, intROW).Value
            With cDB
                If .tUA_OPEN Then
                    If .tUA_FIND Then
                        ' Continues only when a non-zero request number is loaded after the find.
                        If .tUALFDNR <> 0 Then
                            If .tPN_OPEN() Then
                                .tPNNR = .tUAPNNR
                                If .tPN_FIND Then
                                    txtNAME.Text = .tPNNACH & ", " & .tPNVOR
                                End If
                                ' The person and date fields are briefly enabled while they are
                                ' filled, then disabled again. An existing request cannot have its
                                ' person or dates changed here.
                                txtPERSNR.Enabled = True
                                txtVONDAT.Enabled = True
                                txtBISDAT.Enabled = True

                                txtPERSNR.Text = .tUAPNNR
                                txtVONDAT.Text = .tUAVONDAT
                                ' Turns the dd.MM.yyyy text into yyyyMMdd by taking characters 7
                                ' to 10, then 4 to 5, then 1 to 2. BUTH03 starts its planning
                                ' window from this value.
                                intVONDAT = Microsoft.VisualBasic.Right(.tUAVONDAT, 4) & Mid(.tUAVONDAT, 4, 2) & Microsoft.VisualBasic.Left(.tUAVONDAT, 2)
                                txtVONTYP.Text = .tUAVONTYP.ToString
                                txtBISDAT.Text = .tUABISDAT
                                txtBISTYP.Text = .tUABISTYP.ToString

                                txtPERSNR.Enabled = False
                                txtVONDAT.Enabled = False
                                txtBISDAT.Enabled = False

                                txtBISTYP.Text = .tUABISTYP.ToString

                                ' The combo shows only the bare code. The wording is set
                                ' separately in lblSTATTX, and the save reads this bare code.
                                cbxSTATUS.Text = .tUASTATUS.ToString
                                Select Case .tUASTATUS.ToString
                                    Case "1"
                                        lblSTATTX.Text = "erfasst"
                                    Case "2"
                                        lblSTATTX.Text = "in Bearbeitung"
                                    Case "3"
                                        lblSTATTX.Text = "genehmigt"
                                    Case "4"
                                        lblSTATTX.Text = "abgelehnt"
                                    Case "8"
                                        lblSTATTX.Text = "Bescheid gelesen"
                                    Case "9"
                                        lblSTATTX.Text = "gelöscht"
                                End Select

                                cbxURLTYP.Text = .tUAURLTYP.ToString
                                Select Case .tUAURLTYP.ToString
                                    Case "1"
                                        lblURLTX.Text = "Tarifurlaub"
                                    Case "2"
                                        lblURLTX.Text = "Sonderurlaub"
                                    Case "3"
                                        lblURLTX.Text = "Überstundenausgleich"
                                End Select

                                txtBEMERK.Text = .tUABEMERK

                                ' Status 9 is a request deleted on the employee side. Saving it
                                ' again with status 9 runs the calendar-deletion branch in
                                ' BUTH02_Click, which is why the message asks for a save.
                                If .tUASTATUS.ToString = "9" Then
                                    If cMES.showMesForm(lngPcOBJNR, 9, "DE") = False Then
                                        strPcERRTXT = "Bitte bestätigen durch Klicken auf Schaltfläche [speichern]. Löschen Sie unbedingt die Urlaubstage!"
                                        MessageBox.Show(strPcERRTXT, "Urlaubsantrag wurde gelöscht!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            End With
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Fehler bei Auswahl: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' When an item like "3 = genehmigt" is chosen, the first space is at position 2. The combo
    ''' then keeps "3", and lblSTATTX gets the text from position 5 on, which is "genehmigt".
    ''' </summary>
    Private Sub cbxSTATUS_LostFocus(sender As Object, e As EventArgs) Handles cbxSTATUS.LostFocus
        strPcINH = cbxSTATUS.Text
        intPcEND = InStr(1, strPcINH, " ")
        If intPcEND > 0 Then
            cbxSTATUS.Text = Microsoft.VisualBasic.Left(strPcINH, intPcEND - 1)
            lblSTATTX.Text = Trim(Mid(strPcINH, intPcEND + 3, 50))
            Dim intX As Integer = Microsoft.VisualBasic.Left(strPcINH, intPcEND - 1)
            ' Picked items must have a code from 2 to 9. Code 1 is reported as wrong input here.
            ' The text is still left in the combo, so a save goes ahead with it.
            If intX < 2 Or intX > 9 Then
                strPcERRMES = "Falsche Eingabe!"
                If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                    strPcERRTXT = "Fehler bei Auswahl: " & strPcERRMES
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            ' Text without a space is accepted if it is one character long, with no range check,
            ' so a typed "1" passes. Longer text is reported as wrong.
            If Len(cbxSTATUS.Text) > 1 Then
                strPcERRMES = "Falsche Eingabe!"
                If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                    strPcERRTXT = "Fehler bei Auswahl: " & strPcERRMES
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same splitting as the status combo: the code goes into the combo and the wording into
    ''' lblURLTX.
    ''' </summary>
    Private Sub cbxURLTYP_LostFocus(sender As Object, e As EventArgs) Handles cbxURLTYP.LostFocus
        strPcINH = cbxURLTYP.Text
        intPcEND = InStr(1, strPcINH, " ")
        If intPcEND > 0 Then
            cbxURLTYP.Text = Microsoft.VisualBasic.Left(strPcINH, intPcEND - 1)
            lblURLTX.Text = Trim(Mid(strPcINH, intPcEND + 3, 50))

            Dim intX As Integer = Microsoft.VisualBasic.Left(strPcINH, intPcEND - 1)
            ' Only an upper bound of 3 is checked. Codes at or below 3 pass.
            If intX > 3 Then
                strPcERRMES = "Falsche Eingabe!"
                If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                    strPcERRTXT = "Fehler bei Auswahl: " & strPcERRMES
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            If Len(cbxURLTYP.Text) > 1 Then
                strPcERRMES = "Falsche Eingabe!"
                If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                    strPcERRTXT = "Fehler bei Auswahl: " & strPcERRMES
                    MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Saves the request shown in the fields. The order is: permission check, a confirmation chosen
    ''' by status, then writing the row, stamping the date, updating the staff calendar, logging,
    ''' storing, and reloading the list.
    ''' </summary>
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        Try

            With cDB
                ' A request number of 0 marks a new request, as set by subPERSANZ. New requests
                ' need the create right, existing ones the change right.
                If .tUALFDNR = 0 Then
                    If cDB.tACNEU = False Then
                        If cMES.showMesForm(100, 2, "DE") = False Then
                            strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                            MessageBox.Show(strPcERRTXT)
                        End If
                        Exit Sub
                    End If
                Else
                    If cDB.tACAEN = False Then
                        If cMES.showMesForm(100, 2, "DE") = False Then
                            strPcERRTXT = "Keine Berechtigung zum Ändern!"
                            MessageBox.Show(strPcERRTXT)
                        End If
                        Exit Sub
                    End If
                End If

                ' Statuses 1 and 2 need no confirmation, and 6 is set directly. When showMesForm
                ' returns True, intRESP is not assigned here and keeps its previous value. Any
                ' other text matches no case.
                Select Case cbxSTATUS.Text
                    Case "1"
                        intRESP = vbYes
                    Case "2"
                        intRESP = vbYes
                    Case "3"
                        If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                            strPcERRTXT = "Möchten Sie den Urlaubsantrag  genehmigen?"
                            intRESP = MessageBox.Show(strPcERRTXT, "NORDEVIK Time", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        End If
                    Case "4"
                        If cMES.showMesForm(lngPcOBJNR, 7, "DE") = False Then
                            strPcERRTXT = "Möchten Sie den Urlaubsantrag  ablehnen?"
                            intRESP = MessageBox.Show(strPcERRTXT, "NORDEVIK Time", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        End If
                    Case "8"
                        If cMES.showMesForm(lngPcOBJNR, 12, "DE") = False Then
                            strPcERRTXT = "Möchten Sie den Urlaubsantrag als 'gelesen' markieren?"
                            intRESP = MessageBox.Show(strPcERRTXT, "NORDEVIK Time", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        End If
                    Case "9"
                        If cMES.showMesForm(lngPcOBJNR, 11, "DE") = False Then
                            strPcERRTXT = "Möchten Sie den Urlaubsantrag  löschen?"
                            intRESP = MessageBox.Show(strPcERRTXT, "NORDEVIK Time", MessageBoxButtons.YesNo, MessageBoxIcon.Error)
                        End If
                End Select

                ' 6 is the numeric value of DialogResult.Yes, so only a Yes, or status 1 or 2,
                ' leads to a write.
                If intRESP = vbYes Then
                    If .tUA_OPEN Then
                        If .tUA_FIND Then
                            bolPcNEW = False
                            Dim strNEWDAT As String
                            ' No row was found, so a new one is built. Only here are company,
                            ' location, person, the date range and the entry date written.
                            ' Existing requests keep their stored values for these.
                            If .drUA Is Nothing Then
                                .drUA = .dtUA.NewRow()
                                .drUA("UAMANR") = strPcMANR
                                .drUA("UASTORT") = strPcSTORT
                                .drUA("UAPNNR") = txtPERSNR.Text
                                .drUA("UAVONDAT") = CDate(txtVONDAT.Text)
                                .drUA("UABISDAT") = CDate(txtBISDAT.Text)
                                .drUA("UAERFDAT") = Today()
                                ' "0/0" is the old status/type pair handed to the audit log for a
                                ' new request.
                                strNEWDAT = "0/0"
                                bolPcNEW = True
                            Else
                                ' Captures the old status/type pair before the lines below
                                ' overwrite it, so the log can record old against new.
                                strNEWDAT = .drUA("UASTATUS").ToString & "/" & .drUA("UAURLTYP").ToString
                            End If

                            ' CInt fails on empty or non-numeric text, and the Catch then reports
                            ' a save error. This happens before anything has been stored.
                            .drUA("UAVONTYP") = CInt(txtVONTYP.Text)
                            .drUA("UABISTYP") = CInt(txtBISTYP.Text)
                            .drUA("UASTATUS") = CInt(cbxSTATUS.Text)
                            Dim strERFDAT As String
                            ' Every status stamps its own date column with today's date. Status 1
                            ' and 8 stamp nothing.
                            Select Case CInt(cbxSTATUS.Text)
                                Case 2
                                    .drUA("UABEARBDAT") = Today()
                                Case 3
                                    .drUA("UAGENDAT") = Today()

                                    ' Approval walks every day from the from-date to the to-date
                                    ' inclusive. A calendar row is added only when both lookups
                                    ' succeed with a zero ID or number and the weekday is not
                                    ' marked off.
                                    If .tFT_OPEN Then
                                        datVONDAT = CDate(.drUA("UAVONDAT"))
                                        datERSTDAT = CDate(.drUA("UAVONDAT"))
                                        datBISDAT = CDate(.drUA("UABISDAT"))
                                        While datVONDAT <= datBISDAT
                                            ' The person number is set again on each pass, before
                                            ' the lookups that use it.
                                            .tPNNR = .drUA("UAPNNR").ToString
                                            ' Calendar days are keyed as yyyyMMdd integers, the
                                            ' same form the deletion branch and the planning query
                                            ' use.
                                            lngPcDATUM = Format(datVONDAT, "yyyyMMdd")
                                            If .tPK_FIND Then
                                                If .tPKID = 0 Then
                                                    .tFTDATLNG = lngPcDATUM
                                                    If .tFT_FIND Then
                                                        If .tFTLFDNR = 0 Then
                                                            ' Rebuilds dd.MM.yyyy from the yyyyMMdd key. The
                                                            ' result is the same day as datVONDAT, and CDate has
                                                            ' to be able to read that format.
                                                            strDATUM = lngPcDATUM.ToString.Substring(6, 2) & "." & lngPcDATUM.ToString.Substring(4, 2) & "." & lngPcDATUM.ToString.Substring(0, 4)
                                                            datDATUM = CDate(strDATUM)
                                                            ' With FirstDayOfWeek.System, 1 is the system's
                                                            ' first weekday. The cases below read 1 as Monday,
                                                            ' which holds when the system week starts on Monday.
                                                            Dim intWO As Integer = Weekday(datDATUM, FirstDayOfWeek.System)
                                                            Dim bolFREI As Boolean = False
                                                            Select Case intWO
                                                                Case 1
                                                                    If bolFREIMO Then bolFREI = True
                                                                Case 2
                                                                    If bolFREIDI Then bolFREI = True
                                                                Case 3
                                                                    If bolFREIMI Then bolFREI = True
                                                                Case 4
                                                                    If bolFREIDO Then bolFREI = True
                                                                Case 5
                                                                    If bolFREIFR Then bolFREI = True
                                                                Case 6
                                                                    If bolFREISA Then bolFREI = True
                                                                Case 7
                                                                    If bolFREISO Then bolFREI = True
                                                            End Select

                                                            ' Days marked off get no row, so a range that spans
                                                            ' a weekend with Saturday and Sunday off writes only
                                                            ' the working days.
                                                            If bolFREI = False Then
                                                                .tPK_OPEN()
                                                                .drPK = .dtPK.NewRow
                                                                .drPK("PKMANR") = strPcMANR
                                                                .drPK("PKSTORT") = strPcSTORT
                                                                .drPK("PKPNNR") = .tPNNR
                                                                .drPK("PKDATUM") = lngPcDATUM
                                                                ' Maps the request type to a calendar letter: 1
                                                                ' gives U, 2 gives S, 3 gives Z. It uses the type
                                                                ' in the combo, which is written to UAURLTYP only
                                                                ' after this loop.
                                                                Select Case CInt(cbxURLTYP.Text)
                                                                    Case 1
                                                                        .drPK("PKTYP") = "U"
                                                                    Case 2
                                                                        .drPK("PKTYP") = "S"
                                                                    Case 3
                                                                        .drPK("PKTYP") = "Z"
                                                                End Select

                                                                ' A half-day code 2 on the first day replaces the
                                                                ' type letter with H. The check on the last day
                                                                ' below does the same. A one-day request becomes H
                                                                ' if either code is 2.
                                                                If datVONDAT = datERSTDAT Then
                                                                    Select Case txtVONTYP.Text
                                                                        Case "2"
                                                                            .drPK("PKTYP") = "H"
                                                                    End Select
                                                                End If

                                                                If datVONDAT = datBISDAT Then
                                                                    Select Case txtBISTYP.Text
                                                                        Case "2"
                                                                            .drPK("PKTYP") = "H"
                                                                    End Select
                                                                End If

                                                                ' The remark ties the calendar row to the request by
                                                                ' its number, which is 0 for a request that has not
                                                                ' been stored yet.
                                                                .drPK("PKBEMERK") = "Url.-Antrag " & .tUALFDNR.ToString
                                                                .dtPK.Rows.Add(.drPK)
                                                                ' Each day is written as soon as it is built, so
                                                                ' rows for earlier days remain if a later day fails.
                                                                .tPK_UPDATE()
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            ' Steps to the next day. The loop includes the to-date
                                            ' because the check is <=.
                                            datVONDAT = DateAdd(DateInterval.Day, 1, datVONDAT)
                                        End While
                                    End If
                                ' Rejection (4) and deletion (9) share the calendar clean-up. They
                                ' differ only in which date column is stamped.
                                Case 4, 9
                                    If CInt(cbxSTATUS.Text) = 4 Then
                                        .drUA("UAABGELDAT") = Today()
                                    Else
                                        .drUA("UALOESCH") = Today()
                                    End If

                                    ' -------------------- löschen Personalkalender
                                    datVONDAT = CDate(.drUA("UAVONDAT"))
                                    ' The range bounds become yyyyMMdd integers for BETWEEN, which
                                    ' includes both ends.
                                    Dim lngVONDAT As Integer = Format(datVONDAT, "yyyyMMdd")
                                    datBISDAT = CDate(.drUA("UABISDAT"))
                                    Dim lngBISDAT As Integer = Format(datBISDAT, "yyyyMMdd")
                                    .tPNNR = .drUA("UAPNNR").ToString

                                    ' Deletes the calendar rows of this person in the range that
                                    ' a request wrote (remark "Url.-Antrag ..."); entries that came
                                    ' from elsewhere in those days, such as sick days, stay.
                                    Dim strSQL As String = "DELETE tblPersonalKalender.PKMANR, tblPersonalKalender.PKSTORT, tblPersonalKalender.PKPNNR, tblPersonalKalender.PKDATUM, "
                                    strSQL += "tblPersonalKalender.* From tblPersonalKalender "
                                    strSQL += "WHERE (((tblPersonalKalender.PKMANR)=?) AND ((tblPersonalKalender.PKSTORT)=?) AND ((tblPersonalKalender.PKPNNR)=?) AND "
                                    strSQL += "((tblPersonalKalender.PKDATUM) Between ? And ?) AND ((tblPersonalKalender.PKBEMERK) Like ?));"

                                    ' Runs on cDB.conFIL directly. That connection has to be
                                    ' closed at this point, because Open on an open connection
                                    ' throws.
                                    Dim cmDEL07 As New OleDbCommand(strSQL, cDB.conFIL)
                                    With cmDEL07
                                        .Parameters.AddWithValue("@p1", strPcMANR)
                                        .Parameters.AddWithValue("@p2", strPcSTORT)
                                        .Parameters.AddWithValue("@p3", cDB.tPNNR)
                                        .Parameters.AddWithValue("@p4", lngVONDAT)
                                        .Parameters.AddWithValue("@p5", lngBISDAT)
                                        .Parameters.AddWithValue("@p6", "Url.-Antrag %")
                                    End With
                                    cDB.conFIL.Open()
                                    cmDEL07.ExecuteNonQuery()
                                    cmDEL07.Dispose()
                                    cDB.conFIL.Close()

                                    ' The confirmation appears after the delete even when no row
                                    ' matched.
                                    strPcERRTXT = "Der Personalkalender wurde gelöscht!"
                                    MessageBox.Show(strPcERRTXT, "NORDEVIK Time", MessageBoxButtons.OK, MessageBoxIcon.Information)

                            End Select

                            ' Type and remark are written for every status, after the calendar
                            ' steps above have read the old type.
                            .drUA("UAURLTYP") = CInt(cbxURLTYP.Text)
                            ' Pipe characters in the remark are replaced by spaces, so the stored
                            ' remark never contains "|".
                            .drUA("UABEMERK") = Microsoft.VisualBasic.Replace(txtBEMERK.Text, "|", " ")

                            ' Only a row built in this save is added to the table. An existing row
                            ' was already changed in place.
                            If bolPcNEW = True Then .dtUA.Rows.Add(.drUA)

                            ' Reorders the first 10 characters of the entry date's text
                            ' (dd.MM.yyyy) into yyyyMMdd for the audit log.
                            strERFDAT = Mid(.drUA("UAERFDAT").ToString, 7, 4) & Mid(.drUA("UAERFDAT").ToString, 4, 2) & Microsoft.VisualBasic.Left(.drUA("UAERFDAT").ToString, 2)
                            ' Logs the status/type change as old and new pairs. Approving a new
                            ' holiday request, for example, gives "1/1" to "3/1".
                            cDB.funPROT_DSGVO(strERFDAT, "Status/Url.Typ", strNEWDAT, .drUA("UASTATUS").ToString & "/" & .drUA("UAURLTYP").ToString, "Urlaubsantrag bearbeitet")

                            ' Writes the request table, after the calendar rows have already been
                            ' written or deleted above.
                            .tUA_UPDATE()
                        End If
                        ' Shows the saved message. Timer1 hides it again after 2500 ms.
                        lbl99.Visible = True
                        Timer1.Enabled = True
                        .tUA_CLOSE()

                        .tUA_CLOSE()


                        dgv01.DataSource = Nothing
                        ' Reloads every request for this company and location using = instead of
                        ' LIKE.
                        strPcSQL = "SELECT tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR, tblUrlaubsantrag.UAVONDAT, "
                        strPcSQL += "tblUrlaubsantrag.UABISDAT, tblUrlaubsantrag.UAURLTYP, tblUrlaubsantrag.UAERFDAT, tblUrlaubsantrag.UABEARBDAT, tblUrlaubsantrag.UAGENDAT, "
                        strPcSQL += "tblUrlaubsantrag.UAABGELDAT, tblUrlaubsantrag.UABESCHDAT, tblUrlaubsantrag.UALOESCH, tblUrlaubsantrag.UALOECHEF, tblUrlaubsantrag.UABEMERK "
                        strPcSQL += "FROM tblUrlaubsantrag "
                        strPcSQL += "WHERE (((tblUrlaubsantrag.UAMANR)=?) AND ((tblUrlaubsantrag.UASTORT)=?)) "
                        strPcSQL += "ORDER BY tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR;"

                        .cmUAF = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT})

                        If .tUA_OPEN_SQL() Then
                            With dgv01
                                .DataSource = cDB.dtUAF
                                .Columns(0).HeaderText = "Status"
                                .Columns(1).HeaderText = "Pers.-Nr."
                                .Columns(2).HeaderText = "lfd. Nr."
                                .Columns(3).HeaderText = "von Dat."
                                .Columns(4).HeaderText = "bis Dat."
                                .Columns(5).HeaderText = "Typ"
                                .Columns(6).HeaderText = "erfasst"
                                .Columns(7).HeaderText = "in Bearb."
                                .Columns(8).HeaderText = "genehm."
                                .Columns(9).HeaderText = "abgelehnt"
                                .Columns(10).HeaderText = "gelesen"
                                .Columns(11).HeaderText = "gelöscht"
                                .Columns(12).HeaderText = "Lö. geles."
                                .Columns(13).HeaderText = "Bemerkung"
                            End With
                        End If
                    End If

                End If
            End With

            ' Clears the input fields after every pass that gets past the permission check,
            ' including when the answer was No.
            subFORMFREE()

        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
                strPcERRTXT = "Fehler beim speichern: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' One tick hides both status labels and stops the timer, so each message stays for one
    ''' interval.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows only requests that need attention: status below 2, or status 9 where UALOECHEF is
    ''' still empty.
    ''' </summary>
    Private Sub butNEUE_Click(sender As Object, e As EventArgs) Handles butNEUE.Click
        cDB.tUA_CLOSE_SQL()
        strPcSQL = "SELECT tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR, tblUrlaubsantrag.UAVONDAT, tblUrlaubsantrag.UABISDAT, "
        strPcSQL += "tblUrlaubsantrag.UAURLTYP, tblUrlaubsantrag.UAERFDAT, tblUrlaubsantrag.UABEARBDAT, tblUrlaubsantrag.UAGENDAT, tblUrlaubsantrag.UAABGELDAT, "
        strPcSQL += "tblUrlaubsantrag.UABESCHDAT, tblUrlaubsantrag.UALOESCH, tblUrlaubsantrag.UALOECHEF, tblUrlaubsantrag.UABEMERK "
        strPcSQL += "From tblUrlaubsantrag "
        strPcSQL += "WHERE (((tblUrlaubsantrag.UAMANR) Like ?) AND ((tblUrlaubsantrag.UASTORT) Like ?) AND ((tblUrlaubsantrag.UASTATUS)<2)) OR "
        strPcSQL += "(((tblUrlaubsantrag.UAMANR) Like ?) AND ((tblUrlaubsantrag.UASTORT) Like ?) AND ((tblUrlaubsantrag.UASTATUS)=9) AND ((tblUrlaubsantrag.UALOECHEF) Is Null));"

        ' Four values for the four placeholders, in the order they appear in the two OR branches.
        cDB.cmUAF = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT, strPcMANR, strPcSTORT})

        If cDB.tUA_OPEN_SQL() Then
            With dgv01
                .DataSource = cDB.dtUAF
                .Columns(0).HeaderText = "Status"
                .Columns(1).HeaderText = "Pers.-Nr."
                .Columns(2).HeaderText = "lfd. Nr."
                .Columns(3).HeaderText = "von Dat."
                .Columns(4).HeaderText = "bis Dat."
                .Columns(5).HeaderText = "Typ"
                .Columns(6).HeaderText = "erfasst"
                .Columns(7).HeaderText = "in Bearb."
                .Columns(8).HeaderText = "genehm."
                .Columns(9).HeaderText = "abgelehnt"
                .Columns(10).HeaderText = "gelesen"
                .Columns(11).HeaderText = "gelöscht"
                .Columns(12).HeaderText = "Lö. geles."
                .Columns(13).HeaderText = "Bemerkung"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Shows every request for the company and location, like the reload after a save.
    ''' </summary>
    Private Sub butALLE_Click(sender As Object, e As EventArgs) Handles butALLE.Click
        cDB.tUA_CLOSE()

        dgv01.DataSource = Nothing
        strPcSQL = "SELECT tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR, tblUrlaubsantrag.UAVONDAT, "
        strPcSQL += "tblUrlaubsantrag.UABISDAT, tblUrlaubsantrag.UAURLTYP, tblUrlaubsantrag.UAERFDAT, tblUrlaubsantrag.UABEARBDAT, tblUrlaubsantrag.UAGENDAT, "
        strPcSQL += "tblUrlaubsantrag.UAABGELDAT, tblUrlaubsantrag.UABESCHDAT, tblUrlaubsantrag.UALOESCH, tblUrlaubsantrag.UALOECHEF, tblUrlaubsantrag.UABEMERK "
        strPcSQL += "FROM tblUrlaubsantrag "
        strPcSQL += "WHERE (((tblUrlaubsantrag.UAMANR)=?) AND ((tblUrlaubsantrag.UASTORT)=?)) "
        strPcSQL += "ORDER BY tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR;"

        cDB.cmUAF = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT})

        If cDB.tUA_OPEN_SQL() Then
            With dgv01
                .DataSource = cDB.dtUAF
                .Columns(0).HeaderText = "Status"
                .Columns(1).HeaderText = "Pers.-Nr."
                .Columns(2).HeaderText = "lfd. Nr."
                .Columns(3).HeaderText = "von Dat."
                .Columns(4).HeaderText = "bis Dat."
                .Columns(5).HeaderText = "Typ"
                .Columns(6).HeaderText = "erfasst"
                .Columns(7).HeaderText = "in Bearb."
                .Columns(8).HeaderText = "genehm."
                .Columns(9).HeaderText = "abgelehnt"
                .Columns(10).HeaderText = "gelesen"
                .Columns(11).HeaderText = "gelöscht"
                .Columns(12).HeaderText = "Lö. geles."
                .Columns(13).HeaderText = "Bemerkung"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Empties the edit fields. It does not reset cDB.tUALFDNR or intVONDAT, so the next save
    ''' without a new selection still goes to the last request.
    ''' </summary>
    Private Sub subFORMFREE()
        txtPERSNR.Text = ""
        txtNAME.Text = ""
        txtVONDAT.Text = ""
        txtVONTYP.Text = ""
        txtVONDAT.Enabled = False
        txtBISDAT.Text = ""
        txtBISDAT.Enabled = False
        txtBISTYP.Text = ""
        cbxSTATUS.Text = ""
        lblSTATTX.Text = ""
        cbxURLTYP.Text = ""
        lblURLTX.Text = ""
        txtBEMERK.Text = ""
    End Sub


    ''' <summary>
    ''' Toggles between the request list and a planning grid. The grid has one row per person and
    ''' department and one column per day, filled from the staff calendar for 80 days starting at
    ''' intVONDAT.
    ''' </summary>
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        Try
            If bolURLI = False Then
                bolURLI = True
                dgv01.DataSource = Nothing
                ' With no request selected, the window runs from today to today plus 80 days.
                If intVONDAT = 0 Then
                    intVONDAT = Format(Today, "yyyyMMdd")
                    intBISDAT = Format(DateAdd(DateInterval.Day, 80, Today), "yyyyMMdd")
                End If


                strDATUM = intVONDAT.ToString
                ' Splits yyyyMMdd into dd.MM.yyyy: the right 2 characters for the day, positions 5
                ' to 6 for the month, the left 4 for the year.
                datVONDAT = CDate(Microsoft.VisualBasic.Right(strDATUM, 2) & "." & Mid(strDATUM, 5, 2) & "." & Microsoft.VisualBasic.Left(strDATUM, 4))
                ' The end is 80 days after the selected request's from-date.
                intBISDAT = Format(DateAdd(DateInterval.Day, 80, datVONDAT), "yyyyMMdd")

                ' tTMP_EXECUTE runs whatever strPcSQL holds, so the statement has to be assigned
                ' first. Here it empties the planning table before it is refilled.
                strPcSQL = "DELETE ttmpUrlaubsplanung.* FROM ttmpUrlaubsplanung;"
                cDB.tTMP_EXECUTE()

                ' Joins department, staff and calendar on company, location and number for the
                ' window, sorted by day.
                strPcSQL = "SELECT tblAbteilung.ABNR, tblAbteilung.ABBEZ, tblPersonalKalender.PKPNNR, tblPersonal.PNNACH, tblPersonal.PNVOR, tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP "
                strPcSQL += "From tblAbteilung INNER JOIN (tblPersonal INNER JOIN tblPersonalKalender ON (tblPersonal.PNNR = tblPersonalKalender.PKPNNR) AND "
                strPcSQL += "(tblPersonal.PNSTORT = tblPersonalKalender.PKSTORT) And (tblPersonal.PNMANR = tblPersonalKalender.PKMANR)) ON "
                strPcSQL += "(tblAbteilung.ABNR = tblPersonal.PNABTL) And (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) And (tblAbteilung.ABMANR = tblPersonal.PNMANR) "
                strPcSQL += "WHERE (((tblPersonalKalender.PKMANR)=?) AND ((tblPersonalKalender.PKSTORT)=?) AND "
                strPcSQL += "((tblPersonalKalender.PKDATUM)>=? And (tblPersonalKalender.PKDATUM)<=?)) "
                strPcSQL += "ORDER BY tblPersonalKalender.PKDATUM;"

                ' The company, location, start and end values match the four placeholders in
                ' order.
                cDB.cmPKF = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT, intVONDAT, intBISDAT})
                With cDB
                    ' Clears the previous result so the rows of an earlier view are not counted
                    ' again.
                    .dtPKF.Clear()
                    ' And, unlike AndAlso, always runs both opens, even when the first one fails.
                    If .tPK_OPEN_SQL() And .tUP_OPEN() Then
                        intPcGES = cDB.dtPKF.Rows.Count
                        intPcZ = 0
                        ' The progress bar counts calendar rows, and every row advances it once,
                        ' including rows that are skipped.
                        prb01.Maximum = intPcGES

                        ' The loop variable is the field cDB.drPKF itself, so after the loop it
                        ' holds the last row.
                        For Each cDB.drPKF In cDB.dtPKF.Rows

                            .tUPPNNR = .drPKF("PKPNNR").ToString
                            .tUPABTLNR = .drPKF("ABNR").ToString
                            ' Looks up the planning row for this person and department. A
                            ' non-empty tUPPNNR afterwards means the row already exists.
                            If .tUP_FIND Then
                                If .tUPPNNR <> "" Then
                                    bolPcNEW = False
                                Else
                                    bolPcNEW = True
                                    .drUP = cDB.dtUP.NewRow
                                    .drUP("UPPNNR") = .drPKF("PKPNNR").ToString
                                    .drUP("UPNAME") = .drPKF("PNNACH").ToString & ", " & .drPKF("PNVOR").ToString
                                    .drUP("UPABTLNR") = .drPKF("ABNR").ToString
                                    .drUP("UPABTLTX") = .drPKF("ABBEZ").ToString
                                End If

                                ' ------------------------------- Datum verarbeiten
                                strDATUM = .drPKF("PKDATUM").ToString
                                ' Turns the yyyyMMdd calendar key back into a date so the offset
                                ' from the window start can be counted.
                                datDATUM = CDate(Microsoft.VisualBasic.Right(strDATUM, 2) & "." & Mid(strDATUM, 5, 2) & "." & Microsoft.VisualBasic.Left(strDATUM, 4))

                                ' The first day of the window goes to column 5, and a day 10 days
                                ' later goes to column 15.
                                intZTAG = DateDiff(DateInterval.Day, datVONDAT, datDATUM)
                                intZTAG += 5 ' Beginnt bei Spalte 5 in dgv01

                                ' Offsets 0 to 79 are written, into the 80 day columns 5 to 84. A
                                ' row at offset 80, which the query still returns, is passed over.
                                If intZTAG < 85 Then
                                    ' Writes the calendar letter (U, S, Z, H and so on) into that
                                    ' day's column by index. This depends on dtUP having the four
                                    ' detail columns and one empty column before the day columns.
                                    .drUP(intZTAG) = .drPKF("PKTYP").ToString

                                    If bolPcNEW = True Then
                                        ' A new row is added once. Later days for the same person
                                        ' find it through tUP_FIND.
                                        .dtUP.Rows.Add(.drUP)
                                    End If
                                    ' Stores after each entry so the next lookup sees the row just
                                    ' added.
                                    .tUP_UPDATE()
                                End If
                            End If

                            intPcZ += 1
                            prb01.Value = intPcZ
                            prb01.Refresh()
                        Next
                        ' Closed and reopened below, so the grid is bound to the table as stored.
                        .tUP_CLOSE()

                    End If

                    If .tUP_OPEN() Then
                        dgv01.DataSource = Nothing
                        With dgv01
                            .DataSource = cDB.dtUP
                            .Columns(0).HeaderText = "Abteilung"
                            .Columns(0).Width = 100
                            .Columns(1).HeaderText = "Bezeichnung"
                            .Columns(1).Width = 200
                            .Columns(2).HeaderText = "Pers.-Nr."
                            .Columns(2).Width = 100
                            .Columns(3).HeaderText = "Name"
                            .Columns(3).Width = 200
                            .Columns(4).HeaderText = "leer"

                            ' Gives columns 5 to 84 captions in dd/MM form. Column 5 is the start
                            ' day and column 84 is the start plus 79 days.
                            intZTAG = 5
                            While intZTAG <> 85
                                .Columns(intZTAG).HeaderText = Format((DateAdd(DateInterval.Day, intZTAG - 5, datVONDAT)), "dd/MM").ToString
                                .Columns(intZTAG).Width = 50
                                intZTAG += 1
                            End While

                        End With
                    End If

                End With

            Else
                ' Back to the request list. The planning table is closed, and the full list is
                ' reloaded with = on company and location.
                bolURLI = False
                cDB.tUA_CLOSE_SQL()
                cDB.tUP_CLOSE()

                dgv01.DataSource = Nothing
                strPcSQL = "SELECT tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR, tblUrlaubsantrag.UAVONDAT, "
                strPcSQL += "tblUrlaubsantrag.UABISDAT, tblUrlaubsantrag.UAURLTYP, tblUrlaubsantrag.UAERFDAT, tblUrlaubsantrag.UABEARBDAT, tblUrlaubsantrag.UAGENDAT, "
                strPcSQL += "tblUrlaubsantrag.UAABGELDAT, tblUrlaubsantrag.UABESCHDAT, tblUrlaubsantrag.UALOESCH, tblUrlaubsantrag.UALOECHEF, tblUrlaubsantrag.UABEMERK "
                strPcSQL += "FROM tblUrlaubsantrag "
                strPcSQL += "WHERE (((tblUrlaubsantrag.UAMANR)=?) AND ((tblUrlaubsantrag.UASTORT)=?)) "
                strPcSQL += "ORDER BY tblUrlaubsantrag.UASTATUS, tblUrlaubsantrag.UAPNNR, tblUrlaubsantrag.UALFDNR;"

                cDB.cmUAF = cDB.CRECOMM(strPcSQL, {strPcMANR, strPcSTORT})

                If cDB.tUA_OPEN_SQL() Then
                    With dgv01
                        .DataSource = cDB.dtUAF
                        .Columns(0).HeaderText = "Status"
                        .Columns(1).HeaderText = "Pers.-Nr."
                        .Columns(2).HeaderText = "lfd. Nr."
                        .Columns(3).HeaderText = "von Dat."
                        .Columns(4).HeaderText = "bis Dat."
                        .Columns(5).HeaderText = "Typ"
                        .Columns(6).HeaderText = "erfasst"
                        .Columns(7).HeaderText = "in Bearb."
                        .Columns(8).HeaderText = "genehm."
                        .Columns(9).HeaderText = "abgelehnt"
                        .Columns(10).HeaderText = "gelesen"
                        .Columns(11).HeaderText = "gelöscht"
                        .Columns(12).HeaderText = "Lö. geles."
                        .Columns(13).HeaderText = "Bemerkung"
                    End With
                End If

            End If

            ' Resets the progress bar in both directions of the toggle.
            prb01.Maximum = 0
            prb01.Value = 0

        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 10, "DE") = False Then
                strPcERRTXT = "Fehler beim Anzeigen Urlaubsliste: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Writes the first 10 characters of the chosen date's text into the box that last had focus,
    ''' then hides the calendar. This relies on the date's text starting with its 10-character date
    ''' part.
    ''' </summary>
    Private Sub MonthCalendar1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        Select Case strFELDNAME
            Case "txtVONDAT"
                txtVONDAT.Text = Microsoft.VisualBasic.Left(MonthCalendar1.SelectionStart.ToString, 10)
            Case "txtBISDAT"
                txtBISDAT.Text = Microsoft.VisualBasic.Left(MonthCalendar1.SelectionStart.ToString, 10)
        End Select
        MonthCalendar1.Visible = False
    End Sub

    ''' <summary>
    ''' Marks the from-date as the target for the next calendar pick.
    ''' </summary>
    Private Sub txtVONDAT_GotFocus(sender As Object, e As EventArgs) Handles txtVONDAT.GotFocus
        strFELDNAME = "txtVONDAT"
    End Sub

    ''' <summary>
    ''' Marks the to-date as the target for the next calendar pick.
    ''' </summary>
    Private Sub txtBISDAT_GotFocus(sender As Object, e As EventArgs) Handles txtBISDAT.GotFocus
        strFELDNAME = "txtBISDAT"
    End Sub

    ''' <summary>
    ''' Opens the staff search as a modal dialog. strPcWOHER tells it who is asking, and it returns
    ''' the chosen person in cDB.tPNNR. The form then prepares a new request for that person.
    ''' </summary>
    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        strPcWOHER = "URLAUBSANTRAG"
        frm20175_PersonalSuch.ShowDialog()

        ' Sets the object number back to this form's own number, which the message lookups here
        ' use.
        lngPcOBJNR = 30300
        If cDB.tPNNR <> "" Then subPERSANZ()
    End Sub

    ''' <summary>
    ''' Loads the person in cDB.tPNNR and fills defaults for a new request: status 1, whole days at
    ''' both ends, type 1, with the date fields left editable.
    ''' </summary>
    Private Sub subPERSANZ()
        Try
            With cDB
                If .tPN_OPEN Then
                    If .tPN_FIND Then
                        txtPERSNR.Text = .tPNNR
                        ' For a new request the name box also shows street and place.
                        ' dgv01_CellClick shows only last name and first name.
                        txtNAME.Text = .tPNVOR & " " & .tPNNACH & ", " &
                                    .tPNSTRASSE & ", " &
                                    .tPNPLZ & " " & .tPNORT
                        cbxSTATUS.Text = "1"

                        txtVONDAT.Enabled = True
                        txtBISDAT.Enabled = True

                        ' Request number 0 is the marker BUTH02_Click uses to treat the next save
                        ' as a create.
                        .tUALFDNR = 0
                        txtVONTYP.Text = "1"
                        txtBISTYP.Text = "1"
                        cbxURLTYP.Text = "1"
                    End If
                    .tPN_CLOSE()
                End If
            End With

        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "Fehler bei Anzeige Personaldaten (PEP): " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' A click shows the calendar. The date picked there goes to the box named by strFELDNAME.
    ''' </summary>
    Private Sub txtVONDAT_Click(sender As Object, e As EventArgs) Handles txtVONDAT.Click
        MonthCalendar1.Visible = True
    End Sub

    Private Sub txtBISDAT_Click(sender As Object, e As EventArgs) Handles txtBISDAT.Click
        MonthCalendar1.Visible = True
    End Sub


    ''' <summary>
    ''' When this form closes, frm30400_Urlaubsverwaltung is shown again, maximised.
    ''' </summary>
    Private Sub frm30300_Urlaubsantrag_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        frm30400_Urlaubsverwaltung.Show()
        frm30400_Urlaubsverwaltung.WindowState = FormWindowState.Maximized
        frm30400_Urlaubsverwaltung.StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
