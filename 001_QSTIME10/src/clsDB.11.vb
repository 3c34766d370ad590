Imports System.Data.OleDb
Imports System.Data
Imports System.Math
Imports System.Security.Cryptography
Imports System.Windows.Forms

Partial Public Class clsDB

    '------------------------------------------------------------------------< tblPersonalKalender >
    Public Function tPK_FIND() As Boolean

        Try
            If conFIL.State = ConnectionState.Open Then
            Else
                conFIL.Open()
            End If

            ' The four ? placeholders stand for employee-calendar key columns PKMANR, PKSTORT,
            ' PKPNNR and PKDATUM, so the statement matches at most the entries that share all four
            ' values.
            Dim strSQL As String = "SELECT tblPersonalKalender.PKID, tblPersonalKalender.PKMANR, tblPersonalKalender.PKSTORT, tblPersonalKalender.PKPNNR, "
            strSQL = strSQL & "tblPersonalKalender.PKDATUM, tblPersonalKalender.PKTYP, tblPersonalKalender.PKBEMERK "
            strSQL = strSQL & "From tblPersonalKalender "
            strSQL = strSQL & "WHERE (((tblPersonalKalender.PKMANR)=?) And ((tblPersonalKalender.PKSTORT)=?) And ((tblPersonalKalender.PKPNNR)=?) And ((tblPersonalKalender.PKDATUM)=?));"

            cmPK = New OleDbCommand With {
                .CommandText = strSQL,
                .Connection = conFIL
            }
            ' OleDb binds ? placeholders by the order in which parameters are added, not by name,
            ' so the repeated "@a1" names have no effect, but the order must stay MANR, STORT,
            ' PNNR, DATUM to line up with the WHERE clause.
            cmPK.Parameters.AddWithValue("@a1", strPcMANR)
            cmPK.Parameters.AddWithValue("@a2", strPcSTORT)
            cmPK.Parameters.AddWithValue("@a1", tPNNR)
            cmPK.Parameters.AddWithValue("@a1", lngPcDATUM)

            ' The reader comes from the connection opened above and is read only once; the shared
            ' fields filled below carry the result to the caller.
            Dim drPK As OleDbDataReader = cmPK.ExecuteReader

            ' PKID is reset to 0 first so that 0 after the call means no entry matched; the other
            ' tPK fields are not reset and keep whatever an earlier lookup left in them.
            tPKID = 0
            Do While drPK.Read
                tPKID = drPK("PKID")
                tPKMANR = drPK("PKMANR")
                tPKSTORT = drPK("PKSTORT")
                tPKPNNR = drPK("PKPNNR")
                tPKDATUM = drPK("PKDATUM")
                tPKTYP = drPK("PKTYP")
                ' A missing remark becomes an empty string, so tPKBEMERK always holds text after a
                ' hit.
                If drPK("PKBEMERK") Is DBNull.Value Then
                    tPKBEMERK = ""
                Else
                    tPKBEMERK = drPK("PKBEMERK")
                End If
                ' Only the first matching row is copied; any further rows with the same key are
                ' ignored.
                Exit Do
            Loop

            ' The result is True whether or not a row was found, so callers must test tPKID to
            ' tell a hit from a miss.
            tPK_FIND = True
            conFIL.Close()

        Catch ex As Exception
            ' Right takes the last 51 characters of the stack trace, or the whole trace when it is
            ' shorter. The message is kept in strPcERRMES, shown in a dialog, and the function
            ' returns False instead of rethrowing.
            strPcERRMES = "Error tblPersonalKalender_FIND: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 51) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            conFIL.Close()
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPK_FIND = False
        End Try

    End Function
    Public Function tPK_UPDATE() As Boolean

        Try
            ' The command builder derives insert, update and delete statements from daPK's select
            ' command, which needs key columns in its result; the builder is kept in the shared
            ' cmb field and replaced on every update call.
            cmb = New OleDbCommandBuilder(daPK)
            ' Update sends every added, changed and deleted row of dtPK to the database and then
            ' marks those rows as unchanged.
            daPK.Update(dtPK)

            tPK_UPDATE = True
        Catch ex As Exception
            strPcERRMES = "Error tblPersonalKalender_UPDATE: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 51) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPK_UPDATE = False
        End Try

    End Function
    Public Function tPK_CLOSE() As Boolean

        Try
            ' The adapter is disposed and the table emptied before the table itself is disposed,
            ' so no rows remain reachable through dtPK afterwards.
            daPK.Dispose()
            dtPK.Clear()
            dtPK.Dispose()

            tPK_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblPersonalKalender_CLOSE: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 51) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPK_CLOSE = False
        End Try

    End Function
    Public Function tPK_CLOSE_SQL() As Boolean

        Try
            ' Releases the command, adapter and table used for the separate filtered calendar
            ' query, which are set up outside these methods.
            cmPKF.Dispose()
            daPKF.Dispose()
            dtPKF.Clear()
            dtPKF.Dispose()

            tPK_CLOSE_SQL = True
        Catch ex As Exception
            strPcERRMES = "Error tblPersonalKalender_CLOSE_SQL: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPK_CLOSE_SQL = False
        End Try

    End Function

    '------------------------------------------------------------------------< ttmpProtokollMonatsabschluss >
    Public Function tPM_OPEN() As Boolean

        Try
            ' The table is emptied first so that calling OPEN again yields only the current rows
            ' of the log table.
            dtPM.Clear()

            With cmPM
                .Connection = conTMP
                .CommandText = "ttmpProtokollMonatsabschluss"
                ' TableDirect makes the provider return the whole named table, so Fill loads every
                ' row of the month-end log.
                .CommandType = CommandType.TableDirect
            End With

            With daPM
                .SelectCommand = cmPM
            End With
            ' AddWithKey also loads the table's primary key into dtPM, which tPM_UPDATE's command
            ' builder needs to form update and delete statements.
            daPM.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daPM.Fill(dtPM)

            tPM_OPEN = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpProtokollMonatsabschluss_OPEN: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPM_OPEN = False
        End Try

    End Function
    Public Function tPM_UPDATE() As Boolean

        Try
            cmb = New OleDbCommandBuilder(daPM)
            ' Writes back the rows added, changed or removed in dtPM since it was filled.
            daPM.Update(dtPM)

            tPM_UPDATE = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpProtokollMonatsabschluss_UPDATE: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPM_UPDATE = False
        End Try

    End Function
    Public Function tPM_CLOSE() As Boolean

        Try
            ' Order matters only in that the rows are cleared before the table is disposed; after
            ' this call the objects must not be used again without new instances.
            cmPM.Dispose()
            daPM.Dispose()
            dtPM.Clear()
            dtPM.Dispose()

            tPM_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error ttmpProtokollMonatsabschluss_CLOSE: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 51) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPM_CLOSE = False
        End Try

    End Function

    '------------------------------------------------------------------------< ttmpPersKalender >
    Public Function tTMP_EXECUTE() As Boolean

        Try
            ' The Using block disposes the command on every way out, including the Exit Function
            ' in the inner handler.
            Using cmTMP As New OleDbCommand
                With cmTMP
                    ' The connection is taken from the cDB instance rather than from this object's
                    ' own conTMP field.
                    .Connection = cDB.conTMP
                    ' The connection must be closed when this method is called; Open on an already
                    ' open connection throws, which lands in the outer handler and returns False.
                    .Connection.Open()
                    ' The statement comes from strPcSQL, which the caller sets beforehand; it is
                    ' run with ExecuteNonQuery, so any rows it would return are discarded.
                    .CommandText = strPcSQL
                    Try
                        .ExecuteNonQuery()
                        .Connection.Close()
                    Catch ex As Exception
                        ' A failing statement is reported here so that the connection can be
                        ' closed before leaving, otherwise conTMP would stay open and the next
                        ' call's Open would throw.
                        strPcERRMES = "Error EXECUTE QTMTMP10: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 51) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
                        MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        tTMP_EXECUTE = False
                        .Connection.Close()
                        ' Leaving here skips the success assignment below, so the result stays
                        ' False.
                        Exit Function
                    End Try
                End With
            End Using

            tTMP_EXECUTE = True
        Catch ex As Exception
            strPcERRMES = "Error EXECUTE QTMTMP10: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 51) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tTMP_EXECUTE = False
        End Try

    End Function
    ''' <summary>
    ''' Unlike tPM_OPEN this does not clear dtTP first; because AddWithKey loads the key, a second
    ''' Fill updates rows with matching keys instead of adding duplicates.
    ''' </summary>
    Public Function tTP_OPEN() As Boolean

        Try
            With cmTP
                .Connection = conTMP
                .CommandText = "ttmpPersKalender"
                .CommandType = CommandType.TableDirect
            End With

            With daTP
                .SelectCommand = cmTP
            End With
            daTP.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' After this Fill dtTP carries the primary key that tTP_FIND's Rows.Find depends on.
            daTP.Fill(dtTP)

            tTP_OPEN = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpPersKalender_OPEN: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tTP_OPEN = False
        End Try

    End Function
    Public Function tTP_FIND() As Boolean

        Try
            ' Rows.Find looks up the single key value tTPLFDNR; drTP is Nothing when no row
            ' matches, and the result is True either way, so callers must test drTP. Without a
            ' primary key Find throws, which is reported below.
            drTP = dtTP.Rows.Find(tTPLFDNR)

            tTP_FIND = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpPersKalender_FIND: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tTP_FIND = False
        End Try

    End Function
    Public Function tTP_UPDATE() As Boolean

        Try
            cmb = New OleDbCommandBuilder(daTP)
            ' Sends the changes made through drTP or other rows of dtTP back to the temporary
            ' table.
            daTP.Update(dtTP)

            tTP_UPDATE = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpPersKalender_UPDATE: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tTP_UPDATE = False
        End Try

    End Function
    Public Function tTP_CLOSE() As Boolean

        Try
            ' Disposes the temporary calendar objects and empties dtTP.
            cmTP.Dispose()
            daTP.Dispose()
            dtTP.Clear()
            dtTP.Dispose()

            tTP_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error ttmpPersKalender_CLOSE: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tTP_CLOSE = False
        End Try

    End Function

    '------------------------------------------------------------------------< tblUrlaubsantrag >
    Public Function tUA_OPEN() As Boolean

        Try
            With cmUA
                ' Leave requests are read from the conFIL connection, not from the temporary
                ' database.
                .Connection = conFIL
                .CommandText = "tblUrlaubsantrag"
                .CommandType = CommandType.TableDirect
            End With

            With daUA
                .SelectCommand = cmUA
            End With
            daUA.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' AddWithKey brings the primary key along so tUA_FIND can use Rows.Find and tUA_UPDATE
            ' can build its statements.
            daUA.Fill(dtUA)

            tUA_OPEN = True
        Catch ex As Exception
            strPcERRMES = "Error tblUrlaubsantrag_OPEN: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUA_OPEN = False
        End Try

    End Function
    Public Function tUA_OPEN_SQL() As Boolean

        ' The clear runs before the Try, so a failure here is not caught by this method; it is
        ' needed because Fill appends to the rows already present.
        dtUAF.Clear()

        Try
            With daUAF
                ' cmUAF must already carry its connection and statement, since only the adapter's
                ' select command is set here.
                .SelectCommand = cmUAF
            End With
            ' No MissingSchemaAction is set, so this Fill adds no primary key and dtUAF cannot be
            ' searched with Rows.Find.
            daUAF.Fill(dtUAF)

            tUA_OPEN_SQL = True
        Catch ex As Exception
            strPcERRMES = "Error tblUrlaubsantrag_OPEN_SQL: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUA_OPEN_SQL = False
        End Try

    End Function
    Public Function tUA2_OPEN_SQL() As Boolean

        ' Same steps as tUA_OPEN_SQL for a second, independent result set held in dtUAF2.
        dtUAF2.Clear()

        Try
            With daUAF2
                .SelectCommand = cmUAF2
            End With
            daUAF2.Fill(dtUAF2)

            tUA2_OPEN_SQL = True
        Catch ex As Exception
            strPcERRMES = "Error tblUrlaubsantrag_OPEN_SQL: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUA2_OPEN_SQL = False
        End Try

    End Function
    Public Function tUA_FIND() As Boolean

        Try
            ' Searches dtUA by its one-column primary key, taken from tUALFDNR.
            drUA = dtUA.Rows.Find(New Object() {tUALFDNR})

            ' On a hit every field of the request is copied into the shared tUA fields for the
            ' caller.
            If Not drUA Is Nothing Then
                tUAMANR = drUA.Item("UAMANR").ToString
                tUASTORT = drUA.Item("UASTORT").ToString
                tUAPNNR = drUA.Item("UAPNNR").ToString
                ' Dates are turned into text in day.month.year form with two-digit day and month
                ' and a four-digit year.
                tUAVONDAT = Format(drUA.Item("UAVONDAT"), "dd.MM.yyyy").ToString
                tUAVONTYP = drUA.Item("UAVONTYP")
                tUABISDAT = Format(drUA.Item("UABISDAT"), "dd.MM.yyyy").ToString
                tUABISTYP = drUA.Item("UABISTYP")
                tUAURLTYP = drUA.Item("UAURLTYP")
                tUASTATUS = drUA.Item("UASTATUS")
                ' A null date leaves the matching shared field unchanged, so it may still hold a
                ' value from an earlier lookup; the same holds for the five date checks that
                ' follow.
                If drUA.Item("UAERFDAT") Is DBNull.Value Then
                Else
                    tUAERFDAT = Format(drUA.Item("UAERFDAT"), "dd.MM.yyyy").ToString
                End If
                If drUA.Item("UABEARBDAT") Is DBNull.Value Then
                Else
                    tUABEARBDAT = Format(drUA.Item("UABEARBDAT"), "dd.MM.yyyy").ToString
                End If
                If drUA.Item("UAGENDAT") Is DBNull.Value Then
                Else
                    tUAGENDAT = Format(drUA.Item("UAGENDAT"), "dd.MM.yyyy").ToString
                End If
                If drUA.Item("UAABGELDAT") Is DBNull.Value Then
                Else
                    tUAABGELDAT = Format(drUA.Item("UAABGELDAT"), "dd.MM.yyyy").ToString
                End If
                If drUA.Item("UALOESCH") Is DBNull.Value Then
                Else
                    tUALOESCH = Format(drUA.Item("UALOESCH"), "dd.MM.yyyy").ToString
                End If
                If drUA.Item("UALOECHEF") Is DBNull.Value Then
                Else
                    tUALOECHEF = Format(drUA.Item("UALOECHEF"), "dd.MM.yyyy").ToString
                End If
                ' Converting with ToString turns a null remark into an empty string instead of
                ' failing.
                tUABEMERK = drUA.Item("UABEMERK").ToString
            Else
                ' A miss sets tUALFDNR to 0, which is how callers learn that no request was found,
                ' while the result stays True.
                tUALFDNR = 0
            End If

            tUA_FIND = True
        Catch ex As Exception
            strPcERRMES = "Error tblUrlaubsantrag_FIND: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUA_FIND = False
        End Try

    End Function
    Public Function tUA_UPDATE() As Boolean

        Try
            ' Builds fresh insert, update and delete statements for daUA before each write-back.
            cmb = New OleDbCommandBuilder(daUA)
            daUA.Update(dtUA)

            tUA_UPDATE = True
        Catch ex As Exception
            strPcERRMES = "Error tblUrlaubsantrag_UPDATE: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 51) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUA_UPDATE = False
        End Try

    End Function
    Public Function tUA_CLOSE() As Boolean

        Try
            ' Releases the leave-request command, adapter and table.
            cmUA.Dispose()
            daUA.Dispose()
            dtUA.Clear()
            dtUA.Dispose()

            tUA_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblUrlaubsantrag_CLOSE: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUA_CLOSE = False
        End Try

    End Function
    Public Function tUA_CLOSE_SQL() As Boolean

        Try
            ' Releases the objects behind the first leave-request query.
            cmUAF.Dispose()
            daUAF.Dispose()
            dtUAF.Clear()
            dtUAF.Dispose()

            tUA_CLOSE_SQL = True
        Catch ex As Exception
            strPcERRMES = "Error tblUrlaubsantrag_CLOSE_SQL: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUA_CLOSE_SQL = False
        End Try

    End Function
    Public Function tUA2_CLOSE_SQL() As Boolean

        Try
            ' Releases the objects behind the second leave-request query.
            cmUAF2.Dispose()
            daUAF2.Dispose()
            dtUAF2.Clear()
            dtUAF2.Dispose()

            tUA2_CLOSE_SQL = True
        Catch ex As Exception
            strPcERRMES = "Error tblUrlaubsantrag_CLOSE_SQL: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUA2_CLOSE_SQL = False
        End Try

    End Function

    '------------------------------------------------------------------------< ttmpUrlaubsliste >
    Public Function tUL_OPEN() As Boolean

        Try
            With cmUL
                ' The leave list lives in the temporary database on conTMP.
                .Connection = conTMP
                .CommandText = "ttmpUrlaubsliste"
                .CommandType = CommandType.TableDirect
            End With

            With daUL
                .SelectCommand = cmUL
            End With
            daUL.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' The loaded primary key is made of year, month and PNNR, in the order tUL_FIND
            ' supplies its values.
            daUL.Fill(dtUL)

            tUL_OPEN = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpUrlaubsliste_OPEN: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUL_OPEN = False
        End Try

    End Function
    Public Function tUL_FIND() As Boolean

        Try
            ' The three values must be given in the order of the table's key columns; a wrong
            ' count of values makes Find throw.
            drUL = dtUL.Rows.Find(New Object() {tULJAHR, tULMONAT, tULPNNR})

            If Not drUL Is Nothing Then
            Else
                ' A miss clears all three key fields, so callers can tell from tULJAHR being 0
                ' that the row does not exist yet.
                tULJAHR = 0
                tULMONAT = 0
                tULPNNR = ""
            End If

            tUL_FIND = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpUrlaubsliste_FIND: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 51) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUL_FIND = False
        End Try

    End Function
    Public Function tUL_UPDATE() As Boolean

        Try
            ' Writes back the added, changed and deleted leave-list rows using statements derived
            ' from daUL.
            cmb = New OleDbCommandBuilder(daUL)
            daUL.Update(dtUL)

            tUL_UPDATE = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpUrlaubsliste_UPDATE: " & ex.Message & Chr(10) & "Reason: " & Right(ex.StackTrace, 50) & Chr(10) & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUL_UPDATE = False
        End Try

    End Function

End Class
