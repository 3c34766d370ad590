''' <summary>
''' Maintains login names in tblKennwort, each with a password, a mandant and a standort, and lists
''' them in dgv01 from a query that adds the mandant and standort names. Clicking a grid row copies
''' it into the edit boxes and the cDB tKW fields. Saving looks the name up, inserts or overwrites
''' that row and reloads the grid. It then switches the session's strPcMANR/strPcSTORT to the saved
''' pair so a default parameter row is created if none exists, and restores the previous pair from
''' strPcALTMANR/strPcALTSTORT, also on error. Deleting refuses the strPcADMIN name, asks for
''' confirmation and writes a log line through funPROTOKOLL. The search buttons exchange values with
''' frmSUCHE through shared strPcSUCHTAB and strPcSUAUS1/2.
''' </summary>
Public Class frm20107_Kennwörter

#Region "Declarations"


#End Region

#Region "Form handlings"
    Private Sub frm20107_Kennwörter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lngPcOBJNR = 20107
        ' Remembers the session's mandant and standort so they can be restored after a save has
        ' switched them.
        strPcALTMANR = strPcMANR
        strPcALTSTORT = strPcSTORT

        strPcINH = "Sie können hier beliebig viele Benutzernamen erfassen. Der Name muss eindeutig sein. " +
            "Jedem Benutzernamen ist eine Mandantennummer und ein Standort zugewiesen. Wenn also z.B. der " +
            "Benutzername  Müller  den Mandant  5  und den Standort  1  zugewiesen bekam und Sie sich " +
            "mit dem Benutzernamen  Müller  anmelden, erfolgen alle Personaländerungen und -Planungen " +
            "nur für diesen Mandanten und für diesen Standort."
        lblHEADER.Text = strPcINH

        ' Inner joins mean a login name whose mandant or standort has no matching row does not
        ' appear in the grid; the list is sorted by name. The text is built in strPcSQL right
        ' before tKW_OPEN_SQL.
        strPcSQL = "SELECT tblKennwort.KWNAME, tblKennwort.KWKENN, tblKennwort.KWMANR, tblMandant.MABEZ, tblKennwort.KWSTORT, tblStandort.SOBEZ "
        strPcSQL = strPcSQL + "FROM (tblKennwort INNER JOIN tblMandant ON tblKennwort.KWMANR = tblMandant.MANR) "
        strPcSQL = strPcSQL + "INNER JOIN tblStandort ON tblKennwort.KWSTORT = tblStandort.SONR "
        strPcSQL = strPcSQL + "ORDER BY tblKennwort.KWNAME;"
        If cDB.tKW_OPEN_SQL() Then
            With dgv01
                ' Column indexes follow the SELECT order: 0 name, 1 password, 2 mandant number, 3
                ' its name, 4 standort number, 5 its name.
                .DataSource = cDB.dtKWF
                .Columns(0).Width = 120
                .Columns(0).HeaderText = "Benutzername"
                .Columns(1).HeaderText = "Kennwort"
                .Columns(1).Width = 120
                .Columns(2).HeaderText = "Mandant"
                .Columns(2).Width = 100
                .Columns(3).HeaderText = "Bezeichnung"
                .Columns(3).Width = 150
                .Columns(4).HeaderText = "Standort"
                .Columns(4).Width = 100
                .Columns(5).HeaderText = "Bezeichnung"
                .Columns(5).Width = 150
            End With
        End If
        txtKWNAME.Focus()
    End Sub
    Private Sub dgv01_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv01.CellClick
        ' Uses the grid's current row; the mandant and standort names (columns 3 and 5) go only to
        ' the text boxes, the other four also to the cDB tKW fields.
        Dim ROW As Integer = dgv01.CurrentRow.Index
        txtKWNAME.Text = dgv01.Item(0, ROW).Value
        cDB.tKWNAME = dgv01.Item(0, ROW).Value
        txtKWKENN.Text = dgv01.Item(1, ROW).Value
        cDB.tKWKENN = dgv01.Item(1, ROW).Value
        txtMANR.Text = dgv01.Item(2, ROW).Value
        cDB.tKWMANR = dgv01.Item(2, ROW).Value
        txtMATX.Text = dgv01.Item(3, ROW).Value
        txtSTONR.Text = dgv01.Item(4, ROW).Value
        cDB.tKWSTORT = dgv01.Item(4, ROW).Value
        txtSTOTX.Text = dgv01.Item(5, ROW).Value
        txtKWNAME.Focus()
    End Sub
    Private Sub tsb04_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub frm20107_Kennwörter_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        txtKWNAME.AutoSize = False
        txtKWNAME.Height = 25
        txtKWKENN.AutoSize = False
        txtKWKENN.Height = 25



        ' RESIZING MAIN MENU BANNER
        Dim FHS As String = Format(Me.Height / 2, "0")
        Dim FH As Integer = CInt(FHS)
        Dim FWS As String = Format(Me.Width / 2, "0")
        Dim FW As Integer = CInt(FWS)

        Panel1.Left = 0
        Dim ah As Integer = FH - 480
        If ah < 0 Then ah = 0
        Panel1.Top = ah
        Panel1.Width = Me.Width

        ' Alpha 180 lets the form background show faintly through the banner.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)
        ' Buttons and labels are placed by fixed offsets from the right edge so they follow the
        ' form width.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 300
        LBLH02.Left = Me.Width - 320
        BUTH03.Left = Me.Width - 440

        Panel2.Left = 0
        ' Panel2 is kept 78 pixels above the bottom edge.
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width

        ' The help, mail and phone row is repositioned only above a width of 1510; on narrower
        ' forms it keeps its last position.
        If Me.Width > 1510 Then

            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If

    End Sub
#End Region

#Region "Main panels"

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click

        ' Required fields are checked in order name, password, mandant, standort, using messages 1
        ' to 4 of object 20107; the first empty one stops the save.
        If txtKWNAME.Text Is DBNull.Value Or txtKWNAME.Text = "" Then
            If Not cMES.showMesForm(lngPcOBJNR, 1, "DE") Then
                strPcERRTXT = "Bitte geben Sie zunächst einen Benutzernamen ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        If txtKWKENN.Text Is DBNull.Value Or txtKWKENN.Text = "" Then
            If Not cMES.showMesForm(lngPcOBJNR, 2, "DE") Then
                strPcERRTXT = "Bitte geben Sie unbedingt ein Kennwort ein!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        If txtMANR.Text Is DBNull.Value Or txtMANR.Text = "" Then
            If Not cMES.showMesForm(lngPcOBJNR, 3, "DE") Then
                strPcERRTXT = "Bitte wählen Sie unbedingt einen Mandanten aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        If txtSTONR.Text Is DBNull.Value Or txtSTONR.Text = "" Then
            If Not cMES.showMesForm(lngPcOBJNR, 4, "DE") Then
                strPcERRTXT = "Bitte wählen Sie unbedingt einen Standort aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If

        Try
            With cDB
                ' The name is the lookup key: a name that is not found gets a new row, a found row
                ' is overwritten. Changing the name of a selected entry and saving therefore adds
                ' a second entry instead of renaming the old one.
                If cDB.tKW_OPEN Then
                    cDB.tKWNAME = txtKWNAME.Text
                    If cDB.tKW_FIND Then
                        If cDB.drKW Is Nothing Then
                            cDB.drKW = cDB.dtKW.NewRow
                            cDB.drKW("KWNAME") = txtKWNAME.Text
                            cDB.drKW("KWKENN") = txtKWKENN.Text
                            cDB.drKW("KWMANR") = txtMANR.Text
                            cDB.drKW("KWSTORT") = txtSTONR.Text
                            cDB.dtKW.Rows.Add(cDB.drKW)
                        Else
                            cDB.drKW("KWNAME") = txtKWNAME.Text
                            cDB.drKW("KWKENN") = txtKWKENN.Text
                            cDB.drKW("KWMANR") = txtMANR.Text
                            cDB.drKW("KWSTORT") = txtSTONR.Text
                        End If
                    End If
                    ' The table is closed and the grid reloaded after the update attempt, whether
                    ' or not it succeeded.
                    If cDB.tKW_UPDATE Then
                        lbl99.Visible = True
                        Timer1.Enabled = True
                    End If
                    cDB.tKW_CLOSE()

                    strPcSQL = "SELECT tblKennwort.KWNAME, tblKennwort.KWKENN, tblKennwort.KWMANR, tblMandant.MABEZ, tblKennwort.KWSTORT, tblStandort.SOBEZ "
                    strPcSQL = strPcSQL + "FROM (tblKennwort INNER JOIN tblMandant ON tblKennwort.KWMANR = tblMandant.MANR) "
                    strPcSQL = strPcSQL + "INNER JOIN tblStandort ON tblKennwort.KWSTORT = tblStandort.SONR "
                    strPcSQL = strPcSQL + "ORDER BY tblKennwort.KWNAME;"
                    If cDB.tKW_OPEN_SQL() Then
                        With dgv01
                            .DataSource = cDB.dtKWF
                            .Columns(0).Width = 120
                            .Columns(0).HeaderText = "Benutzername"
                            .Columns(1).HeaderText = "Kennwort"
                            .Columns(1).Width = 120
                            .Columns(2).HeaderText = "Mandant"
                            .Columns(2).Width = 100
                            .Columns(3).HeaderText = "Bezeichnung"
                            .Columns(3).Width = 150
                            .Columns(4).HeaderText = "Standort"
                            .Columns(4).Width = 100
                            .Columns(5).HeaderText = "Bezeichnung"
                            .Columns(5).Width = 150
                        End With
                    End If
                End If

                ' Create personal records
                strPcALTMANR = strPcMANR
                strPcALTSTORT = strPcSTORT
                ' The session is switched to the saved entry's mandant/standort so
                ' tPF_OPEN/tPF_FIND work on that pair's parameter row.
                strPcMANR = txtMANR.Text
                strPcSTORT = txtSTONR.Text
                ' Personal record: Freischaltung
                If cDB.tPF_OPEN Then
                    If cDB.tPF_FIND Then
                        ' Only a missing parameter row is created; an existing one is left
                        ' untouched.
                        If cDB.drPF Is Nothing Then
                            ' Defaults: next personnel number 1, Saturday, Sunday and holidays not
                            ' free, and empty text fields; the Monday to Friday flags are not set
                            ' here.
                            cDB.drPF = cDB.dtPF.NewRow
                            cDB.drPF("PFMANR") = strPcMANR
                            cDB.drPF("PFSTORT") = strPcSTORT
                            cDB.drPF("PFPENR") = 1
                            cDB.drPF("PFFREISA") = False
                            cDB.drPF("PFFREISO") = False
                            cDB.drPF("PFFREIFT") = False
                            cDB.drPF("PFLIZENZ") = ""
                            cDB.drPF("PFSMTP") = ""
                            cDB.drPF("PFEMUSR") = ""
                            cDB.drPF("PFEMPWD") = ""
                            cDB.drPF("PFEMUSR") = ""
                            cDB.drPF("PFEMPORT") = ""
                            cDB.drPF("PFEMAUTH") = False
                            cDB.drPF("PFEMSSL") = False
                            cDB.drPF("PFFTPADR") = ""
                            cDB.drPF("PFFTPPWD") = ""
                            cDB.drPF("PFFTPSTO") = ""
                            cDB.drPF("PFEXPATH") = ""
                            cDB.drPF("PFBILD") = ""
                            cDB.dtPF.Rows.Add(cDB.drPF)
                            cDB.tPF_UPDATE()
                        End If
                    End If
                End If

            End With


            ' Clears the edit boxes so the next entry starts empty.
            txtKWNAME.Text = ""
            txtKWKENN.Text = ""
            txtMANR.Text = ""
            txtMATX.Text = ""
            txtSTONR.Text = ""
            txtSTOTX.Text = ""

            ' Dieses Versehen hat schon Kopfschmerzen bereitet!
            strPcMANR = strPcALTMANR
            strPcSTORT = strPcALTSTORT

            txtKWNAME.Focus()

        Catch ex As Exception
            ' Restores the session pair here too, so a failure after the switch does not leave the
            ' user working on another mandant/standort.
            strPcMANR = strPcALTMANR
            strPcSTORT = strPcALTSTORT

            ' Reason keeps only the last 50 characters of the stack trace.
            strPcERRMES = ex.Message + vbLf + _
                        "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) + vbLf + _
                        "Source: " & ex.Source
            strPcERRTXT = "Fehler beim Speichern Auftrag: " + strPcERRMES
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try
    End Sub

    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click

        If txtKWNAME.Text = "" Then
            If Not cMES.showMesForm(lngPcOBJNR, 1, "DE") Then
                strPcERRTXT = "Bitte wählen Sie zunächst den zu löschenden Benutzernamen aus!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        ' The login name held in strPcADMIN cannot be deleted.
        If txtKWNAME.Text = strPcADMIN Then
            If Not cMES.showMesForm(lngPcOBJNR, 7, "DE") Then
                strPcERRTXT = "Der Benutzername  admin  kann nicht gelöscht werden!"
                MessageBox.Show(strPcERRTXT)
            End If
            Exit Sub
        End If
        ' When message 5 exists, its answer arrives in intRESP from the message form; otherwise
        ' the MessageBox defaults to No. Only vbYes continues.
        If Not cMES.showMesForm(lngPcOBJNR, 5, "DE") Then
            strPcERRTXT = "Möchten Sie wirklich löschen?"
            intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", _
                                      MessageBoxButtons.YesNo,
                                      MessageBoxIcon.Question, _
                                      MessageBoxDefaultButton.Button2)
        End If
        If intRESP <> vbYes Then
            Exit Sub
        End If

        Try
            If cDB.tKW_OPEN Then

                cDB.tKWNAME = txtKWNAME.Text

                ' Delete only marks the row; tKW_UPDATE then removes it from the database.
                If cDB.tKW_FIND Then
                    cDB.drKW.Delete()
                End If

                ' The text is prepared before the update and becomes the log line appended by
                ' funPROTOKOLL.
                strPcERRTXT = "Der Benutzername  " & txtKWNAME.Text & "  wurde gelöscht!"

                If cDB.tKW_UPDATE Then

                    If cMES.funPROTOKOLL(strPcERRTXT) Then
                        ' lbl98 appears only when both the database update and the log line
                        ' succeeded.
                        lbl98.Visible = True
                        Timer1.Enabled = True
                    End If

                    ' The table is closed and the grid reloaded only on this successful-update
                    ' path.
                    cDB.tKW_CLOSE()

                    strPcSQL = "SELECT tblKennwort.KWNAME, tblKennwort.KWKENN, tblKennwort.KWMANR, tblMandant.MABEZ, tblKennwort.KWSTORT, tblStandort.SOBEZ "
                    strPcSQL = strPcSQL + "FROM (tblKennwort INNER JOIN tblMandant ON tblKennwort.KWMANR = tblMandant.MANR) "
                    strPcSQL = strPcSQL + "INNER JOIN tblStandort ON tblKennwort.KWSTORT = tblStandort.SONR "
                    strPcSQL = strPcSQL + "ORDER BY tblKennwort.KWNAME;"
                    If cDB.tKW_OPEN_SQL() Then
                        With dgv01
                            .DataSource = cDB.dtKWF
                            .Columns(0).Width = 120
                            .Columns(0).HeaderText = "Benutzername"
                            .Columns(1).HeaderText = "Kennwort"
                            .Columns(1).Width = 120
                            .Columns(2).HeaderText = "Mandant"
                            .Columns(2).Width = 100
                            .Columns(3).HeaderText = "Bezeichnung"
                            .Columns(3).Width = 150
                            .Columns(4).HeaderText = "Standort"
                            .Columns(4).Width = 100
                            .Columns(5).HeaderText = "Bezeichnung"
                            .Columns(5).Width = 150
                        End With
                    End If
                End If
            End If

            txtKWNAME.Text = ""
            txtKWKENN.Text = ""
            txtMATX.Text = ""
            txtMANR.Text = ""
            txtSTONR.Text = ""
            txtSTOTX.Text = ""
            txtKWNAME.Focus()

        Catch ex As Exception

            strPcERRMES = ex.Message + vbLf + _
                        "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) + vbLf + _
                        "Source: " & ex.Source
            If Not cMES.showMesForm(lngPcOBJNR, 6, "DE") Then
                strPcERRTXT = "Fehler beim Löschen Benutzername: " + strPcERRMES
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            End If
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Shared by save and delete, so one tick hides both confirmation labels and stops the timer.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        lbl98.Visible = False
        lbl99.Visible = False
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens help modally, blocking this form until it closes.
    ''' </summary>
    Private Sub BUTHELP_Click(sender As Object, e As EventArgs) Handles BUTHELP.Click
        frm90100_Hilfe.ShowDialog()
    End Sub

#End Region


    Private Sub butMANR_Click(sender As Object, e As EventArgs) Handles butMANR.Click
        ' Results are cleared first, so cancelling the search (empty strPcSUAUS1) leaves the boxes
        ' unchanged.
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Mandanten"
        ' frmSUCHE reads strPcSUCHTAB to decide what to list and returns the selected number and
        ' text in strPcSUAUS1 and strPcSUAUS2.
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtMANR.Text = strPcSUAUS1
            txtMATX.Text = strPcSUAUS2
        End If
    End Sub

    Private Sub butSTO_Click(sender As Object, e As EventArgs) Handles butSTO.Click
        ' Same exchange as for mandants, with the search type "Standorte".
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Standorte"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtSTONR.Text = strPcSUAUS1
            txtSTOTX.Text = strPcSUAUS2
        End If
    End Sub
End Class
