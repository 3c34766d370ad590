Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports QSTIME10.modDECLARATIVES

Partial Public Class clsDB

#Region "ttmpATT"

    ''' <summary>
    ''' Saves the local daily attendance rows in dtAT back through daAT. It expects tAT_OPEN-style
    ''' setup to have given daAT a SelectCommand and dtAT its key, because the command builder
    ''' derives its statements from both. The Boolean only reports whether an exception occurred.
    ''' </summary>
    Public Function tAT_UPDATE() As Boolean

        Try
            ' Creating the builder on daAT attaches it to that adapter so it can supply insert,
            ' update and delete statements from the select schema. cmb is shared by every UPDATE
            ' routine here, and each call replaces it with a builder for its own adapter.
            cmb = New OleDbCommandBuilder(daAT)
            ' Update sends each added, changed or deleted row one by one and stops at the first
            ' failure. Rows sent before the failure stay written. A row that affects no record
            ' raises a concurrency exception, which lands in the catch below.
            daAT.Update(dtAT)
            Return True

        Catch ex As Exception
            ' Both Reason and Source take the last 50 characters of the stack trace; a
            ' 300-character trace keeps only its final 50, and a shorter one is kept whole.
            strPcERRMES = "Error ttmpAnwesendTag_UPDATE: " & ex.Message &
                vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Releases the objects for the daily attendance table so a later open starts from a cleared
    ''' table.
    ''' </summary>
    Public Function tAT_CLOSE() As Boolean

        Try
            ' Order matters: the command and adapter are released before the table's rows are
            ' cleared and the table itself is disposed.
            cmAT.Dispose()
            daAT.Dispose()
            dtAT.Clear()
            dtAT.Dispose()

            ' The result is set by assignment, not Return, so subWAIT still runs. If subWAIT
            ' throws, the catch overrides this with False.
            tAT_CLOSE = True

            subWAIT(100)

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesendTag_CLOSE: " & ex.Message & vbLf &
                "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "ttmpATT_SQL"

    ''' <summary>
    ''' Releases the SQL-side daily attendance objects cmATF, daATF and dtATF. Unlike tAT_CLOSE, it
    ''' returns immediately without calling subWAIT.
    ''' </summary>
    Public Function tAT_CLOSE_SQL() As Boolean

        Try
            cmATF.Dispose()
            daATF.Dispose()
            dtATF.Clear()
            dtATF.Dispose()

            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesendTag_SQL_CLOSE: " & ex.Message & vbLf &
                "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "ttmpAK"

    ''' <summary>
    ''' Loads the whole corrected attendance table from the conTMP connection into dtAK. Key
    ''' information comes with it, so tAK_UPDATE can build its statements and Rows.Find can work on
    ''' dtAK.
    ''' </summary>
    Public Function tAK_OPEN() As Boolean

        Try
            With cmAK
                .Connection = conTMP
                .CommandText = "ttmpAnwesendKorrektur"
                ' With TableDirect, CommandText is a table name rather than a query, so every row
                ' and column of that table is read.
                .CommandType = CommandType.TableDirect
            End With

            With daAK
                .SelectCommand = cmAK
            End With
            ' AddWithKey copies the primary key into dtAK. Refilling then merges rows with
            ' matching keys instead of appending duplicates.
            daAK.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Fill opens conTMP if it is closed and closes it again afterwards; a connection that
            ' is already open is left open.
            daAK.Fill(dtAK)

            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesendKorrektur_OPEN: " & ex.Message &
                vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

#Region "ttmpAK_SQL"

    ''' <summary>
    ''' Refreshes dtAKF from cmAKF, which must already be built elsewhere, since this routine only
    ''' attaches it to the adapter.
    ''' </summary>
    Public Function tAK_OPEN_SQL() As Boolean

        Try
            ' The table is emptied first because this fill adds no key. Without the Clear, each
            ' call would append a second copy of the result.
            dtAKF.Clear()
            With daAKF
                .SelectCommand = cmAKF
            End With
            daAKF.Fill(dtAKF)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesenheitKorrektur_OPEN_SQL: " & ex.Message &
                vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes pending changes in dtAK back through daAK. This depends on tAK_OPEN having loaded the
    ''' key, which the command builder needs for update and delete statements.
    ''' </summary>
    Public Function tAK_UPDATE() As Boolean

        Try
            cmb = New OleDb.OleDbCommandBuilder(daAK)
            daAK.Update(dtAK)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesendKorrektur_UPDATE: " & ex.Message &
            vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Releases the corrected attendance objects in the same order as tAT_CLOSE, then calls
    ''' subWAIT(100) after the success flag is set.
    ''' </summary>
    Public Function tAK_CLOSE() As Boolean

        Try
            cmAK.Dispose()
            daAK.Dispose()
            dtAK.Clear()
            dtAK.Dispose()

            tAK_CLOSE = True

            subWAIT(100)

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesendKorrektur_CLOSE: " & ex.Message & vbLf & "Reason: " &
            Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "ttmpAM"

    ''' <summary>
    ''' Loads the whole monthly attendance table from conTMP into dtAM with its primary key.
    ''' tAM_UPDATE relies on that key when it saves.
    ''' </summary>
    Public Function tAM_OPEN() As Boolean

        Try
            With cmAM
                .Connection = conTMP
                .CommandText = "ttmpAnwesendMonat"
                .CommandType = CommandType.TableDirect
            End With

            With daAM
                .SelectCommand = cmAM
            End With
            daAM.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daAM.Fill(dtAM)

            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesend_OPEN: " & ex.Message &
                vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "ttmpAM_SQL"

    ''' <summary>
    ''' Builds cmAMF from the current strPcSQL text via CRECOMM_TMP and fills dtAMF with the result.
    ''' </summary>
    Public Function tAM_OPEN_SQL() As Boolean

        ' The command is built outside the Try, so an exception from CRECOMM_TMP reaches the
        ' caller without a message box. strPcSQL must be set before this call.
        cmAMF = CRECOMM_TMP(strPcSQL)
        ' Clearing before Fill replaces the previous result. Without it, rows would accumulate
        ' across calls, since no key is loaded to merge them.
        dtAMF.Clear()
        Try
            With daAMF
                .SelectCommand = cmAMF
            End With
            daAMF.Fill(dtAMF)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesenheit_OPEN_SQL: " & ex.Message &
                vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Saves the rows changed in dtAM through a fresh builder on daAM, following the same
    ''' row-by-row rules as tAT_UPDATE.
    ''' </summary>
    Public Function tAM_UPDATE() As Boolean

        Try
            cmb = New OleDbCommandBuilder(daAM)
            daAM.Update(dtAM)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesendMonat_UPDATE: " & ex.Message &
            vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes dtAMF back through daAMF. The builder derives its statements from cmAMF's query, so
    ''' that query must return the table's key columns for updates and deletes to be generated.
    ''' </summary>
    Public Function tAMF_UPDATE() As Boolean

        Try
            cmb = New OleDbCommandBuilder(daAMF)
            daAMF.Update(dtAMF)
            Return True

        Catch ex As Exception
            ' The error text matches tAM_UPDATE's, so the message box alone does not tell which of
            ' the two saves failed.
            strPcERRMES = "Error ttmpAnwesendMonat_UPDATE: " & ex.Message &
            vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Releases the monthly attendance command, adapter and table, then calls subWAIT(100) once the
    ''' result is already True.
    ''' </summary>
    Public Function tAM_CLOSE() As Boolean

        Try
            cmAM.Dispose()
            daAM.Dispose()
            dtAM.Clear()
            dtAM.Dispose()

            tAM_CLOSE = True

            subWAIT(100)

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesendMonat_CLOSE: " & ex.Message & vbLf &
                "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Releases the objects used by tAM_OPEN_SQL. A later tAM_OPEN_SQL assigns a new cmAMF but
    ''' reuses daAMF and dtAMF.
    ''' </summary>
    Public Function tAM_CLOSE_SQL() As Boolean

        Try
            cmAMF.Dispose()
            daAMF.Dispose()
            dtAMF.Clear()
            dtAMF.Dispose()

            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpAnwesendMonat_SQL_CLOSE: " & ex.Message & vbLf &
                "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "tblEinsatzplan"

    ''' <summary>
    ''' Loads the whole shift plan table from conFIL into dtEP. tEP_FIND and tEP_UPDATE both depend
    ''' on this fill.
    ''' </summary>
    Public Function tEP_OPEN() As Boolean

        Try
            With cmEP
                .Connection = conFIL
                .CommandText = "tblEinsatzplan"
                .CommandType = CommandType.TableDirect
            End With

            With daEP
                .SelectCommand = cmEP
            End With
            ' The key loaded here is what lets tEP_FIND look up a row with Rows.Find and lets
            ' tEP_UPDATE build its statements.
            daEP.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daEP.Fill(dtEP)

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblEinsatzplan_OPEN: " & ex.Message & vbLf & "Reason: " &
                Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

#Region "tblEinsatzplan_SQL"

    ''' <summary>
    ''' Refreshes dtEPF from the prepared cmEPF, clearing the earlier result first.
    ''' </summary>
    Public Function tEP_OPEN_SQL() As Boolean

        Try
            dtEPF.Clear()
            With daEPF
                .SelectCommand = cmEPF
            End With
            daEPF.Fill(dtEPF)

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblEinsatzplan_OPEN_SQL: " & ex.Message & vbLf &
                "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' On failure, this routine hands strPcSQL and strPcERRSQL to funPROTEXP after the
            ' message box; the other open routines do not.
            Call funPROTEXP(strPcSQL)
            Call funPROTEXP(strPcERRSQL)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Builds cmEPF2 from strPcSQL together with the current staff, location, plan, start and end
    ''' values, then fills dtEPF2.
    ''' </summary>
    Public Function tEP_OPEN_SQL2() As Boolean

        ' This call sits outside the Try, so an exception from CRECOMM is not caught here.
        cmEPF2 = CRECOMM(strPcSQL, strPcMANR, strPcSTORT, tPNNR, lngPcANFDAT, lngPcENDDAT)

        Try
            With daEPF2
                .SelectCommand = cmEPF2
            End With
            ' dtEPF2 is not cleared beforehand, so results from repeated calls pile up until
            ' tEP_CLOSE_SQL2 clears the table.
            daEPF2.Fill(dtEPF2)

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblEinsatzplan_OPEN_SQL2: " & ex.Message & vbLf &
                "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

#Region "tblEinsatzplan FIND"

    ''' <summary>
    ''' Looks up a single shift plan row in dtEP and copies its columns into the shared tEP fields.
    ''' It returns True whether or not a row is found; False means only that an exception occurred.
    ''' </summary>
    Public Function tEP_FIND() As Boolean

        Try
            ' The five values must follow the order of dtEP's primary key columns. Without a
            ' loaded key, Find throws and the routine returns False.
            drEP = dtEP.Rows.Find(New Object() {strPcMANR, strPcSTORT, tPNNR, lngPcDATUM, intPcVONUHR})
            If Not drEP Is Nothing Then
                tEPMANR = drEP("EPMANR")
                tEPSTORT = drEP("EPSTORT")
                tEPPNNR = drEP("EPPNNR")
                tEPDATUM = drEP("EPDATUM")
                tEPDATANZ = drEP("EPDATANZ")
                tEPVON = drEP("EPVON")
                tEPBIS = drEP("EPBIS")
                ' A null remark becomes an empty string, so callers never receive DBNull in
                ' tEPBEMERK.
                If drEP("EPBEMERK") Is DBNull.Value Then
                    tEPBEMERK = ""
                Else
                    tEPBEMERK = drEP("EPBEMERK")
                End If
            Else
                ' On a miss, only tEPBEMERK and tEPDATUM are reset. The other tEP fields keep the
                ' values from the previous hit, so callers test tEPDATUM = 0 to detect a miss.
                tEPBEMERK = ""
                tEPDATUM = 0
            End If

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblEinsatzplan_FIND: " & ex.Message & vbLf & "Reason: " &
            Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "tblEinsatzplan UPDATE"

    ''' <summary>
    ''' Saves the changes in dtEP through a new builder on daEP, following the same row-by-row rules
    ''' as tAT_UPDATE.
    ''' </summary>
    Public Function tEP_UPDATE() As Boolean

        Try
            cmb = New OleDbCommandBuilder(daEP)
            daEP.Update(dtEP)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblEinsatzplan_UPDATE: " & ex.Message & vbLf & "Reason: " &
            Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "tblEinsatzplan CLOSE"

    ''' <summary>
    ''' Releases the shift plan objects loaded by tEP_OPEN, then calls subWAIT(100) after setting
    ''' the result.
    ''' </summary>
    Public Function tEP_CLOSE() As Boolean

        Try
            cmEP.Dispose()
            daEP.Dispose()
            dtEP.Clear()
            dtEP.Dispose()

            tEP_CLOSE = True

            subWAIT(100)

        Catch ex As Exception
            strPcERRMES = "Error tblEinsatzplan_CLOSE: " & ex.Message & vbLf & "Reason: " &
                Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "tblEinsatzplan CLOSE_SQL"

    ''' <summary>
    ''' Releases cmEPF, daEPF and dtEPF; tEP_OPEN_SQL reuses daEPF and dtEPF on its next call.
    ''' </summary>
    Public Function tEP_CLOSE_SQL() As Boolean

        Try
            cmEPF.Dispose()
            daEPF.Dispose()
            dtEPF.Clear()
            dtEPF.Dispose()

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblEinsatzplan_CLOSE_SQL: " & ex.Message & vbLf &
                "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Releases the objects from tEP_OPEN_SQL2, and this is the only point where dtEPF2's
    ''' accumulated rows are cleared.
    ''' </summary>
    Public Function tEP_CLOSE_SQL2() As Boolean

        Try
            cmEPF2.Dispose()
            daEPF2.Dispose()
            dtEPF2.Clear()
            dtEPF2.Dispose()

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblEinsatzplan_CLOSE_SQL2: " & ex.Message & vbLf &
                "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "tblExport SQL"

    ''' <summary>
    ''' Builds cmEX from strPcSQL and tEXNR via CRECOMM_MES and fills dtEX with the export rows.
    ''' </summary>
    Public Function tEX_OPEN_SQL() As Boolean

        ' The command is built outside the Try, so a failure there propagates to the caller.
        cmEX = CRECOMM_MES(strPcSQL, tEXNR)

        Try
            With daEX
                .SelectCommand = cmEX
            End With
            ' There is no Clear beforehand, so repeated calls add rows to dtEX until tEX_CLOSE
            ' clears it.
            daEX.Fill(dtEX)

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblExport_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf &
                    "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Releases the export command, adapter and table, then calls subWAIT(100).
    ''' </summary>
    Public Function tEX_CLOSE() As Boolean

        Try
            cmEX.Dispose()
            daEX.Dispose()
            dtEX.Clear()
            dtEX.Dispose()

            tEX_CLOSE = True

            subWAIT(100)

        Catch ex As Exception
            strPcERRMES = "Error tblExport_CLOSE: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

#Region "tblFeiertage"

    ''' <summary>
    ''' Loads the whole public holiday table from conFIL into dtFT with its key, which tFT_FIND
    ''' needs for Rows.Find.
    ''' </summary>
    Public Function tFT_OPEN() As Boolean

        Try
            ' tFT_CLOSE runs first and its result is ignored, so opening continues whatever it
            ' returns.
            tFT_CLOSE()

            With cmFT
                .Connection = conFIL
                .CommandText = "tblFeiertage"
                .CommandType = CommandType.TableDirect
            End With

            With daFT
                .SelectCommand = cmFT
            End With
            daFT.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daFT.Fill(dtFT)

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblFeiertage_OPEN: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

#Region "tblFeiertage_OPEN_SQL"

    ''' <summary>
    ''' Calls tFT_CLOSE_SQL, then builds cmFTF from strPcSQL with the staff, location, start and end
    ''' values, and fills dtFTF.
    ''' </summary>
    Public Function tFT_OPEN_SQL() As Boolean

        ' Both this call and the command creation sit outside the Try, so their exceptions bypass
        ' the message box below.
        tFT_CLOSE_SQL()
        cmFTF = CRECOMM(strPcSQL, strPcMANR, strPcSTORT, lngPcANFDAT, lngPcENDDAT)
        Try
            With daFTF
                .SelectCommand = cmFTF
            End With
            daFTF.Fill(dtFTF)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblFeiertage_OPEN_SQL: " & ex.Message & vbLf & "Reason: " &
                Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function

#End Region

#Region "tblFeiertage FIND"

    ''' <summary>
    ''' Looks up the holiday row for the current staff number, location and tFTDATLNG, then copies
    ''' it into the shared tFT fields.
    ''' </summary>
    Public Function tFT_FIND() As Boolean

        Try
            ' The key order must match dtFT's primary key; this depends on tFT_OPEN having loaded
            ' it with AddWithKey.
            drFT = dtFT.Rows.Find(New Object() {strPcMANR, strPcSTORT, tFTDATLNG})
            If Not drFT Is Nothing Then
                '------------- bereitstellen für Funktion --------------------------------------------------
                tFTLFDNR = drFT("FTLFDNR")
                tFTDATUM = drFT("FTDATUM")
                tFTBEZ = drFT("FTBEZ")
                ' A null FTANF is stored as 0, so tFTANF is 0 both for a missing row and for a row
                ' with no FTANF value.
                If Not drFT("FTANF") Is DBNull.Value Then
                    tFTANF = drFT("FTANF")
                Else
                    tFTANF = 0
                End If
            Else
                ' Unlike tEP_FIND, a miss resets every output field: the number and FTANF to 0,
                ' the date to its default, and the name to an empty string.
                tFTLFDNR = 0
                tFTDATUM = Nothing
                tFTBEZ = ""
                tFTANF = 0
            End If

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblFeiertage_FIND: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
#End Region

End Class
