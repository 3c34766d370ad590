Imports System.Data.OleDb

Partial Public Class clsDB

    ''' <summary>
    ''' Finds the booking header in dtBUK by a four-part key taken from the shared fields strPcMANR,
    ''' strPcSTORT, lngPcDATUM and tPNNR, then copies its columns into the shared tBUK* fields. The
    ''' return value does not say whether a row was found: it is True on both paths and False only
    ''' after an exception has been shown. Callers tell the two cases apart by tBUKLFDNR, which is 0
    ''' when the header still has to be created.
    ''' </summary>
    Public Function tBUK_FIND() As Boolean
        Try
            ' Rows.Find needs dtBUK to carry a primary key of exactly four columns in this order.
            ' The array values are matched to the key columns by position. If the table has no
            ' key, Find throws, the Catch runs and the method returns False.
            drBUK = dtBUK.Rows.Find(New Object() {strPcMANR, strPcSTORT, lngPcDATUM, tPNNR})

            If Not drBUK Is Nothing Then

                ' The key columns, BKLFDNR and BKABTL are converted without a DBNull check. A null
                ' in any of them makes CStr or CInt throw InvalidCastException, which is reported
                ' through the Catch below.
                tBUKMANR = CStr(drBUK("BKMANR"))
                tBUKSTORT = CStr(drBUK("BKSTORT"))

                ' Every nullable numeric column follows this pattern: DBNull becomes 0. Because
                ' the tBUK* fields are shared state, this keeps a value from a previously found
                ' header from surviving into the current one.
                If drBUK("BKDATUM") Is System.DBNull.Value Then
                    tBUKDATUM = 0
                Else
                    ' CInt rounds a fractional value to the nearest even integer rather than
                    ' cutting it off. For example, 6.5 gives 6 and 7.5 gives 8. This matters if
                    ' any of these columns stores non-whole numbers.
                    tBUKDATUM = CInt(drBUK("BKDATUM"))
                End If

                tBUKPNNR = CStr(drBUK("BKPNNR"))
                tBUKLFDNR = CInt(drBUK("BKLFDNR"))

                ' A null cost-centre value is stored as an empty string, not Nothing. Callers can
                ' therefore compare or concatenate tBUKKST without a null check.
                If Not drBUK("BKKST") Is System.DBNull.Value Then
                    tBUKKST = CStr(drBUK("BKKST"))
                Else
                    tBUKKST = ""
                End If

                tBUKABTL = CStr(drBUK("BKABTL"))

                '*** NEU 1.2.3.19 ***'
                If drBUK("BKSNR") Is System.DBNull.Value Then
                    tBUKSNR = 0
                Else
                    tBUKSNR = CInt(drBUK("BKSNR"))
                End If
                If drBUK("BKZTAG") Is System.DBNull.Value Then
                    tBUKZTAG = 0
                Else
                    tBUKZTAG = CInt(drBUK("BKZTAG"))
                End If
                If drBUK("BKTAZ") Is System.DBNull.Value Then
                    tBUKTAZ = 0
                Else
                    ' BKTAZ is the only header value read with CDbl, so its fractional part is
                    ' kept. The other numeric columns go through CInt.
                    tBUKTAZ = CDbl(drBUK("BKTAZ"))
                End If
                '*** NEU 1.3.2.0
                If drBUK("BKKERNANF") Is System.DBNull.Value Then
                    tBUKKERNANF = 0
                Else
                    tBUKKERNANF = CInt(drBUK("BKKERNANF"))
                End If
                If drBUK("BKZAANF") Is System.DBNull.Value Then
                    tBUKZAANF = 0
                Else
                    tBUKZAANF = CInt(drBUK("BKZAANF"))
                End If
                If drBUK("BKKERNEND") Is System.DBNull.Value Then
                    tBUKKERNEND = 0
                Else
                    tBUKKERNEND = CInt(drBUK("BKKERNEND"))
                End If
                If drBUK("BKZAEND") Is System.DBNull.Value Then
                    tBUKZAEND = 0
                Else
                    tBUKZAEND = CInt(drBUK("BKZAEND"))
                End If

                If drBUK("BKSANF") Is System.DBNull.Value Then
                    tBUKSANF = 0
                Else
                    tBUKSANF = CInt(drBUK("BKSANF"))
                End If
                If drBUK("BKZANF") Is System.DBNull.Value Then
                    tBUKZANF = 0
                Else
                    tBUKZANF = CInt(drBUK("BKZANF"))
                End If
                If drBUK("BKSEND") Is System.DBNull.Value Then
                    tBUKSEND = 0
                Else
                    tBUKSEND = CInt(drBUK("BKSEND"))
                End If
                If drBUK("BKZEND") Is System.DBNull.Value Then
                    tBUKZEND = 0
                Else
                    tBUKZEND = CInt(drBUK("BKZEND"))
                End If

                If drBUK("BKKARANF") Is System.DBNull.Value Then
                    tBUKKARANF = 0
                Else
                    tBUKKARANF = CInt(drBUK("BKKARANF"))
                End If
                If drBUK("BKZKARANF") Is System.DBNull.Value Then
                    tBUKZKARANF = 0
                Else
                    tBUKZKARANF = CInt(drBUK("BKZKARANF"))
                End If
                If drBUK("BKKAREND") Is System.DBNull.Value Then
                    tBUKKAREND = 0
                Else
                    tBUKKAREND = CInt(drBUK("BKKAREND"))
                End If
                If drBUK("BKZKAREND") Is System.DBNull.Value Then
                    tBUKZKAREND = 0
                Else
                    tBUKZKAREND = CInt(drBUK("BKZKAREND"))
                End If
                '*** ENDE NEU 
                If drBUK("BKP1TYP") Is System.DBNull.Value Then
                    ' The three P-groups (TYP, ANF, END, GES) are read the same way, and each
                    ' missing value becomes 0. A group that was never filled in therefore reads as
                    ' type 0 with zero start, end and total.
                    tBUKP1TYP = 0
                Else
                    tBUKP1TYP = CInt(drBUK("BKP1TYP"))
                End If
                If drBUK("BKP1ANF") Is System.DBNull.Value Then
                    tBUKP1ANF = 0
                Else
                    tBUKP1ANF = CInt(drBUK("BKP1ANF"))
                End If
                If drBUK("BKP1END") Is System.DBNull.Value Then
                    tBUKP1END = 0
                Else
                    tBUKP1END = CInt(drBUK("BKP1END"))
                End If
                If drBUK("BKP1GES") Is System.DBNull.Value Then
                    tBUKP1GES = 0
                Else
                    tBUKP1GES = CInt(drBUK("BKP1GES"))
                End If

                '*** NEU 1.2.1.17 ***'
                If drBUK("BKP2TYP") Is System.DBNull.Value Then
                    tBUKP2TYP = 0
                Else
                    tBUKP2TYP = CInt(drBUK("BKP2TYP"))
                End If
                If drBUK("BKP2ANF") Is System.DBNull.Value Then
                    tBUKP2ANF = 0
                Else
                    tBUKP2ANF = CInt(drBUK("BKP2ANF"))
                End If
                If drBUK("BKP2END") Is System.DBNull.Value Then
                    tBUKP2END = 0
                Else
                    tBUKP2END = CInt(drBUK("BKP2END"))
                End If
                If drBUK("BKP2GES") Is System.DBNull.Value Then
                    tBUKP2GES = 0
                Else
                    tBUKP2GES = CInt(drBUK("BKP2GES"))
                End If
                '*** NEU 1.2.1.17 ***'
                If drBUK("BKP3TYP") Is System.DBNull.Value Then
                    tBUKP3TYP = 0
                Else
                    tBUKP3TYP = CInt(drBUK("BKP3TYP"))
                End If
                If drBUK("BKP3ANF") Is System.DBNull.Value Then
                    tBUKP3ANF = 0
                Else
                    tBUKP3ANF = CInt(drBUK("BKP3ANF"))
                End If
                If drBUK("BKP3END") Is System.DBNull.Value Then
                    tBUKP3END = 0
                Else
                    tBUKP3END = CInt(drBUK("BKP3END"))
                End If
                If drBUK("BKP3GES") Is System.DBNull.Value Then
                    tBUKP3GES = 0
                Else
                    tBUKP3GES = CInt(drBUK("BKP3GES"))
                End If
            Else
                '--- Buchungskopf neu anlegen !
                tBUKLFDNR = 0
            End If

            ' On the not-found path only tBUKLFDNR is reset. All other tBUK* fields keep what the
            ' previous successful lookup left in them, so they must not be used until tBUKLFDNR
            ' has been checked.
            Return True
        Catch ex As Exception
            ' Reason and Source both take the last characters of ex.StackTrace through Right.
            ' Right returns the whole string when it is shorter than the requested length. The
            ' text stays in strPcERRMES after the box closes, so a caller can still read it.
            strPcERRMES = "Error tblBuchungenKopfdaten_FIND: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 51) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Refills dtBUKF from cmBUKF. Its connection, SQL text and parameters must be prepared before
    ''' this call. Clearing first means the table holds only this query's rows instead of adding
    ''' them to the previous result. Fill opens a closed connection itself and closes it again
    ''' afterwards.
    ''' </summary>
    Public Function tBUK_OPEN_SQL() As Boolean
        '***** SQL OLE DB Syntax !
        Try
            dtBUKF.Clear()
            With daBUKF
                .SelectCommand = cmBUKF
            End With
            daBUKF.Fill(dtBUKF)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBuchungenKopfdaten_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes pending changes in dtBUK back through daBUK. The OleDbCommandBuilder attaches itself
    ''' to the adapter and generates INSERT, UPDATE and DELETE statements from its SelectCommand,
    ''' which works only if that select returns the table's primary key. Update handles each row by
    ''' its RowState and accepts the changes for rows that succeed.
    ''' </summary>
    Public Function tBUK_UPDATE() As Boolean
        Try
            ' A new builder is created on every call and stored in the shared field cmb. Whatever
            ' cmb held before is replaced.
            cmb = New OleDbCommandBuilder(daBUK)
            daBUK.Update(dtBUK)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBuchungenKopfdaten_UPDATE: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function tBUK_CLOSE_SQL() As Boolean
        '***** SQL OLE DB Syntax!
        Try
            ' Releases the objects of the header query and empties its rows. Any rows read from
            ' dtBUKF must be used before this call.
            cmBUKF.Dispose()
            daBUKF.Dispose()
            dtBUKF.Clear()
            dtBUKF.Dispose()
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBuchungenKopfdaten_CLOSE_SQL: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the whole booking-lines table into dtBUP over conFIL. With TableDirect, the
    ''' CommandText is the table name, not an SQL statement.
    ''' </summary>
    Public Function tBUP_OPEN() As Boolean
        '***** Access OLE DB Syntax - table direct!
        Try
            With cmBUP
                .Connection = conFIL
                .CommandText = "tblBuchungenPositionen"
                .CommandType = CommandType.TableDirect
            End With
            With daBUP
                .SelectCommand = cmBUP
            End With
            ' AddWithKey imports the primary key along with the columns. This is what lets
            ' tBUP_UPDATE's command builder generate keyed statements. Because dtBUP is not
            ' cleared first, a repeated call merges rows: a fetched row with an existing key
            ' overwrites that row instead of being added as a duplicate.
            daBUP.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daBUP.Fill(dtBUP)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBuchungenPositionen_OPEN: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as tBUK_OPEN_SQL, used for booking lines. cmBUPF must be fully prepared
    ''' beforehand, and dtBUPF is cleared so each call shows only the current result.
    ''' </summary>
    Public Function tBUP_OPEN_SQL() As Boolean
        '***** SQL OLE DB Syntax !
        Try
            dtBUPF.Clear()
            With daBUPF
                .SelectCommand = cmBUPF
            End With
            daBUPF.Fill(dtBUPF)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBuchungenPositionen_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves dtBUP changes through daBUP, using a new command builder assigned to cmb. This depends
    ''' on the key that tBUP_OPEN loaded with AddWithKey.
    ''' </summary>
    Public Function tBUP_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daBUP)
            daBUP.Update(dtBUP)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBuchungenPositionen_UPDATE: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads one message definition from tblMessage into the shared tMES* fields. The row is chosen
    ''' by object number, message number and type. The result is True whether or not a row matched;
    ''' if nothing matched, the tMES* fields keep their earlier values. There is no Try here, so
    ''' database errors propagate to the caller instead of being shown in a box.
    ''' </summary>
    Public Function tMESFIND(ByVal lngtmesOBJ As Long, ByVal inttmesNR As Integer, ByVal strtmesTYP As String) As Boolean
        tMESFIND = False
        Dim str As String
        str = "SELECT tblMessage.MESOBJ, tblMessage.MESNR, tblMessage.MESTYP, tblMessage.MESHED, tblMessage.MESTX, tblMessage.MESYES, "
        str += "tblMessage.MESNO, tblMessage.MESCAN, tblMessage.MESOK, tblMessage.MESSFY, tblMessage.MESSFN, tblMessage.MESSFC, tblMessage.MESSFO, tblMessage.MESSEC "
        str += "FROM tblMessage "
        ' OLE DB binds the ? placeholders by position. The names @a1 to @a3 are ignored, so the
        ' three AddWithValue calls must stay in the same order as the conditions in the WHERE
        ' clause.
        str += "WHERE (((tblMessage.MESOBJ) = ?) And ((tblMessage.MESNR) = ?) And ((tblMessage.MESTYP) = ?));"

        Dim OleDbMsgCmd As New OleDbCommand
        With OleDbMsgCmd
            .CommandText = str
            .Connection = conMES
        End With
        With OleDbMsgCmd.Parameters
            .AddWithValue("@a1", lngtmesOBJ)
            .AddWithValue("@a2", inttmesNR)
            .AddWithValue("@a3", strtmesTYP)
        End With

        ' The connection is opened only when it is closed and is not closed again here. A later
        ' call finds it already open and uses it as it is.
        If conMES.State = ConnectionState.Closed Then conMES.Open()
        Dim MsgReader As OleDbDataReader = OleDbMsgCmd.ExecuteReader()
        ' Exit Do ends the loop after the first row. If the key matches several rows, only the
        ' first one the reader returns is used.
        Do While MsgReader.Read()
            tMESOBJ = CStr(MsgReader("MESOBJ"))
            tMESNR = CStr(MsgReader("MESNR"))
            tMESTYP = CStr(MsgReader("MESTYP"))

            If MsgReader("MESHED") Is System.DBNull.Value Then
                tMESHED = ""
            Else
                tMESHED = CStr(MsgReader("MESHED"))
            End If
            If MsgReader("MESTX") Is System.DBNull.Value Then
                tMESTX = ""
            Else
                tMESTX = CStr(MsgReader("MESTX"))
            End If

            ' The flag columns and MESSEC have no DBNull check. A null in any of them makes CBool
            ' or CInt throw, and that exception reaches the caller.
            tMESYES = CBool(MsgReader("MESYES"))
            tMESNO = CBool(MsgReader("MESNO"))
            tMESCAN = CBool(MsgReader("MESCAN"))
            tMESOK = CBool(MsgReader("MESOK"))
            tMESSFY = CBool(MsgReader("MESSFY"))
            tMESSFN = CBool(MsgReader("MESSFN"))
            tMESSFC = CBool(MsgReader("MESSFC"))
            tMESSFO = CBool(MsgReader("MESSFO"))
            tMESSEC = CInt(MsgReader("MESSEC"))

            Exit Do
        Loop
        MsgReader.Close()
        OleDbMsgCmd.Dispose()
        tMESFIND = True
    End Function

    ''' <summary>
    ''' Looks up a caption in dtCA by object, number and language. Unlike tBUK_FIND, it returns True
    ''' only when the row exists. dtCA must have a three-column primary key in this order. Errors
    ''' are shown in a box with a plain OK button, and the method returns False.
    ''' </summary>
    Public Function tCA_FIND(ByVal lngOBJ As Long, ByVal intNR As Integer, ByVal strSPRACHE As String) As Boolean
        '***** tblCaption FIND
        Try
            drCA = dtCA.Rows.Find(New Object() {lngOBJ, intNR, strSPRACHE})
            If Not drCA Is Nothing Then
                tCAOBJ = CLng(drCA("CAOBJ"))
                tCANR = CInt(drCA("CANR"))
                tCALNG = CStr(drCA("CALNG"))

                ' A null help text or caption becomes an empty string, so the tCA* text fields are
                ' never Nothing after a successful lookup.
                If drCA("CAHLP") Is System.DBNull.Value Then
                    tCAHLP = ""
                Else
                    tCAHLP = CStr(drCA("CAHLP"))
                End If

                If drCA("CACAP") Is System.DBNull.Value Then
                    tCACAP = ""
                Else
                    tCACAP = CStr(drCA("CACAP"))
                End If
                tCA_FIND = True
            Else
                tCA_FIND = False
            End If
        Catch ex As Exception
            tCA_FIND = False
            strPcERRMES = "Fehler beim Lesen tblCaption: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "Bitte Fehler notieren!")
        End Try
    End Function

    ''' <summary>
    ''' Runs the statement held in strPcSQL against conFIL without returning rows. strPcSQL must be
    ''' set before the call. The connection must be closed on entry: Open on an open connection
    ''' throws InvalidOperationException, which the outer Catch reports before returning False.
    ''' </summary>
    Public Function tFIL_EXECUTE() As Boolean
        '***** Access OLE DB Syntax
        Try
            cm0.Connection = conFIL
            cm0.Connection.Open()
            ' CommandText is assigned after the connection is opened. Opening does not depend on
            ' the text, so this order has no effect on the result.
            cm0.CommandText = strPcSQL
            Try
                cm0.ExecuteNonQuery()
                cm0.Connection.Close()
            Catch ex As Exception
                strPcERRMES = "Error EXECUTE QTMFIL10: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 51) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
                MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                tFIL_EXECUTE = False
                cm0.Connection.Close()
                Exit Function
            End Try
            tFIL_EXECUTE = True
        Catch ex As Exception
            strPcERRMES = "Error EXECUTE QTMFIL10: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 51) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tFIL_EXECUTE = False
        End Try
    End Function

    ''' <summary>
    ''' Loads the local settings table through conLOC with its key, then reads the row whose key is
    ''' 1 into the shared tPA* fields. drPA keeps pointing at that row so tPA_UPDATE can write into
    ''' it later. If no row has key 1, the fields keep their previous values and the method still
    ''' returns True.
    ''' </summary>
    Public Function tPA_OPEN() As Boolean
        '***** Access OLE DB Syntax
        Try
            With cmPA
                .Connection = conLOC
                .CommandText = "tblParameter"
                .CommandType = CommandType.TableDirect
            End With
            With daPA
                .SelectCommand = cmPA
            End With
            daPA.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daPA.Fill(dtPA)

            ' Find(1) needs a single-column primary key, which AddWithKey supplies from the
            ' database schema. If that row is missing, drPA stays Nothing.
            drPA = dtPA.Rows.Find(1)
            If Not drPA Is Nothing Then

                If drPA("PALIZENZ") Is System.DBNull.Value Then
                    tPALIZENZ = ""
                Else
                    tPALIZENZ = CStr(drPA("PALIZENZ"))
                End If
                If drPA("PASUNR") Is System.DBNull.Value Then
                    tPASUNR = ""
                Else
                    tPASUNR = CStr(drPA("PASUNR"))
                End If
                If drPA("PAKENNWORT") Is System.DBNull.Value Then
                    tPAKENNWORT = ""
                Else
                    tPAKENNWORT = CStr(drPA("PAKENNWORT"))
                End If
                '***** NEU ZEITVERSETZUNG ! 28.02.2017 *****' 
                If drPA("PAFTPADR") Is System.DBNull.Value Then
                    tPAFTPADR = ""
                Else
                    tPAFTPADR = CStr(drPA("PAFTPADR"))
                End If
                If drPA("PAFTPUSR") Is System.DBNull.Value Then
                    tPAFTPUSR = ""
                Else
                    tPAFTPUSR = CStr(drPA("PAFTPUSR"))
                End If
                If drPA("PAFTPPWD") Is System.DBNull.Value Then
                    tPAFTPPWD = ""
                Else
                    tPAFTPPWD = CStr(drPA("PAFTPPWD"))
                End If
                If drPA("PAFTPSTO") Is System.DBNull.Value Then
                    tPAFTPSTO = ""
                Else
                    tPAFTPSTO = CStr(drPA("PAFTPSTO"))
                End If
                If drPA("PANWO") Is System.DBNull.Value Then
                    tPANWO = ""
                Else
                    tPANWO = CStr(drPA("PANWO"))
                End If

                '****** NEU 1.0.1.1 (17.03.2015) '
                If drPA("PADAINT") Is System.DBNull.Value Then
                    ' PADAINT falls back to 1, not 0, when the column is null. This differs from
                    ' the 0 and empty-string defaults used elsewhere.
                    tPADAINT = 1
                Else
                    tPADAINT = CInt(drPA("PADAINT"))
                End If
                '****** NEU 1.0.1.7 (06.04.2015) '
                If drPA("PASPRACHE") Is System.DBNull.Value Then
                    tPASPRACHE = ""
                Else
                    tPASPRACHE = CStr(drPA("PASPRACHE"))
                End If
                '***** NEU (08.08.2016) *****' 
                If drPA("PASMTPNAM") Is System.DBNull.Value Then
                    tPASMTPNAM = ""
                Else
                    tPASMTPNAM = CStr(drPA("PASMTPNAM"))
                End If
                If drPA("PASMTPUSR") Is System.DBNull.Value Then
                    tPASMTPUSR = ""
                Else
                    tPASMTPUSR = CStr(drPA("PASMTPUSR"))
                End If
                If drPA("PASMTPPWD") Is System.DBNull.Value Then
                    tPASMTPPWD = ""
                Else
                    tPASMTPPWD = CStr(drPA("PASMTPPWD"))
                End If
                ' PASMTPSSL is read without a DBNull check. A null value throws, and the whole
                ' load then returns False.
                tPASMTPSSL = CBool(drPA("PASMTPSSL"))
                '***** NEU 1.1.0.20 (28.10.2018) *****'
                If drPA("PAMANDANT") Is System.DBNull.Value Then
                    ' PAMANDANT and PASTANDORT also default to 1 when null. An unset settings row
                    ' therefore behaves like the first mandant and the first location.
                    tPAMANDANT = 1
                Else
                    tPAMANDANT = CLng(drPA("PAMANDANT"))
                End If
                If drPA("PASTANDORT") Is System.DBNull.Value Then
                    tPASTANDORT = 1
                Else
                    tPASTANDORT = CLng(drPA("PASTANDORT"))
                End If
                '***** NEU 1.1.1.5 (13.11.2018) *****'
                If drPA("PAPERSNR") Is System.DBNull.Value Then
                    tPAPERSNR = ""
                Else
                    tPAPERSNR = CStr(drPA("PAPERSNR"))
                End If
            End If
            tPA_OPEN = True
        Catch ex As Exception
            tPA_OPEN = False
            strPcERRMES = "Fehler beim Öffnen tblParameter: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "Bitte Fehler notieren!")
        End Try
    End Function

    ''' <summary>
    ''' Releases the settings command, adapter and table. After this, drPA refers to a row that has
    ''' been cleared, so tPA_UPDATE belongs before this call.
    ''' </summary>
    Public Function tPA_CLOSE() As Boolean
        '***** SQL OLE DB Syntax 
        Try
            cmPA.Dispose()
            daPA.Dispose()
            dtPA.Clear()
            dtPA.Dispose()
            ' The True result is set before subWAIT(100). If that call throws, the Catch still
            ' changes the result to False.
            tPA_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblParameter_CLOSE: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPA_CLOSE = False
        End Try
    End Function

    ''' <summary>
    ''' Copies the tPA* fields back into the row that tPA_OPEN found and saves it. This requires
    ''' tPA_OPEN to have found the row with key 1; if drPA is Nothing, the first assignment throws
    ''' and the method returns False. PALIZENZ is not written back, so the stored value stays as it
    ''' was loaded.
    ''' </summary>
    Public Function tPA_UPDATE() As Boolean
        Try
            drPA("PASUNR") = tPASUNR
            drPA("PAKENNWORT") = tPAKENNWORT
            '***** NEU ZEITVERSETZUNG ! 28.02.2017 *****'
            drPA("PAFTPADR") = tPAFTPADR
            drPA("PAFTPUSR") = tPAFTPUSR
            drPA("PAFTPPWD") = tPAFTPPWD
            drPA("PAFTPSTO") = tPAFTPSTO
            drPA("PANWO") = tPANWO
            '****** NEU 1.0.1.2 (17.03.2015) '
            drPA("PADAINT") = tPADAINT
            '****** NEU 1.0.1.7 (06.04.2015) '
            drPA("PASPRACHE") = tPASPRACHE
            '****** NEU 1.2.1.18 *********
            drPA("PASMTPNAM") = tPASMTPNAM
            drPA("PASMTPUSR") = tPASMTPUSR
            drPA("PASMTPPWD") = tPASMTPPWD
            drPA("PASMTPSSL") = tPASMTPSSL
            '***** NEU 1.1.0.20 (28.10.2018) *****'
            drPA("PAMANDANT") = tPAMANDANT
            drPA("PASTANDORT") = tPASTANDORT
            '***** NEU 1.1.1.5 (13.11.2018) *****'
            drPA("PAPERSNR") = tPAPERSNR
            ' The builder generates an UPDATE keyed on the primary key that tPA_OPEN imported with
            ' AddWithKey. Update then saves the single modified row and accepts its changes.
            cmb = New OleDbCommandBuilder(daPA)
            daPA.Update(dtPA)

            tPA_UPDATE = True
        Catch ex As Exception
            strPcERRMES = "Error tblParameter_UPDATE: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPA_UPDATE = False
        End Try
    End Function

End Class
