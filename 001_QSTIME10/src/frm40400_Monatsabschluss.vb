Imports System.Data.OleDb
Partial Public Class frm40400_Monatsabschluss
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Year and month of the period to close; Load sets them to the month before today, and they
    ''' seed the year and month combo boxes.
    ''' </summary>
    Dim intJAHR As Integer
    Dim intMONAT As Integer
    ''' <summary>
    ''' Department and employee number bounds. Each lower bound takes the first number read and each
    ''' upper bound the last, so they span the whole sorted list.
    ''' </summary>
    Dim strVONABTL As String
    Dim strBISABTL As String
    Dim strVONPN As String
    Dim strBISPN As String

    Dim bolFREIFT As Boolean                 'Feiertag frei
    ''' <summary>
    ''' Number of weekdays (Monday to Sunday) not flagged free for the site, from 0 to 7. The
    ''' holiday flag bolFREIFT is read but not counted here.
    ''' </summary>
    Dim intANZTAG As Integer

    Friend WithEvents cbxMONAT As System.Windows.Forms.ComboBox
    Friend WithEvents cbxJAHR As System.Windows.Forms.ComboBox
    Friend WithEvents rbt3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbt1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BUTMAIL As System.Windows.Forms.Button
    Friend WithEvents BUTHELP As System.Windows.Forms.Button
    Friend WithEvents LBLHELP As System.Windows.Forms.Label
    Friend WithEvents LBLMAIL As System.Windows.Forms.Label
    Friend WithEvents LBLFON As System.Windows.Forms.Label
    Friend WithEvents PICFON As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LBLH01 As System.Windows.Forms.Label
    Friend WithEvents LBLH03 As System.Windows.Forms.Label
    Friend WithEvents BUTH04 As System.Windows.Forms.Button
    Friend WithEvents BUTH03 As System.Windows.Forms.Button
    Friend WithEvents BUTH01 As System.Windows.Forms.Button
    Friend WithEvents LBLH04 As System.Windows.Forms.Label
    Friend WithEvents BUTH05 As System.Windows.Forms.Button
    Friend WithEvents cbxBISPN As System.Windows.Forms.ComboBox
    Friend WithEvents cbxVONPN As System.Windows.Forms.ComboBox
    Friend WithEvents cbxBISABTL As System.Windows.Forms.ComboBox
    Friend WithEvents cbxVONABTL As System.Windows.Forms.ComboBox
    Friend WithEvents lblMOAB As System.Windows.Forms.Label

    Private Sub frm40400_Monatsabschluss_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Point.IsEmpty is True only at (0,0). In that case, such as on the first run before
            ' FormClosing has saved anything, the designer's size and location stay in effect.
            If My.Settings.frm40400_Monatsabschluss_Position.IsEmpty Then
            Else
                Me.Size = My.Settings.frm40400_Monatsabschluss_Size
                Me.Location = My.Settings.frm40400_Monatsabschluss_Position
            End If

            ' The object number set here is the one the Catch block passes to cMES.showMesForm.
            lngPcOBJNR = 40400                'Pc-Objektnummer

            ' Format returns text that is implicitly converted to Integer. The month is then
            ' stepped back by one, so a January run yields month 12 of the previous year.
            intJAHR = Format(Today(), "yyyy")
            intMONAT = Format(Today(), "MM")
            intMONAT -= 1
            If intMONAT = 0 Then
                intMONAT = 12
                intJAHR -= 1
            End If

            ' When cDB.tAC_READ is True and cDB.tACOFF is False, the form closes before any data
            ' is read. The message box appears only if cMES.showMesForm returns False.
            If cDB.tAC_READ Then
                If Not cDB.tACOFF Then
                    If Not cMES.showMesForm(100, 1, "DE") Then
                        strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                        intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    End If
                    Me.Close()
                    Exit Sub
                End If
            End If
            cDB.tMOF_CLOSE()
            Dim MOAB As String = "noch keiner"
            Using conn As New OleDbConnection(strPcCONFIL)
                ' The site parameter row is selected by the positional OLE DB placeholders, filled
                ' in the order the parameters are added: company first, then site.
                Dim strSELECT As String = "SELECT * FROM tblParameter WHERE (((tblParameter.PFMANR)=?) AND ((tblParameter.PFSTORT)=?));"
                Using cmd As New OleDbCommand(strSELECT, conn)
                    cmd.Parameters.AddWithValue("@p1", strPcMANR)
                    cmd.Parameters.AddWithValue("@p2", strPcSTORT)
                    conn.Open()
                    Dim reader As OleDbDataReader = cmd.ExecuteReader()
                    If reader.HasRows Then
                        ' If several rows match, every flag and intANZTAG come from the last row
                        ' read. With no row, all flags stay False.
                        While reader.Read
                            bolFREIMO = reader.Item("PFFREIMO")
                            bolFREIDI = reader.Item("PFFREIDI")
                            bolFREIMI = reader.Item("PFFREIMI")
                            bolFREIDO = reader.Item("PFFREIDO")
                            bolFREIFR = reader.Item("PFFREIFR")
                            bolFREISA = reader.Item("PFFREISA")
                            bolFREISO = reader.Item("PFFREISO")
                            bolFREIFT = reader.Item("PFFREIFT")

                            ' Counts the working weekdays. For example, with only Saturday and
                            ' Sunday free, the seven checks add 1 five times, giving 5.
                            intANZTAG = 0
                            If Not bolFREIMO Then intANZTAG += 1
                            If Not bolFREIDI Then intANZTAG += 1
                            If Not bolFREIMI Then intANZTAG += 1
                            If Not bolFREIDO Then intANZTAG += 1
                            If Not bolFREIFR Then intANZTAG += 1
                            If Not bolFREISA Then intANZTAG += 1
                            If Not bolFREISO Then intANZTAG += 1
                        End While
                    End If
                    reader.Close()
                    conn.Close()
                    conn.Dispose()
                End Using
            End Using

            ' The rows are sorted newest first, so the loop below takes only the first row as the
            ' latest closed month.
            strPcSQL = "SELECT tblMonatsabschluss.MOMANR, tblMonatsabschluss.MOSTORT, tblMonatsabschluss.MOJAHR, tblMonatsabschluss.MOMONAT "
            strPcSQL += "From tblMonatsabschluss "
            strPcSQL += "WHERE (((tblMonatsabschluss.MOMANR)=?) AND ((tblMonatsabschluss.MOSTORT)=?)) "
            strPcSQL += "ORDER BY tblMonatsabschluss.MOJAHR DESC , tblMonatsabschluss.MOMONAT DESC;"
            cDB.cmMOF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT)
            If cDB.tMO_OPEN_SQL Then
                For Each cDB.drMOF In cDB.dtMOF.Rows
                    ' Month and year are joined with a dot as stored, with no zero padding. When
                    ' no closing exists, MOAB keeps its default text.
                    MOAB = cDB.drMOF.Item("MOMONAT") & "." & cDB.drMOF.Item("MOJAHR")
                    Exit For
                Next
            End If
            lblMOAB.Text = "letzter Monatsabschluss:  " & MOAB

            ' This query is only prepared here. It runs inside cDB.tPN_OPEN_SQL, whose result
            ' decides whether the combo boxes are filled.
            strPcSQL = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblAbteilung.ABNR, tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR FROM tblAbteilung INNER JOIN tblPersonal ON (tblAbteilung.ABNR = tblPersonal.PNABTL) AND (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) AND (tblAbteilung.ABMANR = tblPersonal.PNMANR) WHERE (((tblPersonal.PNMANR) Like ?) AND ((tblPersonal.PNSTORT) Like ?)) ORDER BY tblPersonal.PNNR;"
            cDB.cmPNF = cDB.CRECOMM(strPcSQL, strPcMANR, strPcSTORT)

            ' strPcSQLAB is assigned before the open calls that follow. VB's And evaluates both
            ' operands, so both opens always run, and both must succeed for the lists to be filled
            ' and closed.
            strPcSQLAB = "SELECT ABNR, ABBEZ FROM tblAbteilung WHERE ((ABMANR LIKE ?) And (ABSTORT LIKE ?)) ORDER BY ABNR;"
            If cDB.tPN_OPEN_SQL And cDB.tAB_OPEN_SQL Then
                For Each cDB.drABF In cDB.dtABF.Rows
                    ' Because ABNR is sorted ascending, the first row sets the lower bound and the
                    ' last row the upper bound. Each item shows the number and the name, separated
                    ' by three spaces.
                    If strVONABTL = "" Then strVONABTL = cDB.drABF.Item("ABNR")
                    strBISABTL = cDB.drABF.Item("ABNR")
                    strPcINH = cDB.drABF.Item("ABNR") & "   " & cDB.drABF.Item("ABBEZ")
                    cbxVONABTL.Items.Add(New ComboItem(strPcINH, ""))
                    cbxBISABTL.Items.Add(New ComboItem(strPcINH, ""))
                Next
                ' Only the bare department number goes into the Text, not the full item text with
                ' the name.
                cbxVONABTL.Text = strVONABTL
                cbxBISABTL.Text = strBISABTL

                For Each cDB.drPNF In cDB.dtPNF.Rows
                    ' Works the same as the department loop, ordered by PNNR. Items read "number
                    ' last name, first name", while the Text holds just the number.
                    If strVONPN = "" Then strVONPN = cDB.drPNF.Item("PNNR")
                    strBISPN = cDB.drPNF.Item("PNNR")
                    strPcINH = cDB.drPNF.Item("PNNR") & "   " & cDB.drPNF.Item("PNNACH") & ", " & cDB.drPNF.Item("PNVOR")
                    cbxVONPN.Items.Add(New ComboItem(strPcINH, ""))
                    cbxBISPN.Items.Add(New ComboItem(strPcINH, ""))
                Next
                cbxVONPN.Text = strVONPN
                cbxBISPN.Text = strBISPN

                cDB.tPN_CLOSE_SQL()
                cDB.tAB_CLOSE()
            End If

            cbxJAHR.Text = intJAHR
            Dim iJ As Integer
            ' Offers the selected year and the two years before it. For a default year Y, the
            ' items are Y-2, Y-1 and Y.
            For iJ = intJAHR - 2 To intJAHR
                cbxJAHR.Items.Add(New ComboItem(iJ, ""))
            Next
            ' The "00" format pads to two digits, so month 3 shows as "03", matching the 01 to 12
            ' items added below.
            cbxMONAT.Text = Format(intMONAT, "00")
            For intI As Integer = 1 To 12
                cbxMONAT.Items.Add(New ComboItem(Format(intI, "00"), ""))
            Next

        Catch ex As Exception
            ' The message joins the exception text with the last 50 characters of the stack trace.
            strPcERRMES = ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            ' A message box is shown only when cMES.showMesForm returns False.
            If Not cMES.showMesForm(lngPcOBJNR, 1, "DE") Then
                strPcERRTXT = "Fehler beim Öffnen AnwesendMonat: " & strPcERRMES
                MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try
    End Sub
    Private Sub frm40400_Monatsabschluss_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Stores the size and location that Load restores the next time the form opens, unless
            ' the location is (0,0).
            My.Settings.frm40400_Monatsabschluss_Size = Me.Size
            My.Settings.frm40400_Monatsabschluss_Position = Me.Location
            My.Settings.Save()
        Catch ex As Exception
            Debug.Assert(False)
            Trace.WriteLine("Fehler beim Schließen: Wo: " & ex.StackTrace & " Was: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each of the three handlers clears the other two buttons, so at most one of rbt1 to rbt3
    ''' stays checked.
    ''' </summary>
    Private Sub rbt2_CheckedChanged(sender As Object, e As EventArgs) Handles rbt2.CheckedChanged
        If rbt2.Checked Then
            rbt1.Checked = False
            rbt3.Checked = False
        End If
    End Sub

    Private Sub rbt1_CheckedChanged(sender As Object, e As EventArgs) Handles rbt1.CheckedChanged
        If rbt1.Checked Then
            rbt2.Checked = False
            rbt3.Checked = False
        End If
    End Sub

    Private Sub rbt3_CheckedChanged(sender As Object, e As EventArgs) Handles rbt3.CheckedChanged
        If rbt3.Checked Then
            rbt1.Checked = False
            rbt2.Checked = False
        End If
    End Sub
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        'Verlassen
        Me.Close()
    End Sub
    Private Sub frm40400_Monatsabschluss_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Half the form height and width, rounded through Format to whole pixels.
        Dim intTOP As Integer = Format(Me.Height / 2, "0")
        Dim intLEFT As Integer = Format(Me.Width / 2, "0")

        'Menü mittig Oben
        Panel1.Left = 0
        ' Places the menu bar 480 px above the vertical middle, but never above the top edge. A
        ' height of 1200 gives 600 - 480 = 120, while a height of 900 gives -30, which is clamped
        ' to 0.
        Dim MyTop As Integer = intTOP - 480
        If MyTop < 0 Then MyTop = 0
        Panel1.Top = MyTop
        Panel1.Width = Me.Width
        ' SteelBlue with alpha 180, so the bar is partly transparent.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' The menu buttons keep fixed distances from the right edge, and each label sits 20 px
        ' left of its button. At a width of 1000, BUTH01 is at 850 and LBLH01 at 830.
        BUTH01.Left = Me.Width - 150     'verlassen
        LBLH01.Left = Me.Width - 170
        BUTH03.Left = Me.Width - 305     'Bearbeiten
        LBLH03.Left = Me.Width - 325
        BUTH04.Left = Me.Width - 435     'drucken
        LBLH04.Left = Me.Width - 455
        BUTH05.Left = Me.Width - 655     'Größeumschalten
        'Information unten
        Panel2.Left = 0
        ' Keeps the info bar 78 px above the bottom of the form, across its full width.
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width
        ' The help, mail and phone items move only when the width exceeds 1510; otherwise they
        ' keep their last positions. At a width of 1600, PICFON lands at 100, LBLFON at 150,
        ' BUTMAIL at 500 and BUTHELP at 865.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700     'Hilfe
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050    'Mail
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500     'Telefon
            LBLFON.Left = Me.Width - 1450
        End If
    End Sub
End Class
