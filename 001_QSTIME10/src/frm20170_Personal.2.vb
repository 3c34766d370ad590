Partial Public Class frm20170_Personal
    Inherits System.Windows.Forms.Form

#Region " DECLARATIVES "

    ''' <summary>
    ''' Reports a missing or wrong input and moves the cursor to the field at fault. intFELD picks
    ''' the field: 1 is the salutation and 14 the first clock-in time. Any number outside 1 to 14
    ''' shows the message but moves focus nowhere.
    ''' </summary>
    Private Sub subINPERR(ByVal intFELD As Integer)
        ' cMES.showMesForm is tried first with this form's object number and message 3. Only when
        ' it returns False does the plain MessageBox below appear, a pattern used by every prompt
        ' in this form.
        If cMES.showMesForm(lngPcOBJNR, 3, "DE") = False Then
            strPcERRTXT = "Feldinhalt fehlt oder ist falsch!: " & strPcERRMES
            MessageBox.Show(strPcERRTXT, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Select Case intFELD
            Case 1
                txtANREDE.Focus()
            Case 2
                txtNACH.Focus()
            Case 3
                txtVOR.Focus()
            Case 4
                txtSTRASSE.Focus()
            Case 5
                txtPLZ.Focus()
            Case 6
                txtORT.Focus()
            Case 7
                txtABNR.Focus()
            Case 8
                txtGESCHLECHT.Focus()
            ' Field 9 focuses the button butZMNR rather than the txtZMNR box, so the user lands on
            ' the control that picks the value.
            Case 9
                butZMNR.Focus()
            Case 10
                txtURLTAGE.Focus()
            Case 11
                txtURLANF.Focus()
            Case 12
                txtGEBURT.Focus()
            Case 13
                txtARBTAG.Focus()
            Case 14
                txtEIN1.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Puts every input back to its empty state before a new record is entered. subNEU calls it
    ''' before it writes the new personnel number, because this method also blanks txtNR.
    ''' </summary>
    Private Sub subFELDLEER()
        txtNR.Text = ""
        ' New records start as active, not inactive.
        chkAKTIV.Checked = True
        txtANREDE.Text = ""
        txtTITEL.Text = ""
        txtNACH.Text = ""
        txtVOR.Text = ""
        txtZUSATZ.Text = ""
        txtSTRASSE.Text = ""
        txtHAUSNR.Text = ""
        txtPLZ.Text = ""
        txtORT.Text = ""
        txtLAND.Text = ""
        txtTELEFON.Text = ""
        txtMOBIL.Text = ""
        txtEMAIL.Text = ""
        txtABNR.Text = ""
        txtKSNR.Text = ""
        txtKST.Text = ""
        txtABTL.Text = ""
        txtABTLTEL.Text = ""
        txtABTLPOS.Text = ""
        txtGEBURT.Text = ""
        txtGEBORT.Text = ""
        txtGESCHLECHT.Text = ""
        txtNATKURZ.Text = ""
        txtNAT.Text = ""
        txtURLTAGE.Text = ""
        txtURLANF.Text = ""
        txtEIN1.Text = ""
        txtEIN2.Text = ""
        txtEIN3.Text = ""
        txtAUS1.Text = ""
        txtAUS2.Text = ""
        txtAUS3.Text = ""
        txtZMNR.Text = ""
        txtZMTEXT.Text = ""
        txtPICPATH.Text = ""
        txtBEMERKUNG.Text = ""
        txtWOAZ.Text = ""
        txtARBTAG.Text = ""
        txtRESTURL.Text = ""
        chkHEIRAT.Checked = False
        chkZKKTO.Checked = False
        txtZKABDAT.Text = ""
        ' The two account masked boxes are set to padded zero text instead of being emptied. The
        ' two strings differ in their number of leading spaces.
        txtZKANF.Text = "   000"
        txtZKSALDO.Text = "  000"
        intZKAUSZ = 0
        pbxBILD.Image = Nothing
        ' Refresh repaints the picture box at once, so the old photo disappears immediately rather
        ' than at the next paint.
        pbxBILD.Refresh()
    End Sub

#End Region

#Region " CONTROLS "

    ''' <summary>
    ''' Hides the deletion notice lbl98 and lbl99 when the timer ticks. BUTH03_Click shows lbl98 and
    ''' enables the timer after a logged delete, so the notice stays only for one timer interval.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
    End Sub

    ''' <summary>
    ''' Lets the user choose a photo file, stores its path in cDB.tPNPICPATH and shows the picture.
    ''' If the dialog is cancelled, tPNPICPATH keeps its earlier value, and that earlier path is
    ''' loaded again.
    ''' </summary>
    Private Sub butBILD_Click(sender As Object, e As EventArgs) Handles butBILD.Click
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            cDB.tPNPICPATH = OpenFileDialog1.FileName
        End If
        ' In Visual Basic a string compared with Nothing equals the empty string, so both an unset
        ' path and an empty path skip the loading.
        If cDB.tPNPICPATH <> Nothing Then
            txtPICPATH.Text = cDB.tPNPICPATH
            img = Image.FromFile(cDB.tPNPICPATH)
            pbxBILD.Image = img
        End If
    End Sub

    ''' <summary>
    ''' Prepares a new employee record after a rights check and a confirmation. It clears the
    ''' fields, takes the next personnel number from the counter table and writes that counter back
    ''' increased by one.
    ''' </summary>
    Private Sub subNEU()
        Try
            ' Creating is refused when the user lacks the tACNEU right, and also when strPcMANR is
            ' "AVD", whatever the right says.
            If cDB.tACNEU = False Or strPcMANR = "AVD" Then
                If cMES.showMesForm(100, 4, "DE") = False Then
                    strPcERRTXT = "Keine Berechtigung zum Anlegen!"
                    MessageBox.Show(strPcERRTXT)
                End If
                Exit Sub
            Else
                If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                    strPcERRTXT = "Möchten Sie jetzt eine neue Personalnummer anlegen?"
                    intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                End If
            End If
            ' The fields are cleared and a number drawn only when intRESP holds Yes at this point.
            If intRESP = DialogResult.Yes Then
                subFELDLEER()
                If cDB.tPF_OPEN = True Then
                    ' The number shown is the counter value before the increment, and the stored
                    ' counter moves one ahead. With tPFPENR at 1045, txtNR shows 1045 and the
                    ' counter row is updated to 1046, so the next new record gets 1046.
                    If cDB.tPF_FIND() = True Then
                        txtNR.Text = cDB.tPFPENR
                        cDB.drPF("PFPENR") = cDB.tPFPENR + 1
                        cDB.tPF_UPDATE()
                    End If
                End If
                txtNR.Focus()
            End If
        Catch ex As Exception
            ' The error detail combines the exception text with the last 50 characters of the
            ' stack trace. The same excerpt fills both the Reason and the Source line.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Fehler beim Vorbereiten Neuanlage: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the display colour. The dialog opens on the current swatch colour, and
    ''' the colour goes into the lblFARBE_ANZ swatch and, as a signed ARGB integer, into txtFARBE.
    ''' </summary>
    Private Sub butFARBE_Click(sender As Object, e As EventArgs) Handles butFARBE.Click
        Dim colFARBE As Color
        Dim dlgEINSTELLFARBEN As ColorDialog
        dlgEINSTELLFARBEN = New ColorDialog
        dlgEINSTELLFARBEN.Color = lblFARBE_ANZ.BackColor
        If dlgEINSTELLFARBEN.ShowDialog = DialogResult.OK Then
            colFARBE = dlgEINSTELLFARBEN.Color
            ' Color.FromArgb(ToArgb) turns a named colour into plain ARGB values, so the swatch
            ' holds the same numbers that are written to the text box.
            lblFARBE_ANZ.BackColor = Color.FromArgb(colFARBE.ToArgb)
            ' The integer is turned into text implicitly. Opaque pure red, for example, is written as
            ' -65536, because its alpha byte sets the sign bit.
            txtFARBE.Text = colFARBE.ToArgb()
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as butFARBE_Click, but for the font colour. The lblFONT_ANZ label serves
    ''' as the preview swatch and txtFONT receives the ARGB integer.
    ''' </summary>
    Private Sub butFONT_Click(sender As Object, e As EventArgs) Handles butFONT.Click
        Dim colFONT As Color
        Dim dlgEINSTELLFARBEN As ColorDialog
        dlgEINSTELLFARBEN = New ColorDialog
        dlgEINSTELLFARBEN.Color = lblFONT_ANZ.BackColor
        If dlgEINSTELLFARBEN.ShowDialog = DialogResult.OK Then
            colFONT = dlgEINSTELLFARBEN.Color
            lblFONT_ANZ.BackColor = Color.FromArgb(colFONT.ToArgb)
            txtFONT.Text = colFONT.ToArgb()
        End If
    End Sub

    ''' <summary>
    ''' Each typed character is tested on its own against reNUMDEZNEG. Setting Handled to True
    ''' throws the key away, and control keys such as Backspace go through the same test.
    ''' </summary>
    Private Sub txtRESTURL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtRESTURL.KeyPress
        e.Handled = Not reNUMDEZNEG.IsMatch(e.KeyChar)
    End Sub

    Private Sub txtMMAZ_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.Handled = Not reNUMDEZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        ' Closing goes through FormClosing, so unsaved changes still trigger the save question.
        Me.Close()
    End Sub

    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        subSPEICHERN()
    End Sub

    ''' <summary>
    ''' Deletes the shown employee record after three checks in this order: a number is selected,
    ''' the user has the tACLOE right, and the user confirms. The confirmation defaults to No
    ''' through Button2.
    ''' </summary>
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        If txtNR.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 8, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine Personalnummer aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        If cDB.tACLOE = False Then
            If cMES.showMesForm(100, 3, "DE") = False Then
                strPcERRTXT = "Keine Berechtigung zum Löschen!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
            Exit Sub
        End If
        ' intRESP is reset so that a Yes left over from an earlier prompt cannot start the delete.
        intRESP = 0
        If cMES.showMesForm(lngPcOBJNR, 7, "DE") = False Then
            strPcERRTXT = "Möchten Sie die ausgewählte Personalnummer wirklich löschen?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If
        If intRESP <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        Try
            ' The key goes into cDB.tPNNR before tPN_OPEN and tPN_FIND, which look up the row by
            ' it. Delete only marks drPN, and the database change happens in tPN_UPDATE.
            cDB.tPNNR = txtNR.Text
            If cDB.tPN_OPEN() = True Then
                If cDB.tPN_FIND() = True Then
                    cDB.drPN.Delete()
                End If
                ' The text is set before the update because funPROTOKOLL logs this same string
                ' once the update succeeds.
                strPcERRTXT = "Die Personalnummer  " & txtNR.Text & "  wurde gelöscht!"
                If cDB.tPN_UPDATE = True Then
                    If cMES.funPROTOKOLL(strPcERRTXT) = True Then
                        ' The on-form notice appears only if both the update and the log entry
                        ' succeed, and the timer hides it again.
                        lbl98.Visible = True
                        Timer1.Enabled = True
                    End If
                End If
                ' After the delete the table objects are closed and disposed, and dtPN is emptied,
                ' so no stale row from this record remains in cDB.
                cDB.tPN_CLOSE()
                cDB.cmPN.Dispose()
                cDB.daPN.Dispose()
                cDB.dtPN.Clear()
                cDB.dtPN.Dispose()
                If cMES.showMesForm(lngPcOBJNR, 9, "DE") = False Then
                    strPcERRTXT = "Die Personalnummer wurde gelöscht!"
                    intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                End If
            End If
            Me.Close()
            ' strPcWOHER tells the search form which screen called it. The search dialog opens so
            ' that the user can pick another record.
            strPcWOHER = "PERSONAL"
            frm20175_PersonalSuch.ShowDialog()
        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(lngPcOBJNR, 6, "DE") = False Then
                strPcERRTXT = "Fehler beim Löschen Kostenstelle: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub

    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        subNEU()
    End Sub

    ''' <summary>
    ''' Opens the personnel search as a modal dialog and then shows the chosen record. An empty
    ''' cDB.tPNNR after the dialog means nothing was picked, and the form stays as it is.
    ''' </summary>
    Private Sub BUTH05_Click(sender As Object, e As EventArgs) Handles BUTH05.Click
        Try
            strPcWOHER = "PERSONAL"
            frm20175_PersonalSuch.ShowDialog()
            If cDB.tPNNR = "" Then
                Exit Sub
            End If
            ' subPOSANZ fills the form from the record whose number the search left in cDB.tPNNR.
            subPOSANZ()
        Catch ex As Exception
            If cMES.showMesForm(lngPcOBJNR, 1, "DE") = False Then
                strPcERRTXT = "Fehler beim Öffnen Suche Personalstamm!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Although named BUTH07, this handler serves BUTH06 and opens the holiday calendar without
    ''' blocking this form.
    ''' </summary>
    Private Sub BUTH07_Click(sender As Object, e As EventArgs) Handles BUTH06.Click
        frm30100_Urlaubskalender.Show()
    End Sub

    ''' <summary>
    ''' Keeps the toolbar panel near the vertical middle and the footer panel at the bottom, and
    ''' places the buttons at fixed distances from the right edge. At a height of 1200 Panel1.Top is
    ''' 600 - 480 = 120, and at a height of 800 the result of -80 is clamped to 0.
    ''' </summary>
    Private Sub frm20170_Personal_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim intPANTOP As Integer, intPANLEF As Integer, intCORTOP As Integer, intCORLEF As Integer
        ' Format returns text that is converted back to Integer on assignment, which rounds half
        ' the height. The variable names swap height and width, and intPANTOP is computed but not
        ' used.
        intPANLEF = Microsoft.VisualBasic.Format(Me.Height / 2, "0")
        intPANTOP = Microsoft.VisualBasic.Format(Me.Width / 2, "0")
        Panel1.Left = 0
        intCORLEF = intPANLEF - 480
        If intCORLEF < 0 Then intCORLEF = 0
        Panel1.Top = intCORLEF
        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
        ' Each label sits 20 pixels left of its button. At a width of 1600, BUTH01 is at 1450 and
        ' LBLH01 at 1430.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 304
        LBLH02.Left = Me.Width - 324
        BUTH03.Left = Me.Width - 441
        LBLH03.Left = Me.Width - 461
        BUTH04.Left = Me.Width - 548
        LBLH04.Left = Me.Width - 568
        BUTH05.Left = Me.Width - 678
        LBLH05.Left = Me.Width - 698
        BUTH06.Left = Me.Width - 879
        Panel2.Left = 0
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width
        ' The help, mail and phone controls move only when the form is wider than 1510. At smaller
        ' widths, PICFON at Width - 1500 would be pushed to the left edge or beyond it.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If
    End Sub

    ''' <summary>
    ''' Accepts only M, W or D, in either case, when the gender box loses focus. Anything else,
    ''' including an empty box, raises a warning, but the text stays and focus is not returned.
    ''' </summary>
    Private Sub txtGESCHLECHT_LostFocus(sender As Object, e As EventArgs) Handles txtGESCHLECHT.LostFocus
        Select Case txtGESCHLECHT.Text.ToUpper
            Case "M", "W", "D"
            Case Else
                If cMES.showMesForm(lngPcOBJNR, 10, "DE") = False Then
                    strPcERRTXT = "Eingabe Geschlecht ist falsch!"
                    intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Repeats the Panel1 placement from the Resize handler while the form scrolls. Here the footer
    ''' is placed 95 pixels above the bottom, where Resize uses 78.
    ''' </summary>
    Private Sub frm20170_Personal_Scroll(sender As Object, e As ScrollEventArgs) Handles Me.Scroll
        Dim intPANTOP As Integer, intPANLEF As Integer, intCORTOP As Integer, intCORLEF As Integer
        intPANLEF = Microsoft.VisualBasic.Format(Me.Height / 2, "0")
        intPANTOP = Microsoft.VisualBasic.Format(Me.Width / 2, "0")
        Panel1.Left = 0
        intCORLEF = intPANLEF - 480
        If intCORLEF < 0 Then intCORLEF = 0
        Panel1.Top = intCORLEF
        Panel2.Top = Me.Height - 95
    End Sub

    ''' <summary>
    ''' Both clicking and double-clicking the colour swatch open the colour form
    ''' frm20172_PersonalFarbe without blocking this form.
    ''' </summary>
    Private Sub lblFARBE_ANZ_Click(sender As Object, e As EventArgs) Handles lblFARBE_ANZ.Click
        frm20172_PersonalFarbe.Show()
    End Sub

    Private Sub lblFARBE_ANZ_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lblFARBE_ANZ.MouseDoubleClick
        frm20172_PersonalFarbe.Show()
    End Sub

    Private Sub txtZKABDAT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtZKABDAT.KeyPress
        ' Only characters that match reNUMGANZ are let through, one key at a time.
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub

    Private Sub txtZKSALDO_KeyPress(sender As Object, e As KeyPressEventArgs)
        e.Handled = Not reNUMGANZ.IsMatch(e.KeyChar)
    End Sub

    ''' <summary>
    ''' Explains that one holiday day is worth the weekly working hours divided by the agreed
    ''' working days. For example, 40 hours over 5 days gives 8 hours per holiday day.
    ''' </summary>
    Private Sub butHINW1_Click(sender As Object, e As EventArgs) Handles butHINW1.Click
        strPcERRTXT = "Der Zeitwert eines Urlaubstages errechnet sich wie folgt: Wochenarbeitszeit (Std.) : vertraglich festgelegte Arbeitstage (Anzahl)."
        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub butHINW2_Click(sender As Object, e As EventArgs) Handles butHINW2.Click
        ' subSHELLOPEN hands the web address to the shell, which opens the help page in the
        ' default browser.
        subSHELLOPEN("https://timeapp.example/haeufig-gestellte-fragen/berechnung-der-urlaubstage-im-minijob-und-bei-teilzeitkraeften")
    End Sub


#End Region

#Region " FORM PERSISTENZ "

    ''' <summary>
    ''' Each time this form becomes active it sets lngPcOBJNR back to its own number. Calls passing
    ''' lngPcOBJNR then use 20170 even after another form has changed the shared value.
    ''' </summary>
    Private Sub frm20170_Personal_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        lngPcOBJNR = 20170
    End Sub

    Private Sub frm20170_Personal_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        lngPcOBJNR = 20170
    End Sub

    ''' <summary>
    ''' Offers only Yes or No, so closing cannot be cancelled here. With No, any unsaved edits are
    ''' dropped.
    ''' </summary>
    Private Sub frm20170_Personal_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If bolAEND = True Then
            strPcERRTXT = "Möchten Sie jetzt Ihre Änderungen speichern?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If intRESP = Windows.Forms.DialogResult.Yes Then
                subSPEICHERN()
            End If
        End If
    End Sub

#End Region

End Class
