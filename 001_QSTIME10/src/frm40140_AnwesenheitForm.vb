''' <summary>
''' Builds and shows a one-day attendance list by merging three sources into the temporary table
''' ttmpAnwesendTag, then binding that table to the grid dgvAT. subSQL empties the table, adds
''' everyone on the shift plan as "not present", overlays calendar absences, and then walks the
''' clock bookings person by person, filling up to nine time/key slots and setting a hint when a
''' start key has no matching end key. subANZEIGE reads the table back for the date range held in
''' intVONDAT and intBISDAT. The buttons, date picker and filter fields only change those fields or
''' strABTL and strKST, then call subSQL again. Correction and print work from the same temporary
''' table, and they receive the selected person and day through shared global variables.
''' </summary>
Public Class frm40140_AnwesenheitForm

    ''' <summary>
    ''' Lower and upper bounds of the day range as yyyyMMdd integers. Every query in subSQL and
    ''' subANZEIGE passes these two values. Load and the day buttons set both to the same value, so
    ''' the list covers exactly one day.
    ''' </summary>
    Private intVONDAT As Integer
    Private intBISDAT As Integer
    Private strAKTDAT As String
    ''' <summary>
    ''' Department filter passed as a Like pattern. "%" matches every department, and BUTH05 falls
    ''' back to it when txtABNR is empty.
    ''' </summary>
    Private strABTL As String
    ''' <summary>
    ''' Cost-centre Like pattern, used the same way as strABTL. Only Load and BUTH05 assign it, so a
    ''' cost centre picked with butKST takes effect at the next BUTH05 click.
    ''' </summary>
    Private strKST As String
    ''' <summary>
    ''' Working day as a Date. The day buttons step it, the print header shows it, and it is handed
    ''' to the correction form. The picker handler sets it to the end date it has just read.
    ''' </summary>
    Private datDATUM As Date

    ''' <summary>
    ''' Holds "VONDAT" or "BISDAT", depending on which date text box last had focus.
    ''' dtpDATUM_ValueChanged uses it to decide which bound the picked date replaces.
    ''' </summary>
    Private strWOHER As String
    ''' <summary>
    ''' Scratch field for the dd.MM.yyyy text written to ATDATTX. Each insert in subSQL overwrites
    ''' it.
    ''' </summary>
    Private strDATUM As String

    ''' <summary>
    ''' Makes the same cDB.tAT_CLOSE_SQL call that each rebuild in this form makes before it starts.
    ''' </summary>
    Private Sub frm40140_AnwesenheitForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        cDB.tAT_CLOSE_SQL()
    End Sub

    ''' <summary>
    ''' Starts on today with no department or cost-centre filter, sets both date boxes to today, and
    ''' builds the list straight away. strWOHER starts as "VONDAT", so the first picker change sets
    ''' both bounds.
    ''' </summary>
    Private Sub frm40140_AnwesenheitForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        strWOHER = "VONDAT"

        ' aktuelle OBJEKT Nr. für Listensuche und Hilfe 
        lngPcOBJNR = 40140
        ' Day stepping starts from this value. It also holds the current time of day, but only its
        ' date part is formatted later.
        datDATUM = Now
        ' Format returns a text such as "YYYYMMDD", which is converted implicitly to an Integer.
        ' The queries can compare it numerically with the integer date columns.
        intVONDAT = Format(Now, "yyyyMMdd")
        intBISDAT = intVONDAT
        ' lngPcDATUM is shared beyond this form and receives the same yyyyMMdd value.
        lngPcDATUM = intVONDAT
        ' "%" is the Like wildcard, so with both filters set to it the queries return every
        ' department and cost centre.
        strABTL = "%"
        strKST = "%"
        txtVONDAT.Text = Format(Now, "dd.MM.yyyy").ToString
        txtBISDAT.Text = Format(Now, "dd.MM.yyyy").ToString

        ' The grid is filled at load time because subSQL ends by calling subANZEIGE.
        Call subSQL()
    End Sub

    ''' <summary>
    ''' Lays the form out against its current size instead of using the designer's fixed positions.
    ''' The header panel is placed near the vertical middle, the toolbar buttons are anchored to the
    ''' right edge at fixed offsets, the footer sits at the bottom, and the grid stretches with the
    ''' window.
    ''' </summary>
    Private Sub frm40140_AnwesenheitForm_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Dim pAt01 As Integer
        Dim pAl01 As Integer
        Dim pTop01 As Integer

        ' The division result is rounded to whole pixels with Format and then converted back to an
        ' Integer. pAl01 is computed but never read later in this method.
        pAt01 = Format(Me.Height / 2, "0")
        pAl01 = Format(Me.Width / 2, "0")

        Panel1.Left = 0
        ' The header panel sits 480 px above the vertical middle, clamped at 0. For example, a
        ' height of 1000 gives 500 − 480 = 20. A height below 960 gives a negative value, so the
        ' panel stays at the top.
        pTop01 = pAt01 - 480
        If pTop01 < 0 Then pTop01 = 0
        Panel1.Top = pTop01
        Panel1.Width = Me.Width
        prb01.Width = Me.Width
        ' A semi-transparent SteelBlue (alpha 180) replaces the designer's LightSteelBlue on every
        ' resize.
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        ' Each button and its "|" separator label keep a fixed distance from the right edge, so
        ' the toolbar order ZURÜCK, TAG VOR, TAG ZURÜCK, DRUCKEN, AKTUALISIEREN, KORREKTUR is kept
        ' at any width.
        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 284
        LBLH02.Left = Me.Width - 304
        BUTH03.Left = Me.Width - 448
        LBLH03.Left = Me.Width - 468
        BUTH04.Left = Me.Width - 594
        LBLH04.Left = Me.Width - 614
        BUTH05.Left = Me.Width - 784
        LBLH05.Left = Me.Width - 804
        BUTH06.Left = Me.Width - 951

        Panel2.Left = 0
        ' The footer is placed 78 px above the bottom of the outer window height, which includes
        ' title bar and borders.
        Panel2.Top = Me.Height - 78
        Panel2.Width = Me.Width
        ' Below 1511 px the phone, mail and help items keep their designer positions. The smallest
        ' offset used is Width − 1500, which is only positive above that width.
        If Me.Width > 1510 Then
            LBLHELP.Left = Me.Width - 700
            BUTHELP.Left = Me.Width - 735
            LBLMAIL.Left = Me.Width - 1050
            BUTMAIL.Left = Me.Width - 1100
            PICFON.Left = Me.Width - 1500
            LBLFON.Left = Me.Width - 1450
        End If

        ' The grid keeps 132 px of horizontal margin and leaves 400 px of height for the header,
        ' filters, legend and footer.
        dgvAT.Width = Me.Width - 132
        dgvAT.Height = Me.Height - 400

    End Sub

    ''' <summary>
    ''' Rebuilds ttmpAnwesendTag for the range intVONDAT..intBISDAT in three ordered passes, then
    ''' shows it. Each pass depends on the one before it. The plan pass must create rows first, so
    ''' the calendar pass can update them and the booking pass can replace the "not present" hint
    ''' with booking times. Both SQL commands and the temp-table writes bind parameters by position,
    ''' because OLE DB ignores the names given to AddWithValue. In every command the order of
    ''' AddWithValue calls must therefore match the order of the ? marks.
    ''' </summary>
    Private Sub subSQL()
        Dim strPNID As String
        Dim strPNNAME As String
        Dim strPKTYP As String
        Dim strBKHIN As String
        Dim intPcZCHECK As Integer
        Dim bolAnzehlFehlt As Boolean
        Dim strBSHIN As String
        Dim strZEIT As String
        Dim bolFirstKom As Boolean
        Dim bolAzKom As Boolean
        Dim bolPauKom As Boolean
        Dim bolDgKom As Boolean
        Dim bolFzKom As Boolean
        Dim bolAuKom As Boolean
        Dim strSQLTMP As String

        ' strBKHIN starts empty. The booking pass writes a missing-end hint only when this holds a
        ' non-empty text, so this start value matters.
        strPNID = ""
        strPNNAME = ""
        strBKHIN = ""
        strBSHIN = ""
        bolAnzehlFehlt = False
        bolFirstKom = True
        bolAzKom = False
        bolPauKom = False
        bolDgKom = False
        bolFzKom = False
        bolAuKom = False

        ' aktuelle Tabellen schließen
        Call cDB.tAT_CLOSE_SQL()

        ' Cursor mache zur Sanduhr
        Cursor.Current = Cursors.WaitCursor

        ' Empties the whole temp table, not just the selected range. The inserts below start from
        ' a clean table, so earlier rows cannot collect duplicates.
        strPcSQL = "DELETE ttmpAnwesendTag.* FROM ttmpAnwesendTag;"
        Using cmdTMP As New OleDb.OleDbCommand
            With cmdTMP
                .Connection = cDB.conTMP
                .Connection.Open()
                .CommandText = strPcSQL
                ' On failure the connection is closed, the first 100 characters of stack trace and
                ' source go to cMES, and the rebuild stops. The grid keeps its old content.
                Try
                    .ExecuteNonQuery()
                    .Connection.Close()
                Catch exSQL As Exception
                    .Connection.Close()
                    cMES.strEXMES = Strings.Left(exSQL.StackTrace, 100)
                    cMES.strEXROW = "Source: " & Strings.Right(exSQL.Source, 100)
                    ' lngPcOBJNR, set to 40140 in Load, identifies this screen to the message
                    ' form. A plain MessageBox is shown only if showMesForm returns False.
                    If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                        strPcERRTXT = "Fehler beim Löschen der temporären Tabelle AnwesenheitTag!"
                        MessageBox.Show(strPcERRTXT)
                    End If
                    Exit Sub
                End Try
            End With
        End Using

        ' Alle Personen aus der Einsatzplanung (inklusive aller geplanten Fehlzeiten und irgendwelchen geplanten Anwesenheiten) 
        Using conREADEP As New OleDb.OleDbConnection(strPcCONFIL)
            ' Pass 1 reads the shift plan. DISTINCT includes EPDATUM, so a person appears once per
            ' planned day in the range. MANR and STORT are compared with Like here, while the
            ' other two passes use =.
            strPcSQL = "SELECT DISTINCT tblPersonal.PNABTL, tblPersonal.PNKST, tblEinsatzplan.EPPNNR, tblEinsatzplan.EPDATUM, tblPersonal.PNNACH, tblPersonal.PNTITEL, tblPersonal.PNVOR "
            strPcSQL += "FROM tblPersonal INNER JOIN tblEinsatzplan ON (tblPersonal.PNNR = tblEinsatzplan.EPPNNR) AND "
            strPcSQL += "(tblPersonal.PNSTORT = tblEinsatzplan.EPSTORT) AND (tblPersonal.PNMANR = tblEinsatzplan.EPMANR) "
            strPcSQL += "WHERE (((tblEinsatzplan.EPMANR) Like ?) AND ((tblEinsatzplan.EPSTORT) Like ?) AND "
            strPcSQL += "((tblPersonal.PNABTL) Like ?) AND ((tblPersonal.PNKST) Like ?) AND "
            strPcSQL += "((tblEinsatzplan.EPDATUM) Between ? And ?));"
            ' Parameter order follows the ? marks: company, location, department, cost centre,
            ' from-date, to-date.
            Using cmdREADEP As New OleDb.OleDbCommand(strPcSQL, conREADEP)
                cmdREADEP.Parameters.AddWithValue("@p1", strPcMANR)
                cmdREADEP.Parameters.AddWithValue("@p2", strPcSTORT)
                cmdREADEP.Parameters.AddWithValue("@p3", strABTL)
                cmdREADEP.Parameters.AddWithValue("@p4", strKST)
                cmdREADEP.Parameters.AddWithValue("@p5", intVONDAT)
                cmdREADEP.Parameters.AddWithValue("@p6", intBISDAT)
                conREADEP.Open()
                Dim readEP As OleDb.OleDbDataReader = cmdREADEP.ExecuteReader
                If readEP.HasRows Then
                    ' Every planned person gets one temp row marked "+++ nicht anwesend +++". Pass
                    ' 2 or pass 3 replaces that hint later if the person has an absence or any
                    ' booking.
                    Do While readEP.Read
                        strPNNAME = ""
                        ' The display name is "Nachname, Titel Vorname" when a title exists,
                        ' otherwise "Nachname, Vorname".
                        If Not readEP.Item("PNTITEL") Is DBNull.Value Then
                            strPNNAME = readEP.Item("PNNACH").ToString & ", " & readEP.Item("PNTITEL").ToString & " " & readEP.Item("PNVOR").ToString
                        Else
                            strPNNAME = readEP.Item("PNNACH").ToString & ", " & readEP.Item("PNVOR").ToString
                        End If
                        ' Insert ttmpAnwesendTag 
                        strSQLTMP = "INSERT INTO ttmpAnwesendTag ( ATPNNR, ATPNNAME, ATHINWEIS, ATDATUM, ATDATTX ) "
                        strSQLTMP += "Values (@1, @2, @3, @4, @5)"
                        ' Each insert opens its own connection on strPcCONTMP. readEP is still
                        ' open on conREADEP, and an open OLE DB reader keeps its connection busy.
                        Using conTMP As New OleDb.OleDbConnection(strPcCONTMP)
                            conTMP.Open()
                            Using cmdTMP As New OleDb.OleDbCommand(strSQLTMP, conTMP)
                                With cmdTMP
                                    .Parameters.AddWithValue("@1", readEP.Item("EPPNNR").ToString)
                                    .Parameters.AddWithValue("@2", strPNNAME)
                                    .Parameters.AddWithValue("@3", "+++ nicht anwesend +++")
                                    .Parameters.AddWithValue("@4", CInt(readEP.Item("EPDATUM")))
                                    ' Turns the eight-digit EPDATUM into display text by position.
                                    ' Characters 6–7 give the day, 4–5 the month and 0–3 the year,
                                    ' so "YYYYMMDD" becomes "DD.MM.YYYY". This needs an
                                    ' eight-digit value, because Substring throws on shorter
                                    ' numbers.
                                    strDATUM = CInt(readEP.Item("EPDATUM")).ToString.Substring(6, 2) & "." & CInt(readEP.Item("EPDATUM")).ToString.Substring(4, 2) & "." & CInt(readEP.Item("EPDATUM")).ToString.Substring(0, 4)
                                    .Parameters.AddWithValue("@5", strDATUM)
                                    .ExecuteNonQuery()
                                    .Dispose()
                                End With
                            End Using
                            conTMP.Close()
                        End Using
                    Loop
                    intPcZ = 0
                End If
                cmdREADEP.Dispose()
                conREADEP.Close()
            End Using
        End Using

        ' + + + + AnwesenheitTag  Gleichzeitig Tabelle aktualisieren + + + +  
        Using conPKAL As New OleDb.OleDbConnection(strPcCONFIL)
            strPcSQL = "SELECT tblPersonalKalender.PKID, tblPersonalKalender.PKMANR, tblPersonalKalender.PKSTORT, tblPersonalKalender.PKPNNR, "
            strPcSQL += "tblPersonal.PNNACH, tblPersonal.PNTITEL, tblPersonal.PNVOR, tblPersonal.PNABTL, tblPersonal.PNKST, "
            strPcSQL += "tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP, tblPersonalKalender.PKBEMERK "
            strPcSQL += "FROM tblPersonal INNER JOIN tblPersonalKalender ON (tblPersonal.PNNR = tblPersonalKalender.PKPNNR) AND "
            strPcSQL += "(tblPersonal.PNSTORT = tblPersonalKalender.PKSTORT) AND (tblPersonal.PNMANR = tblPersonalKalender.PKMANR) "
            strPcSQL += "WHERE (((tblPersonalKalender.PKMANR)=?) AND ((tblPersonalKalender.PKSTORT)=?) AND "
            strPcSQL += "((tblPersonal.PNABTL) Like ?) AND ((tblPersonal.PNKST) Like ?) AND "
            strPcSQL += "((tblPersonalKalender.PKDATUM) Between ? And ?));"
            Using cmdPKAL As New OleDb.OleDbCommand(strPcSQL, conPKAL)
                cmdPKAL.Parameters.AddWithValue("@p1", strPcMANR)
                cmdPKAL.Parameters.AddWithValue("@p2", strPcSTORT)
                cmdPKAL.Parameters.AddWithValue("@p3", strABTL)
                cmdPKAL.Parameters.AddWithValue("@p4", strKST)
                cmdPKAL.Parameters.AddWithValue("@p5", intVONDAT)
                cmdPKAL.Parameters.AddWithValue("@p6", intBISDAT)
                conPKAL.Open()
                Dim readPKAL As OleDb.OleDbDataReader = cmdPKAL.ExecuteReader
                If readPKAL.HasRows Then
                    Do While readPKAL.Read
                        ' Trim is applied so that a padded type code still matches a Case. The
                        ' unmodified PKTYP is what gets stored in ATTYP.
                        strPKTYP = Trim(readPKAL.Item("PKTYP"))
                        ' Each known type uses PKBEMERK as the hint when it is present, and a
                        ' fixed German default otherwise. A type not listed here leaves strBKHIN
                        ' holding the previous row's value.
                        Select Case strPKTYP
                            Case "U"
                                If Not readPKAL.Item("PKBEMERK") Is DBNull.Value Then
                                    strBKHIN = readPKAL.Item("PKBEMERK")
                                Else
                                    strBKHIN = "Urlaub"
                                End If
                            Case "S"
                                If Not readPKAL.Item("PKBEMERK") Is DBNull.Value Then
                                    strBKHIN = readPKAL.Item("PKBEMERK")
                                Else
                                    strBKHIN = "Sonderurlaub"
                                End If
                            Case "K"
                                If Not readPKAL.Item("PKBEMERK") Is DBNull.Value Then
                                    strBKHIN = readPKAL.Item("PKBEMERK")
                                Else
                                    strBKHIN = "krank"
                                End If
                            Case "L"
                                If Not readPKAL.Item("PKBEMERK") Is DBNull.Value Then
                                    strBKHIN = readPKAL.Item("PKBEMERK")
                                Else
                                    strBKHIN = "Berufsschule"
                                End If
                            Case "B"
                                If Not readPKAL.Item("PKBEMERK") Is DBNull.Value Then
                                    strBKHIN = readPKAL.Item("PKBEMERK")
                                Else
                                    strBKHIN = "Fortbildung"
                                End If
                            Case "F"
                                If Not readPKAL.Item("PKBEMERK") Is DBNull.Value Then
                                    strBKHIN = readPKAL.Item("PKBEMERK")
                                Else
                                    strBKHIN = "Fehlzeit"
                                End If
                            Case "W"
                                If Not readPKAL.Item("PKBEMERK") Is DBNull.Value Then
                                    strBKHIN = readPKAL.Item("PKBEMERK")
                                Else
                                    strBKHIN = "Ausgl.Wo.Arb.Zeit"
                                End If
                        End Select

                        If Not readPKAL.Item("PNTITEL") Is DBNull.Value Then
                            strPNNAME = readPKAL.Item("PNNACH").ToString & ", " & readPKAL.Item("PNTITEL").ToString & " " & readPKAL.Item("PNVOR").ToString
                        Else
                            strPNNAME = readPKAL.Item("PNNACH").ToString & ",  " & readPKAL.Item("PNVOR").ToString
                        End If

                        ' The lookup matches on person number only, not on date. With a one-day
                        ' range there is at most one plan row per person.
                        Using conTMP As New OleDb.OleDbConnection(strPcCONTMP)
                            strSQLTMP = "SELECT ttmpAnwesendTag.ATPNNR FROM ttmpAnwesendTag WHERE ttmpAnwesendTag.ATPNNR = ?;"
                            conTMP.Open()
                            Using cmdTMP As New OleDb.OleDbCommand(strSQLTMP, conTMP)
                                cmdTMP.Parameters.AddWithValue("@p1", readPKAL.Item("PKPNNR").ToString)
                                Dim readTMP As OleDb.OleDbDataReader = cmdTMP.ExecuteReader
                                ' Person already planned: the type and absence hint are written
                                ' into every temp row for that person number.
                                If readTMP.HasRows Then
                                    strSQLTMP = "UPDATE ttmpAnwesendTag SET ttmpAnwesendTag.ATTYP = ?, ttmpAnwesendTag.ATHINWEIS = ? "
                                    strSQLTMP += "WHERE ttmpAnwesendTag.ATPNNR= ?;"
                                    Using UPDTMP As New OleDb.OleDbCommand(strSQLTMP, conTMP)
                                        With UPDTMP
                                            .Parameters.AddWithValue("@1", readPKAL.Item("PKTYP").ToString)
                                            .Parameters.AddWithValue("@2", strBKHIN)
                                            .Parameters.AddWithValue("@3", readPKAL.Item("PKPNNR").ToString)
                                            .ExecuteNonQuery()
                                            .Dispose()
                                        End With
                                    End Using
                                Else
                                    ' Insert ttmpAnwesendTag 
                                    strSQLTMP = "INSERT INTO ttmpAnwesendTag ( ATPNNR, ATPNNAME, ATTYP, ATHINWEIS, ATDATUM, ATDATTX ) "
                                    ' Person absent but not planned: a new row is added carrying
                                    ' the type, hint and calendar date.
                                    strSQLTMP += "Values (@1, @2, @3, @4, @5, @6)"
                                    Using INSTMP As New OleDb.OleDbCommand(strSQLTMP, conTMP)
                                        With INSTMP
                                            .Parameters.AddWithValue("@1", readPKAL.Item("PKPNNR").ToString)
                                            .Parameters.AddWithValue("@2", strPNNAME)
                                            .Parameters.AddWithValue("@3", readPKAL.Item("PKTYP").ToString)
                                            .Parameters.AddWithValue("@4", strBKHIN)
                                            .Parameters.AddWithValue("@5", CInt(readPKAL.Item("PKDATUM")))
                                            strDATUM = CInt(readPKAL.Item("PKDATUM")).ToString.Substring(6, 2) & "." & CInt(readPKAL.Item("PKDATUM")).ToString.Substring(4, 2) & "." & CInt(readPKAL.Item("PKDATUM")).ToString.Substring(0, 4)
                                            .Parameters.AddWithValue("@6", strDATUM)
                                            .ExecuteNonQuery()
                                            .Dispose()
                                        End With
                                    End Using
                                End If

                            End Using
                            conTMP.Close()
                            conTMP.Dispose()
                        End Using
                    Loop
                End If
            End Using
        End Using

        ' Pass 3 walks all clock bookings, each header joined with its positions. It uses strPNID
        ' to detect where one person's bookings end and the next begin. intPcZCHECK counts that
        ' person's slot number from 1 to 9. The bol…Kom flags record which start key is still
        ' waiting for its end key.
        Using conA04 As New OleDb.OleDbConnection(strPcCONFIL)
            intPcZCHECK = 0
            strPcSQL = "SELECT tblBuchungenKopfdaten.BKMANR, tblBuchungenKopfdaten.BKSTORT, tblBuchungenKopfdaten.BKDATUM, tblBuchungenKopfdaten.BKABTL, "
            ' BKKST is turned into a single space when null. The cost-centre Like then still
            ' works: with "%" a space matches, while a NULL would not.
            strPcSQL += "IIf([BKKST] Is Null,' ',[BKKST]) AS BKKOST, tblBuchungenKopfdaten.BKPNNR, tblBuchungenPositionen.BPLFDNR, "
            strPcSQL += "tblBuchungenPositionen.BPBSKEY, tblBuchungenPositionen.BPZEIT, tblPersonal.PNTITEL, tblPersonal.PNNACH, tblPersonal.PNVOR "
            strPcSQL += "From tblPersonal INNER JOIN (tblBuchungenKopfdaten INNER JOIN tblBuchungenPositionen ON tblBuchungenKopfdaten.BKLFDNR = "
            strPcSQL += "tblBuchungenPositionen.BPBULFD) ON (tblPersonal.PNNR = tblBuchungenKopfdaten.BKPNNR) And (tblPersonal.PNSTORT = "
            strPcSQL += "tblBuchungenKopfdaten.BKSTORT) And (tblPersonal.PNMANR = tblBuchungenKopfdaten.BKMANR) "
            strPcSQL += "WHERE (((tblBuchungenKopfdaten.BKMANR)=?) AND ((tblBuchungenKopfdaten.BKSTORT)=?) AND "
            strPcSQL += "((tblBuchungenKopfdaten.BKDATUM) Between ? And ?) AND "
            strPcSQL += "((tblBuchungenKopfdaten.BKABTL) Like ?) AND ((IIf([BKKST] Is Null,' ',[BKKST])) Like ?)) "
            ' Grouping works only because this sort keeps each person's bookings together and in
            ' time order. BKDATUM comes first, so over a one-day range every person forms one
            ' contiguous block.
            strPcSQL += "ORDER BY tblBuchungenKopfdaten.BKDATUM, tblBuchungenKopfdaten.BKPNNR, tblBuchungenPositionen.BPZEIT;"
            Using cmdA04 As New OleDb.OleDbCommand(strPcSQL, conA04)
                ' Unlike the two passes above, both dates come before department and cost centre
                ' here, matching the order of the ? marks in this WHERE clause.
                cmdA04.Parameters.AddWithValue("@p1", strPcMANR)
                cmdA04.Parameters.AddWithValue("@p2", strPcSTORT)
                cmdA04.Parameters.AddWithValue("@p3", intVONDAT)
                cmdA04.Parameters.AddWithValue("@p4", intBISDAT)
                cmdA04.Parameters.AddWithValue("@p5", strABTL)
                cmdA04.Parameters.AddWithValue("@p6", strKST)
                conA04.Open()
                Dim readA04 As OleDb.OleDbDataReader = cmdA04.ExecuteReader
                If readA04.HasRows Then
                    ' Flags and the slot counter start fresh for the first person. strPNID is set
                    ' from the first row read.
                    strPNID = ""
                    intPcZCHECK = 1
                    bolAzKom = False
                    bolPauKom = False
                    bolDgKom = False
                    bolFzKom = False
                    bolAuKom = False
                    Do While readA04.Read
                        If strPNID = "" Then
                            strPNID = readA04.Item("BKPNNR").ToString
                        End If

                        strPNNAME = ""
                        If Not readA04.Item("PNTITEL") Is DBNull.Value Then
                            strPNNAME = readA04.Item("PNNACH").ToString & ", " & readA04.Item("PNTITEL").ToString & " " & readA04.Item("PNVOR").ToString
                        Else
                            strPNNAME = readA04.Item("PNNACH").ToString & ", " & readA04.Item("PNVOR").ToString
                        End If

                        ' The person number has changed, so the bookings of the previous person
                        ' (strPNID) are complete and their open pairs can be judged.
                        If strPNID <> CStr(readA04.Item("BKPNNR")) Then
                            ' These Ifs run in sequence, so the last one that is true decides the
                            ' text. Open working time beats open pause, pause beats errand
                            ' (Dienstgang), errand beats travel time, and travel beats order. For
                            ' example, with bolAuKom and bolPauKom both true, the hint becomes
                            ' "Endezeit Pause fehlt".
                            If bolAuKom = True Then
                                strBKHIN = "+++ Endezeit Auftrag fehlt +++"
                            End If
                            If bolFzKom = True Then
                                strBKHIN = "+++ Endezeit Fahrtzeit fehlt +++"
                            End If
                            If bolDgKom = True Then
                                strBKHIN = "+++ Endezeit Dienstgang fehlt +++"
                            End If
                            If bolPauKom = True Then
                                strBKHIN = "+++ Endezeit Pause fehlt +++"
                            End If
                            If bolAzKom = True Then
                                strBKHIN = "+++ Endezeit Arbeitszeit fehlt +++"
                            End If
                            ' After a booking has gone through the update path, strBKHIN holds a
                            ' single space. That space is not "", so the UPDATE also runs for a
                            ' person without open pairs and writes the space as the hint.
                            If strBKHIN <> "" Then
                                strSQLTMP = "UPDATE ttmpAnwesendTag SET ttmpAnwesendTag.ATHINWEIS = ? "
                                strSQLTMP += "WHERE ttmpAnwesendTag.ATPNNR= ?;"
                                Using conTMP As New OleDb.OleDbConnection(strPcCONTMP)
                                    conTMP.Open()
                                    Using cmdTMP As New OleDb.OleDbCommand(strSQLTMP, conTMP)
                                        With cmdTMP
                                            .Parameters.AddWithValue("@1", strBKHIN)
                                            .Parameters.AddWithValue("@2", strPNID)
                                            .ExecuteNonQuery()
                                            .Dispose()
                                        End With
                                    End Using
                                    conTMP.Close()
                                End Using
                            End If
                            ' Counters for the new person: slot numbering restarts at 1 and all
                            ' open-pair flags are cleared.
                            strPNID = readA04.Item("BKPNNR").ToString
                            intPcZCHECK = 1
                            bolAzKom = False
                            bolPauKom = False
                            bolDgKom = False
                            bolFzKom = False
                            bolAuKom = False
                        End If

                        ' Update ttmpAnwesendTag 
                        Using conTMP As New OleDb.OleDbConnection(strPcCONTMP)
                            ' Looks up the current booking's person in the temp table. If the
                            ' person has a row, the next slot is updated; otherwise a row is
                            ' inserted.
                            strSQLTMP = "SELECT * FROM ttmpAnwesendTag WHERE ttmpAnwesendTag.ATPNNR = ?;"
                            conTMP.Open()
                            Using cmdTMP As New OleDb.OleDbCommand(strSQLTMP, conTMP)
                                cmdTMP.Parameters.AddWithValue("@p1", readA04.Item("BKPNNR").ToString)
                                Dim readTMP As OleDb.OleDbDataReader = cmdTMP.ExecuteReader
                                If readTMP.HasRows Then
                                    ' One UPDATE is issued per matching temp row. Each UPDATE's
                                    ' WHERE hits every row with that person number, so all of that
                                    ' person's rows get the same slot values.
                                    Do While readTMP.Read
                                        strSQLTMP = "UPDATE ttmpAnwesendTag SET ttmpAnwesendTag.ATHINWEIS = ?, "
                                        ' intPcZCHECK picks the column pair, for example the 3rd
                                        ' booking of a person writes ATSZ3 and ATBS3. Only nine
                                        ' pairs exist; a tenth booking and later set only the flags.
                                        Select Case intPcZCHECK
                                            Case 1
                                                strSQLTMP += "ttmpAnwesendTag.ATSZ1 = ?, ttmpAnwesendTag.ATBS1 = ? "
                                            Case 2
                                                strSQLTMP += "ttmpAnwesendTag.ATSZ2 = ? , ttmpAnwesendTag.ATBS2 = ? "
                                            Case 3
                                                strSQLTMP += "ttmpAnwesendTag.ATSZ3 = ? , ttmpAnwesendTag.ATBS3 = ? "
                                            Case 4
                                                strSQLTMP += "ttmpAnwesendTag.ATSZ4 = ? , ttmpAnwesendTag.ATBS4 = ? "
                                            Case 5
                                                strSQLTMP += "ttmpAnwesendTag.ATSZ5 = ? , ttmpAnwesendTag.ATBS5 = ? "
                                            Case 6
                                                strSQLTMP += "ttmpAnwesendTag.ATSZ6 = ? , ttmpAnwesendTag.ATBS6 = ? "
                                            Case 7
                                                strSQLTMP += "ttmpAnwesendTag.ATSZ7 = ? , ttmpAnwesendTag.ATBS7 = ? "
                                            Case 8
                                                strSQLTMP += "ttmpAnwesendTag.ATSZ8 = ? , ttmpAnwesendTag.ATBS8 = ? "
                                            Case 9
                                                strSQLTMP += "ttmpAnwesendTag.ATSZ9 = ? , ttmpAnwesendTag.ATBS9 = ? "
                                        End Select

                                        strSQLTMP += "WHERE ttmpAnwesendTag.ATPNNR= ?;"
                                        ' A second connection runs the UPDATE while readTMP still
                                        ' holds conTMP.
                                        Using conUPD As New OleDb.OleDbConnection(strPcCONTMP)
                                            conUPD.Open()
                                            Using cmdUPD As New OleDb.OleDbCommand(strSQLTMP, conUPD)
                                                With cmdUPD
                                                    ' The person's first booking update resets the hint
                                                    ' to a single space. This clears the "+++ nicht
                                                    ' anwesend +++" text set in pass 1; later slots keep
                                                    ' the hint the first one wrote.
                                                    strBKHIN = If(intPcZCHECK = 1, " ", readTMP.Item("ATHINWEIS").ToString)
                                                    strBSHIN = " "
                                                    ' On the person's first slot, if pass 2 stored an
                                                    ' absence type, the hint becomes "+++ Buchungen
                                                    ' trotz <absence text> +++". That flags someone who
                                                    ' booked on a day they were marked absent.
                                                    If intPcZCHECK = 1 Then
                                                        If Not readTMP.Item("ATTYP") Is DBNull.Value Then
                                                            If readTMP.Item("ATTYP").ToString <> "" Then
                                                                strBKHIN = "+++ Buchungen trotz " & readTMP.Item("ATHINWEIS").ToString & " +++"
                                                            End If
                                                        End If
                                                    End If
                                                    .Parameters.AddWithValue("@1", strBKHIN)
                                                    ' BPZEIT is an integer hhmm formatted with "00:00",
                                                    ' with a leading zero replaced by a space. For
                                                    ' example, 745 → "07:45" → " 7:45", and 1530 →
                                                    ' "15:30". The fixed width keeps the column aligned.
                                                    strZEIT = Format(CInt(readA04.Item("BPZEIT")), "00:00")
                                                    If strZEIT.StartsWith("0") Then
                                                        strZEIT = " " & strZEIT.Substring(1, 4)
                                                    End If
                                                    .Parameters.AddWithValue("@2", strZEIT)
                                                    .Parameters.AddWithValue("@3", CInt(readA04.Item("BPBSKEY")))
                                                    .Parameters.AddWithValue("@4", readA04.Item("BKPNNR").ToString)

                                                    ' Start keys set a flag and their matching end keys
                                                    ' clear it: 1000/2000 working time, 2050/1050 pause,
                                                    ' 2100/1100 errand, 2150/1150 travel, 2250/1250
                                                    ' order. For example, the sequence 1000, 2050, 1050,
                                                    ' 2000 leaves every flag false. Keys not listed here
                                                    ' change no flag.
                                                    Select Case CInt(readA04.Item("BPBSKEY"))
                                                        Case 1000
                                                            bolFirstKom = False
                                                            bolAzKom = True
                                                        Case 2000
                                                            bolAzKom = False
                                                        Case 2050
                                                            bolPauKom = True
                                                        Case 1050
                                                            bolPauKom = False
                                                        Case 2100
                                                            bolDgKom = True
                                                        Case 1100
                                                            bolDgKom = False
                                                        Case 2150
                                                            bolFzKom = True
                                                        Case 1150
                                                            bolFzKom = False
                                                        Case 2250
                                                            bolAuKom = True
                                                        Case 1250
                                                            bolAuKom = False
                                                    End Select

                                                    If intPcZCHECK <= 9 Then .ExecuteNonQuery()
                                                    .Dispose()
                                                End With
                                            End Using
                                            conUPD.Close()
                                        End Using
                                    Loop
                                Else
                                    ' Insert ttmpAnwesendTag 
                                    strSQLTMP = "INSERT INTO ttmpAnwesendTag ( ATPNNR, ATPNNAME, ATHINWEIS, ATDATUM, ATDATTX, "
                                    ' A person with bookings but no plan or calendar entry gets a
                                    ' new row here. The slot pair follows intPcZCHECK, which is 1
                                    ' for a new person. The person's later bookings find this row
                                    ' and take the update path.
                                    Select Case intPcZCHECK
                                        Case 1
                                            strSQLTMP += "ATSZ1, ATBS1 ) "
                                        Case 2
                                            strSQLTMP += "ATSZ2, ATBS2 ) "
                                        Case 3
                                            strSQLTMP += "ATSZ3, ATBS3 ) "
                                        Case 4
                                            strSQLTMP += "ATSZ4, ATBS4 ) "
                                        Case 5
                                            strSQLTMP += "ATSZ5, ATBS5 ) "
                                        Case 6
                                            strSQLTMP += "ATSZ6, ATBS6 ) "
                                        Case 7
                                            strSQLTMP += "ATSZ7, ATBS7 ) "
                                        Case 8
                                            strSQLTMP += "ATSZ8, ATBS8 ) "
                                        Case 9
                                            strSQLTMP += "ATSZ9, ATBS9 ) "
                                    End Select
                                    ' The seven values fill, in order: person number, name, hint,
                                    ' date, date text, time and key.
                                    strSQLTMP += "Values (@1, @2, @3, @4, @5, @6, @7) "
                                    Using conINS As New OleDb.OleDbConnection(strPcCONTMP)
                                        Using INSTMP As New OleDb.OleDbCommand(strSQLTMP, conINS)
                                            conINS.Open()
                                            With INSTMP
                                                .Parameters.AddWithValue("@1", readA04.Item("BKPNNR").ToString)
                                                .Parameters.AddWithValue("@2", strPNNAME)
                                                ' The person's first booking starts the hint as a
                                                ' single space, as the update path's first slot does.
                                                strBKHIN = " "
                                                .Parameters.AddWithValue("@3", strBKHIN)
                                                .Parameters.AddWithValue("@4", CInt(readA04.Item("BKDATUM")))
                                                strDATUM = CInt(readA04.Item("BKDATUM")).ToString.Substring(6, 2) & "." & CInt(readA04.Item("BKDATUM")).ToString.Substring(4, 2) & "." & CInt(readA04.Item("BKDATUM")).ToString.Substring(0, 4)
                                                .Parameters.AddWithValue("@5", strDATUM)
                                                strZEIT = Format(CInt(readA04.Item("BPZEIT")), "00:00")
                                                If strZEIT.StartsWith("0") Then
                                                    strZEIT = " " & strZEIT.Substring(1, 4)
                                                End If
                                                .Parameters.AddWithValue("@6", strZEIT)
                                                .Parameters.AddWithValue("@7", CInt(readA04.Item("BPBSKEY")))

                                                Select Case CInt(readA04.Item("BPBSKEY"))
                                                    Case 1000
                                                        bolFirstKom = False
                                                        bolAzKom = True
                                                    Case 2000
                                                        bolAzKom = False
                                                    Case 2050
                                                        bolPauKom = True
                                                    Case 1050
                                                        bolPauKom = False
                                                    Case 2100
                                                        bolDgKom = True
                                                    Case 1100
                                                        bolDgKom = False
                                                    Case 2150
                                                        bolFzKom = True
                                                    Case 1150
                                                        bolFzKom = False
                                                    Case 2250
                                                        bolAuKom = True
                                                    Case 1250
                                                        bolAuKom = False
                                                End Select

                                                .ExecuteNonQuery()
                                                .Dispose()
                                            End With
                                        End Using
                                        conINS.Close()
                                    End Using
                                End If

                            End Using
                        End Using

                        ' Advances to the next slot for this person, whichever path the booking
                        ' took.
                        intPcZCHECK = intPcZCHECK + 1

                    Loop   ' Loop Datenbank abarbeiten  

                    ' After the last row there is no further person change, so the last person's
                    ' open pairs are judged here. The same priority order and the same
                    ' single-space case apply as at the person change above.
                    If bolAuKom = True Then
                        strBKHIN = "+++ Endezeit Auftrag fehlt +++"
                    End If
                    If bolFzKom = True Then
                        strBKHIN = "+++ Endezeit Fahrtzeit fehlt +++"
                    End If
                    If bolDgKom = True Then
                        strBKHIN = "+++ Endezeit Dienstgang fehlt +++"
                    End If
                    If bolPauKom = True Then
                        strBKHIN = "+++ Endezeit Pause fehlt +++"
                    End If
                    If bolAzKom = True Then
                        strBKHIN = "+++ Endezeit Arbeitszeit fehlt +++"
                    End If
                    If strBKHIN <> "" Then
                        strSQLTMP = "UPDATE ttmpAnwesendTag SET ttmpAnwesendTag.ATHINWEIS = ? "
                        strSQLTMP += "WHERE ttmpAnwesendTag.ATPNNR= ?;"
                        Using conTMP As New OleDb.OleDbConnection(strPcCONTMP)
                            conTMP.Open()
                            Using cmdTMP As New OleDb.OleDbCommand(strSQLTMP, conTMP)
                                With cmdTMP
                                    .Parameters.AddWithValue("@1", strBKHIN)
                                    .Parameters.AddWithValue("@2", strPNID)
                                    .ExecuteNonQuery()
                                    .Dispose()
                                End With
                            End Using
                            conTMP.Close()
                        End Using
                    End If
                End If

            End Using
        End Using

        ' Only set back after all three passes. The early Exit Sub after a failed DELETE returns
        ' before this line.
        Cursor.Current = Cursors.Default

        strPcSQL = "SELECT ttmpAnwesendTag.*, ttmpAnwesendTag.ATPNNR FROM(ttmpAnwesendTag) ORDER BY ttmpAnwesendTag.ATPNNR;"
        Call cDB.tAT_OPEN_SQL()

        ' Shows the rebuilt table, so every caller of subSQL also refreshes the grid.
        Call subANZEIGE()

    End Sub

    ''' <summary>
    ''' Loads the temp rows in the date range into a DataTable, binds it to dgvAT, and formats the
    ''' columns by position. Indexes 0–4 follow the SELECT order: number, name, type, date text,
    ''' hint. Indexes 5–22 are the nine time/key pairs. Changing the SELECT column order therefore
    ''' also changes which header each column gets.
    ''' </summary>
    Private Sub subANZEIGE()
        Dim datTable As DataTable

        ' A single style object is shared by the centred columns. DefaultCellStyle receives this
        ' one instance, so a later change to myCellStyleC affects every column that uses it.
        Dim myCellStyleC As New DataGridViewCellStyle
        Dim myCellStyleL As New DataGridViewCellStyle

        ' Pers.-ID
        ' Typ "U"  "S" "K" "L" "B" "F" "W"
        'PN-Name
        Dim strSQLIT As String = "SELECT ttmpAnwesendTag.ATPNNR, ttmpAnwesendTag.ATPNNAME, ttmpAnwesendTag.ATTYP, ttmpAnwesendTag.ATDATTX, ttmpAnwesendTag.ATHINWEIS, "
        strSQLIT += "ttmpAnwesendTag.ATSZ1, ttmpAnwesendTag.ATBS1, ttmpAnwesendTag.ATSZ2, ttmpAnwesendTag.ATBS2, ttmpAnwesendTag.ATSZ3, ttmpAnwesendTag.ATBS3, "
        strSQLIT += "ttmpAnwesendTag.ATSZ4, ttmpAnwesendTag.ATBS4, ttmpAnwesendTag.ATSZ5, ttmpAnwesendTag.ATBS5, ttmpAnwesendTag.ATSZ6, ttmpAnwesendTag.ATBS6, "
        strSQLIT += "ttmpAnwesendTag.ATSZ7, ttmpAnwesendTag.ATBS7, ttmpAnwesendTag.ATSZ8, ttmpAnwesendTag.ATBS8, ttmpAnwesendTag.ATSZ9, ttmpAnwesendTag.ATBS9 "
        ' Filters on ATDATUM, the integer yyyyMMdd date written by subSQL. The list follows
        ' intVONDAT..intBISDAT.
        strSQLIT += "From ttmpAnwesendTag WHERE (((ttmpAnwesendTag.ATDATUM) Between ? And ?)) "
        strSQLIT += "ORDER BY ttmpAnwesendTag.ATPNNR, ttmpAnwesendTag.ATDATUM;"

        datTable = New DataTable
        ' cDB.CRECOMM_TMP receives the SQL and both date bounds and returns a command. Its
        ' connection is opened here and closed after loading.
        Using cmdTMP As OleDb.OleDbCommand = cDB.CRECOMM_TMP(strSQLIT, intVONDAT, intBISDAT)
            cmdTMP.Connection.Open()
            Using readTMP As OleDb.OleDbDataReader = cmdTMP.ExecuteReader
                ' DataTable.Load reads the whole result before the reader closes, so the grid
                ' stays bound to data in memory.
                datTable.Load(readTMP)

                With dgvAT
                    ' Setting DataSource creates one column per field in SELECT order, so the
                    ' Columns(n) indexes below are valid only after this line.
                    .DataSource = datTable
                    .Columns(0).HeaderText = "Pers.-Nr."
                    .Columns(0).Width = 80
                    .Columns(1).HeaderText = "Name"
                    .Columns(1).Width = 250
                    .Columns(2).HeaderText = "Typ"
                    myCellStyleC.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(2).DefaultCellStyle = myCellStyleC
                    .Columns(2).Width = 65
                    .Columns(3).HeaderText = "Datum"
                    myCellStyleC.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(3).DefaultCellStyle = myCellStyleC
                    .Columns(3).Width = 80
                    .Columns(4).HeaderText = "Bemerkung"
                    .Columns(4).Width = 150
                    .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    myCellStyleL.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns(4).DefaultCellStyle = myCellStyleL
                    myCellStyleC.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ' Each pair shows "Zeit n" (formatted time) and "BS n" (booking key), using
                    ' the same width and centring. Column 5+2(n−1) holds the time and 6+2(n−1) the
                    ' key.
                    .Columns(5).HeaderText = "Zeit 1"
                    .Columns(5).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(5).DefaultCellStyle = myCellStyleC
                    .Columns(5).Width = 65
                    .Columns(6).HeaderText = "BS 1"
                    .Columns(6).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(6).DefaultCellStyle = myCellStyleC
                    .Columns(6).Width = 65
                    .Columns(7).HeaderText = "Zeit 2"
                    .Columns(7).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(7).DefaultCellStyle = myCellStyleC
                    .Columns(7).Width = 65
                    .Columns(8).HeaderText = "BS 2"
                    .Columns(8).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(8).DefaultCellStyle = myCellStyleC
                    .Columns(8).Width = 65
                    .Columns(9).HeaderText = "Zeit 3"
                    .Columns(9).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(9).DefaultCellStyle = myCellStyleC
                    .Columns(9).Width = 65
                    .Columns(10).HeaderText = "BS 3"
                    .Columns(10).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(10).DefaultCellStyle = myCellStyleC
                    .Columns(10).Width = 65
                    .Columns(11).HeaderText = "Zeit 4"
                    .Columns(11).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(11).DefaultCellStyle = myCellStyleC
                    .Columns(11).Width = 65
                    .Columns(12).HeaderText = "BS 4"
                    .Columns(12).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(12).DefaultCellStyle = myCellStyleC
                    .Columns(12).Width = 65
                    .Columns(13).HeaderText = "Zeit 5"
                    .Columns(13).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(13).DefaultCellStyle = myCellStyleC
                    .Columns(13).Width = 65
                    .Columns(14).HeaderText = "BS 5"
                    .Columns(14).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(14).DefaultCellStyle = myCellStyleC
                    .Columns(14).Width = 65
                    .Columns(15).HeaderText = "Zeit 6"
                    .Columns(15).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(15).DefaultCellStyle = myCellStyleC
                    .Columns(15).Width = 65
                    .Columns(16).HeaderText = "BS 6"
                    .Columns(16).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(16).DefaultCellStyle = myCellStyleC
                    .Columns(16).Width = 65
                    .Columns(17).HeaderText = "Zeit 7"
                    .Columns(17).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(17).DefaultCellStyle = myCellStyleC
                    .Columns(17).Width = 65
                    .Columns(18).HeaderText = "BS 7"
                    .Columns(18).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(18).DefaultCellStyle = myCellStyleC
                    .Columns(18).Width = 65
                    .Columns(19).HeaderText = "Zeit 8"
                    .Columns(19).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(19).DefaultCellStyle = myCellStyleC
                    .Columns(19).Width = 65
                    .Columns(20).HeaderText = "BS 8"
                    .Columns(20).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(20).DefaultCellStyle = myCellStyleC
                    .Columns(20).Width = 65
                    .Columns(21).HeaderText = "Zeit 9"
                    .Columns(21).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(21).DefaultCellStyle = myCellStyleC
                    .Columns(21).Width = 65
                    .Columns(22).HeaderText = "BS 9"
                    .Columns(22).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns(22).DefaultCellStyle = myCellStyleC
                    .Columns(22).Width = 65
                End With
            End Using

            cmdTMP.Connection.Close()
        End Using

    End Sub


    ''' <summary>
    ''' Opens booking correction for the person in the current row and the form's working day.
    ''' Unlike BUTH06, the list is not rebuilt afterwards.
    ''' </summary>
    Private Sub dgvAT_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAT.CellDoubleClick
        Dim intPcROW As Integer = dgvAT.CurrentRow.Index

        ' The correction form reads the person number, name and day from these shared global
        ' variables, so they must be set before ShowDialog.
        strPcPERSNR = dgvAT.Item(0, intPcROW).Value
        strPcPERSNAME = dgvAT.Item(1, intPcROW).Value
        datPcTAGDAT = datDATUM

        ' ShowDialog blocks until the correction form closes. The window settings on the lines
        ' before it apply to this showing.
        frm40300_BuchungKorrektur.WindowState = FormWindowState.Normal
        frm40300_BuchungKorrektur.StartPosition = FormStartPosition.CenterScreen
        frm40300_BuchungKorrektur.FormBorderStyle = FormBorderStyle.FixedDialog
        frm40300_BuchungKorrektur.ShowDialog()

    End Sub

    ''' <summary>
    ''' Steps one day back and rebuilds the list. It re-enables "TAG VOR", which BUTH02 disables
    ''' when the list reaches today.
    ''' </summary>
    Private Sub BUTH03_Click(sender As Object, e As EventArgs) Handles BUTH03.Click
        ' Tag zurück
        Call cDB.tAT_CLOSE_SQL()
        BUTH02.Enabled = True
        ' Both bounds are set to the new day, so the list again covers a single day.
        datDATUM = DateAdd(DateInterval.Day, -1, datDATUM)
        intVONDAT = Format(datDATUM, "yyyyMMdd")
        intBISDAT = intVONDAT
        Call subSQL()
    End Sub

    ''' <summary>
    ''' Steps one day forward and rebuilds the list. The button is disabled once the new day is
    ''' today, so this button cannot move past today.
    ''' </summary>
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click
        ' Tag vor
        Call cDB.tAT_CLOSE_SQL()

        Dim strMerkDatum As String = Format(Now, "yyyyMMdd")
        datDATUM = DateAdd(DateInterval.Day, 1, datDATUM)
        intVONDAT = Format(datDATUM, "yyyyMMdd")
        intBISDAT = intVONDAT

        Dim strDummy2 As String = Format(datDATUM, "yyyyMMdd")
        ' Compares the two days as yyyyMMdd text, so the time of day in datDATUM and Now plays no
        ' part.
        If strMerkDatum = strDummy2 Then
            BUTH02.Enabled = False
        End If

        Call subSQL()
    End Sub

    ''' <summary>
    ''' Sets the shared report number, report query and three header texts, then opens the preview
    ''' form without blocking. The report reads the same temp table the grid shows.
    ''' </summary>
    Private Sub BUTH04_Click(sender As Object, e As EventArgs) Handles BUTH04.Click
        ' DRUCKEN
        strPcREPNR = "40140A"
        bolPcREPDESIGN = False
        ' With chkDEV checked, the report opens in design mode and that fact is logged through
        ' cMES.funPROTOKOLL.
        If chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report 40140A im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT)
        End If

        ' The report query has no date filter and reads the whole temp table. subSQL emptied the
        ' table and filled it only for the current range.
        strPcSQLDRU = "SELECT ttmpAnwesendTag.*, ttmpAnwesendTag.ATPNNR FROM(ttmpAnwesendTag) ORDER BY ttmpAnwesendTag.ATPNNR;"
        ' "/" in a .NET date format is the culture's date separator, so a German culture prints
        ' dots.
        strPcDRUPARA1 = "Tagesdatum: " & Format(datDATUM, "dd/MM/yyyy")
        ' With no filter set, these lines print the "%" wildcard itself.
        strPcDRUPARA2 = "Abteilung: " & strABTL
        strPcDRUPARA3 = "Kostenstelle: " & strKST

        frmPREVIEW_TMP.Show()
        frmPREVIEW_TMP.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Applies the department and cost-centre text boxes as filters and rebuilds the list. An empty
    ''' box means "%", all entries.
    ''' </summary>
    Private Sub BUTH05_Click(sender As Object, e As EventArgs) Handles BUTH05.Click
        ' The text is used as a Like pattern as typed, so a value containing % or _ acts as a
        ' wildcard.
        If txtABNR.Text <> "" Then
            strABTL = txtABNR.Text
        Else
            strABTL = "%"
        End If
        If txtKST.Text <> "" Then
            strKST = txtKST.Text
        Else
            strKST = "%"
        End If

        ' aktuelle Tabellen schließen
        Call cDB.tAT_CLOSE_SQL()

        Call subSQL()

    End Sub

    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens correction for the selected row, then rebuilds the list so corrected bookings appear.
    ''' subSQL already ends with subANZEIGE, so the grid is loaded twice here.
    ''' </summary>
    Private Sub BUTH06_Click(sender As Object, e As EventArgs) Handles BUTH06.Click
        ' Correction opens only when cDB.dtATF has rows. Otherwise the click does nothing.
        If cDB.dtATF.Rows.Count > 0 Then
            Dim intPcROW As Integer = dgvAT.CurrentRow.Index

            strPcPERSNR = dgvAT.Item(0, intPcROW).Value
            strPcPERSNAME = dgvAT.Item(1, intPcROW).Value
            datPcTAGDAT = datDATUM

            frm40300_BuchungKorrektur.WindowState = FormWindowState.Normal
            frm40300_BuchungKorrektur.StartPosition = FormStartPosition.CenterScreen
            frm40300_BuchungKorrektur.FormBorderStyle = FormBorderStyle.FixedDialog
            frm40300_BuchungKorrektur.ShowDialog()

            ' The rebuild happens after ShowDialog returns, so it reflects whatever the correction
            ' form saved.
            Call cDB.tAT_CLOSE_SQL()
            Call subSQL()
            Call subANZEIGE()
        End If
    End Sub

    ''' <summary>
    ''' Takes the picked date into the bound named by strWOHER, then rebuilds. Choosing a "from"
    ''' date sets both bounds, giving a single day. Choosing a "to" date moves only the upper bound.
    ''' </summary>
    Private Sub dtpDATUM_ValueChanged(sender As Object, e As EventArgs) Handles dtpDATUM.ValueChanged
        Select Case strWOHER
            Case "VONDAT"
                txtVONDAT.Text = dtpDATUM.Text
                ' The date text is converted implicitly to a Date using the current culture, which
                ' reads the picker's Short format. datDATUM ends as the last date assigned here.
                datDATUM = txtVONDAT.Text
                intVONDAT = Format(datDATUM, "yyyyMMdd")
                txtBISDAT.Text = dtpDATUM.Text
                datDATUM = txtBISDAT.Text
                intBISDAT = Format(datDATUM, "yyyyMMdd")
            ' Only reached after txtBISDAT has had focus. That box is invisible in the designer,
            ' so in normal use only the VONDAT branch runs.
            Case "BISDAT"
                txtBISDAT.Text = dtpDATUM.Text
                datDATUM = txtBISDAT.Text
                intBISDAT = Format(datDATUM, "yyyyMMdd")
        End Select

        Call cDB.tAT_CLOSE_SQL()
        Call subSQL()

    End Sub

    ''' <summary>
    ''' Opens the search dialog on the department list. The dialog returns the selected number and
    ''' text in strPcSUAUS1 and strPcSUAUS2.
    ''' </summary>
    Private Sub butABTL_Click(sender As Object, e As EventArgs) Handles butABTL.Click
        ' Both outputs are cleared first, so an empty strPcSUAUS1 after the dialog means nothing
        ' was picked and the boxes keep their values.
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"

        frmSUCHE.ShowDialog()
        ' strABTL changes at once, but the list is rebuilt only on BUTH05, which reads txtABNR
        ' again.
        If strPcSUAUS1 <> "" Then
            txtABNR.Text = strPcSUAUS1
            txtABTX.Text = strPcSUAUS2
            strABTL = strPcSUAUS1
        End If
    End Sub

    ''' <summary>
    ''' Same search flow as butABTL, over cost centres. Only the text boxes are filled; strKST takes
    ''' the value at the next BUTH05 click.
    ''' </summary>
    Private Sub butKST_Click(sender As Object, e As EventArgs) Handles butKST.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Kostenstellen"

        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtKST.Text = strPcSUAUS1
            txtKSTTX.Text = strPcSUAUS2
        End If
    End Sub

    ''' <summary>
    ''' Records which date box the next picker change should feed. txtBISDAT_GotFocus below does the
    ''' same for the end date.
    ''' </summary>
    Private Sub txtVONDAT_GotFocus(sender As Object, e As EventArgs) Handles txtVONDAT.GotFocus
        strWOHER = "VONDAT"
    End Sub

    Private Sub txtBISDAT_GotFocus(sender As Object, e As EventArgs) Handles txtBISDAT.GotFocus
        strWOHER = "BISDAT"
    End Sub
End Class
