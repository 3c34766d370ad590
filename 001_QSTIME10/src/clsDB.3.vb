Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.Strings
Imports sev.Lock
Imports System.Security
Imports System.Security.Cryptography
Imports combit.ListLabel19

Partial Public Class clsDB

    ''' <summary>
    ''' Startup sequence that must run in this order: licence initialisation, connection strings,
    ''' opening conMES, creating absent tables, adding absent columns, the one-time recalculation of
    ''' target time, and finally the employee limit check. Returns True when the end is reached and
    ''' False when an exception reaches the outer Catch. Failures inside table creation or funCREFLD
    ''' only show a message and do not make the result False.
    ''' </summary>
    Public Function DB_OPEN() As Boolean

        Dim strSUB As String
        Dim strLINE As String = ""
        Dim bolFEHLER As Boolean = False
        Dim strERR_LCK As String = "Fehler beim Lesen des Lizenzschlüssels: "
        Dim strLCK_FALSCH As String = "Der Lizenzschlüssel ist falsch. Das Programm wird nun beendet."
        Dim strLCK_TEST As String = "Sie nutzen QUISY seit über 25 Tagen ohne gültigen Lizenzschlüssel!"
        Dim strLCK_ZU_ALT As String = "Die Testzeit ist abgelaufen, das Programm wird nun beendet."
        Dim strLCK_KEINE As String = "Der Lizenzschlüssel fehlt oder ist fehlerhaft. Das Programm wird nun beendet."
        Dim strLCK_MA_MAX As String = "Die maximale Anzahl der Mitarbeiter wurde überschritten. Das Programm wird nun beendet."
        ' Working values for the per-employee conversion of the weekly target sum into minutes.
        Dim intMINUTEN As Integer = 0
        Dim dblZEIT As Double = 0
        Dim bolLCK As Boolean

        strSUB = "000"
        Try
            ' A False result from sevLockInit triggers Application.Exit before any database work
            ' is set up.
            bolLCK = sevLockInit()
            If Not bolLCK Then Application.Exit()

            strCONFIL = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & strPcBASEPATH
            ' The database password is everything from the 15th character of strLCKEY211 to its
            ' end, because Mid starts at 15 and takes Len - 14 characters; a 20-character key
            ' yields its last 6 characters.
            strCONFIL = strCONFIL & "; Jet OLEDB:Database Password=" & Mid(strLCKEY211, 15, Len(strLCKEY211) - 14)
            strPcCONFIL = strCONFIL

            ' The last 12 characters of strPcPROGPATH are dropped and the file name is appended.
            ' For example, a path of 40 characters keeps its first 28.
            strCONLOC = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & Mid(strPcPROGPATH, 1, Len(strPcPROGPATH) - 12) & "QTMLOC10.accdb"
            strCONLOC = strCONLOC & "; Jet OLEDB:Database Password=" & Mid(strLCKEY211, 15, Len(strLCKEY211) - 14)
            ' The MES and TMP strings are copies of the LOC string with every "QTMLOC" replaced,
            ' including any occurrence in the folder part. All four databases therefore share the
            ' same password.
            strCONMES = Replace(strCONLOC, "QTMLOC", "QTMMES")
            strCONTMP = Replace(strCONLOC, "QTMLOC", "QTMTMP")
            strPcCONTMP = strCONTMP

            conFIL.ConnectionString = strCONFIL
            conLOC.ConnectionString = strCONLOC
            conTMP.ConnectionString = strCONTMP
            conMES.ConnectionString = strCONMES

            ' conMES is opened here and stays open after DB_OPEN, unlike conFIL, which every check
            ' below opens and closes again.
            conMES.Open()

            'Check Table: tblUrlaubsantrag [Namenswechsel]
            conFIL.Open()
            ' GetSchema("Columns") returns one row per column of every table, so any row carrying
            ' this table name proves the table exists. In this block bolFEHLER means "found", and
            ' only the False case leads to CREATE TABLE.
            Dim tblCol As DataTable = conFIL.GetSchema("Columns")
            For Each row As DataRow In tblCol.Rows
                Dim TableName As String = CStr(row.Item("TABLE_NAME"))
                If TableName = "tblUrlaubsantrag" Then
                    bolFEHLER = True
                End If
            Next
            conFIL.Close()

            If bolFEHLER = False Then
                strPcSQL = "CREATE TABLE tblUrlaubsantrag "
                strPcSQL = strPcSQL & "(UALFDNR COUNTER PRIMARY KEY, "
                strPcSQL = strPcSQL & "UAMANR TEXT (10), "
                strPcSQL = strPcSQL & "UASTORT TEXT (10), "
                strPcSQL = strPcSQL & "UAPNNR TEXT (20), "
                strPcSQL = strPcSQL & "UAVONDAT INT DEFAULT 0, "
                strPcSQL = strPcSQL & "UAVONTYP TINYINT DEFAULT 0, "
                strPcSQL = strPcSQL & "UABISDAT INT DEFAULT 0, "
                strPcSQL = strPcSQL & "UABISTYP TINYINT DEFAULT 0, "
                strPcSQL = strPcSQL & "UAURLTYP TINYINT DEFAULT 0, "
                strPcSQL = strPcSQL & "UASTATUS TINYINT DEFAULT 0, "
                strPcSQL = strPcSQL & "UAERFDAT INT DEFAULT 0, "
                strPcSQL = strPcSQL & "UABEARBDAT INT DEFAULT 0, "
                strPcSQL = strPcSQL & "UAGENDAT INT DEFAULT 0, "
                strPcSQL = strPcSQL & "UAABGELDAT INT DEFAULT 0, "
                strPcSQL = strPcSQL & "UABESCHDAT INT DEFAULT 0, "
                strPcSQL = strPcSQL & "UALOESCH INT DEFAULT 0, "
                strPcSQL = strPcSQL & "UABEMERK TEXT (255)) "

                ' The command borrows conFIL, which the schema check closed just before, so it has
                ' to be opened again here.
                Using conSQL As New OleDbCommand
                    conSQL.Connection = conFIL
                    conSQL.Connection.Open()
                    conSQL.CommandText = strPcSQL
                    Try
                        conSQL.ExecuteNonQuery()
                        conSQL.Connection.Close()
                    Catch ex As Exception
                        conSQL.Connection.Close()
                        MsgBox("Fehler beim Anlegen tblURLAUBSANTRAG: " & ex.Message)
                    End Try
                End Using
            End If

            'Check Table: tblProtokollDSGVO [Namenswechsel]
            bolFEHLER = False
            ' bolFEHLER was reset just above; without that, the True left by the first check would
            ' skip creating this table.
            conFIL.Open()
            Dim tblCol2 As DataTable = conFIL.GetSchema("Columns")
            For Each row As DataRow In tblCol2.Rows
                Dim TableName As String = CStr(row.Item("TABLE_NAME"))
                If TableName = "tblProtokollDSGVO" Then
                    bolFEHLER = True
                End If
            Next
            conFIL.Close()

            If bolFEHLER = False Then
                strPcSQL = "CREATE TABLE tblProtokollDSGVO "
                strPcSQL = strPcSQL & "(PDLFDNR COUNTER PRIMARY KEY, "
                strPcSQL = strPcSQL & "PDMANR TEXT (10), "
                strPcSQL = strPcSQL & "PDSTORT TEXT (10), "
                strPcSQL = strPcSQL & "PDPNNR TEXT (20), "
                strPcSQL = strPcSQL & "PDAENDDAT LONG, "
                strPcSQL = strPcSQL & "PDAENDZEIT LONG, "
                strPcSQL = strPcSQL & "PDUSER TEXT (50), "
                strPcSQL = strPcSQL & "PDBUCHDAT INT DEFAULT 0, "
                strPcSQL = strPcSQL & "PDFELD TEXT (50), "
                strPcSQL = strPcSQL & "PDALT TEXT (20), "
                strPcSQL = strPcSQL & "PDNEU TEXT (20), "
                strPcSQL = strPcSQL & "PDBEMERK TEXT (255)) "

                Using conSQL As New OleDbCommand
                    conSQL.Connection = conFIL
                    conSQL.Connection.Open()
                    conSQL.CommandText = strPcSQL
                    Try
                        conSQL.ExecuteNonQuery()
                        conSQL.Connection.Close()
                    Catch ex As Exception
                        conSQL.Connection.Close()
                        MsgBox("Fehler beim Anlegen tblProtokollDSGVO: " & ex.Message)
                    End Try
                End Using
            End If

            'TMP-Tabelle anpassen [Namenswechsel]
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendTag", "ATDATTX", 1, 10)
            ' funCREFLD returns True only when it actually added the column, and bolPcYESNO is
            ' overwritten by each call. As a result only the ATDATUM result decides whether the
            ' block below runs, which happens on the start that adds that column.
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendTag", "ATDATUM", 3, 0)
            If bolPcYESNO Then

                'Index löschen etc
                strPcSQL = "DELETE ttmpAnwesendTag.* FROM ttmpAnwesendTag;"
                ' Rows are deleted first because every existing row would have an empty ATDATUM
                ' after the column is added, and a primary key that includes ATDATUM cannot accept
                ' empty values. Each statement is put into the shared strPcSQL before tTMP_EXECUTE
                ' is called, so the order DELETE, DROP, CREATE must be kept.
                tTMP_EXECUTE()

                strPcSQL = "DROP INDEX PrimaryKey ON ttmpAnwesendTag"
                tTMP_EXECUTE()

                ' The rebuilt primary key makes one row per ATPNNR and ATDATUM pair.
                strPcSQL = "CREATE INDEX PrimaryKey ON ttmpAnwesendTag (ATPNNR, ATDATUM) WITH PRIMARY"
                tTMP_EXECUTE()

            End If

            'AMANWESENDMONAT [Mehrarbeit modifiziert]
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMAZBRU", 1, 7)                                 'Feld: AMAZBRU
            ' Type codes passed to funCREFLD: 1 TEXT with the given length, 2 SHORT, 3 LONG, 4
            ' DOUBLE, 6 BIT. The first argument selects the database: 1 conFIL, 3 conTMP.
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS01", 4, 0)                               'Feld: AMUEAUS01
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS02", 4, 0)                               'Feld: AMUEAUS02
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS03", 4, 0)                               'Feld: AMUEAUS03
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS04", 4, 0)                               'Feld: AMUEAUS04
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS05", 4, 0)                               'Feld: AMUEAUS05
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS06", 4, 0)                               'Feld: AMUEAUS06
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS07", 4, 0)                               'Feld: AMUEAUS07
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS08", 4, 0)                               'Feld: AMUEAUS08
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS09", 4, 0)                               'Feld: AMUEAUS09
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS10", 4, 0)                               'Feld: AMUEAUS10
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS11", 4, 0)                               'Feld: AMUEAUS11
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMUEAUS12", 4, 0)                               'Feld: AMUEAUS12
            bolPcYESNO = funCREFLD(3, "ttmpAnwesendMonat", "AMTAGTYP", 2, 0)                                'Feld: AMTAGTYP
            ' These three columns go into the main database (1), while the neighbouring ttmp
            ' tables live in the temporary database (3).
            bolPcYESNO = funCREFLD(1, "tblMonatsabschluss", "MOBERUF", 4, 0)                                'Feld: MOBERUF
            bolPcYESNO = funCREFLD(1, "tblMonatsabschluss", "MOZEITAUS", 4, 0)                              'Feld: MOZEITAUS
            bolPcYESNO = funCREFLD(1, "tblMonatsabschluss", "MOFEHLT", 4, 0)                                'Feld: MOFEHLT
            bolPcYESNO = funCREFLD(3, "ttmpMonatsabschluss", "MTBERUF", 4, 0)                               'Feld: MTBERUF
            bolPcYESNO = funCREFLD(3, "ttmpMonatsabschluss", "MTZEITAUS", 4, 0)                             'Feld: MTZEITAUS
            bolPcYESNO = funCREFLD(3, "ttmpMonatsabschluss", "MTZEITAUS", 4, 0)
            bolPcYESNO = funCREFLD(3, "ttmpMonatsabschluss", "MTFEHLT", 4, 0)                               'Feld: MTFEHLT

            'PERSONALSTAMM [Mehrarbeit modifiziert]
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNZKABDAT", 3, 0)                                     'Feld: PNZKABDAT
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNZKSALDO", 3, 0)                                     'Feld: PNZKSALDO
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNZKTO", 6, 0)                                        'Feld: PNZKTO
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNZKANF", 2, 0)                                       'Feld: PNZKANF
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNARBTAG", 4, 0)                                      'Feld: Arbeitstag
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNZWURL", 2, 0)                                       'Feld: PNZWURL
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNWOAZ", 2, 0)                                        'Feld: PNWOAZ
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS01", 4, 0)                                     'Feld: PNUEAUS01
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS02", 4, 0)                                     'Feld: PNUEAUS02
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS03", 4, 0)                                     'Feld: PNUEAUS03
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS04", 4, 0)                                     'Feld: PNUEAUS04
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS05", 4, 0)                                     'Feld: PNUEAUS05
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS06", 4, 0)                                     'Feld: PNUEAUS06
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS07", 4, 0)                                     'Feld: PNUEAUS07
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS08", 4, 0)                                     'Feld: PNUEAUS08
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS09", 4, 0)                                     'Feld: PNUEAUS09
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS10", 4, 0)                                     'Feld: PNUEAUS10
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS11", 4, 0)                                     'Feld: PNUEAUS11
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNUEAUS12", 4, 0)                                     'Feld: PNUEAUS12

            ' bolPcYESNO now holds only the result for PNUEAUS12. The recalculation therefore runs
            ' once, on the start that adds that column, and is skipped on every later start
            ' because the column then already exists.
            If bolPcYESNO Then
                'Sollzeit neu berechnen und in Minuten umrechnen
                Using conPN As New OleDbConnection(strPcCONFIL)
                    ' Only active employees (PNAKTIV True) are recalculated, in PNNR order.
                    Dim strSQL As String = "SELECT PNID, PNMANR, PNSTORT, PNNR, PNZMNR FROM tblPersonal "
                    strSQL = strSQL & "WHERE (((tblPersonal.PNAKTIV)=True)) "
                    strSQL = strSQL & "ORDER BY tblPersonal.PNNR;"
                    Using conSQL As New OleDbCommand(strSQL, conPN)
                        conPN.Open()
                        Dim READER As OleDbDataReader = conSQL.ExecuteReader()
                        If READER.HasRows Then
                            ' For each employee, ZTAZ is summed over all days of the time model
                            ' whose ZMNR equals the employee's PNZMNR, of the employee's own client
                            ' and site. The sum is converted to minutes and written to PNWOAZ.
                            Do While READER.Read()
                                'SOLLZEIT in Minuten umrechnen
                                Using conZMT As New OleDbConnection(strPcCONFIL)
                                    Dim strXSQL As String = "SELECT tblZeitmodellTag.ZTAZ "
                                    strXSQL = strXSQL & "From tblZeitmodell INNER JOIN tblZeitmodellTag ON tblZeitmodell.ZMLFDNR = tblZeitmodellTag.ZTZMLFD "
                                    strXSQL = strXSQL & "WHERE (((tblZeitmodell.ZMNR)=?) AND ((tblZeitmodell.ZMMANR)=?) AND ((tblZeitmodell.ZMSTORT)=?));"
                                    Using conXSQL As New OleDbCommand(strXSQL, conPN)
                                        ' OleDb binds parameters by position to the ?
                                        ' placeholders, so the names have no effect; the values
                                        ' are the employee's PNZMNR, PNMANR and PNSTORT as text.
                                        conXSQL.Parameters.AddWithValue("@p1", CStr(READER.Item("PNZMNR").ToString))
                                        conXSQL.Parameters.AddWithValue("@p2", READER.Item("PNMANR").ToString)
                                        conXSQL.Parameters.AddWithValue("@p3", READER.Item("PNSTORT").ToString)
                                        conZMT.Open()
                                        ' ZTAZ is hours.minutes (8.30 = 8:30): each day is turned
                                        ' into minutes before it is added, so minutes carry into
                                        ' hours; a model without days (or no model) gives 0.
                                        dblZEIT = 0
                                        Using rdrZT As OleDbDataReader = conXSQL.ExecuteReader
                                            Do While rdrZT.Read()
                                                If Not IsDBNull(rdrZT(0)) Then dblZEIT += Int(CDbl(rdrZT(0))) * 60 + Math.Round((CDbl(rdrZT(0)) - Int(CDbl(rdrZT(0)))) * 100)
                                            Loop
                                        End Using
                                        conXSQL.Dispose()
                                        conZMT.Close()
                                        conZMT.Dispose()
                                    End Using
                                    ' Example: five days of 7.45 give 5 * 465 = 2325 minutes.
                                    intMINUTEN = CInt(dblZEIT)

                                    'Werte ergänzen
                                    Using conUPDATE As New OleDbConnection(strPcCONFIL)
                                        ' The first ? receives the minutes for PNWOAZ and the
                                        ' second the employee's PNID. PNZWURL and all twelve
                                        ' PNUEAUS columns are set to 0 for that employee.
                                        strSQL = "UPDATE tblPersonal SET tblPersonal.PNWOAZ = ?, tblPersonal.PNZWURL = 0, "
                                        strSQL = strSQL & "tblPersonal.PNUEAUS01 = 0, tblPersonal.PNUEAUS02 = 0, tblPersonal.PNUEAUS03 = 0, "
                                        strSQL = strSQL & "tblPersonal.PNUEAUS04 = 0, tblPersonal.PNUEAUS05 = 0, tblPersonal.PNUEAUS06 = 0, "
                                        strSQL = strSQL & "tblPersonal.PNUEAUS07 = 0, tblPersonal.PNUEAUS08 = 0, tblPersonal.PNUEAUS09 = 0, "
                                        strSQL = strSQL & "tblPersonal.PNUEAUS10 = 0, tblPersonal.PNUEAUS11 = 0, tblPersonal.PNUEAUS12 = 0 "
                                        strSQL = strSQL & "WHERE (((tblPersonal.PNID)=?));"
                                        Using conSQL_UPD As New OleDbCommand(strSQL, conUPDATE)
                                            With conSQL_UPD
                                                .Parameters.AddWithValue("@1", intMINUTEN)
                                                .Parameters.AddWithValue("@2", CInt(READER.Item("PNID")))
                                            End With
                                            conUPDATE.Open()
                                            conSQL_UPD.ExecuteNonQuery()
                                            conUPDATE.Close()
                                            conUPDATE.Dispose()
                                        End Using
                                    End Using
                                End Using
                            Loop
                        End If
                    End Using
                End Using
            End If
            ' PNFLEX is added after the recalculation block, so its result cannot influence
            ' whether the recalculation runs.
            bolPcYESNO = funCREFLD(1, "tblPersonal", "PNFLEX", 6, 0)                                           'Feld: PNFLEX

            'PARAMETER [Mehrarbeit integriert]
            bolPcYESNO = funCREFLD(1, "tblParameter", "PFSTDARBTAG", 2, 0)
            ' Five BIT flags and one SHORT are added to tblParameter in the main database; each
            ' call only acts if its column is absent.
            bolPcYESNO = funCREFLD(1, "tblParameter", "PFFREIMO", 6, 0)
            bolPcYESNO = funCREFLD(1, "tblParameter", "PFFREIDI", 6, 0)
            bolPcYESNO = funCREFLD(1, "tblParameter", "PFFREIMI", 6, 0)
            bolPcYESNO = funCREFLD(1, "tblParameter", "PFFREIDO", 6, 0)
            bolPcYESNO = funCREFLD(1, "tblParameter", "PFFREIFR", 6, 0)

            'Anzahl Mitarbeiter prüfen
            If cDB.tPN_OPEN() Then
                ' The licence limit intLCKEY107 is compared with the number of rows tPN_OPEN
                ' loaded. Equality passes because the test is strictly greater: with a limit of
                ' 50, 50 rows continue and 51 rows show the warning and end the program.
                intPcGES = cDB.dtPN.Rows.Count
                cDB.tPN_CLOSE()
                If intPcGES > intLCKEY107 Then
                    MessageBox.Show(strLCK_MA_MAX, "Bitte beachten!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    ' The End statement after Application.Exit terminates the process at once, so
                    ' nothing after this point runs when the limit is exceeded.
                    Application.Exit()
                    End
                End If
            End If
            ' tPN_CLOSE runs again regardless of whether tPN_OPEN succeeded.
            cDB.tPN_CLOSE()

            ' Reached only when no exception escaped the steps above.
            DB_OPEN = True
            strSUB = "OpenDB_Ende"
        Catch ex As Exception
            ' Both "Reason" and "Source" show the last 50 characters of the stack trace. The
            ' message is displayed and the function then returns False.
            strPcERRMES = "Error OPEN_DB: " & ex.Message & vbLf & "Reason: " & Strings.Right(ex.StackTrace, 50) & vbLf & "Source: " & Strings.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            DB_OPEN = False
        End Try

    End Function

    ''' <summary>
    ''' Builds an unopened command on conFIL from SQL that uses ? placeholders, binding the values
    ''' in order. The caller must open the connection before executing the command.
    ''' </summary>
    Public Function CRECOMM(ByVal commandText As String, ByVal ParamArray values() As Object) As OleDbCommand

        Dim cmd As OleDbCommand
        Dim j As Integer

        ' Splitting on '?' gives one piece more than there are placeholders. For example, "UPDATE
        ' t SET a=? WHERE b=?" gives 3 pieces and therefore needs exactly 2 values. A '?' inside a
        ' quoted literal is counted as well.
        If commandText.Split("?"c).Count <> values.Length + 1 Then
            Throw New ArgumentException("Anzahl der Argumente passt nicht zur Anzahl der Parameter-Platzhalter im CommandText")
        End If
        cmd = New OleDbCommand With {.CommandText = commandText, .Connection = conFIL}
        ' strPcERRSQL keeps the SQL text followed by each value, for example " PARA_0=5
        ' PARA_1=abc", so that error messages elsewhere can show what was executed.
        strPcERRSQL = cmd.CommandText.ToString

        For j = 0 To values.Length - 1
            ' The names "@a0", "@a1" and so on are only labels; OleDb matches the values to the
            ' placeholders by their order.
            cmd.Parameters.AddWithValue("@a" & j, values(j))
            strPcERRSQL = strPcERRSQL & " PARA_" & j.ToString & "=" & values(j).ToString
        Next

        Return cmd

    End Function

    ''' <summary>
    ''' Same placeholder check and positional binding as CRECOMM, but the command uses conMES, which
    ''' DB_OPEN leaves open, and no strPcERRSQL text is recorded.
    ''' </summary>
    Public Function CRECOMM_MES(ByVal commandText As String, ByVal ParamArray values() As Object) As OleDbCommand

        Dim cmd As OleDbCommand
        Dim j As Integer

        If commandText.Split("?"c).Count <> values.Length + 1 Then
            Throw New ArgumentException("Anzahl der Argumente passt nicht zur Anzahl der Parameter-Platzhalter im CommandText")
        End If
        cmd = New OleDbCommand With {.CommandText = commandText, .Connection = conMES}

        For j = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@a" & j, values(j))
        Next

        Return cmd

    End Function

    ''' <summary>
    ''' Same as CRECOMM_MES but bound to conTMP, which is closed after DB_OPEN, so callers have to
    ''' open it themselves.
    ''' </summary>
    Public Function CRECOMM_TMP(ByVal commandText As String, ByVal ParamArray values() As Object) As OleDbCommand

        Dim cmd As OleDbCommand
        Dim j As Integer

        If commandText.Split("?"c).Count <> values.Length + 1 Then
            Throw New ArgumentException("Anzahl der Argumente passt nicht zur Anzahl der Parameter-Platzhalter im CommandText")
        End If
        cmd = New OleDbCommand With {.CommandText = commandText, .Connection = conTMP}

        For j = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@a" & j, values(j))
        Next

        Return cmd

    End Function

    ''' <summary>
    ''' Same placeholder check and positional binding, using conFIL_LCK as the connection.
    ''' </summary>
    Public Function CRECOMM_LCK(ByVal commandText As String, ByVal ParamArray values() As Object) As OleDbCommand

        Dim cmd As OleDbCommand
        Dim J As Integer

        If commandText.Split("?"c).Count <> values.Length + 1 Then
            Throw New ArgumentException("Anzahl der Argumente passt nicht zur Anzahl der Parameter-Platzhalter im CommandText")
        End If
        cmd = New OleDbCommand With {.CommandText = commandText, .Connection = conFIL_LCK}

        For J = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@a" & J, values(J))
        Next

        Return cmd

    End Function

    ''' <summary>
    ''' Adds column strFELD to table strTABELLE in database intDB (1 conFIL, 2 conLOC, 3 conTMP)
    ''' when it is not already present. Returns True only when an ALTER TABLE actually ran without
    ''' error, and False when the column already exists, the ALTER fails, or intDB is another value,
    ''' in which case no command is executed.
    ''' </summary>
    Public Function funCREFLD(ByVal intDB As Integer, ByVal strTABELLE As String, ByVal strFELD As String, ByVal intTYP As Integer, ByVal intLEN As Integer) As Boolean

        funCREFLD = False
        Dim altSQL As String
        Dim bolFELD As Boolean = False

        ' Each branch opens the chosen connection, scans the schema rows and closes it again. This
        ' leaves the connection closed for the ALTER step, which opens it once more.
        Select Case intDB
            Case 1 '***   conFIL
                conFIL.Open()
                Dim tblCol As DataTable = conFIL.GetSchema("Columns")
                For Each row As DataRow In tblCol.Rows
                    Dim TableName As String = CStr(row.Item("TABLE_NAME"))
                    ' A match requires both the table name and the column name to agree. If the
                    ' table itself is absent, nothing matches, so the ALTER below is attempted and
                    ' fails with only a message.
                    If TableName = strTABELLE Then
                        If CStr(row.Item("COLUMN_NAME")) = strFELD Then bolFELD = True
                    End If
                Next
                conFIL.Close()
            Case 2 '***   conLOC
                conLOC.Open()
                Dim tblCol As DataTable = conLOC.GetSchema("Columns")
                For Each row As DataRow In tblCol.Rows
                    Dim TableName As String = CStr(row.Item("TABLE_NAME"))
                    If TableName = strTABELLE Then
                        If CStr(row.Item("COLUMN_NAME")) = strFELD Then bolFELD = True
                    End If
                Next
                conLOC.Close()
            Case 3 '***   conTMP
                conTMP.Open()
                Dim tblCol As DataTable = conTMP.GetSchema("Columns")
                For Each row As DataRow In tblCol.Rows
                    Dim TableName As String = CStr(row.Item("TABLE_NAME"))
                    If TableName = strTABELLE Then
                        If CStr(row.Item("COLUMN_NAME")) = strFELD Then bolFELD = True
                    End If
                Next
                conTMP.Close()
        End Select

        If bolFELD = False Then
            altSQL = "ALTER TABLE " & strTABELLE & " ADD COLUMN " & strFELD
            ' intLEN is used only for type 1. For example, intTYP 1 with intLEN 7 appends "
            ' TEXT(7)".
            Select Case intTYP
                Case 1                                      '*** TEXT
                    altSQL = altSQL & " TEXT(" & intLEN & ")"
                Case 2                                      '*** INTEGER
                    altSQL = altSQL & " SHORT"
                Case 3                                      '*** LONG
                    altSQL = altSQL & " LONG"
                Case 4                                      '*** DOUBLE
                    altSQL = altSQL & " DOUBLE"
                Case 5                                      '*** DATE
                    altSQL = altSQL & " DATETIME"
                Case 6                                      '*** BIT
                    altSQL = altSQL & " BIT"
            End Select

            Using conSQL As New OleDbCommand
                Select Case intDB
                    Case 1 '*** conFIL
                        conSQL.Connection = conFIL
                        conSQL.Connection.Open()
                        conSQL.CommandText = altSQL
                        Try
                            conSQL.ExecuteNonQuery()
                            conSQL.Connection.Close()
                            funCREFLD = True
                        Catch ex As Exception
                            conSQL.Connection.Close()
                            ' In the conFIL branch the text is also kept in strPcERRTXT before
                            ' being shown, while the other two branches only display it.
                            strPcERRTXT = "Fehler beim Erweitern Tabelle " & strTABELLE & " " & vbCrLf & ex.Message
                            MessageBox.Show(strPcERRTXT)
                        End Try
                    Case 2 '*** conLOC
                        conSQL.Connection = conLOC
                        conSQL.Connection.Open()
                        conSQL.CommandText = altSQL
                        Try
                            conSQL.ExecuteNonQuery()
                            conSQL.Connection.Close()
                            funCREFLD = True
                        Catch ex As Exception
                            conSQL.Connection.Close()
                            MsgBox("Fehler beim Erweitern Tabelle " & strTABELLE & " " & vbCrLf & ex.Message)
                        End Try
                    Case 3 '*** conTMP
                        conSQL.Connection = conTMP
                        conSQL.Connection.Open()
                        conSQL.CommandText = altSQL
                        Try
                            conSQL.ExecuteNonQuery()
                            conSQL.Connection.Close()
                            funCREFLD = True
                        Catch ex As Exception
                            conSQL.Connection.Close()
                            MsgBox("Fehler beim Erweitern Tabelle " & strTABELLE & " " & vbCrLf & ex.Message)
                        End Try
                End Select
            End Using

        End If

    End Function

End Class
