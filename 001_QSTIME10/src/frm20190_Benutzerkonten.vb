''' <summary>
''' Form for one user's access entries. The user and function are chosen through search dialogs, the
''' grid is rebuilt from the database, a grid row is copied back into the checkboxes, and a save or
''' delete writes one entry before the grid is rebuilt.
''' </summary>
Public Class frm20190_Benutzerkonten

    ''' <summary>
    ''' Holds the value strPcUSER had before a save or delete, so the shared value can be put back
    ''' afterwards. The save also compares the chosen user against it.
    ''' </summary>
    Dim strALTUSER As String
    ''' <summary>
    ''' Holds the value lngPcOBJNR had before a save or delete, so the form's own number can be
    ''' restored after the function's number is swapped in.
    ''' </summary>
    Dim lngALTOBJNR As Long

    ''' <summary>
    ''' lngPcOBJNR is set to this form's number before subLIZENZ runs. The message lookups in the
    ''' button handlers later pass the same value to showMesForm.
    ''' </summary>
    Private Sub frm20190_Benutzerkonten_Load(sender As Object, e As EventArgs) Handles Me.Load
        lngPcOBJNR = 20190
        subLIZENZ()
    End Sub

    ''' <summary>
    ''' Makes the confirmation one-shot: the designer sets a 2000 ms interval, so lbl98 or lbl99 disappears
    ''' about two seconds after a save enables the timer, and the timer then stops itself.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Resets the input controls and rebuilds the grid from scratch. Columns are cleared and
    ''' re-added on every call, so repeated calls never stack columns.
    ''' </summary>
    Private Sub subANZEIGEN()
        Dim intIDX As Integer


        Try
            txtFUNK.Text = ""
            chkOPEN.Checked = False
            chkEDIT.Checked = False
            chkDEL.Checked = False
            chkCRE.Checked = False
            chkPRT.Checked = False

            With dgv01
                .Columns.Clear()
                ' Column order is fixed: function name, then open, edit, delete, create, print.
                ' dgv01_CellClick reads cells 1 to 5 in this same order.
                .Columns.Add("1", "Funktion (erlaubt = 1, nicht erlaubt = 0)")
                .Columns.Add("2", "Öffnen")
                .Columns.Add("3", "Ändern")
                .Columns.Add("4", "Löschen")
                .Columns.Add("5", "Anlegen")
                .Columns.Add("6", "Drucken")
                .Columns.Item(0).Width = 400       ' Funkt
                .Columns.Item(1).Width = 60       ' Lese
                .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(2).Width = 60       ' Update
                .Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(3).Width = 60       ' Delete
                .Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(4).Width = 60       ' Create
                .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns.Item(5).Width = 60       ' Druck
                .Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End With

            cDB.dtAC.Clear()
            ' Loads only entries with ACTYP 2 for the name bound to the single parameter. That
            ' name is strPcINH, which butUSER_Click sets before it calls this method.
            strPcSQL = "SELECT tblAccessControl.ACOBJEKT, tblAccessControl.ACOFF, tblAccessControl.ACAEN, " &
                "tblAccessControl.ACLOE, tblAccessControl.ACNEU, tblAccessControl.ACDRU " &
                "FROM tblAccessControl WHERE (((tblAccessControl.ACTYP)=2) AND ((tblAccessControl.ACNAME)=?));"
            cDB.cmACF = cDB.CRECOMM(strPcSQL, strPcINH)
            ' Both tables must open: the access rows give the flags, and the object table gives
            ' the readable function names.
            If cDB.tAC_OPEN_SQL() = True And cDB.tOJ_OPEN = True Then
                intPcGES = cDB.dtACF.Rows.Count

                If intPcGES > 0 Then
                    intIDX = 0
                    For Each cDB.drACF In cDB.dtACF.Rows
                        With dgv01
                            ' Builds a DataTable.Select filter. An ACOBJEKT of 20190, for example,
                            ' gives "OBJNR = 20190 AND OBJLANG = 'DE'", so only the German name is
                            ' matched.
                            strPcKRIT = "OBJNR = " & CStr(CLng(cDB.drACF("ACOBJEKT"))) & " AND OBJLANG = 'DE'"
                            dtROWS = cDB.dtOJ.Select(strPcKRIT)
                            If dtROWS.Length > 0 Then
                                .Rows.Add(CStr(dtROWS(0)("OBJBEZ")))
                            Else
                                Continue For
                            End If
                            ' Each Boolean flag is written as the text "1" or "0", which matches
                            ' the header's legend. The click handler compares these cells with
                            ' "1".
                            If CBool(cDB.drACF("ACOFF")) = True Then
                                .Rows(intIDX).Cells(1).Value = "1"
                            Else
                                .Rows(intIDX).Cells(1).Value = "0"
                            End If

                            If CBool(cDB.drACF("ACAEN")) = True Then
                                .Rows(intIDX).Cells(2).Value = "1"
                            Else
                                .Rows(intIDX).Cells(2).Value = "0"
                            End If

                            If CBool(cDB.drACF("ACLOE")) = True Then
                                .Rows(intIDX).Cells(3).Value = "1"
                            Else
                                .Rows(intIDX).Cells(3).Value = "0"
                            End If

                            If CBool(cDB.drACF("ACNEU")) = True Then
                                .Rows(intIDX).Cells(4).Value = "1"
                            Else
                                .Rows(intIDX).Cells(4).Value = "0"
                            End If

                            If CBool(cDB.drACF("ACDRU")) = True Then
                                .Rows(intIDX).Cells(5).Value = "1"
                            Else
                                .Rows(intIDX).Cells(5).Value = "0"
                            End If
                        End With

                        intIDX = intIDX + 1
                    Next
                End If

                cDB.tOJ_CLOSE()
            End If

        Catch ex As Exception
            strPcERRMES = ex.Message & vbLf &
                "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf &
                "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(20190, 2, "DE") = False Then
                strPcERRTXT = "Fehler beim Anzeigen Benutzerkonto!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!",
                                          MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                          MessageBoxDefaultButton.Button2)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Reverses the encoding of subANZEIGEN. Clicking any cell copies the function name into
    ''' txtFUNK and turns each "1" cell into a checked box, so the entry can be edited and saved
    ''' again.
    ''' </summary>
    Private Sub dgv01_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgv01.CellClick
        Dim intIDX As Integer


        intIDX = dgv01.CurrentRow.Index
        With dgv01
            txtFUNK.Text = CStr(.Item(0, intIDX).Value)
            If CStr(.Item(1, intIDX).Value) = "1" Then
                chkOPEN.Checked = True
            Else
                chkOPEN.Checked = False
            End If
            If CStr(.Item(2, intIDX).Value) = "1" Then
                chkEDIT.Checked = True
            Else
                chkEDIT.Checked = False
            End If
            If CStr(.Item(3, intIDX).Value) = "1" Then
                chkDEL.Checked = True
            Else
                chkDEL.Checked = False
            End If
            If CStr(.Item(4, intIDX).Value) = "1" Then
                chkCRE.Checked = True
            Else
                chkCRE.Checked = False
            End If
            If CStr(.Item(5, intIDX).Value) = "1" Then
                chkPRT.Checked = True
            Else
                chkPRT.Checked = False
            End If
        End With
    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the checkbox state for the chosen user and function. Nothing is written unless a
    ''' function name has been entered.
    ''' </summary>
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click

        If txtFUNK.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine Funktion aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        Try
            If cDB.tOJ_OPEN() = True Then
                ' Turns the displayed function name back into its OBJNR. Single quotes are doubled
                ' so the filter stays valid: a name such as O'Brien becomes 'O''Brien'.
                strPcKRIT = "OBJBEZ = '" & txtFUNK.Text.Replace("'", "''") & "' AND OBJLANG = 'DE'"
                dtROWS = cDB.dtOJ.Select(strPcKRIT)
                If dtROWS.Length > 0 Then
                    cDB.tACOBJ = CLng(dtROWS(0)("OBJNR"))
                Else
                    If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                        strPcERRTXT = "Bitte wählen Sie zunächst eine Funktion aus!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    Exit Sub
                End If
            End If
            ' Swaps the shared values for the chosen user and function, so the cDB calls below run
            ' while strPcUSER and lngPcOBJNR hold the selection. The lines near the end put both
            ' back.
            strALTUSER = strPcUSER
            strPcUSER = txtUSER.Text
            lngALTOBJNR = lngPcOBJNR
            lngPcOBJNR = cDB.tACOBJ

            ' When the chosen user equals the earlier strPcUSER value, nothing is written and a
            ' message is shown instead.
            If txtUSER.Text <> strALTUSER Then
                If cDB.tAC_OPEN() = True Then
                    If cDB.tAC_FIND() = True Then
                        ' If the search finds no existing row, drAC is Nothing and a new row is
                        ' built. It gets type 2, the user, the object number and all five flags.
                        ' Otherwise the found row's flags are overwritten in place.
                        If cDB.drAC Is Nothing Then
                            cDB.drAC = cDB.dtAC.NewRow
                            cDB.drAC.Item("ACTYP") = 2
                            cDB.drAC.Item("ACNAME") = strPcUSER
                            cDB.drAC.Item("ACOBJEKT") = lngPcOBJNR
                            If chkOPEN.Checked = True Then
                                cDB.drAC.Item("ACOFF") = True
                            Else
                                cDB.drAC.Item("ACOFF") = False
                            End If
                            If chkEDIT.Checked = True Then
                                cDB.drAC.Item("ACAEN") = True
                            Else
                                cDB.drAC.Item("ACAEN") = False
                            End If
                            If chkDEL.Checked = True Then
                                cDB.drAC.Item("ACLOE") = True
                            Else
                                cDB.drAC.Item("ACLOE") = False
                            End If
                            If chkCRE.Checked = True Then
                                cDB.drAC.Item("ACNEU") = True
                            Else
                                cDB.drAC.Item("ACNEU") = False
                            End If
                            If chkPRT.Checked = True Then
                                cDB.drAC.Item("ACDRU") = True
                            Else
                                cDB.drAC.Item("ACDRU") = False
                            End If
                            cDB.dtAC.Rows.Add(cDB.drAC)
                        Else
                            If chkOPEN.Checked = True Then
                                cDB.drAC.Item("ACOFF") = True
                            Else
                                cDB.drAC.Item("ACOFF") = False
                            End If
                            If chkEDIT.Checked = True Then
                                cDB.drAC.Item("ACAEN") = True
                            Else
                                cDB.drAC.Item("ACAEN") = False
                            End If
                            If chkDEL.Checked = True Then
                                cDB.drAC.Item("ACLOE") = True
                            Else
                                cDB.drAC.Item("ACLOE") = False
                            End If
                            If chkCRE.Checked = True Then
                                cDB.drAC.Item("ACNEU") = True
                            Else
                                cDB.drAC.Item("ACNEU") = False
                            End If
                            If chkPRT.Checked = True Then
                                cDB.drAC.Item("ACDRU") = True
                            Else
                                cDB.drAC.Item("ACDRU") = False
                            End If
                        End If
                    End If
                    ' The confirmation label and its hide timer start only when the update reports
                    ' success.
                    If cDB.tAC_UPDATE() = True Then
                        lbl99.Visible = True
                        Timer1.Enabled = True
                    End If
                    cDB.tAC_CLOSE()
                End If
            Else
                strPcERRTXT = "Das Verwalten eigener Zugriffsrechte ist nicht möglich!"
                MessageBox.Show(strPcERRTXT)
            End If

            strPcUSER = strALTUSER
            lngPcOBJNR = lngALTOBJNR
            ' tAC_FIND has set the rights flags to the edited user's entry; back to the own ones.
            cDB.tAC_READ()

            ' Rebuilding the grid clears the inputs, and the lines after it clear them again and
            ' move focus to txtFUNK, ready for the next function.
            subANZEIGEN()

            txtFUNK.Text = ""
            chkOPEN.Checked = False
            chkEDIT.Checked = False
            chkDEL.Checked = False
            chkCRE.Checked = False
            chkPRT.Checked = False
            txtFUNK.Focus()
        Catch ex As Exception
            If strALTUSER IsNot Nothing Then strPcUSER = strALTUSER : lngPcOBJNR = lngALTOBJNR : cDB.tAC_READ()
            strPcERRMES = ex.Message & vbLf &
            "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf &
            "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            If cMES.showMesForm(20190, 3, "DE") = False Then
                strPcERRTXT = "Fehler beim Speichern Benutzerkont0!"
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!",
                                          MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                          MessageBoxDefaultButton.Button2)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the chosen user's entry for the chosen function after a confirmation. It uses the
    ''' same name lookup and value swap as the save.
    ''' </summary>
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click

        If txtFUNK.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "Bitte wählen Sie zunächst eine Funktion aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        Try
            If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                strPcERRTXT = "Soll der Benutzerkonteneintrag wirklich gelöscht werden?"
                ' Button2 makes "No" the default, so pressing Enter does not delete.
                intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!",
                                          MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                                          MessageBoxDefaultButton.Button2)
            End If
            ' 6 is the numeric value of DialogResult.Yes, so any other answer leaves the entry
            ' untouched.
            If intRESP <> vbYes Then Exit Sub

            If cDB.tOJ_OPEN() = True Then
                strPcKRIT = "OBJBEZ = '" & txtFUNK.Text.Replace("'", "''") & "' AND OBJLANG = 'DE'"
                dtROWS = cDB.dtOJ.Select(strPcKRIT)
                If dtROWS.Length > 0 Then
                    cDB.tACOBJ = CLng(dtROWS(0)("OBJNR"))
                Else
                    If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                        strPcERRTXT = "Bitte wählen Sie zunächst eine Funktion aus!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    Exit Sub
                End If
            End If
            strALTUSER = strPcUSER
            strPcUSER = txtUSER.Text
            lngALTOBJNR = lngPcOBJNR
            lngPcOBJNR = cDB.tACOBJ

            If cDB.tAC_OPEN() = True Then
                If cDB.tAC_FIND() = True And Not cDB.drAC Is Nothing Then
                    ' Delete only marks the row as deleted. tAC_UPDATE then writes that removal,
                    ' and the status label is shown only when tAC_FIND found a row.
                    cDB.drAC.Delete()
                    cDB.tAC_UPDATE()
                    lbl98.Visible = True
                    Timer1.Enabled = True
                End If
            End If
            cDB.tAC_CLOSE()

            strPcUSER = strALTUSER
            lngPcOBJNR = lngALTOBJNR
            ' tAC_FIND has set the rights flags to the edited user's entry; back to the own ones.
            cDB.tAC_READ()

            subANZEIGEN()

            txtFUNK.Text = ""
            chkOPEN.Checked = False
            chkEDIT.Checked = False
            chkDEL.Checked = False
            chkCRE.Checked = False
            chkPRT.Checked = False
            txtFUNK.Focus()
        Catch ex As Exception
            If strALTUSER IsNot Nothing Then strPcUSER = strALTUSER : lngPcOBJNR = lngALTOBJNR : cDB.tAC_READ()
            strPcERRMES = ex.Message & vbLf &
            "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf &
            "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            strPcERRTXT = "Fehler beim Löschen Benutzerkonto!"
            MessageBox.Show(strPcERRTXT)
        End Try

    End Sub

    ''' <summary>
    ''' Lays the form out again relative to its current size. For example, a height of 1000 gives
    ''' intHFENS 500 and Panel1.Top 20. Heights of 960 or less clamp the header to the top edge.
    ''' </summary>
    Private Sub frm20190_Benutzerkonten_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim intHFENS As Integer
        Dim intWFENS As Integer
        Dim intTOP As Integer


        ' Format returns a string, and assigning it to an Integer converts it back, so this rounds
        ' half the height to a whole number.
        intHFENS = Format(Height / 2, "0")
        intWFENS = Format(Width / 2, "0")

        Panel1.Left = 0
        intTOP = intHFENS - 480
        If intTOP < 0 Then
            intTOP = 0
        End If
        Panel1.Top = intTOP
        Panel1.Width = Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' The header buttons are anchored from the right edge. At the designer width of 1457,
        ' BUTH01 sits at 1307, BUTH02 at 1157 and BUTH03 at 1017.
        BUTH01.Left = Width - 150
        LBLH01.Left = Width - 170

        BUTH02.Left = Width - 300
        LBLH02.Left = Width - 320

        BUTH03.Left = Width - 440

        Panel2.Left = 0
        Panel2.Top = Height - 78
        Panel2.Width = Width

        ' The footer items are moved only on forms wider than 1510 pixels. On narrower forms they
        ' keep their designer positions.
        If Width > 1510 Then
            LBLHELP.Left = Width - 700
            BUTHELP.Left = Width - 735
            LBLMAIL.Left = Width - 1050
            BUTMAIL.Left = Width - 1100
            PICFON.Left = Width - 1500
            LBLFON.Left = Width - 1450
        End If

    End Sub

    ''' <summary>
    ''' Clears both result slots before the search dialog opens, so an empty strPcSUAUS1 afterwards
    ''' means nothing was picked. A pick also becomes strPcINH, the query parameter, and the grid is
    ''' reloaded for that user.
    ''' </summary>
    Private Sub butUSER_Click(sender As Object, e As EventArgs) Handles butUSER.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Benutzer"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtUSER.Text = strPcSUAUS1
            strPcINH = strPcSUAUS1
            subANZEIGEN()
        End If
    End Sub

    ''' <summary>
    ''' The same search pattern over "Objekte", but only txtFUNK is filled. The grid and the
    ''' checkboxes are left unchanged.
    ''' </summary>
    Private Sub butFUNK_Click(sender As Object, e As EventArgs) Handles butFUNK.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Objekte"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtFUNK.Text = strPcSUAUS1
        End If
    End Sub
End Class
