Imports System.Data.OleDb

''' <summary>
''' The sub* routines below take no parameters. They work through the class fields, which
''' BUTH02_Click fills for one staff member at a time, and through the rows that earlier routines
''' wrote into ttmpAnwesendMonat. Each routine therefore relies on what the previous one left
''' behind, and they must run in the order used in BUTH02_Click. Most fields are overwritten for
''' every person rather than reset as a whole.
''' </summary>
Public Class frm40200_AnwesenheitMonat

    ''' <summary>
    ''' Range bounds. Load fills them with the lowest and highest key found, and the search buttons
    ''' replace them. BUTH02_Click reads the text boxes, not these fields, so typed input counts
    ''' even though these fields do not change.
    ''' </summary>
    Dim strVONABTL As String = ""
    Dim strBISABTL As String = ""
    Dim strVONKST As String = ""
    Dim strBISKST As String = ""
    Dim strVONPNR As String = ""
    Dim strBISPNR As String = ""

    ''' <summary>
    ''' intJAHR and intMONAT set the year and month used by subALLETAGE, subURLAUBSTAGE,
    ''' subBUCHUNGEN and subSALDOZEITKTO. Load sets them to the current date, and leaving cbxMONAT
    ''' sets them again. intJAAUSW and intMOAUSW only seed the month list on Load.
    ''' </summary>
    Dim intJAHR As Integer
    Dim intMONAT As Integer
    Dim intTAG As Integer
    Dim intWOTAG As Integer
    Dim intMAXTAG As Integer
    Dim intJAAUSW As Integer
    Dim intMOAUSW As Integer
    ''' <summary>
    ''' strVONDAT first holds the yyyymmdd start of the report month. subBUCHUNGEN later reuses it
    ''' as a d.M.yyyy text for each booking day.
    ''' </summary>
    Dim strVONDAT As String
    Dim strBISDAT As String
    Dim datDATUM As DateTime
    Dim lngVGLDAT As Long
    Dim sngRECH As Single
    ''' <summary>
    ''' Times of the current booking day, stored as HHMM integers (1615 means 16:15), one start/end
    ''' pair per booking key. subBUCHUNGEN resets all of them whenever the day changes.
    ''' </summary>
    Dim intARA As Integer
    Dim intARAERST As Integer
    Dim intARE As Integer
    Dim intARELETZT As Integer
    Dim intPAA As Integer
    Dim intPAE As Integer
    Dim intDGA As Integer
    Dim intDGE As Integer
    Dim intFZA As Integer
    Dim intFZE As Integer
    Dim intRPA As Integer
    Dim intRPE As Integer
    Dim intMTA As Integer
    Dim intMTE As Integer
    Dim intURA As Integer
    Dim intURE As Integer
    Dim intUAA As Integer
    Dim intUAE As Integer
    Dim intKHA As Integer
    Dim intKHE As Integer
    Dim intFTA As Integer
    Dim intFTE As Integer
    Dim intUUA As Integer
    Dim intUUE As Integer
    Dim intKKA As Integer
    Dim intKKE As Integer
    Dim dblTAGAZ As Double
    Dim intBKP1TYP As Integer
    Dim intBKP2TYP As Integer
    Dim intBKP3TYP As Integer
    Dim intBKP1GES As Integer
    Dim intBKP2GES As Integer
    Dim intBKP3GES As Integer
    ''' <summary>
    ''' intGESMIN holds the current day's minutes, and intGESPAUSE its pause, which starts at the
    ''' time model's pause for that weekday. intTOTALMIN is the month total of the current person;
    ''' BUTH02_Click resets it before subBUCHUNGEN adds to it.
    ''' </summary>
    Dim intGESMIN As Integer
    Dim intTOTALMIN As Integer
    Dim intGESPAUSE As Integer
    Dim intMIN As Integer
    ''' <summary>
    ''' Scratch values of funDIFFMIN. strSTEMPFEHL collects the day's error or absence texts, which
    ''' subBUCHUNGEN writes into AMBEMERK.
    ''' </summary>
    Dim strZEIT1 As String
    Dim strZEIT2 As String
    Dim strSTEMPFEHL As String

    ''' <summary>
    ''' The free-weekday flags come from tblParameter on Load and are the same for every staff
    ''' member. They decide which days are 'freier Tag' and which count as working days in the
    ''' averaged daily target.
    ''' </summary>
    Dim intSOLLAZ As Integer = 0
    Dim intZEITAUSGL As Integer = 0
    Dim bolFREIMO As Boolean = False
    Dim bolFREIDI As Boolean = False
    Dim bolFREIMI As Boolean = False
    Dim bolFREIDO As Boolean = False
    Dim bolFREIFR As Boolean = False
    Dim bolFREISA As Boolean = False
    Dim bolFREISO As Boolean = False
    Dim bolFREIFT As Boolean = False
    ''' <summary>
    ''' bytTAG is the day loop counter in subALLETAGE. bytMAXTAG is the number of days in the report
    ''' month, set in BUTH02_Click before any person is processed.
    ''' </summary>
    Dim bytTAG As Byte = 0
    Dim bytMAXTAG As Byte = 0
    Dim intANZTAG As Integer = 0
    Dim bolFREI As Boolean
    Dim strDATUM As String
    Dim intZMWOAZ() As Integer

    ''' <summary>
    ''' Master data of the staff member being processed, read from tblPersonal in BUTH02_Click and
    ''' overwritten for the next person.
    ''' </summary>
    Dim strPNNAME As String
    Dim strPNNR As String
    Dim dblPNURLTAGE As Double
    Dim dblPNRESTURL As Double
    Dim dblPNARBTAG As Double
    Dim intPNWOAZ As Integer
    Dim intPNZWURL As Integer
    Dim strPNZMNR As String
    ''' <summary>
    ''' intPNZKABDAT holds the account start as a yyyymmdd integer, or 0 when the column is null.
    ''' intPNZKVORTRAG is the time-account balance in minutes at the start of the report month,
    ''' computed by subSALDOZEITKTO.
    ''' </summary>
    Dim intPNZKABDAT As Integer
    Dim intPNZKVORTRAG As Integer
    Dim intPNZKSALDONEU As Integer
    Dim bolPNFLEX As Boolean
    Dim bolPNZKTO As Boolean
    Dim intPNZKANF As Integer
    ''' <summary>
    ''' Overtime payouts for months 1 to 12 as stored in the master record, with nulls read as 0.
    ''' subSALDOZEITKTO converts them with funDezToMinute and subtracts them from the balance;
    ''' subALLETAGE copies them into every day row.
    ''' </summary>
    Dim dblPNUEAUS01 As Double
    Dim dblPNUEAUS02 As Double
    Dim dblPNUEAUS03 As Double
    Dim dblPNUEAUS04 As Double
    Dim dblPNUEAUS05 As Double
    Dim dblPNUEAUS06 As Double
    Dim dblPNUEAUS07 As Double
    Dim dblPNUEAUS08 As Double
    Dim dblPNUEAUS09 As Double
    Dim dblPNUEAUS10 As Double
    Dim dblPNUEAUS11 As Double
    Dim dblPNUEAUS12 As Double

    ''' <summary>
    ''' Number of weekdays with a positive target in the person's time model. When a model exists,
    ''' BUTH02_Click uses it as the divisor for the weekly minutes.
    ''' </summary>
    Dim intZMTAG As Integer

    Dim intZMARBZEIT As Integer
    ''' <summary>
    ''' The arrays are indexed by weekday number (Weekday result 1 to 7, or ZTTAG in subZEITMODELL).
    ''' Index 0 is read only when subBUCHUNGEN has no booking day yet. subZEITMODELL clears indices
    ''' 0 to 7 before each person.
    ''' </summary>
    Dim intZMPAUSE(8) As Integer
    Dim intZMSOLLAZ(8) As Integer
    Dim strPNABTL As String
    Dim strABBZEZ As String

    ''' <summary>
    ''' Runs on every way the form closes: the ZURÜCK button, the refusal in Load or the window
    ''' frame. It calls cDB.tAM_CLOSE_SQL and catches any exception so closing cannot fail. In debug
    ''' builds the assertion dialog appears, and the stack trace and message always go to the trace
    ''' listeners.
    ''' </summary>
    Private Sub frm40200_AnwesenheitMonat_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Try
            cDB.tAM_CLOSE_SQL()
        Catch ex As Exception
            Debug.Assert(False)
            Trace.WriteLine("Fehler: Wo: " & ex.StackTrace & " Was: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Prepares the form step by step and shows each step in lblSTAT. The steps are: licence data,
    ''' access rights, the latest month-end close, default ranges for staff numbers, departments and
    ''' cost centres, the free-weekday flags and finally the selectable months. The defaults are the
    ''' smallest and largest keys of the current client and site, so an unchanged form covers
    ''' everyone.
    ''' </summary>
    Private Sub frm40200_AnwesenheitMonat_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' bolTRACE101 is fixed at False, so the numbered checkpoint message boxes below never
        ' appear, whatever strLCKEY101 holds. Setting it to True shows them only when strLCKEY101
        ' equals the tested value.
        Dim bolTRACE101 As Boolean = False

        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("1")

        ' lngPcOBJNR is the message number base that BUTH02_Click passes to cMES.showMesForm. Year
        ' and month start at today's date until the user leaves the month box.
        lngPcOBJNR = 40200
        intJAHR = DateTime.Now.Year
        intMONAT = DateTime.Now.Month
        intJAAUSW = DateTime.Now.Year
        intMOAUSW = DateTime.Now.Month

        lblSTAT.Text = "alte Fenstergröße wiederherstellen"
        lblSTAT.Refresh()

        '************************************************************************************************************Lizenzdaten lesen
        Call subLIZENZ()
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("2")
        ' intPcDEV = 1 makes the design-view checkbox visible. Otherwise it stays hidden and
        ' unchecked, so BUTH02_Click never switches the report into design mode.
        If intPcDEV = 1 Then
            chkDEV.Visible = True
        End If

        '************************************************************************************************************Benutzerberechtigung lesen
        lblSTAT.Text = "Berechtigungen prüfen"
        lblSTAT.Refresh()
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("3")
        ' Access is refused only when tAC_READ returns True and tACOFF is False; if tAC_READ
        ' returns False the form opens. The message form is tried first, with the built-in text as
        ' fallback. The Yes/No answer goes to intRESP but changes nothing, because the form closes
        ' either way.
        If cDB.tAC_READ() = True Then
            If cDB.tACOFF = False Then
                If cMES.showMesForm(100, 1, "DE") = False Then
                    strPcERRTXT = "Keine Berechtigung zum Öffnen!"
                    intRESP = MessageBox.Show(strPcERRTXT, "Bitte bestätigen!", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                End If
                ' Close called inside Load does not end this method. Exit Sub is what stops the
                ' database reads below from running on a form that is already closing.
                Me.Close()
                Exit Sub
            End If
        End If

        '************************************************************************************************************letzen Monatsabschluss lesen
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("3B")
        lblSTAT.Text = "letzten Monatsabschluss lesen"
        lblSTAT.Refresh()
        ' The label keeps 'noch keiner' when the client and site have no row in
        ' tblMonatsabschluss.
        Dim strPCMOAB As String = "noch keiner"
        Using conMOAB As New OleDbConnection(strPcCONFIL)
            Dim strSQSMoab As String = "SELECT tblMonatsabschluss.MOMANR, tblMonatsabschluss.MOSTORT, tblMonatsabschluss.MOJAHR, tblMonatsabschluss.MOMONAT "
            strSQSMoab = strSQSMoab & "From tblMonatsabschluss "
            strSQSMoab = strSQSMoab & "WHERE (((tblMonatsabschluss.MOMANR)=?) AND ((tblMonatsabschluss.MOSTORT)=?)) "
            ' Rows are sorted newest first, so the first row read is the latest close and the loop
            ' leaves after it. The label shows MOMONAT, a dot and MOJAHR.
            strSQSMoab = strSQSMoab & "ORDER BY tblMonatsabschluss.MOJAHR DESC , tblMonatsabschluss.MOMONAT DESC;"
            Using commoab As New OleDbCommand(strSQSMoab, conMOAB)
                With commoab
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                End With
                conMOAB.Open()
                Dim drMoab As OleDbDataReader = commoab.ExecuteReader
                If drMoab.HasRows Then
                    While drMoab.Read
                        strPCMOAB = CStr(drMoab.Item("MOMONAT")) & "." & CStr(drMoab.Item("MOJAHR"))
                        Exit While '                                                                                  Letzten MOAB sofort beenden
                    End While
                End If
                commoab.Dispose()
                conMOAB.Close()
                conMOAB.Dispose()
            End Using
        End Using
        lblMOAB.Text = "letzter Monatsabschluss:  " & strPCMOAB

        '********************************************************************************************************************** von/bis Personalnummer lesen
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("4")
        lblSTAT.Text = "von/bis Personalnummer"
        lblSTAT.Refresh()
        Using conPERS As New OleDbConnection(strPcCONFIL)
            ' Like is used with the plain client and site values and no wildcards. The inner join
            ' keeps only staff whose department exists for the same client and site. Inactive
            ' staff are included here, while BUTH02_Click's queries keep only PNAKTIV = True.
            Dim strSQLPers As String = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblAbteilung.ABNR, tblPersonal.PNNR, tblPersonal.PNNACH, tblPersonal.PNVOR FROM tblAbteilung INNER JOIN tblPersonal ON (tblAbteilung.ABNR = tblPersonal.PNABTL) AND (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) AND (tblAbteilung.ABMANR = tblPersonal.PNMANR) WHERE (((tblPersonal.PNMANR) Like ?) AND ((tblPersonal.PNSTORT) Like ?)) ORDER BY tblPersonal.PNNR;"
            Using commPERS As New OleDbCommand(strSQLPers, conPERS)
                With commPERS
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                End With
                conPERS.Open()
                Dim drPers As OleDbDataReader = commPERS.ExecuteReader
                If drPers.HasRows Then
                    While drPers.Read
                        ' strVONPNR starts empty, so only the first row sets it: the lowest PNNR
                        ' in the sort order. strBISPNR is overwritten by every row and ends at the
                        ' last, the highest. With no rows both stay empty, and BUTH02_Click then
                        ' stops at its range check.
                        If strVONPNR = "" Then strVONPNR = drPers.Item("PNNR")
                        strBISPNR = drPers.Item("PNNR")
                    End While
                End If
                commPERS.Dispose()
                conPERS.Close()
                conPERS.Dispose()
            End Using
        End Using
        txtVONPN.Text = strVONPNR
        txtBISPN.Text = strBISPNR

        '************************************************************************************************************Abteilungen lesen
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("5")
        lblSTAT.Text = "von/bis Abteilung"
        lblSTAT.Refresh()
        Using conABT As New OleDbConnection(strPcCONFIL)
            ' Same first/last pattern as for staff numbers, applied to the departments sorted by
            ' ABNR. An empty result leaves both boxes empty and blocks printing.
            Dim strSQLABT As String = "SELECT ABNR, ABBEZ FROM tblAbteilung WHERE ((ABMANR LIKE ?) And (ABSTORT LIKE ?)) ORDER BY ABNR;"
            Using commABT As New OleDbCommand(strSQLABT, conABT)
                With commABT
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                End With
                conABT.Open()
                Dim drABT As OleDbDataReader = commABT.ExecuteReader
                If drABT.HasRows Then
                    While drABT.Read
                        If strVONABTL = "" Then strVONABTL = drABT.Item("ABNR")
                        strBISABTL = drABT.Item("ABNR")
                    End While
                End If
                commABT.Dispose()
                conABT.Close()
                conABT.Dispose()
            End Using
        End Using
        txtVONABTL.Text = strVONABTL
        txtBISABTL.Text = strBISABTL

        '*****************************************************************************************************Kostenstellen lesen
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("6")
        lblSTAT.Text = "von/bis Kostenstelle"
        lblSTAT.Refresh()
        Using conKST As New OleDbConnection(strPcCONFIL)
            ' Same first/last pattern for cost centres. Their boxes and labels are hidden in the
            ' designer, and the staff queries in BUTH02_Click filter only by department and staff
            ' number.
            Dim strSQLKST As String = "SELECT KSNR, KSBEZ FROM tblKostenstelle WHERE ((KSMANR LIKE ?) And (KSSTORT LIKE ?)) ORDER BY KSNR;"
            Using commKST As New OleDbCommand(strSQLKST, conKST)
                With commKST
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                End With
                conKST.Open()
                Dim drKST As OleDbDataReader = commKST.ExecuteReader
                If drKST.HasRows Then
                    While drKST.Read
                        If strVONKST = "" Then strVONKST = drKST.Item("KSNR")
                        strBISKST = drKST.Item("KSNR")
                    End While
                End If
                commKST.Dispose()
                conKST.Close()
                conKST.Dispose()
            End Using
        End Using
        txtVONKS.Text = strVONKST
        txtBISKS.Text = strBISKST

        '************************************************************************************************************tblParameterlesen
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("7")
        lblSTAT.Text = "lese tblParameter"
        lblSTAT.Refresh()

        Using conPARA As New OleDbConnection(strPcCONFIL)
            ' If several parameter rows match, each overwrites the flags and the last row read
            ' wins. With no row every flag stays False, so all seven weekdays count as working
            ' days and intANZTAG stays 0.
            Dim strSQLPara As String = "SELECT * FROM tblParameter WHERE (((tblParameter.PFMANR)=?) AND ((tblParameter.PFSTORT)=?));"
            Using commPARA As New OleDbCommand(strSQLPara, conPARA)
                With commPARA
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                End With
                conPARA.Open()
                Dim drPARA As OleDbDataReader = commPARA.ExecuteReader
                If drPARA.HasRows Then
                    While drPARA.Read
                        bolFREIMO = drPARA.Item("PFFREIMO")
                        bolFREIDI = drPARA.Item("PFFREIDI")
                        bolFREIMI = drPARA.Item("PFFREIMI")
                        bolFREIDO = drPARA.Item("PFFREIDO")
                        bolFREIFR = drPARA.Item("PFFREIFR")
                        bolFREISA = drPARA.Item("PFFREISA")
                        bolFREISO = drPARA.Item("PFFREISO")
                        bolFREIFT = drPARA.Item("PFFREIFT")

                        ' intANZTAG counts the working weekdays; with only Saturday and Sunday
                        ' free it becomes 5.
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
                drPARA.Close()
                conPARA.Close()
                conPARA.Dispose()
            End Using
        End Using

        '************************************************************************************************************Formfelderfüllen
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("8")
        lblSTAT.Text = "Auswahl Monat/Jahr füllen"
        lblSTAT.Refresh()
        cbxMONAT.Items.Clear()
        ' The box starts at the current month as yyyymm text, e.g. 202403. BUTH02_Click takes the
        ' year from the first four characters and the month from the next two, so typed text must
        ' keep this form.
        cbxMONAT.Text = intJAAUSW & Format(intMOAUSW, "00")

        Dim AUSWLNG As Integer = intJAAUSW & Format(intMOAUSW, "00")         '202203
        ' STARTLNG is the month after the current one, one year earlier, so the twelve entries end
        ' at the current month. March 2022 gives '2021' & '04' = 202104. In December the month
        ' part becomes 13: December 2022 gives 202113, and adding 88 turns that into 202201.
        Dim STARTLNG As Integer = (intJAAUSW - 1) & Format(intMOAUSW + 1, "00")
        If STARTLNG.ToString.EndsWith("13") Then
            STARTLNG += 88                                                     '202101
        End If
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("9")
        ' strMonate is filled from index 12 down to 1 while STARTLNG counts up, so index 1
        ' receives the newest month. For March 2022, index 12 = 202104 and index 1 = 202203. The
        ' add loop then runs from 1 to 12, so the list shows the newest month first. Index 0 stays
        ' unused.
        Dim strMonate(12) As String
        intPcZ = 12
        While intPcZ <> 0
            strMonate(intPcZ) = STARTLNG.ToString
            STARTLNG += 1
            ' The same rollover inside the loop: 202112 + 1 = 202113, and adding 88 gives 202201.
            If STARTLNG.ToString.EndsWith("13") Then
                STARTLNG += 88
            End If
            intPcZ -= 1
        End While
        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("10")
        intPcZ = 1
        While intPcZ <> 13
            ' Each entry is built from the yyyymm text with an empty second argument. Items.Clear
            ' above ensures the list holds exactly these twelve.
            cbxMONAT.Items.Add(New ComboItem(strMonate(intPcZ), ""))
            intPcZ += 1
        End While

        If strLCKEY101 = "26059" And bolTRACE101 = True Then MsgBox("11")

        Me.Visible = True
        lblSTAT.Text = ""
        lblSTAT.Refresh()

    End Sub

    ''' <summary>
    ''' Copies the chosen month into intJAHR and intMONAT, e.g. 202403 gives 2024 and 3. The day
    ''' rows, the year-to-date absences and the balance use these fields, while BUTH02_Click takes
    ''' the month length and the booking date range from the combo text directly. Text that is not
    ''' numeric at these positions makes the implicit conversion throw.
    ''' </summary>
    Private Sub cbxMONAT_LostFocus(sender As Object, e As EventArgs) Handles cbxMONAT.LostFocus
        cbxMONAT.BackColor = Color.White
        intJAHR = Strings.Left(cbxMONAT.Text, 4)
        intMONAT = Strings.Right(cbxMONAT.Text, 2)
    End Sub

    ''' <summary>
    ''' Returns the minutes from sTime1 to sTime2, both hh:mm texts parsed by TimeSpan.Parse. A
    ''' negative difference is treated as a span over midnight and gets 1440 added: 22:00 to 06:00
    ''' gives −960 + 1440 = 480. Only hours and minutes of the difference count, and equal times
    ''' give 0.
    ''' </summary>
    Function funTimeDiff(ByVal sTime1 As String, ByVal sTime2 As String) As Integer
        Dim T1 As TimeSpan = TimeSpan.Parse(sTime1)
        Dim T2 As TimeSpan = TimeSpan.Parse(sTime2)
        Dim result As Integer = 0
        Dim T As TimeSpan = T2.Subtract(T1)
        result = T.Hours * 60 + T.Minutes
        If result < 0 Then result = result + 1440
        Return result
    End Function

    ''' <summary>
    ''' Returns the minutes between two HHMM integers. If the end is 0 or not after the start, it
    ''' returns 0 and appends sFEHLER to strSTEMPFEHL, so a missing stamp shows up as remark text
    ''' instead of time. Otherwise both values are padded to four digits and split into hh:mm: 730
    ''' and 1615 become '07:30' and '16:15', giving 525. It also sets the shared intMIN, strZEIT1
    ''' and strZEIT2.
    ''' </summary>
    Function funDIFFMIN(ByVal iANFZEIT As Integer, ByVal iENDZEIT As Integer, ByVal sFEHLER As String) As Integer
        intMIN = 0
        If iENDZEIT = 0 Or iENDZEIT <= iANFZEIT Then
            strSTEMPFEHL += sFEHLER
        Else
            If iANFZEIT = 0 Then
                strZEIT1 = "00:00"
            Else
                strZEIT1 = Strings.Left(Format(iANFZEIT, "0000"), 2) & ":" & Strings.Right(Format(iANFZEIT, "0000"), 2)
            End If
            strZEIT2 = Strings.Left(Format(iENDZEIT, "0000"), 2) & ":" & Strings.Right(Format(iENDZEIT, "0000"), 2)
            intMIN = funTimeDiff(strZEIT1, strZEIT2)
        End If
        Return intMIN
    End Function

    ''' <summary>
    ''' Shifts an HHMM integer by iMINUTE minutes, forwards for '+' and backwards for '-'.
    ''' subBUCHUNGEN uses it to find the window edges around BKZAANF and BKZAEND. Whole hours are
    ''' applied as steps of 100 and the rest minute by minute; for example, 800 + 90 gives 900 after
    ''' the hour loop and 930 after 30 single steps. Any other sADDSUB returns iANFZEIT unchanged.
    ''' </summary>
    Function funDIFFZEIT(ByVal iANFZEIT As Integer, ByVal iMINUTE As Integer, ByVal sADDSUB As String) As Integer
        Select Case sADDSUB
            Case "+"
                While iMINUTE >= 60
                    If iMINUTE >= 60 Then
                        iANFZEIT += 100
                        iMINUTE -= 60
                    End If
                End While
                While iMINUTE <> 0
                    iANFZEIT += 1
                    If Strings.Right(Format(iANFZEIT, "0000"), 2) = "60" Then
                        iANFZEIT += 100
                        iANFZEIT -= 60
                    End If
                    iMINUTE -= 1
                End While
            Case "-"
                While iMINUTE >= 60
                    If iMINUTE >= 60 Then
                        iANFZEIT -= 100
                        iMINUTE -= 60
                    End If
                End While
                While iMINUTE <> 0
                    iANFZEIT -= 1
                    ' Stepping back across a full hour leaves 99 as the minute part, and
                    ' subtracting 40 turns it into 59. For 800 − 15, the first step gives 799 and
                    ' then 759, and 14 more steps reach 745. The comparison is on text, which
                    ' works because both sides are two digits.
                    If Strings.Right(Format(iANFZEIT, "0000"), 2) > "60" Then iANFZEIT -= 40
                    If Strings.Left(Format(iANFZEIT, "0000"), 2) = "60" Then
                        iANFZEIT -= 100
                        iANFZEIT -= 60
                    End If
                    iMINUTE -= 1
                End While
        End Select
        Return iANFZEIT
    End Function

    ''' <summary>
    ''' Reads the value as hours before and minutes after the decimal mark, not as a decimal
    ''' fraction: 7.45 gives 7 × 60 + 45 = 465, not 447. Format '000.00' pads to three hour digits,
    ''' so the fixed positions hold whatever the culture's decimal separator is. Negative values or
    ''' values of 1000 hours or more change the string length and shift those positions.
    ''' </summary>
    Function funDoubleToMinutes(ByVal dblSTDMIN As Double) As Integer
        '
        ' Wandelt einen Wert Stunden,Minuten in Minuten um, d.h. aus "1,30" wird 90
        '
        Dim strZWI As String
        Dim intMINUTE As Integer
        strZWI = Format(dblSTDMIN, "000.00")
        intMINUTE = strZWI.Substring(4, 2)
        intMINUTE += strZWI.Substring(0, 3) * 60
        Return intMINUTE

    End Function        '                     DoubleToMinutes

    ''' <summary>
    ''' Closing here also runs FormClosing and its cDB.tAM_CLOSE_SQL call.
    ''' </summary>
    Private Sub BUTH01_Click(sender As Object, e As EventArgs) Handles BUTH01.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Builds the whole report. It checks the ranges and the month, derives the first and last date
    ''' of the month, empties ttmpAnwesendMonat, and then runs the day routines for each active
    ''' staff member in the ranges. Those routines read the person fields set here and the rows
    ''' their predecessors wrote, so their order decides which value a day ends with. Finally it
    ''' chooses the sort order and report number and opens the preview.
    ''' </summary>
    Private Sub BUTH02_Click(sender As Object, e As EventArgs) Handles BUTH02.Click

        '   AbteilungVon
        '   AbteilungBis
        '   PersonalnummerVon
        '   PersonalnummerBis

        If txtVONABTL.Text = "" Or txtBISABTL.Text = "" Then
            ' Each check first tries the message form under lngPcOBJNR with its own number and
            ' falls back to a built-in text. It then moves focus to the missing input and leaves
            ' before any table is changed.
            If cMES.showMesForm(lngPcOBJNR, 2, "DE") = False Then
                strPcERRTXT = "<von Abteilung> oder <bis Abteilung> fehlt!"
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            txtVONABTL.Focus()
            Exit Sub
        End If

        If txtVONPN.Text = "" Or txtBISPN.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 4, "DE") = False Then
                strPcERRTXT = "<von Personalnummer> oder <bis Personalnummer> fehlt!"
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            txtVONPN.Focus()
            Exit Sub
        End If

        If cbxMONAT.Text = "" Then
            If cMES.showMesForm(lngPcOBJNR, 5, "DE") = False Then
                strPcERRTXT = "Eingabe <Monat> fehlt!"
                MessageBox.Show(strPcERRTXT, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            cbxMONAT.Focus()
            Exit Sub
        End If

        ReDim intZMWOAZ(7)
        Array.Clear(intZMWOAZ, 0, 6)

        ' The month is parsed from the combo text, e.g. '202402' gives 2024 and 2. A text shorter
        ' than six characters makes Substring throw.
        Dim intBERJAHR As Integer = cbxMONAT.Text.Substring(0, 4)
        Dim intBERMONAT As Integer = cbxMONAT.Text.Substring(4, 2)

        ' strVONDAT and strBISDAT are yyyymmdd texts. Assigned to lngPcANFDAT and lngPcENDDAT they
        ' become numbers such as 20240201 and 20240229. These compare correctly with Between
        ' because the digits run from year down to day.
        strVONDAT = intBERJAHR & Format(intBERMONAT, "00") & "01"

        lngPcANFDAT = strVONDAT

        ' Days in the month; February uses DateTime.IsLeapYear, so 2024 gives 29 and 2023 gives
        ' 28. bytMAXTAG limits the day loop in subALLETAGE and sets the last day in strBISDAT.
        Select Case intBERMONAT
            Case 1, 3, 5, 7, 8, 10, 12
                bytMAXTAG = 31
            Case 4, 6, 9, 11
                bytMAXTAG = 30
            Case 2
                bytMAXTAG = If(DateTime.IsLeapYear(intBERJAHR), 29, 28)
        End Select

        strBISDAT = intBERJAHR & Format(intBERMONAT, "00") & Format(bytMAXTAG, "00")

        lngPcENDDAT = strBISDAT

        '************************************************************************************************************Anwesenheitstabelle löschen
        Dim COMMDEL As OleDbCommand                                           '   Temporäre Tabelle leeren
        ' The temporary table is emptied once per run, before any person is processed. Later
        ' updates filter only by staff number and day, so they depend on the table holding nothing
        ' but this run's rows. The shared cDB.conTMP is opened and closed around this single
        ' command.
        COMMDEL = New OleDbCommand("DELETE ttmpAnwesendMonat.* FROM ttmpAnwesendMonat;", cDB.conTMP)
        cDB.conTMP.Open()
        COMMDEL.ExecuteNonQuery()
        COMMDEL.Dispose()
        cDB.conTMP.Close()

        '************************************************************************************************************Personalzahl ermitteln

        intPcGES = 0

        ' The count uses the same joins and filters as the staff query below and only sets the
        ' progress bar maximum, so prb01.Value reaches exactly that maximum. Between includes both
        ' range ends.
        Using conPERSGES As New OleDbConnection(strPcCONFIL)
            Dim strSQLPERSGES As String = "SELECT Count(tblPersonal.PNID) AS AnzahlvonPNID "
            strSQLPERSGES += "From tblAbteilung INNER JOIN tblPersonal ON (tblAbteilung.ABNR = tblPersonal.PNABTL) AND (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) "
            strSQLPERSGES += "AND (tblAbteilung.ABMANR = tblPersonal.PNMANR) "
            strSQLPERSGES += "WHERE (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND ((tblPersonal.PNNR) Between ? And ?) AND "
            strSQLPERSGES += "((tblPersonal.PNABTL) Between ? And ?) AND ((tblPersonal.PNAKTIV)=True));"
            Using commPERSGES As New OleDbCommand(strSQLPERSGES, conPERSGES)
                With commPERSGES
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                    .Parameters.AddWithValue("@p3", txtVONPN.Text)
                    .Parameters.AddWithValue("@p4", txtBISPN.Text)
                    .Parameters.AddWithValue("@p5", txtVONABTL.Text)
                    .Parameters.AddWithValue("@p6", txtBISABTL.Text)
                    conPERSGES.Open()
                    intPcGES = commPERSGES.ExecuteScalar
                    commPERSGES.Dispose()
                    conPERSGES.Close()
                    conPERSGES.Dispose()
                End With
            End Using
        End Using

        '************************************************************************************************************Personal lesen

        Using conPERS As New OleDbConnection(strPcCONFIL)
            Dim strSQLPers2 As String = "SELECT tblPersonal.*, tblAbteilung.ABBEZ, tblPersonal.PNMANR, tblPersonal.PNSTORT "
            strSQLPers2 += "From tblAbteilung INNER JOIN tblPersonal ON (tblAbteilung.ABNR = tblPersonal.PNABTL) AND (tblAbteilung.ABSTORT = tblPersonal.PNSTORT) "
            strSQLPers2 += "AND (tblAbteilung.ABMANR = tblPersonal.PNMANR) "
            strSQLPers2 += "WHERE (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND ((tblPersonal.PNNR) Between ? And ?) AND "
            strSQLPers2 += "((tblPersonal.PNABTL) Between ? And ?) AND ((tblPersonal.PNAKTIV)=True)) "
            strSQLPers2 += "ORDER BY tblPersonal.PNNR;"
            Using commPERS As New OleDbCommand(strSQLPers2, conPERS)

                With commPERS
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                    .Parameters.AddWithValue("@p3", txtVONPN.Text)
                    .Parameters.AddWithValue("@p4", txtBISPN.Text)
                    .Parameters.AddWithValue("@p5", txtVONABTL.Text)
                    .Parameters.AddWithValue("@p6", txtBISABTL.Text)

                    conPERS.Open()

                    Dim drPers As OleDbDataReader = commPERS.ExecuteReader
                    If drPers.HasRows Then
                        ' The progress counter restarts for the run; a range without staff skips
                        ' the loop and leaves the table empty for the report.
                        intPcAKT = 0
                        prb01.Maximum = intPcGES

                        While drPers.Read

                            intPcAKT += 1
                            prb01.Value = intPcAKT

                            ' PNNR, as text, is the key that every sub routine uses to find this
                            ' person's rows. The name is built as title, surname, comma, first
                            ' name and then trimmed, so a missing title leaves no leading blank.
                            strPNNR = drPers("PNNR").ToString                                                                   '   Pers.-Nr.
                            strPNNAME = Trim(drPers("PNTITEL").ToString & " " & drPers("PNNACH").ToString & ", " & drPers("PNVOR").ToString)
                            dblPNURLTAGE = drPers("PNURLTAGE")
                            dblPNRESTURL = drPers("PNRESTURL")
                            strPNZMNR = drPers("PNZMNR").ToString           '   Zeitmodell-Nummer 
                            ' A missing account start date becomes 0, and subSALDOZEITKTO then
                            ' skips the query on closed months.
                            If drPers("PNZKABDAT") Is DBNull.Value Then                                        '   Arbeitsbeginn Konto-Stichtag   PNZKABDAT
                                intPNZKABDAT = 0 '                                                             '                                  aus QMP-Personalstammdaten
                            Else
                                intPNZKABDAT = drPers("PNZKABDAT")
                            End If
                            ' The opening balance is reset for every person. subSALDOZEITKTO
                            ' rebuilds it from PNZKANF plus the closed months, or leaves it at 0
                            ' minus the overtime payouts when there is no start date.
                            intPNZKVORTRAG = 0
                            intPNZKANF = If(drPers("PNZKANF") IsNot DBNull.Value, drPers("PNZKANF"), 0)

                            strPNABTL = drPers.Item("PNABTL").ToString
                            strABBZEZ = drPers.Item("ABBEZ").ToString

                            '   Anzahl Arbeitstage

                            dblPNARBTAG = 0
                            ' Working days per week from the free-weekday flags, the same count as
                            ' intANZTAG in Load. It is the divisor of the averaged daily target
                            ' intPNWOAZ / dblPNARBTAG, and a time model replaces it with its own
                            ' day count.
                            If bolFREIMO = False Then dblPNARBTAG += 1
                            If bolFREIDI = False Then dblPNARBTAG += 1
                            If bolFREIMI = False Then dblPNARBTAG += 1
                            If bolFREIDO = False Then dblPNARBTAG += 1
                            If bolFREIFR = False Then dblPNARBTAG += 1
                            If bolFREISA = False Then dblPNARBTAG += 1
                            If bolFREISO = False Then dblPNARBTAG += 1

                            ' Null payouts become 0. All twelve months are read whatever the
                            ' report month; subSALDOZEITKTO decides which of them apply.
                            dblPNUEAUS01 = If(drPers("PNUEAUS01") IsNot DBNull.Value, drPers("PNUEAUS01"), 0)
                            dblPNUEAUS02 = If(drPers("PNUEAUS02") IsNot DBNull.Value, drPers("PNUEAUS02"), 0)
                            dblPNUEAUS03 = If(drPers("PNUEAUS03") IsNot DBNull.Value, drPers("PNUEAUS03"), 0)
                            dblPNUEAUS04 = If(drPers("PNUEAUS04") IsNot DBNull.Value, drPers("PNUEAUS04"), 0)
                            dblPNUEAUS05 = If(drPers("PNUEAUS05") IsNot DBNull.Value, drPers("PNUEAUS05"), 0)
                            dblPNUEAUS06 = If(drPers("PNUEAUS06") IsNot DBNull.Value, drPers("PNUEAUS06"), 0)
                            dblPNUEAUS07 = If(drPers("PNUEAUS07") IsNot DBNull.Value, drPers("PNUEAUS07"), 0)
                            dblPNUEAUS08 = If(drPers("PNUEAUS08") IsNot DBNull.Value, drPers("PNUEAUS08"), 0)
                            dblPNUEAUS09 = If(drPers("PNUEAUS09") IsNot DBNull.Value, drPers("PNUEAUS09"), 0)
                            dblPNUEAUS10 = If(drPers("PNUEAUS10") IsNot DBNull.Value, drPers("PNUEAUS10"), 0)
                            dblPNUEAUS11 = If(drPers("PNUEAUS11") IsNot DBNull.Value, drPers("PNUEAUS11"), 0)
                            dblPNUEAUS12 = If(drPers("PNUEAUS12") IsNot DBNull.Value, drPers("PNUEAUS12"), 0)

                            ' Must run before the branch below and before the day routines,
                            ' because it fills intZMSOLLAZ, intZMPAUSE, intZMARBZEIT and intZMTAG
                            ' for this person's PNZMNR.
                            Call subZEITMODELL()

                            ' With a time model, weekly minutes and day count come from the model:
                            ' 480 minutes on five days gives intPNWOAZ 2400 and dblPNARBTAG 5, an
                            ' average of 480 per day. Without one, PNWOAZ from the master record
                            ' is divided by the weekday count above.
                            If intZMARBZEIT > 0 Then
                                intPNWOAZ = intZMARBZEIT
                                dblPNARBTAG = intZMTAG
                            Else
                                intPNWOAZ = If(drPers("PNWOAZ") IsNot DBNull.Value, drPers("PNWOAZ"), 0)  '              Wochenarbeitszeit (Minuten)
                            End If
                            ' PNZWURL is the minutes credited per absence day when no time model
                            ' exists (see subURLAUBSTAGE). Unlike its neighbours it has no DBNull
                            ' fallback, so a null value makes the conversion throw.
                            intPNZWURL = drPers("PNZWURL")                                                     '              Standard-Arbeitszeit (Minuten) pro Tag
                            ' bolPNFLEX and bolPNZKTO select the branches for targets, daily
                            ' account values and closing balances in every later routine.
                            bolPNFLEX = If(drPers("PNFLEX") IsNot DBNull.Value, drPers("PNFLEX"), False)       '              Personal mit FLEXZEIT (Zeitkonto)
                            bolPNZKTO = If(drPers("PNZKTO") IsNot DBNull.Value, drPers("PNZKTO"), False)       '              Personal mit Betrachtung Zeitkonto  

                            intTOTALMIN = 0

                            ' subSALDOZEITKTO runs first because subALLETAGE copies intPNZKVORTRAG
                            ' into every day row. subALLETAGE then inserts one row per day, and
                            ' subFEIERTAGE and subURLAUBSTAGE overwrite those rows. subBUCHUNGEN
                            ' writes booked days last, so a booking on a holiday or leave day
                            ' replaces that day's remark and time.
                            Call subSALDOZEITKTO()

                            Call subALLETAGE()
                            Call subFEIERTAGE()
                            Call subURLAUBSTAGE()
                            Call subBUCHUNGEN()

                            '************************************************************************************************************Feld AMARBZEIT in ttmpAnwesendMonat zurücklesen und addieren
                            Call subSUMARBZEIT()

                        End While

                        commPERS.Dispose()
                        conPERS.Close()
                        conPERS.Dispose()
                    End If

                End With
            End Using
        End Using

        ' The bar is reset once the whole range has been processed.
        prb01.Value = 0
        prb01.Maximum = 0
        prb01.Refresh()

        '************************************************************************************************************Sortierung und  Report auswählen
        '  Sortierung STANDARD
        strPcSQLDRU = "SELECT * FROM ttmpAnwesendMonat "
        '  Sortierungen & Reporte
        If rbt01.Checked = True Then
            ' rbt01 or rbt04 picks report family 40200 or 40201, and rbt21 or rbt22 picks sorting
            ' by staff number or by name. The suffix A or B follows the sort, so report and ORDER
            ' BY always agree. AMTAG is the second sort key, keeping each person's days in
            ' calendar order.
            If rbt21.Checked = True Then
                strPcSQLDRU += "ORDER BY ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMTAG;"
                strPcREPNR = "40200A"
            Else
                strPcSQLDRU += "ORDER BY ttmpAnwesendMonat.AMPNNAME, ttmpAnwesendMonat.AMTAG;"
                strPcREPNR = "40200B"
            End If
        End If

        If rbt04.Checked = True Then
            If rbt21.Checked = True Then
                strPcSQLDRU += "ORDER BY ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMTAG;"
                strPcREPNR = "40201A"
            Else
                strPcSQLDRU += "ORDER BY ttmpAnwesendMonat.AMPNNAME, ttmpAnwesendMonat.AMTAG;"
                strPcREPNR = "40201B"
            End If
        End If

        ' Header text for the report, e.g. 'Monat / Jahr: 02 / 2024'.
        strPcDRUPARA1 = "Monat / Jahr: " & Format(intBERMONAT, "00") & " / " & intBERJAHR

        ' Only possible when Load made chkDEV visible; the design-mode opening is also logged
        ' through cMES.funPROTOKOLL.
        If chkDEV.CheckState = CheckState.Checked Then
            bolPcREPDESIGN = True
            strPcERRTXT = "+ + +   Report " & strPcREPNR & " im Designmodus geöffnet.   + + +"
            cMES.funPROTOKOLL(strPcERRTXT)
        End If
        ' The query, report number and header are all in the globals set above before the preview
        ' form is shown. It opens non-modal and maximised, so this form stays open behind it.
        frmPREVIEW_TMP.Show()
        frmPREVIEW_TMP.WindowState = FormWindowState.Maximized

    End Sub

    ''' <summary>
    ''' Keeps the header panel across the full width and near the vertical middle: its top is half
    ''' the form height minus 480, never less than 0. A height of 1080 gives 60 and a height of 700
    ''' gives 0. The three header controls keep fixed distances from the right edge.
    ''' </summary>
    Private Sub frm40200_AnwesenheitMonat_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim intHoch As Integer
        Dim intBreit As Integer
        Dim X As Integer

        intHoch = Format(Me.Height / 2, "0")
        intBreit = Format(Me.Width / 2, "0")

        Panel1.Left = 0
        X = intHoch - 480
        If X < 0 Then X = 0
        Panel1.Top = X
        Panel1.Width = Me.Width
        Panel1.BackColor = Color.FromArgb(180, Color.SteelBlue)

        BUTH01.Left = Me.Width - 150
        LBLH01.Left = Me.Width - 170
        BUTH02.Left = Me.Width - 304


    End Sub

    ''' <summary>
    ''' Runs last for each person and turns the day rows into month totals. It sums every non-empty
    ''' AMARBZEIT, including the credits written for holidays and leave, and sums AMAZSOLL. It
    ''' writes the total as text to AMGESARB and in minutes to AMAZBRU on all of the person's rows,
    ''' replacing the AMGESARB value from subBUCHUNGEN. For flex staff it also writes the target sum
    ''' and, with a time account, the closing balance.
    ''' </summary>
    Private Sub subSUMARBZEIT()

        Dim intGESARB As Integer = 0
        Dim intPNSOLLAZ As Integer = 0
        Dim intDIFFTB As Integer = 0

        Dim strSQLSUM As String = ""

        Using conSUM As New OleDbConnection(strPcCONTMP)

            strSQLSUM = "SELECT ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMARBZEIT, ttmpAnwesendMonat.AMAZSOLL, ttmpAnwesendMonat.AMBEMERK "
            strSQLSUM += "FROM ttmpAnwesendMonat "
            strSQLSUM += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"

            Using commSUM As New OleDbCommand(strSQLSUM, conSUM)

                commSUM.Parameters.AddWithValue("@p1", strPNNR)
                conSUM.Open()

                Dim drSUM As OleDbDataReader = commSUM.ExecuteReader
                While drSUM.Read

                    If drSUM("AMARBZEIT") IsNot DBNull.Value Then
                        If drSUM("AMARBZEIT").ToString <> "" Then
                            intGESARB += funTimeToMinutes(drSUM("AMARBZEIT").ToString)
                        End If
                    End If

                    ' For flex staff, days marked 'freier Tag' are left out of the target sum. A
                    ' free day that got a booking no longer carries that remark and is counted.
                    ' Without flex every row counts.
                    If bolPNFLEX Then
                        If drSUM("AMBEMERK").ToString <> "freier Tag" Then
                            intPNSOLLAZ += CInt(drSUM("AMAZSOLL"))
                        End If
                    Else
                        intPNSOLLAZ += CInt(drSUM("AMAZSOLL"))
                    End If
                End While
                commSUM.Dispose()
                conSUM.Close()
                conSUM.Dispose()

                Using conUP As New OleDbConnection(strPcCONTMP)

                    '                                                                                  Updatesatz schreiben bzw. überschreiben 
                    Dim strSQLUPD As String                                               '            Speicher Tabellen-Update-String

                    If bolPNFLEX Then                                                     '           mit Flex, mit Zeitkonto
                        strSQLUPD = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMGESARB = ?, ttmpAnwesendMonat.AMAZBRU = ?, "
                        strSQLUPD += "ttmpAnwesendMonat.AMSUSOLL = ?, ttmpAnwesendMonat.AMTXSOLL = ? "
                        strSQLUPD += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
                        Using commUP As New OleDbCommand(strSQLUPD, conUP)
                            With commUP
                                .Parameters.AddWithValue("@1", funMinutesToTime(intGESARB, 1))
                                .Parameters.AddWithValue("@2", intGESARB)
                                .Parameters.AddWithValue("@3", intPNSOLLAZ)
                                .Parameters.AddWithValue("@4", funMinutesToTime(intPNSOLLAZ, 1))
                                .Parameters.AddWithValue("@5", strPNNR)
                                conUP.Open()
                                commUP.ExecuteNonQuery()
                                conUP.Close()
                                conUP.Dispose()
                            End With
                        End Using
                    Else
                        strSQLUPD = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMGESARB = ?, ttmpAnwesendMonat.AMAZBRU = ? "
                        strSQLUPD += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
                        Using commUP As New OleDbCommand(strSQLUPD, conUP)
                            With commUP
                                .Parameters.AddWithValue("@1", funMinutesToTime(intGESARB, 1))
                                .Parameters.AddWithValue("@2", intGESARB)
                                .Parameters.AddWithValue("@3", strPNNR)
                                conUP.Open()
                                commUP.ExecuteNonQuery()
                                conUP.Close()
                                conUP.Dispose()
                            End With
                        End Using
                    End If
                End Using
            End Using
        End Using

        If bolPNFLEX And bolPNZKTO Then
            Using conSUM As New OleDbConnection(strPcCONTMP)

                strSQLSUM = "SELECT ttmpAnwesendMonat.AMPNNR, ttmpAnwesendMonat.AMSUSOLL, ttmpAnwesendMonat.AMAZBRU "
                strSQLSUM += "FROM ttmpAnwesendMonat "
                strSQLSUM += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"

                Using commSUM As New OleDbCommand(strSQLSUM, conSUM)

                    commSUM.Parameters.AddWithValue("@p1", strPNNR)
                    conSUM.Open()

                    Dim drSUM As OleDbDataReader = commSUM.ExecuteReader
                    While drSUM.Read
                        ' Only the first row is read, since every row of the person now carries
                        ' the same AMSUSOLL and AMAZBRU. intDIFFTB is target minus actual, so a
                        ' shortfall is positive. With a target of 9600, 9720 worked and an opening
                        ' balance of 300, the difference is −120 and the new balance 300 − (−120)
                        ' = 420.
                        intDIFFTB = funRUNDEN(CDbl(drSUM.Item("AMSUSOLL")) - CDbl(drSUM.Item("AMAZBRU")), 0)
                        Exit While
                    End While
                    commSUM.Dispose()
                    conSUM.Close()
                    conSUM.Dispose()

                    Using conUP As New OleDbConnection(strPcCONTMP)

                        '                                                                                  Updatesatz schreiben bzw. überschreiben 
                        Dim strSQLUPD As String                                               '            Speicher Tabellen-Update-String

                        If bolPNFLEX Then
                            strSQLUPD = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMGESZSNMIN = ?, ttmpAnwesendMonat.AMGESZSNTX = ? "
                            strSQLUPD += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
                            Using commUP As New OleDbCommand(strSQLUPD, conUP)
                                With commUP
                                    .Parameters.AddWithValue("@1", intPNZKVORTRAG - intDIFFTB)
                                    .Parameters.AddWithValue("@2", funMinutesToTime(intPNZKVORTRAG - intDIFFTB, 1))
                                    .Parameters.AddWithValue("@3", strPNNR)
                                    conUP.Open()
                                    commUP.ExecuteNonQuery()
                                    conUP.Close()
                                    conUP.Dispose()
                                End With
                            End Using
                        Else
                            strSQLUPD = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMGESARB = ?, ttmpAnwesendMonat.AMAZBRU = ? "
                            strSQLUPD += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
                            Using commUP As New OleDbCommand(strSQLUPD, conUP)
                                With commUP
                                    .Parameters.AddWithValue("@1", funMinutesToTime(intGESARB, 1))
                                    .Parameters.AddWithValue("@2", intGESARB)
                                    .Parameters.AddWithValue("@3", strPNNR)
                                    conUP.Open()
                                    commUP.ExecuteNonQuery()
                                    conUP.Close()
                                    conUP.Dispose()
                                End With
                            End Using
                        End If
                    End Using
                End Using
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the day rows of public holidays in the report month for the current person. The
    ''' remark becomes the holiday name, AMTAGTYP 11 and AMZEITKTO 0, so the day neither debits the
    ''' time account nor needs a booking. AMARBZEIT gets the credited time as text, or '00:00' when
    ''' the holiday falls on a free weekday.
    ''' </summary>
    Private Sub subFEIERTAGE()
        '
        '   In dieser Routine wird die Tabelle "tblFeiertage" gelesen und für FEIERTAGE
        '   die "AMARBZEIT" aufgefüllt
        '
        Dim intAMARBTAG As Integer = 0
        Dim bolFEITAG As Boolean = False

        Using conKAL As New OleDbConnection(strPcCONFIL)                       '   Lese Feiertage

            ' FTDATLNG is compared with the numeric yyyymmdd bounds from BUTH02_Click. Client and
            ' site use Like without wildcards, so they match exactly.
            Dim strSQLKal As String = "SELECT FTDATUM, FTBEZ FROM tblFeiertage WHERE ((FTMANR Like ?) And (FTSTORT Like ?) And (FTDATLNG Between ? And ?)) "
            strSQLKal += "ORDER BY FTLFDNR;"
            Using commKAL As New OleDbCommand(strSQLKal, conKAL)

                With commKAL
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                    .Parameters.AddWithValue("@p3", lngPcANFDAT)
                    .Parameters.AddWithValue("@p4", lngPcENDDAT)
                End With

                conKAL.Open()
                Dim drKAL As OleDbDataReader = commKAL.ExecuteReader

                While drKAL.Read

                    Using conFEI As New OleDbConnection(strPcCONTMP)   '                                  Update Anwesenheitstabelle
                        ' The weekday is checked only for time-account staff. For everyone else
                        ' bolFEITAG keeps its initial False, so every holiday is credited the
                        ' averaged daily time, even on a free weekday.
                        If bolPNZKTO Then
                            '                                                                                  Feiertag heute?
                            datDATUM = drKAL("FTDATUM")
                            ' Weekday with FirstDayOfWeek.System counts from the system's first
                            ' weekday, while the cases map 1 to the Monday flag. The two line up
                            ' when the system week starts on Monday; subALLETAGE, subBUCHUNGEN and
                            ' the intZMSOLLAZ index use the same numbering.
                            intWOTAG = Weekday(datDATUM, FirstDayOfWeek.System)
                            bolFEITAG = False
                            Select Case intWOTAG
                                Case 1
                                    If bolFREIMO Then
                                        bolFEITAG = True
                                    End If
                                Case 2
                                    If bolFREIDI Then
                                        bolFEITAG = True
                                    End If
                                Case 3
                                    If bolFREIMI Then
                                        bolFEITAG = True
                                    End If
                                Case 4
                                    If bolFREIDO Then
                                        bolFEITAG = True
                                    End If
                                Case 5
                                    If bolFREIFR Then
                                        bolFEITAG = True
                                    End If
                                Case 6
                                    If bolFREISA Then
                                        bolFEITAG = True
                                    End If
                                Case 7
                                    If bolFREISO Then
                                        bolFEITAG = True
                                    End If
                            End Select

                            ' With a time model the credit is that weekday's target, e.g. 480 for
                            ' an eight-hour day. Otherwise it is weekly minutes over working days,
                            ' e.g. 2400 / 5 = 480.
                            If intZMARBZEIT > 0 Then
                                intAMARBTAG = intZMSOLLAZ(intWOTAG)
                            Else
                                intAMARBTAG = funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)
                            End If

                        Else
                            intAMARBTAG = funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)
                        End If
                        Dim strSQLFei As String
                        strSQLFei = "UPDATE ttmpAnwesendMonat SET ttmpAnwesendMonat.AMBEMERK = ?, AMARBZEIT = ?, AMTAGTYP = 11, AMZEITKTO = 0 "
                        strSQLFei += "WHERE (((ttmpAnwesendMonat.AMTAG)=?) And ((ttmpAnwesendMonat.AMPNNR)=?));"
                        Using commFEI As New OleDbCommand(strSQLFei, conFEI)
                            With commFEI
                                .Parameters.AddWithValue("@1", CStr(drKAL("FTBEZ")))                       '                   Bemerkung
                                If bolFEITAG Then
                                    '                                                  Feiertag ist freier Tag
                                    .Parameters.AddWithValue("@2", "00:00")
                                Else
                                    .Parameters.AddWithValue("@2", funMinutesToTime(intAMARBTAG, 1))       '                   Arbeitszeit als Soll
                                End If

                                ' The day number is taken from the first two characters of
                                ' FTDATUM's text form. This needs a culture that writes dates day
                                ' first with two digits, as in dd.MM.yyyy.
                                .Parameters.AddWithValue("@3", CByte(drKAL("FTDATUM").ToString.Substring(0, 2)))
                                .Parameters.AddWithValue("@4", strPNNR)
                                conFEI.Open()
                                commFEI.ExecuteNonQuery()
                                conFEI.Close()
                                conFEI.Dispose()
                            End With
                        End Using
                    End Using

                End While                                                              '             Ende While drKAL.Read
                commKAL.Dispose()
                conKAL.Close()
                conKAL.Dispose()
            End Using
        End Using                                                              '   Ende Feiertage

    End Sub                                                                                    '   Ende "sub FEIERTAGE"

    ''' <summary>
    ''' Inserts one row per calendar day of the report month for the current person, so every day
    ''' shows up even without bookings. Later routines only update these rows, so a day not inserted
    ''' here never reaches the report. Each row starts as 'freier Tag' or 'Buchung fehlt', with zero
    ''' absence counters and the day's target. For time-account staff the sum of targets is written
    ''' to all rows afterwards.
    ''' </summary>
    Private Sub subALLETAGE()
        '
        '   Durchlaufe den Monat und schreibe für die Person alle Tage in die Tabelle "ttmpAnwesendMonat"
        '
        Dim intZMSUSOL As Integer

        Using conTMP As New OleDbConnection(strPcCONTMP)                       '                                  Update Anwesenheitstabelle

            ' One connection serves all inserts of the month instead of one per day.
            conTMP.Open()
            intZMSUSOL = 0
            For bytTAG = 1 To bytMAXTAG

                ' The date text is built from bytTAG, intMONAT and intJAHR and converted using the
                ' current culture. The loop length bytMAXTAG comes from BUTH02_Click's parsing of
                ' the combo text.
                strDATUM = Format(bytTAG, "00") & "." & Format(intMONAT, "00") & "." & intJAHR.ToString

                datDATUM = strDATUM
                intWOTAG = Weekday(datDATUM, FirstDayOfWeek.System)
                bolFREI = False

                lblSTAT.Text = strDATUM
                lblSTAT.Refresh()

                Select Case intWOTAG
                    Case 1
                        If bolFREIMO Then
                            bolFREI = True
                        End If
                    Case 2
                        If bolFREIDI Then
                            bolFREI = True
                        End If
                    Case 3
                        If bolFREIMI Then
                            bolFREI = True
                        End If
                    Case 4
                        If bolFREIDO Then
                            bolFREI = True
                        End If
                    Case 5
                        If bolFREIFR Then
                            bolFREI = True
                        End If
                    Case 6
                        If bolFREISA Then
                            bolFREI = True
                        End If
                    Case 7
                        If bolFREISO Then
                            bolFREI = True
                        End If
                End Select

                ' For time-account staff without flex, a weekday with no target in the time model
                ' also counts as free, even if tblParameter makes it a working day. Without any
                ' time model all intZMSOLLAZ entries are 0, so every day of such a person is free.
                If bolPNZKTO And bolPNFLEX = False Then
                    If intZMSOLLAZ(intWOTAG) = 0 Then
                        bolFREI = True
                    End If
                End If

                '   Arbeitstäglich - Tagessatz für Person und Datum anlegen
                Dim strSQLTMP As String = "INSERT INTO ttmpAnwesendMonat ( AMJAHR, AMMONAT, AMMAND, AMSTORT, AMPNNR, AMPNNAME, AMTAG, "
                strSQLTMP += "AMBEMERK, AMMONURL, AMGESURL, AMMONKRA, AMGESKRA, AMMONSON, AMGESSON, AMURLANSPR, AMURLVERF, AMAZMIN, AMAZSOLL, AMARBZEIT, "
                strSQLTMP += "AMABTLNR, AMABTLTX, AMUEAUS01, AMUEAUS02, AMUEAUS03, AMUEAUS04, AMUEAUS05, AMUEAUS06, AMUEAUS07, AMUEAUS08, AMUEAUS09, "
                strSQLTMP += "AMUEAUS10, AMUEAUS11, AMUEAUS12, AMZEITKTO, AMGESZSAMIN, AMGESZSATX ) "
                strSQLTMP += "Values (@1, @2, @3, @4, @5, @6, @7, @8, @9, @10, @11, @12, @13, @14, @15, @16, @17, @18, @19, @20, @21, "
                strSQLTMP += "@22, @23, @24, @25, @26, @27, @28, @29, @30, @31, @32, @33, @34, @35, @36) "

                Using commTMP As New OleDbCommand(strSQLTMP, conTMP)

                    With commTMP
                        .Parameters.AddWithValue("@1", intJAHR)                                             ' AMJAHR
                        .Parameters.AddWithValue("@2", intMONAT)                                            ' AMMONAT
                        .Parameters.AddWithValue("@3", strPcMANR)                                           ' AMMAND
                        .Parameters.AddWithValue("@4", strPcSTORT)                                          ' AMSTORT
                        .Parameters.AddWithValue("@5", strPNNR)                                             ' AMPNNR
                        .Parameters.AddWithValue("@6", strPNNAME)                                           ' AMPNNAME
                        .Parameters.AddWithValue("@7", bytTAG)                                              ' AMTAG
                        If bolFREI Then
                            .Parameters.AddWithValue("@8", "freier Tag")                                    ' AMBEMERK              "freier Tag"
                        Else                                                                                ' AMBEMERK              "Buchung fehlt"
                            .Parameters.AddWithValue("@8", "Buchung fehlt")                                 '
                        End If
                        .Parameters.AddWithValue("@9", 0)                                                   ' AMMONURL              0
                        .Parameters.AddWithValue("@10", 0)                                                  ' AMGESURL              0
                        .Parameters.AddWithValue("@11", 0)                                                  ' AMMONKRA              0
                        .Parameters.AddWithValue("@12", 0)                                                  ' AMGESKRA              0
                        .Parameters.AddWithValue("@13", 0)                                                  ' AMMONSON              0
                        .Parameters.AddWithValue("@14", 0)                                                  ' AMGESSON              0
                        .Parameters.AddWithValue("@15", 0)                                                  ' AMURLANSPR
                        .Parameters.AddWithValue("@16", 0)                                                  ' AMURLVERF
                        .Parameters.AddWithValue("@17", 0)                                                  ' AMAZMIN               0
                        'AMAZSOLL
                        If bolPNZKTO Then
                            ' AMAZSOLL for time-account staff: free days get 0, other days the
                            ' model target for the weekday or, for flex staff on a day without
                            ' one, the weekly average. Only these days add to intZMSUSOL. Without
                            ' an account, only flex staff get the average, and the others start at
                            ' 0 until subBUCHUNGEN sets the targets of booked days.
                            If bolFREI Then
                                '
                                ' _____________________________________________________________________________________ 'freier Tag 
                                '
                                .Parameters.AddWithValue("@18", 0)
                            ElseIf intZMSOLLAZ(intWOTAG) > 0 Then
                                '                                                   hier mit Feintagesdurchlauf
                                .Parameters.AddWithValue("@18", intZMSOLLAZ(intWOTAG))
                                intZMSUSOL += intZMSOLLAZ(intWOTAG)
                            Else
                                '                                                   Hier ohne Feintagesdurchlauf
                                .Parameters.AddWithValue("@18", CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)))
                                intZMSUSOL += CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0))
                            End If
                        Else

                            ' Arbeitstage nach PNWOAZ / Anzahl der Arbeitstage
                            ' vom Programm berechnet (Sollzeit Anwesendliste)


                            If bolPNFLEX Then                       'Flex -> funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)
                                .Parameters.AddWithValue("@18", CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)))
                            Else
                                .Parameters.AddWithValue("@18", 0)
                            End If

                            If intZMSOLLAZ(intWOTAG) > 0 Then
                                intZMSUSOL += intZMSOLLAZ(intWOTAG)
                            Else
                                intZMSUSOL += CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0))                 'AMSUSOLL aufaddieren 
                            End If

                        End If
                        ' AMARBZEIT starts empty, and subSUMARBZEIT skips empty texts, so an
                        ' unbooked working day adds nothing to the time worked.
                        .Parameters.AddWithValue("@19", "")                                                 ' AMARBZEIT            " "
                        .Parameters.AddWithValue("@20", strPNABTL)                                          ' AMABTLNR
                        .Parameters.AddWithValue("@21", strABBZEZ)                                          ' AMABTLTX
                        .Parameters.AddWithValue("@22", dblPNUEAUS01)
                        .Parameters.AddWithValue("@23", dblPNUEAUS02)
                        .Parameters.AddWithValue("@24", dblPNUEAUS03)
                        .Parameters.AddWithValue("@25", dblPNUEAUS04)
                        .Parameters.AddWithValue("@26", dblPNUEAUS05)
                        .Parameters.AddWithValue("@27", dblPNUEAUS06)
                        .Parameters.AddWithValue("@28", dblPNUEAUS07)
                        .Parameters.AddWithValue("@29", dblPNUEAUS08)
                        .Parameters.AddWithValue("@30", dblPNUEAUS09)
                        .Parameters.AddWithValue("@31", dblPNUEAUS10)
                        .Parameters.AddWithValue("@32", dblPNUEAUS11)
                        .Parameters.AddWithValue("@33", dblPNUEAUS12)

                        ' Time-account staff without flex start each working day with the negative
                        ' target, e.g. −480, so an unbooked day lowers the balance by a full day.
                        ' subBUCHUNGEN replaces it with worked minus target for booked days, and
                        ' subFEIERTAGE and subURLAUBSTAGE reset it. Flex staff and staff without
                        ' an account start at 0.
                        If bolPNZKTO Then
                            If bolFREI Then
                                .Parameters.AddWithValue("@34", 0)                                                  ' AMZEITKTO            0
                            Else
                                If bolPNFLEX = False Then
                                    If intZMSOLLAZ(intWOTAG) > 0 Then
                                        .Parameters.AddWithValue("@34", intZMSOLLAZ(intWOTAG) * -1)
                                    Else
                                        .Parameters.AddWithValue("@34", CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG * -1, 0)))
                                    End If
                                Else
                                    .Parameters.AddWithValue("@34", 0)
                                End If
                            End If
                        Else
                            .Parameters.AddWithValue("@34", 0)
                        End If


                        ' Every row carries the same opening balance; subBUCHUNGEN or
                        ' subSUMARBZEIT set the closing balance columns later.
                        .Parameters.AddWithValue("@35", intPNZKVORTRAG)                                     ' AMGESZSAMIN
                        .Parameters.AddWithValue("@36", funMinutesToTime(intPNZKVORTRAG, 1))                ' AMGESZSATX

                        commTMP.ExecuteNonQuery()

                    End With
                End Using

            Next                                                                           '   Ende-For Each Day Of Month
            conTMP.Close()
            conTMP.Dispose()

        End Using

        ' Only time-account staff get the target sum here, written to all their rows. subBUCHUNGEN
        ' writes AMSUSOLL for everyone else, and for flex staff subSUMARBZEIT overwrites it later
        ' with its own sum.
        If bolPNZKTO Then
            Using conKorr As New OleDbConnection(strPcCONTMP)
                Dim strSQLKorr As String = "UPDATE ttmpAnwesendMonat SET "
                strSQLKorr += "ttmpAnwesendMonat.AMSUSOLL = ?, "
                strSQLKorr += "ttmpAnwesendMonat.AMTXSOLL = ? "
                strSQLKorr += "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
                strSQLKorr += " And AMPNNR = ? ;"
                Using commKorr As New OleDbCommand(strSQLKorr, conKorr)
                    With commKorr
                        .Parameters.AddWithValue("@1", intZMSUSOL)
                        .Parameters.AddWithValue("@2", funMinutesToTime(intZMSUSOL, 1))
                        .Parameters.AddWithValue("@3", intJAHR)
                        .Parameters.AddWithValue("@4", intMONAT)
                        .Parameters.AddWithValue("@5", strPNNR)
                        conKorr.Open()
                        commKorr.ExecuteNonQuery()
                        conKorr.Close()
                        conKorr.Dispose()
                    End With
                End Using
            End Using
        End If

        lblSTAT.Text = ""
        lblSTAT.Refresh()

    End Sub

    ''' <summary>
    ''' Reads the person's calendar entries from 1 January of intJAHR to the month's last day. Every
    ''' entry adds to the year totals. Entries in the report month also overwrite their day row with
    ''' a remark, the credited time and a day type. Finally all of the person's rows get the month
    ''' and year counts and the remaining leave.
    ''' </summary>
    Private Sub subURLAUBSTAGE()

        '
        '   In dieser Routine wird die Tabelle "tblPersonalKalender" gelesen und für Urlaubs- und Fehltage
        '   die "AMARBZEIT" geschrieben, sprich überschrieben.
        '

        Dim dblMONURL As Double = 0
        Dim dblGESURL As Double = 0
        Dim dblMONKRA As Double = 0
        Dim dblGESKRA As Double = 0
        Dim dblMONSON As Double = 0
        Dim dblGESSON As Double = 0
        Dim dblMONKIK As Double = 0
        Dim dblGESKIK As Double = 0
        Dim dblMONBIL As Double = 0
        Dim dblGESBIL As Double = 0
        Dim intARBEITSTAGEANTEIL As Integer = 0
        Dim intAMARBTAG As Integer = 0
        Dim intTAGTYP As Integer = 0
        Dim strDATUM01 As String = ""
        Dim datDATUM01 As DateTime
        Dim strBEMERK As String = ""

        Using conKAL As New OleDbConnection(strPcCONFIL)                       '   Lese Personalkalendenträge

            ' lngANFDAT is 1 January as yyyymmdd, e.g. 20240101. With lngPcENDDAT as the upper
            ' bound, the year totals include the report month itself.
            Dim lngANFDAT As Integer = intJAHR & "0101"
            Dim strSQLKal As String = "SELECT tblPersonalKalender.PKMANR, tblPersonalKalender.PKSTORT, tblPersonalKalender.PKPNNR, "
            strSQLKal += "tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP "
            strSQLKal += "FROM tblPersonalKalender "
            strSQLKal += "WHERE (((tblPersonalKalender.PKMANR)=?) AND "
            strSQLKal += "((tblPersonalKalender.PKSTORT)=?) AND "
            strSQLKal += "((tblPersonalKalender.PKPNNR)=?) AND "
            strSQLKal += "((tblPersonalKalender.PKDATUM) Between ? And ?))"
            strSQLKal += "ORDER BY tblPersonalKalender.PKDATUM;"

            Using commKAL As New OleDbCommand(strSQLKal, conKAL)

                With commKAL
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                    .Parameters.AddWithValue("@p3", strPNNR)
                    .Parameters.AddWithValue("@p4", lngANFDAT)
                    .Parameters.AddWithValue("@p5", lngPcENDDAT)
                End With

                conKAL.Open()
                Dim drKAL As OleDbDataReader = commKAL.ExecuteReader

                While drKAL.Read

                    intAMARBTAG = 0

                    ' Year totals: 'U' counts one day and 'H' half a day of leave; 'K', 'C', 'S'
                    ' and 'B' count one day each in their own totals. 'Z', 'L' and unknown codes
                    ' count nothing. The codes are upper-cased first, so lower-case entries count
                    ' the same.
                    Select Case UCase(drKAL("PKTYP").ToString)         '  Anzahl Tage für Fehlgrund ermitteln (Jahr)
                        Case "U"
                            dblGESURL += 1
                        Case "H"
                            dblGESURL += 0.5
                        Case "K"
                            dblGESKRA += 1
                        Case "C"
                            dblGESKIK += 1
                        Case "S"
                            dblGESSON += 1
                        Case "B"
                            dblGESBIL += 1
                    End Select

                    strBEMERK = ""
                    ' PKDATUM is read as yyyymmdd text: characters 5–6 are the month and 7–8 the
                    ' day, so 20240315 gives month 3 and day 15. Only entries in the report month
                    ' change day rows.
                    If CInt(drKAL("PKDATUM").ToString.Substring(4, 2)) = intMONAT Then '               Monat gleich Monat

                        intARBEITSTAGEANTEIL = 0
                        ' CInt drops the leading zeros, giving e.g. '15.3.2024', which CDate reads
                        ' as day first in the current culture.
                        strDATUM01 = CInt(drKAL("PKDATUM").ToString.Substring(6, 2)) & "." & CInt(drKAL("PKDATUM").ToString.Substring(4, 2)) & "." & CInt(drKAL("PKDATUM").ToString.Substring(0, 4))

                        datDATUM01 = CDate(strDATUM01)                                         '   Wochentag

                        intWOTAG = Weekday(datDATUM01, FirstDayOfWeek.System)

                        Select Case UCase(drKAL("PKTYP").ToString)

                            ' Leave, training, sickness, child sickness, special leave and school
                            ' days credit the weekday's target: the time model value, or PNZWURL
                            ' without a model. On a weekday without a model target, the credit is
                            ' 0 minutes.
                            Case "U"      '                                                         URLAUB

                                dblMONURL += 1
                                If intZMARBZEIT > 0 Then
                                    intAMARBTAG = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAMARBTAG = intPNZWURL
                                End If

                                strBEMERK = "Urlaub"
                                intTAGTYP = 21 '                                                               HINTERGRUND für Anwesenheit Monat

                            Case "B"      '                                                         FORTBILDUNG
                                dblMONBIL += 1

                                If intZMARBZEIT > 0 Then
                                    intAMARBTAG = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAMARBTAG = intPNZWURL
                                End If

                                strBEMERK = "Fortbildung"
                                intTAGTYP = 15 '                                                               HINTERGRUND für Anwesenheit Monat

                            Case "H"     '                                                         HALBTAGSURLAUB

                                dblMONURL += 0.5
                                If intZMARBZEIT > 0 Then
                                    intAMARBTAG = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAMARBTAG = intPNZWURL
                                End If
                                ' Half-day leave credits half of the target, e.g. 480 gives 240.
                                intAMARBTAG = funRUNDEN(intAMARBTAG / 2, 0)
                                strBEMERK = "1/2 Tag Urlaub"
                                intTAGTYP = 23 '                                                               HINTERGRUND für Anwesenheit Monat

                            Case "K"    '                                                          KRANKHEIT

                                dblMONKRA += 1
                                If intZMARBZEIT > 0 Then
                                    intAMARBTAG = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAMARBTAG = intPNZWURL
                                End If
                                strBEMERK = "krank"
                                intTAGTYP = 12 '                                                               HINTERGRUND für Anwesenheit Monat

                            Case "C"    '                                                     KRANKHEIT Kind

                                dblMONKIK += 1
                                If intZMARBZEIT > 0 Then
                                    intAMARBTAG = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAMARBTAG = intPNZWURL
                                End If
                                strBEMERK = "Kind krank"
                                intTAGTYP = 13 '                                                               HINTERGRUND für Anwesenheit Monat

                            Case "S"    '                                                     SONDERURLAUB

                                dblMONSON += 1
                                If intZMARBZEIT > 0 Then
                                    intAMARBTAG = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAMARBTAG = intPNZWURL
                                End If
                                strBEMERK = "Sonderurlaub"
                                intTAGTYP = 22 '                                                               HINTERGRUND für Anwesenheit Monat

                            ' Time compensation credits no time worked. Instead AMZEITKTO becomes
                            ' −PNZWURL, e.g. −480, so the day is taken from the time account. It
                            ' always uses PNZWURL, even when a time model exists.
                            Case "Z"                                              '                        ZEITAUSGLEICH

                                intARBEITSTAGEANTEIL += intPNZWURL

                                intAMARBTAG = intPNZWURL
                                strBEMERK = "Zeitausgleich"
                                intTAGTYP = 51 '                                                               HINTERGRUND für Anwesenheit Monat

                            Case "L"                                                      '                Schule
                                If intZMARBZEIT > 0 Then
                                    intAMARBTAG = intZMSOLLAZ(intWOTAG)
                                Else
                                    intAMARBTAG = intPNZWURL
                                End If
                                strBEMERK = "Berufsschule"
                                intTAGTYP = 14 '                                                               HINTERGRUND für Anwesenheit Monat
                        End Select

                        lblSTAT.Text = "Urlaubstag Pers.-Nr. " & strPNNR & ": " & drKAL("PKDATUM").ToString

                        lblSTAT.Refresh()

                        Using conURLT As New OleDbConnection(strPcCONTMP)
                            strSQLKal = "UPDATE ttmpAnwesendMonat SET AMBEMERK = ?, AMZEITKTO = ?, AMARBZEIT = ?, AMTAGTYP = ? "
                            strSQLKal += "WHERE (((ttmpAnwesendMonat.AMTAG)=?) AND ((ttmpAnwesendMonat.AMPNNR)=?));"
                            Using commURLT As New OleDbCommand(strSQLKal, conURLT)
                                With commURLT
                                    .Parameters.AddWithValue("@1", strBEMERK)
                                    ' Every type except 51 sets AMZEITKTO to 0 and writes the
                                    ' credit as time; type 51 puts the negative minutes into the
                                    ' account and writes zero time.
                                    If intTAGTYP <> 51 Then
                                        .Parameters.AddWithValue("@2", 0)
                                        .Parameters.AddWithValue("@3", funMinutesToTime(intAMARBTAG, 1))
                                    Else
                                        .Parameters.AddWithValue("@2", intAMARBTAG * -1)
                                        .Parameters.AddWithValue("@3", funMinutesToTime(0, 1))
                                    End If
                                    .Parameters.AddWithValue("@4", intTAGTYP)
                                    ' The row is found by day number and staff number only, which
                                    ' works because the temporary table holds just this run's
                                    ' month.
                                    .Parameters.AddWithValue("@5", CByte(drKAL("PKDATUM").ToString.Substring(6, 2)))
                                    .Parameters.AddWithValue("@6", strPNNR)
                                    conURLT.Open()
                                    commURLT.ExecuteNonQuery()
                                    conURLT.Close()
                                    conURLT.Dispose()
                                End With
                            End Using
                        End Using
                    End If                                                     '   Monat gleich Berichtsmonat
                End While

                commKAL.Dispose()
                conKAL.Close()
                conKAL.Dispose()
            End Using
        End Using                                                              '   Ende Urlaubstage

        ' AMURLANSPR is entitlement plus carry-over, and AMURLVERF that sum minus the leave taken
        ' this year so far, e.g. 30 + 5 − 12.5 = 22.5. The update also runs when there are no
        ' entries and then writes zero counts.
        Using conUpdDate As New OleDbConnection(strPcCONTMP)
            Dim strUpdDat As String = "UPDATE ttmpAnwesendMonat SET AMMONURL = ?, AMMONKRA = ?, AMMONSON = ?, AMMONKIK = ?, AMMONBIL = ?, "
            strUpdDat += "AMGESURL = ?, AMGESKRA = ?, AMGESSON = ?, AMGESKIK = ?, AMGESBIL = ?, AMURLANSPR = ?,  AMURLVERF = ? "
            strUpdDat += "WHERE (((ttmpAnwesendMonat.AMPNNR)=?));"
            Using commUpdDat As New OleDbCommand(strUpdDat, conUpdDate)
                With commUpdDat
                    .Parameters.AddWithValue("@1", dblMONURL)                 '    AMMONURL     
                    .Parameters.AddWithValue("@2", dblMONKRA)                 '    AMMONKRA    
                    .Parameters.AddWithValue("@3", dblMONSON)                 '    AMMONSON 
                    .Parameters.AddWithValue("@4", dblMONKIK)                 '    AMMONKIK 
                    .Parameters.AddWithValue("@5", dblMONBIL)                 '    AMMONBIL
                    .Parameters.AddWithValue("@6", dblGESURL)                 '    AMGESURL       
                    .Parameters.AddWithValue("@7", dblGESKRA)                 '    AMGESKRA
                    .Parameters.AddWithValue("@8", dblGESSON)                 '    AMGESSON                
                    .Parameters.AddWithValue("@9", dblGESKIK)                 '    AMGESKIK 
                    .Parameters.AddWithValue("@10", dblGESBIL)                '    AMGESBIL
                    .Parameters.AddWithValue("@11", dblPNURLTAGE + dblPNRESTURL)  '       AMURLANSPR     
                    .Parameters.AddWithValue("@12", dblPNURLTAGE + dblPNRESTURL - dblGESURL)       '    AMURLVERF        
                    .Parameters.AddWithValue("@13", strPNNR)
                    conUpdDate.Open()
                    commUpdDat.ExecuteNonQuery()
                    conUpdDate.Close()
                    conUpdDate.Dispose()
                End With
            End Using
        End Using

        lblSTAT.Text = ""
        lblSTAT.Refresh()

    End Sub

    ''' <summary>
    ''' Reads the person's bookings of the month in date and time order and handles them day by day.
    ''' Times are collected in the per-day fields, and when the day number changes the finished day
    ''' is written to its row. The last day is written after the loop. The month totals and the
    ''' closing time-account balance are then written to all of the person's rows.
    ''' </summary>
    Private Sub subBUCHUNGEN()

        Dim intKARANF As Integer
        Dim intKARENDE As Integer
        Dim intKAREND As Integer
        Dim intVGLTAG As Integer = 0
        Dim intFEHLSOLLAZ As Integer = 0
        Dim intGESZKTO As Integer = 0
        Dim intVERWT As Integer = 0
        Dim bolFREITAG As Boolean
        Dim datDATUM As DateTime


        Using conKOPF As New OleDbConnection(strPcCONFIL)
            Dim strSQLKPF As String = "SELECT tblBuchungenKopfdaten.*, tblBuchungenPositionen.*, tblBuchungenKopfdaten.BKMANR, "
            ' BKDATUM is compared with the numeric yyyymmdd bounds and read as text, where
            ' characters 7–8 are the day, e.g. 20240315 gives 15.
            strSQLKPF += "tblBuchungenKopfdaten.BKSTORT, tblBuchungenKopfdaten.BKDATUM AS BUDAT, tblBuchungenKopfdaten.BKPNNR, tblBuchungenPositionen.BPLFDNR "
            strSQLKPF += "From tblBuchungenKopfdaten INNER JOIN tblBuchungenPositionen ON tblBuchungenKopfdaten.BKLFDNR = tblBuchungenPositionen.BPBULFD "
            strSQLKPF += "WHERE (((tblBuchungenKopfdaten.BKMANR)=?) AND ((tblBuchungenKopfdaten.BKSTORT)=?) "
            strSQLKPF += "And ((tblBuchungenKopfdaten.BKDATUM) Between ? And ?) And ((tblBuchungenKopfdaten.BKPNNR)=?)) "
            strSQLKPF += "ORDER BY tblBuchungenKopfdaten.BKDATUM, tblBuchungenPositionen.BPZEIT;"
            Using commKOPF As New OleDbCommand(strSQLKPF, conKOPF)
                With commKOPF
                    .Parameters.AddWithValue("@p1", strPcMANR)
                    .Parameters.AddWithValue("@p2", strPcSTORT)
                    .Parameters.AddWithValue("@p3", lngPcANFDAT)
                    .Parameters.AddWithValue("@p4", lngPcENDDAT)
                    .Parameters.AddWithValue("@p5", strPNNR)
                    conKOPF.Open()
                End With
                Dim drKopf As OleDbDataReader = commKOPF.ExecuteReader

                While drKopf.Read

                    ' A new day number means the previous day is complete. intVGLTAG is 0 only
                    ' before the first booking, so nothing is written then.
                    If intVGLTAG <> CInt(drKopf.Item("BUDAT").ToString.Substring(6, 2)) Then
                        If intVGLTAG > 0 Then
                            Using conUp As New OleDbConnection(strPcCONTMP)
                                Dim intAMZEITKTO As Integer
                                Dim intAMAZSOLL As Integer
                                ' The finished day's AMZEITKTO is worked minutes minus pause minus
                                ' the weekday's target: 540 − 30 − 480 = +30. Flex staff without a
                                ' time account get 0.
                                If bolPNFLEX And Not bolPNZKTO Then
                                    intAMZEITKTO = 0
                                Else
                                    intAMZEITKTO = intGESMIN - intGESPAUSE - intZMSOLLAZ(intVERWT)
                                End If
                                ' The day's target is 0 on a free weekday, the weekly average for
                                ' flex staff, and otherwise the time model target for the weekday.
                                If bolFREITAG Then                       '                                   freier Tag
                                    intAMAZSOLL = 0
                                Else
                                    If bolPNFLEX Then
                                        intAMAZSOLL = funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)
                                    Else
                                        intAMAZSOLL = intZMSOLLAZ(intVERWT)
                                    End If
                                End If
                                Dim strSQLUPD As String = "UPDATE ttmpAnwesendMonat SET "
                                strSQLUPD += "ttmpAnwesendMonat.AMAZMIN = ?, "
                                strSQLUPD += "ttmpAnwesendMonat.AMZEITKTO = ?, "
                                strSQLUPD += "ttmpAnwesendMonat.AMPNNAME = ?, "
                                strSQLUPD += "ttmpAnwesendMonat.AMBEGINN = ?, "
                                strSQLUPD += "ttmpAnwesendMonat.AMPAUSE = ?, "
                                strSQLUPD += "ttmpAnwesendMonat.AMENDE = ?, "
                                strSQLUPD += "ttmpAnwesendMonat.AMARBZEIT = ?, "
                                strSQLUPD += "ttmpAnwesendMonat.AMGESARB = ?, "
                                strSQLUPD += "ttmpAnwesendMonat.AMBEMERK = ?, "
                                strSQLUPD += "ttmpAnwesendMonat.AMAZSOLL = ? "
                                strSQLUPD += "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
                                strSQLUPD += " And AMPNNR = ? AND AMTAG = ? ;"
                                Using commUp As New OleDbCommand(strSQLUPD, conUp)
                                    With commUp
                                        ' AMAZMIN gets net minutes. Begin and end are the last
                                        ' stored start and end times shown as hh:mm, e.g. 730
                                        ' gives '07:30'. AMGESARB gets the month total so far, and
                                        ' AMBEMERK the collected texts, which replace 'Buchung
                                        ' fehlt' or a holiday name.
                                        .Parameters.AddWithValue("@1", intGESMIN - intGESPAUSE)
                                        .Parameters.AddWithValue("@2", intAMZEITKTO)
                                        .Parameters.AddWithValue("@3", strPNNAME)
                                        .Parameters.AddWithValue("@4", Strings.Left(Format(intARAERST, "0000"), 2) & ":" & Strings.Right(Format(intARAERST, "0000"), 2))
                                        .Parameters.AddWithValue("@5", intGESPAUSE)
                                        .Parameters.AddWithValue("@6", Strings.Left(Format(intARE, "0000"), 2) & ":" & Strings.Right(Format(intARE, "0000"), 2))
                                        .Parameters.AddWithValue("@7", funMinutesToTime(intGESMIN - intGESPAUSE, 1))
                                        .Parameters.AddWithValue("@8", funMinutesToTime(intTOTALMIN, 1))
                                        .Parameters.AddWithValue("@9", strSTEMPFEHL)
                                        .Parameters.AddWithValue("@10", intAMAZSOLL)
                                        .Parameters.AddWithValue("@11", intJAHR)
                                        .Parameters.AddWithValue("@12", intMONAT)
                                        .Parameters.AddWithValue("@13", strPNNR)
                                        .Parameters.AddWithValue("@14", intVGLTAG)
                                        conUp.Open()
                                        commUp.ExecuteNonQuery()
                                        conUp.Close()
                                        conUp.Dispose()
                                    End With
                                End Using
                            End Using
                            ' intFEHLSOLLAZ adds the target of every booked day. Below, it becomes
                            ' AMSUSOLL for staff without a time account.
                            If bolPNFLEX = True Then
                                intFEHLSOLLAZ += CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0))
                            Else
                                intFEHLSOLLAZ += intZMSOLLAZ(intVERWT)
                            End If
                        End If

                        ' From here on the new day is set up: its number, its weekday and whether
                        ' that weekday is free.
                        intVGLTAG = drKopf.Item("BKDATUM").ToString.Substring(6, 2)                   ' Vorgangstag

                        strVONDAT = CInt(drKopf.Item("BKDATUM").ToString.Substring(6, 2)) & "." & CInt(drKopf.Item("BKDATUM").ToString.Substring(4, 2)) & "." & CInt(drKopf.Item("BKDATUM").ToString.Substring(0, 4))

                        datDATUM = CDate(strVONDAT)
                        intVERWT = Weekday(datDATUM, FirstDayOfWeek.System)

                        bolFREITAG = False
                        Select Case intVERWT
                            Case 1
                                If bolFREIMO Then bolFREITAG = True
                            Case 2
                                If bolFREIDI Then bolFREITAG = True
                            Case 3
                                If bolFREIMI Then bolFREITAG = True
                            Case 4
                                If bolFREIDO Then bolFREITAG = True
                            Case 5
                                If bolFREIFR Then bolFREITAG = True
                            Case 6
                                If bolFREISA Then bolFREITAG = True
                            Case 7
                                If bolFREISO Then bolFREITAG = True
                        End Select

                        ' All per-day times and the error text are reset for the new day.
                        ' intGESPAUSE starts with the model pause for the weekday, so booked
                        ' pauses add to it, and a day without pause bookings still loses that
                        ' pause.
                        strSTEMPFEHL = ""
                        intARA = 0
                        intARAERST = 0
                        intARE = 0
                        intARELETZT = 0
                        intPAA = 0
                        intPAE = 0
                        intDGA = 0
                        intDGE = 0
                        intFZA = 0
                        intFZE = 0
                        intRPA = 0
                        intRPE = 0
                        intMTA = 0
                        intMTE = 0
                        intURA = 0
                        intURE = 0
                        intUAA = 0
                        intUAE = 0
                        intKHA = 0
                        intKHE = 0
                        intFTA = 0
                        intFTE = 0
                        intUUA = 0
                        intUUE = 0
                        intKKA = 0
                        intKKE = 0
                        intGESPAUSE = intZMPAUSE(intVERWT)
                        intGESMIN = 0

                    End If

                    ' BPBSKEY decides which per-day field receives BPZEIT. Only a few keys change
                    ' minutes: 2000 adds the span since the last 1000 time, 1050 adds the span
                    ' since the last 2050 time to the pause, and 1450, 1550 and 1650 subtract the
                    ' span since their paired key. The other keys only store times. Ordering by
                    ' BPZEIT means the paired start is normally read first.
                    Select Case CInt(drKopf.Item("BPBSKEY"))
                        Case 1000
                            intARA = drKopf.Item("BPZEIT")
                            If intARAERST = 0 Then intARAERST = intARA
                        Case 2000
                            intARE = drKopf.Item("BPZEIT")

                            ' intKAREND collects minutes to deduct. When the header has BKZKARANF,
                            ' the window starts that many minutes before BKZAANF. A start stamp
                            ' inside the window loses the minutes up to BKZAANF, and an earlier
                            ' one loses the whole window. The end works the same way after
                            ' BKZAEND. Example with BKZAANF 800, BKZAEND 1630, 15 minutes each and
                            ' stamps 730 and 1700: 570 − 15 − 15 = 540.
                            intKAREND = 0
                            If drKopf.Item("BKZKARANF") IsNot DBNull.Value Then
                                If CInt(drKopf.Item("BKZKARANF")) > 0 Then
                                    intKARANF = funDIFFZEIT(drKopf.Item("BKZAANF"), drKopf.Item("BKZKARANF"), "-")
                                    If intARA >= intKARANF And intARA <= CInt(drKopf.Item("BKZAANF")) Then
                                        intKAREND += funDIFFMIN(intARA, drKopf.Item("BKZAANF"), "Stempelfehler Karenz")
                                    Else
                                        If intARA < intKARANF Then
                                            intKAREND += funDIFFMIN(intKARANF, drKopf.Item("BKZAANF"), "Stempelfehler Karenz Anfang")
                                        End If
                                    End If
                                End If
                            End If

                            If drKopf.Item("BKZKAREND") IsNot DBNull.Value Then
                                If CInt(drKopf.Item("BKZKAREND")) > 0 Then
                                    intKARENDE = funDIFFZEIT(drKopf.Item("BKZAEND"), drKopf.Item("BKZKAREND"), "+")
                                    If intARE >= CInt(drKopf.Item("BKZAEND")) And intARE <= intKARENDE Then
                                        intKAREND += funDIFFMIN(drKopf.Item("BKZAEND"), intARE, "")
                                    Else
                                        If intARE > intKARENDE Then
                                            intKAREND += funDIFFMIN(drKopf.Item("BKZAEND"), intKARENDE, "Stempelfehler Karenz Ende")
                                        End If
                                    End If
                                End If
                            End If

                            ' Several start/end pairs on one day add up in intGESMIN, each reduced
                            ' by its own deduction.
                            intGESMIN += funDIFFMIN(intARA, intARE, "Stempelfehler Arbeitszeit ")
                            intGESMIN -= intKAREND

                        Case 1050
                            intPAE = drKopf.Item("BPZEIT")
                            intGESPAUSE += funDIFFMIN(intPAA, intPAE, "Stempelfehler Pause ")
                        Case 2050
                            intPAA = drKopf.Item("BPZEIT")
                        Case 2100
                            intDGA = drKopf.Item("BPZEIT")
                        Case 1100
                            intDGE = drKopf.Item("BPZEIT")
                        Case 1150
                            intFZA = drKopf.Item("BPZEIT")
                        Case 2150
                            intFZE = drKopf.Item("BPZEIT")
                        Case 1200
                            intRPE = drKopf.Item("BPZEIT")
                        Case 2200
                            intRPA = drKopf.Item("BPZEIT")
                        Case 1250
                            intMTE = drKopf.Item("BPZEIT")
                        Case 2250
                            intMTA = drKopf.Item("BPZEIT")
                        Case 2300
                            intURA = drKopf.Item("BPZEIT")
                        Case 1300
                            intURE = drKopf.Item("BPZEIT")
                        Case 2350
                            intUAA = drKopf.Item("BPZEIT")
                        Case 1350
                            intUAE = drKopf.Item("BPZEIT")
                        Case 2400
                            intKHA = drKopf.Item("BPZEIT")
                        Case 1400
                            intKHE = drKopf.Item("BPZEIT")
                        Case 2450
                            intFTA = drKopf.Item("BPZEIT")
                        Case 1450
                            intFTE = drKopf.Item("BPZEIT")
                            ' These absence spans are subtracted from the day's minutes; an end
                            ' without its start appends the error text instead.
                            intGESMIN -= funDIFFMIN(intFTA, intFTE, "Stempelfehler Fehlzeit ")
                        Case 2550
                            intUUA = drKopf.Item("BPZEIT")
                        Case 1550
                            intUUE = drKopf.Item("BPZEIT")
                            intGESMIN -= funDIFFMIN(intUUA, intUUE, "Stempelfehler unbez. Urlaub ")
                        Case 2650
                            intKKA = drKopf.Item("BPZEIT")
                        Case 1650
                            intKKE = drKopf.Item("BPZEIT")
                            intGESMIN -= funDIFFMIN(intKKA, intKKE, "Stempelfehler Kind krank ")
                    End Select

                    ' While the day has no minutes, its absence pairs name the day, and later
                    ' checks win (Krankheit over Urlaub over Überstundenausgleich). Otherwise
                    ' intTOTALMIN is increased by the running intGESMIN minus intGESPAUSE after
                    ' every position read, not once per day.
                    If intGESMIN = 0 Then
                        If intUAE > intUAA Then strSTEMPFEHL = "Überstundenausgleich"
                        If intURE > intURA Then strSTEMPFEHL = "Urlaub"
                        If intKHE > intKHA Then strSTEMPFEHL = "Krankheit"
                    Else
                        intTOTALMIN += intGESMIN
                        intTOTALMIN -= intGESPAUSE
                    End If

                End While

                ' Writes the last booked day with the same values as in the loop, except that
                ' AMBEMERK is cleared. Without any bookings intVGLTAG is 0 and the update matches
                ' no row, since days start at 1, but intFEHLSOLLAZ is still increased once.
                Using conUp As New OleDbConnection(strPcCONTMP)                                                         '                                  letzter Tag
                    Dim intAMZEITKTO As Integer
                    Dim intAMAZSOLL As Integer
                    If bolPNFLEX And Not bolPNZKTO Then
                        intAMZEITKTO = 0
                    Else
                        intAMZEITKTO = intGESMIN - intGESPAUSE - intZMSOLLAZ(intVERWT)
                    End If
                    If bolFREITAG Then                       '                                   freier Tag
                        intAMAZSOLL = 0
                    Else
                        If bolPNFLEX Then
                            intAMAZSOLL = funRUNDEN(intPNWOAZ / dblPNARBTAG, 0)
                        Else
                            intAMAZSOLL = intZMSOLLAZ(intVERWT)
                        End If
                    End If
                    Dim strSQLUPD As String = "UPDATE ttmpAnwesendMonat SET "
                    strSQLUPD += "ttmpAnwesendMonat.AMAZMIN = ?, "
                    strSQLUPD += "ttmpAnwesendMonat.AMZEITKTO = ?, "
                    strSQLUPD += "ttmpAnwesendMonat.AMPNNAME = ?, "
                    strSQLUPD += "ttmpAnwesendMonat.AMBEGINN = ?, "
                    strSQLUPD += "ttmpAnwesendMonat.AMPAUSE = ?, "
                    strSQLUPD += "ttmpAnwesendMonat.AMENDE = ?, "
                    strSQLUPD += "ttmpAnwesendMonat.AMARBZEIT = ?, "
                    strSQLUPD += "ttmpAnwesendMonat.AMGESARB = ?, "
                    strSQLUPD += "ttmpAnwesendMonat.AMBEMERK = '', "
                    strSQLUPD += "ttmpAnwesendMonat.AMAZSOLL = ? "

                    strSQLUPD += "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
                    strSQLUPD += " And AMPNNR = ? AND AMTAG = ? ;"
                    Using commUp As New OleDbCommand(strSQLUPD, conUp)
                        With commUp
                            .Parameters.AddWithValue("@1", intGESMIN - intGESPAUSE)
                            .Parameters.AddWithValue("@2", intAMZEITKTO)
                            .Parameters.AddWithValue("@3", strPNNAME)
                            .Parameters.AddWithValue("@4", Strings.Left(Format(intARAERST, "0000"), 2) & ":" & Strings.Right(Format(intARAERST, "0000"), 2))
                            .Parameters.AddWithValue("@5", intGESPAUSE)
                            .Parameters.AddWithValue("@6", Strings.Left(Format(intARE, "0000"), 2) & ":" & Strings.Right(Format(intARE, "0000"), 2))
                            .Parameters.AddWithValue("@7", funMinutesToTime(intGESMIN - intGESPAUSE, 1))
                            .Parameters.AddWithValue("@8", funMinutesToTime(intTOTALMIN, 1))
                            .Parameters.AddWithValue("@9", intAMAZSOLL)
                            .Parameters.AddWithValue("@10", intJAHR)
                            .Parameters.AddWithValue("@11", intMONAT)
                            .Parameters.AddWithValue("@12", strPNNR)
                            .Parameters.AddWithValue("@13", intVGLTAG)
                            conUp.Open()
                            commUp.ExecuteNonQuery()
                            conUp.Close()
                            conUp.Dispose()
                        End With
                    End Using
                    If bolPNFLEX = True Then
                        intFEHLSOLLAZ += CInt(funRUNDEN(intPNWOAZ / dblPNARBTAG, 0))
                    Else
                        intFEHLSOLLAZ += intZMSOLLAZ(intVERWT)
                    End If
                End Using

            End Using
        End Using       '                                                                                                                               Close Connection

        ' Without a time account, AMSUSOLL gets the sum of the booked days' targets, the opening
        ' balance is copied through and the closing balance is set to 0.
        If Not bolPNZKTO Then                                                                                          ' Ohne Zeitkonto

            Using conUp As New OleDbConnection(strPcCONTMP)
                Dim strSQLUPD As String = "UPDATE ttmpAnwesendMonat SET "
                strSQLUPD += "ttmpAnwesendMonat.AMSUSOLL = ?, "
                strSQLUPD += "ttmpAnwesendMonat.AMTXSOLL = ?, "
                strSQLUPD += "ttmpAnwesendMonat.AMGESARB = ?, "
                strSQLUPD += "ttmpAnwesendMonat.AMGESZSAMIN = ?, "
                strSQLUPD += "ttmpAnwesendMonat.AMGESZSATX = ?, "
                strSQLUPD += "ttmpAnwesendMonat.AMGESZSNMIN = 0, "
                strSQLUPD += "ttmpAnwesendMonat.AMGESZSNTX = '0:00' "

                strSQLUPD += "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
                strSQLUPD += " And AMPNNR = ? ;"
                Using commUp As New OleDbCommand(strSQLUPD, conUp)
                    With commUp
                        .Parameters.AddWithValue("@1", intFEHLSOLLAZ)
                        .Parameters.AddWithValue("@2", funMinutesToTime(intFEHLSOLLAZ, 1))
                        .Parameters.AddWithValue("@3", funMinutesToTime(intTOTALMIN, 1))
                        .Parameters.AddWithValue("@4", intPNZKVORTRAG)
                        .Parameters.AddWithValue("@5", funMinutesToTime(intPNZKVORTRAG, 1))
                        .Parameters.AddWithValue("@6", intJAHR)
                        .Parameters.AddWithValue("@7", intMONAT)
                        .Parameters.AddWithValue("@8", strPNNR)
                        conUp.Open()
                        commUp.ExecuteNonQuery()
                        conUp.Close()
                        conUp.Dispose()
                    End With
                End Using

            End Using

        Else
            '                                                                MIT ZEITKONTO und / oder mit Flex-Zeit 
            Using conKTO As New OleDbConnection(strPcCONTMP)
                ' With a time account, the closing balance is the opening balance plus the sum of
                ' AMZEITKTO over all the person's rows. Booked days add worked minus target,
                ' unbooked working days their prefilled negative target, time-compensation days
                ' −PNZWURL, and holidays and leave 0. Example: opening 300, +300 from bookings and
                ' one unbooked day −480 give 120. subSUMARBZEIT overwrites this balance for flex
                ' staff.
                Dim strSQLKTO As String = "SELECT ttmpAnwesendMonat.AMPNNR, Sum(ttmpAnwesendMonat.AMZEITKTO) AS SUMZEITKTO "
                strSQLKTO += "From ttmpAnwesendMonat GROUP BY ttmpAnwesendMonat.AMPNNR "
                strSQLKTO += "HAVING (((ttmpAnwesendMonat.AMPNNR)=?));"
                Using commKTO As New OleDbCommand(strSQLKTO, conKTO)
                    commKTO.Parameters.AddWithValue("@p1", strPNNR)
                    conKTO.Open()
                    Dim drKTO As OleDbDataReader = commKTO.ExecuteReader
                    While drKTO.Read
                        intGESZKTO = drKTO.Item("SUMZEITKTO")
                    End While
                    commKTO.Dispose()
                    conKTO.Close()
                    conKTO.Dispose()
                End Using
            End Using

            Using conSOLL As New OleDbConnection(strPcCONTMP)
                Dim strSQLSOLL As String = "UPDATE ttmpAnwesendMonat SET "
                strSQLSOLL += "ttmpAnwesendMonat.AMGESARB = ?, "
                strSQLSOLL += "ttmpAnwesendMonat.AMGESZSAMIN = ?, "
                strSQLSOLL += "ttmpAnwesendMonat.AMGESZSATX = ?, "
                strSQLSOLL += "ttmpAnwesendMonat.AMGESZSNMIN = ?, "
                strSQLSOLL += "ttmpAnwesendMonat.AMGESZSNTX = ? "
                strSQLSOLL += "WHERE ttmpAnwesendMonat.AMJAHR = ? And ttmpAnwesendMonat.AMMONAT = ? "
                strSQLSOLL += " And AMPNNR = ? ;"
                Using commSOLL As New OleDbCommand(strSQLSOLL, conSOLL)

                    With commSOLL
                        .Parameters.AddWithValue("@1", funMinutesToTime(intTOTALMIN, 1))
                        .Parameters.AddWithValue("@2", intPNZKVORTRAG)
                        .Parameters.AddWithValue("@3", funMinutesToTime(intPNZKVORTRAG, 1))
                        .Parameters.AddWithValue("@4", intPNZKVORTRAG + intGESZKTO)
                        .Parameters.AddWithValue("@5", funMinutesToTime(intPNZKVORTRAG + intGESZKTO, 1))
                        .Parameters.AddWithValue("@6", intJAHR)
                        .Parameters.AddWithValue("@7", intMONAT)
                        .Parameters.AddWithValue("@8", strPNNR)
                        conSOLL.Open()
                        commSOLL.ExecuteNonQuery()
                        conSOLL.Close()
                        conSOLL.Dispose()
                    End With
                End Using

            End Using

        End If

    End Sub

    ''' <summary>
    ''' Loads time model PNZMNR with one row per model day. Type-2 pauses add to intZMPAUSE for the
    ''' day, and a positive ZTAZ sets the day's target, adds to the weekly total and counts the day.
    ''' ZTTAG is used directly as the array index, so it must lie between 0 and 8 and follow the
    ''' Weekday numbering. Everything is cleared first, so a person without a model gets zeros and
    ''' the callers fall back to master data.
    ''' </summary>
    Private Sub subZEITMODELL()

        Using conZMT As New OleDbConnection(strPcCONFIL)
            Dim strSQLZT As String = "SELECT ZMMANR, ZMSTORT, ZMNR, ZTTAG, ZTAZ, ZTAANF, ZTAEND, ZTP1TYP, ZTP1GES, ZTP2TYP, ZTP2GES, ZTP3TYP, ZTP3GES "
            strSQLZT += "FROM tblZeitmodell INNER JOIN tblZeitmodellTag ON tblZeitmodell.ZMLFDNR = tblZeitmodellTag.ZTZMLFD "
            strSQLZT += "WHERE (((ZMMANR)=?) AND ((ZMSTORT)=?) AND ((ZMNR)=?));"
            Using commZT As New OleDbCommand(strSQLZT, conZMT)
                commZT.Parameters.AddWithValue("@p1", strPcMANR)
                commZT.Parameters.AddWithValue("@p2", strPcSTORT)
                commZT.Parameters.AddWithValue("@p3", strPNZMNR)
                conZMT.Open()
                Dim drZT As OleDbDataReader = commZT.ExecuteReader

                Array.Clear(intZMPAUSE, 0, 8)
                Array.Clear(intZMSOLLAZ, 0, 8)
                intZMTAG = 0
                intZMARBZEIT = 0

                While drZT.Read
                    ' Only pauses of type 2 go into intZMPAUSE, which subBUCHUNGEN deducts from
                    ' every booked day of that weekday.
                    If CInt(drZT.Item("ZTP1TYP")) = 2 Then intZMPAUSE(CInt(drZT.Item("ZTTAG"))) += CInt(drZT.Item("ZTP1GES"))
                    If CInt(drZT.Item("ZTP2TYP")) = 2 Then intZMPAUSE(CInt(drZT.Item("ZTTAG"))) += CInt(drZT.Item("ZTP2GES"))
                    If CInt(drZT.Item("ZTP3TYP")) = 2 Then intZMPAUSE(CInt(drZT.Item("ZTTAG"))) += CInt(drZT.Item("ZTP3GES"))
                    ' ZTAZ is hours.minutes, so 8.30 gives 510 minutes through funDoubleToMinutes.
                    If CDbl(drZT.Item("ZTAZ")) > 0 Then
                        intZMSOLLAZ(CInt(drZT.Item("ZTTAG"))) = funDoubleToMinutes(drZT.Item("ZTAZ"))
                        intZMARBZEIT += funDoubleToMinutes(drZT.Item("ZTAZ"))
                        intZMTAG += 1
                    End If
                End While
                commZT.Dispose()
                conZMT.Close()
                conZMT.Dispose()
            End Using
        End Using

    End Sub

    ''' <summary>
    ''' Computes intPNZKVORTRAG, the time-account balance at the start of the report month. With a
    ''' start date it begins at PNZKANF and adds MOKTOAZ of the closed months from the first counted
    ''' month up to the month before the report month. In a later year, counting restarts in
    ''' January. Overtime payouts from that first month up to and including the report month are
    ''' then subtracted.
    ''' </summary>
    Private Sub subSALDOZEITKTO()

        Dim strSQLABGES As String

        Dim intABJAHR As Integer
        Dim intABMONAT As Integer
        Dim intVERJAHR As Integer
        Dim intVERMONAT As Integer

        ' PNZKABDAT is yyyymmdd. With 20230601 and report month 2024-03, counting starts at
        ' 2024-01, so the closings of January and February 2024 count. With 20240401 and report
        ' month 2024-07, April to June count.
        If intPNZKABDAT > 0 Then                                         '   Arbeitsbeginn Konto-Stichtag   PNZKABDAT
            '                                                            '   aus QMP-Personalstammdaten
            '
            '   Abgleich, ob schon ein Monat zwischen PNZKABDAT und aktuellem Monat liegt, denn dann
            '   muss ich die Zeitkontostand planmäßig anders betrachteten
            '

            intABJAHR = intPNZKABDAT.ToString.Substring(0, 4)          '   Konto-Arbeitsbegin Jahr
            intABMONAT = intPNZKABDAT.ToString.Substring(4, 2)         '   Konto-Arbeitsbeginn Monat
            intVERMONAT = intMONAT
            intVERJAHR = intJAHR
            If intVERJAHR > intABJAHR Then
                intABJAHR = intVERJAHR                                 '   dann ist die Kontenbetrachtung 
                intABMONAT = 1                                         '   für den Monat nicht mehr gültig
            End If


            strSQLABGES = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblPersonal.PNNR, tblMonatsabschluss.MOMONAT, "
            strSQLABGES += "Sum(tblMonatsabschluss.MOKTOAZ) AS SUMZKTO, tblPersonal.PNZKABDAT "
            strSQLABGES += "From tblPersonal INNER JOIN tblMonatsabschluss ON (tblPersonal.PNNR = tblMonatsabschluss.MOPNNR) AND "
            strSQLABGES += "(tblPersonal.PNSTORT = tblMonatsabschluss.MOSTORT) AND (tblPersonal.PNMANR = tblMonatsabschluss.MOMANR) "
            strSQLABGES += "GROUP BY tblPersonal.PNMANR, tblPersonal.PNSTORT, tblPersonal.PNNR, tblMonatsabschluss.MOJAHR, "
            strSQLABGES += "tblMonatsabschluss.MOMONAT, tblPersonal.PNZKABDAT "
            strSQLABGES += "HAVING (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND "
            strSQLABGES += "((tblPersonal.PNNR)=?) And ((tblMonatsabschluss.MOJAHR) Between ? And ?) And "
            ' Grouped per month, so each row adds one month's sum. The month filter, at least the
            ' start month and below the report month, leaves the report month out.
            strSQLABGES += "((tblMonatsabschluss.MOMONAT)>=? And (tblMonatsabschluss.MOMONAT)<?));"

            Using conABGES As New OleDbConnection(strPcCONFIL)
                Using commABGES As New OleDbCommand(strSQLABGES, conABGES)
                    With commABGES

                        .Parameters.AddWithValue("@a1", strPcMANR)
                        .Parameters.AddWithValue("@a2", strPcSTORT)
                        .Parameters.AddWithValue("@a3", strPNNR)
                        .Parameters.AddWithValue("@a4", intABJAHR)
                        .Parameters.AddWithValue("@a5", intVERJAHR)
                        .Parameters.AddWithValue("@a6", intABMONAT)
                        .Parameters.AddWithValue("@a7", intVERMONAT)

                        conABGES.Open()
                        Dim drABGES As OleDbDataReader = commABGES.ExecuteReader()
                        ' The balance starts at PNZKANF only on this path; without a start date it
                        ' stays at the 0 set in BUTH02_Click.
                        intPNZKVORTRAG = intPNZKANF
                        While drABGES.Read()                      '                                           Archiv-Einträge zählen bzw. offsetten
                            If drABGES.Item("SUMZKTO") IsNot DBNull.Value Then
                                intPNZKVORTRAG += CInt(drABGES.Item("SUMZKTO"))
                            End If

                        End While

                        commABGES.Dispose()
                        conABGES.Close()
                        conABGES.Dispose()
                    End With
                End Using
            End Using

        End If

        '   Überstundenausgleich der Monate bis zum Berichtsmonat vom Zeitkontostand abziehen

        For intLFDMONAT As Integer = intABMONAT To intMONAT
            Select Case intLFDMONAT
                Case 1
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS01)
                Case 2
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS02)
                Case 3
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS03)
                Case 4
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS04)
                Case 5
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS05)
                Case 6
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS06)
                Case 7
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS07)
                Case 8
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS08)
                Case 9
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS09)
                Case 10
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS10)
                Case 11
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS11)
                Case 12
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS12)
            End Select
        Next

    End Sub                      ' Ende Routine Archiv AbSaldo (Ubertrag lesen)

    ''' <summary>
    ''' Opens the shared search dialog on cost centres; strPcSUCHTAB selects the table and
    ''' strPcSUAUS1 carries the choice back. Both result globals are cleared first, so if the dialog
    ''' leaves strPcSUAUS1 empty the current value stays.
    ''' </summary>
    Private Sub butVONKS_Click(sender As Object, e As EventArgs) Handles butVONKS.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Kostenstellen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtVONKS.Text = strPcSUAUS1
            strVONKST = strPcSUAUS1
        End If
    End Sub

    ''' <summary>
    ''' Same as butVONKS_Click, for the upper cost-centre bound.
    ''' </summary>
    Private Sub butBISKS_Click(sender As Object, e As EventArgs) Handles butBISKS.Click
        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Kostenstellen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtBISKS.Text = strPcSUAUS1
            strBISKST = strPcSUAUS1
        End If
    End Sub

    ''' <summary>
    ''' Also stores the choice in the global strPcVONABTL. The staff search buttons set that global
    ''' too, from strVONABTL, before opening the dialog.
    ''' </summary>
    Private Sub butVONABTL_Click(sender As Object, e As EventArgs) Handles butVONABTL.Click

        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtVONABTL.Text = strPcSUAUS1
            strVONABTL = strPcSUAUS1
            strPcVONABTL = strPcSUAUS1
        End If

    End Sub

    ''' <summary>
    ''' Same as butVONABTL_Click, for the upper department bound and strPcBISABTL.
    ''' </summary>
    Private Sub butBISABTL_Click(sender As Object, e As EventArgs) Handles butBISABTL.Click

        strPcSUAUS1 = ""
        strPcSUAUS2 = ""
        strPcSUCHTAB = "Abteilungen"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtBISABTL.Text = strPcSUAUS1
            strBISABTL = strPcSUAUS1
            strPcBISABTL = strPcSUAUS1
        End If

    End Sub

    ''' <summary>
    ''' Before the staff search opens, the department bounds are copied into strPcVONABTL and
    ''' strPcBISABTL. They come from the fields set on Load or by the department buttons, not from
    ''' text typed into the department boxes.
    ''' </summary>
    Private Sub butVONPN_Click(sender As Object, e As EventArgs) Handles butVONPN.Click

        strPcSUAUS1 = ""
        strPcSUAUS2 = ""

        strPcVONABTL = strVONABTL
        strPcBISABTL = strBISABTL
        strPcSUCHTAB = "Personal"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtVONPN.Text = strPcSUAUS1
            strVONPNR = strPcSUAUS1
        End If
    End Sub

    ''' <summary>
    ''' Same as butVONPN_Click, for the upper staff-number bound.
    ''' </summary>
    Private Sub butBISPN_Click(sender As Object, e As EventArgs) Handles butBISPN.Click

        strPcSUAUS1 = ""
        strPcSUAUS2 = ""

        strPcVONABTL = strVONABTL
        strPcBISABTL = strBISABTL
        strPcSUCHTAB = "Personal"
        frmSUCHE.ShowDialog()
        If strPcSUAUS1 <> "" Then
            txtBISPN.Text = strPcSUAUS1
            strBISPNR = strPcSUAUS1
        End If

    End Sub

End Class
