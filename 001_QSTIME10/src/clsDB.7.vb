Imports System.Data.OleDb
Partial Public Class clsDB
    '++++++++++++++++++++++++++++++++++++++
    '   TABLE: ACCESS CONTROL               +
    '++++++++++++++++++++++++++++++++++++++
    Function tAC_CLOSE() As Boolean
        ' Every method here works inside a Try and returns True on success. On any exception it
        ' shows the message box and returns False instead of rethrowing, so callers must test the
        ' Boolean result.
        Try

            ' Command and adapter are disposed first, then the table is emptied before its own
            ' Dispose, so dtAC holds no rows afterwards.
            cmAC.Dispose()
            daAC.Dispose()
            dtAC.Clear()
            dtAC.Dispose()

            ' The result is set before subWAIT(100), so if that call throws, the catch overwrites
            ' it with False.
            tAC_CLOSE = True
            subWAIT(100)

        Catch ex As Exception
            ' The message is also kept in the shared strPcERRMES, so a caller can read it after a
            ' False result. The Reason and Source parts both take the last 50 characters of the
            ' stack trace, and Right returns the whole trace when it is shorter.
            strPcERRMES = "Error tblAccessControl_CLOSE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tAC_CLOSE = False

        End Try
    End Function
    '++++++++++++++++++++++++++++++++++++++
    '   TABLE: LIZENZ                     +
    '++++++++++++++++++++++++++++++++++++++
    Function tLZ_OPEN() As Boolean
        Try

            ' TableDirect makes CommandText a table name rather than SQL, so the whole of
            ' tblLizenz is read with no filter.
            With cmLZ
                .Connection = conFIL
                .CommandText = "tblLizenz"
                .CommandType = CommandType.TableDirect
            End With
            With daLZ
                .SelectCommand = cmLZ
            End With
            ' AddWithKey makes Fill copy the primary key into dtLZ along with the columns.
            daLZ.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daLZ.Fill(dtLZ)
            ' Only the first row is read. If the table is empty, Rows(0) throws, the catch shows
            ' the error, and the method returns False with tLZLIZENZ left as it was.
            drLZ = dtLZ.Rows(0)
            If Not drLZ Is Nothing Then 'tLZ VBFehler Tabelle nur 1mal jederzeit vorhanden prüfen auf null
                ' A null LIZENZ becomes an empty string, so later code sees "" rather than DBNull.
                If drLZ("LIZENZ") Is DBNull.Value Then
                    tLZLIZENZ = ""
                Else
                    tLZLIZENZ = drLZ("LIZENZ")
                End If
            End If
            ' Only the licence value is kept. Command, adapter and table are released right here,
            ' so each call reads the database again and nothing is left open for this table
            ' afterwards.
            cmLZ.Dispose()
            daLZ.Dispose()
            dtLZ.Clear()
            dtLZ.Dispose()

            tLZ_OPEN = True

        Catch ex As Exception
            strPcERRMES = "Error tblLizenz_OPEN: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tLZ_OPEN = False

        End Try
    End Function
    '++++++++++++++++++++++++++++++++++++++
    '   TABLE: KENNWORT                   +
    '++++++++++++++++++++++++++++++++++++++
    Function tKW_OPEN() As Boolean
        Try
            ' Clearing first drops rows deleted in the database since the last open. With a
            ' primary key, Fill alone would merge by key and keep those rows.
            dtKW.Clear()
            With cmKW
                .Connection = conFIL
                .CommandText = "tblKennwort"
                .CommandType = CommandType.TableDirect
            End With
            With daKW
                .SelectCommand = cmKW
            End With
            ' The key loaded here is what lets tKW_FIND use Rows.Find and lets the command builder
            ' in tKW_UPDATE produce its commands, so tKW_OPEN must run before both.
            daKW.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daKW.Fill(dtKW)

            tKW_OPEN = True
        Catch ex As Exception
            strPcERRMES = "Error tblKennwort_OPEN: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tKW_OPEN = False
        End Try


    End Function
    Function tKW_OPEN_SQL() As Boolean
        ' The clear and the CRECOMM call sit before the Try, so an exception from them goes to the
        ' caller instead of the message box.
        dtKWF.Clear()
        ' strPcSQL must be set by the caller beforehand. The result lands in the separate dtKWF,
        ' leaving dtKW and its pending changes untouched.
        cmKWF = CRECOMM(strPcSQL)
        Try
            With daKWF
                .SelectCommand = cmKWF
            End With
            ' No MissingSchemaAction is set on daKWF, so this fill brings no primary key into
            ' dtKWF and Rows.Find cannot be used on it from this code alone.
            daKWF.Fill(dtKWF)
            tKW_OPEN_SQL = True
        Catch ex As Exception
            strPcERRMES = "Error tblKennwort_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tKW_OPEN_SQL = False
        End Try
    End Function
    Function tKW_UPDATE() As Boolean
        Try
            ' The builder is held in the shared cmb and replaced on every update call. It derives
            ' insert, update and delete commands from daKW's select command and key. Update then
            ' writes every added, changed or deleted row of dtKW and marks those rows unchanged.
            cmb = New OleDbCommandBuilder(daKW)
            daKW.Update(dtKW)
            tKW_UPDATE = True
        Catch ex As Exception
            strPcERRMES = "Error tblKennwort_UPDATE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tKW_UPDATE = False
        End Try
    End Function
    Function tKW_FIND() As Boolean
        ' The lookup key is tKWNAME alone, passed as a one-element array, so tKWNAME must be set
        ' before the call and must match the single key column of dtKW.
        Try
            'TABLE FELDER KWLFDNR
            drKW = dtKW.Rows.Find({tKWNAME})

            ' On a hit all five fields are copied from the row, and tKWNAME is replaced by the
            ' stored value. ToString turns null text columns into "".
            If Not drKW Is Nothing Then
                tKWLFDNR = drKW("KWLFDNR")
                tKWNAME = drKW("KWNAME").ToString
                tKWKENN = drKW("KWKENN").ToString
                tKWMANR = drKW("KWMANR").ToString
                tKWSTORT = drKW("KWSTORT").ToString

            Else
                ' A miss clears every field, including the name that was searched for, yet still
                ' returns True. True therefore only means that no exception occurred, and a miss
                ' shows as empty fields with tKWLFDNR 0.
                tKWLFDNR = 0
                tKWNAME = ""
                tKWKENN = ""
                tKWMANR = ""
                tKWSTORT = ""

            End If

            tKW_FIND = True
        Catch ex As Exception
            strPcERRMES = "Error tblKennwort_FIND: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tKW_FIND = False
        End Try
    End Function
    Function tKW_CLOSE() As Boolean
        Try
            ' Same release order as the other close methods. After this dtKW holds no rows, so any
            ' changes not yet written by tKW_UPDATE are gone.
            cmKW.Dispose()
            daKW.Dispose()
            dtKW.Clear()
            dtKW.Dispose()

            tKW_CLOSE = True

            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblKennwort_CLOSE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tKW_CLOSE = False
        End Try
    End Function
    '++++++++++++++++++++++++++++++++++++++
    '   TABLE: STANDORT                   +
    '++++++++++++++++++++++++++++++++++++++
    Function tSO_OPEN() As Boolean
        Try

            With cmSO
                .Connection = conFIL
                .CommandText = "tblStandort"
                .CommandType = CommandType.TableDirect
            End With
            With daSO
                .SelectCommand = cmSO
            End With
            ' The key loaded here is what tSO_FIND needs for Rows.Find on tSONR.
            daSO.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daSO.Fill(dtSO)

            tSO_OPEN = True
        Catch ex As Exception
            strPcERRMES = "Error tblStandort_OPEN: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tSO_OPEN = False
        End Try
    End Function
    Function tSO_CLOSE() As Boolean
        Try
            cmSO.Dispose()
            daSO.Dispose()
            dtSO.Clear()
            dtSO.Dispose()

            tSO_CLOSE = True

            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblStandort_CLOSE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tSO_CLOSE = False
        End Try
    End Function

    Function tSO_UPDATE() As Boolean
        Try
            ' The builder works as in tKW_UPDATE, here over daSO and the key from tSO_OPEN. Every
            ' pending row change in dtSO is written in one call.
            cmb = New OleDbCommandBuilder(daSO)
            daSO.Update(dtSO)

            tSO_UPDATE = True
        Catch ex As Exception
            strPcERRMES = "Error tblStandort_UPDATE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tSO_UPDATE = False
        End Try
    End Function
    Function tSO_FIND() As Boolean
        Try
            'TABLE FELDER MANR STORT QUERY
            tSOBEZ = ""
            tSOBULA = ""
            ' tSONR is passed as a single value rather than an array, which Find accepts for a
            ' one-column key. tSOBEZ and tSOBULA were emptied just before, so on a miss both
            ' stay "".
            drSO = dtSO.Rows.Find(tSONR)
            'VIEW: in dtSO ? 
            If Not drSO Is Nothing Then
                ' Null columns get placeholders instead of DBNull: "F E H L T" for SOBEZ and "XX"
                ' for SOBULA. A hit therefore always leaves strings in both fields.
                If Not drSO("SOBEZ") Is DBNull.Value Then
                    tSOBEZ = drSO("SOBEZ")
                Else
                    tSOBEZ = "F E H L T"
                End If
                If Not drSO("SOBULA") Is DBNull.Value Then
                    tSOBULA = drSO("SOBULA")
                Else
                    tSOBULA = "XX"
                End If
            End If
            tSO_FIND = True
        Catch ex As Exception
            strPcERRMES = "Error tblStandort_FIND: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tSO_FIND = False
        End Try
    End Function
    '++++++++++++++++++++++++++++++++++++++
    '   TABLE: STEMPELUHR                 +
    '++++++++++++++++++++++++++++++++++++++
    Function tSU_OPEN() As Boolean
        'TABLE-DIRECT
        Try
            With cmSU
                .Connection = conFIL
                .CommandText = "tblStempeluhr"
                .CommandType = CommandType.TableDirect
            End With
            With daSU
                .SelectCommand = cmSU
            End With
            ' The key loaded here is what tSU_FIND needs to search by tSUNR.
            daSU.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daSU.Fill(dtSU)
            tSU_OPEN = True
        Catch ex As Exception
            strPcERRMES = "Error tblStempeluhr_OPEN: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tSU_OPEN = False
        End Try
    End Function
    Function tSU_OPEN_SQL() As Boolean
        'QUERY
        cmSUF = CRECOMM(strPcSQL, strPcMANR, strPcSTORT)

        ' The command is built before the Try from strPcSQL, strPcMANR and strPcSTORT, which must
        ' all be set first. The rows go to dtSUF, not dtSU, so the table-direct copy is not
        ' disturbed.
        dtSUF.Clear()
        Try

            With daSUF
                .SelectCommand = cmSUF
            End With
            daSUF.Fill(dtSUF)

            tSU_OPEN_SQL = True

        Catch ex As Exception
            strPcERRMES = "Error tblStempeluhr_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tSU_OPEN_SQL = False
        End Try
    End Function
    Function tSU_FIND() As Boolean
        ' As in tKW_FIND, the single key value tSUNR is passed in an array.
        Try
            'TABLE FELDER SUNR
            drSU = dtSU.Rows.Find({tSUNR})
            ' QUERY: tSU
            If Not drSU Is Nothing Then
                ' SUBEZ falls back to "F E H L T", and a null SUTRANSDAT to CDate(Nothing), the
                ' default Date value. A caller can compare against that default to spot a missing
                ' date.
                If Not drSU("SUBEZ") Is DBNull.Value Then
                    tSUBEZ = drSU("SUBEZ")
                Else
                    tSUBEZ = "F E H L T"
                End If
                If Not drSU("SUTRANSDAT") Is DBNull.Value Then
                    tSUTRANSDAT = drSU("SUTRANSDAT")
                Else
                    tSUTRANSDAT = CDate(Nothing)
                End If
                If drSU("SUDEAKTIV") Then
                    tSUDEAKTIV = True
                Else
                    tSUDEAKTIV = False
                End If
            Else
                ' A miss resets tSUNR as well, so the value searched for is lost and must be set
                ' again before retrying. The result is still True.
                tSUNR = ""
                tSUBEZ = ""
                tSUTRANSDAT = CDate(Nothing)
                tSUDEAKTIV = False
            End If
            tSU_FIND = True
        Catch ex As Exception
            strPcERRMES = "Error tblStempeluhr_FIND: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tSU_FIND = False
        End Try
    End Function

    Function tSU_UPDATE() As Boolean
        Try
            ' The builder works as in tKW_UPDATE, over daSU with the key from tSU_OPEN.
            cmb = New OleDbCommandBuilder(daSU)

            daSU.Update(dtSU)

            tSU_UPDATE = True

        Catch ex As Exception
            strPcERRMES = "Error tblStempeluhr_UPDATE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tSU_UPDATE = False
        End Try
    End Function

    Function tSU_CLOSE() As Boolean
        Try
            ' After this dtSU holds no rows, and any changes not written by tSU_UPDATE are
            ' discarded.
            cmSU.Dispose()
            daSU.Dispose()
            dtSU.Clear()
            dtSU.Dispose()

            tSU_CLOSE = True
            subWAIT(100)

        Catch ex As Exception
            strPcERRMES = "Error tblStempeluhr_CLOSE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tSU_CLOSE = False
        End Try
    End Function
    '++++++++++++++++++++++++++++++++++++++
    '   TABLE: ABTEILUNG                  +
    '++++++++++++++++++++++++++++++++++++++
    Function tAB_OPEN() As Boolean
        'TABLE-DIRECT
        Try
            With cmAB
                .Connection = conFIL
                .CommandText = "tblAbteilung"
                .CommandType = CommandType.TableDirect
            End With
            With daAB
                .SelectCommand = cmAB
            End With
            ' AddWithKey brings in the three-column key that tAB_FIND searches on.
            daAB.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daAB.Fill(dtAB)

            tAB_OPEN = True
        Catch ex As Exception
            strPcERRMES = "Error tblAbteilungen_OPEN: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tAB_OPEN = False
        End Try
    End Function

    Function tAB_OPEN_SQL() As Boolean
        'VIEW : vABTEILUNG
        'QUERY : tAB
        ' für List and Label
        cmABF.Dispose()
        ' Together with the line above, the previous command, adapter and table are released and
        ' emptied before the new command is built. All of this runs outside the Try, so an
        ' exception here reaches the caller directly.
        daABF.Dispose()
        dtABF.Clear()
        dtABF.Dispose()

        ' This uses strPcSQLAB, not strPcSQL, together with strPcMANR and strPcSTORT, so all three
        ' must be set before calling.
        cmABF = CRECOMM(strPcSQLAB, strPcMANR, strPcSTORT)

        Try

            With daABF
                .SelectCommand = cmABF
            End With
            ' Like the other _SQL queries, this fill sets no MissingSchemaAction, so dtABF carries
            ' no primary key from it.
            daABF.Fill(dtABF)

            tAB_OPEN_SQL = True

        Catch ex As Exception
            strPcERRMES = "Error tblAbteilungen_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tAB_OPEN_SQL = False
        End Try
    End Function

    Function tAB_FIND() As Boolean
        Try
            'TABLE-DIRECT: FELDER ABMANR ABSTORT ABNR
            drAB = dtAB.Rows.Find({strPcMANR, strPcSTORT, tABNR})

            ' A miss gives the same placeholder "F E H L T" as the site and clock lookups, and the
            ' method still returns True.
            If Not drAB Is Nothing Then
                tABBEZ = drAB("ABBEZ")
            Else
                tABBEZ = "F E H L T"
            End If

            tAB_FIND = True

        Catch ex As Exception
            strPcERRMES = "Error tblAbteilung_FIND: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tAB_FIND = False
        End Try
    End Function
    Function tAB_UPDATE() As Boolean
        Try
            ' The builder works as in tKW_UPDATE, over daAB, whose key has three columns.
            cmb = New OleDbCommandBuilder(daAB)

            daAB.Update(dtAB)

            tAB_UPDATE = True

        Catch ex As Exception
            strPcERRMES = "Error tblAbteilung_UPDATE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tAB_UPDATE = False
        End Try
    End Function


    Function tAB_CLOSE() As Boolean
        Try
            ' After this dtAB holds no rows, so tAB_FIND finds nothing until the table is filled
            ' again.
            cmAB.Dispose()
            daAB.Dispose()
            dtAB.Clear()
            dtAB.Dispose()

            tAB_CLOSE = True
            subWAIT(100)

        Catch ex As Exception
            strPcERRMES = "Error tblAbteilung_CLOSE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tAB_CLOSE = False
        End Try
    End Function

    Function tABF_CLOSE() As Boolean
        Try
            ' This releases the objects filled by tAB_OPEN_SQL. Its error text names
            ' tblAbteilung_CLOSE like tAB_CLOSE, so the message alone does not tell the two apart.
            cmABF.Dispose()
            daABF.Dispose()
            dtABF.Clear()
            dtABF.Dispose()

            tABF_CLOSE = True
            subWAIT(100)

        Catch ex As Exception
            strPcERRMES = "Error tblAbteilung_CLOSE: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tABF_CLOSE = False
        End Try
    End Function

    Function tAT_OPEN() As Boolean
        Try
            ' The table is cleared before the fill for the same reason as in tKW_OPEN. Daily
            ' attendance is read through conTMP rather than conFIL.
            dtAT.Clear()

            With cmAT
                .Connection = conTMP
                .CommandText = "ttmpAnwesendTag"
                .CommandType = CommandType.TableDirect
            End With

            With daAT
                .SelectCommand = cmAT
            End With

            ' The key loaded here is what tAT_FIND needs to search by tATPNNR.
            daAT.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daAT.Fill(dtAT)

            tAT_OPEN = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesend_OPEN: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tAT_OPEN = False
        End Try
    End Function

    Function tAT_OPEN_SQL() As Boolean
        ' The clear and the CRECOMM_TMP call run before the Try. The query text comes only from
        ' strPcSQL, and the rows go to dtATF.
        dtATF.Clear()

        cmATF = CRECOMM_TMP(strPcSQL)


        Try

            With daATF
                .SelectCommand = cmATF
            End With
            daATF.Fill(dtATF)

            tAT_OPEN_SQL = True
        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesenheit_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tAT_OPEN_SQL = False
        End Try
    End Function

    Function tAT_FIND() As Boolean
        Try
            'TABLE-DIRECT QUERY
            drAT = dtAT.Rows.Find(tATPNNR)

            tAT_FIND = True

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesenheitTag_FIND: " & ex.Message & vbLf & "Reason: " & Right((ex.StackTrace), 50) & vbLf & "Source: " & Right((ex.StackTrace), 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tAT_FIND = False
        End Try
    End Function

End Class
