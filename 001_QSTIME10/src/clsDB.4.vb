Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms.Screen
Imports Application = System.Windows.Forms.Application
Imports Microsoft.VisualBasic.Logging

Partial Public Class clsDB

#Region "Declarations"

    'Land
    'Land tbl

    'Bundesländer
    'diverse Felder

    'Auftragszeiten - temp

    'Aufträge

    'diverse Felder

    'Buchungen-Kopfdaten
    'Buchungen-Schlüssel

#End Region

#Region "Opens"
    ''' <summary>
    ''' Runs cm0 without clearing dt0 and without loading key information. Repeated calls therefore
    ''' append rows unless dt0 already has a primary key.
    ''' </summary>
    Public Function t0_OPEN_SQL() As Boolean
        Try
            With da0
                .SelectCommand = cm0
            End With
            da0.Fill(dt0)
            Return True
        Catch ex As Exception
            ' The Reason and Source parts both hold the last 50 characters of the stack trace. The
            ' same message pattern is used in every function.
            strPcERRMES = "Error t0_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' TableDirect makes the command read the whole table named in CommandText, without any SQL
    ''' text.
    ''' </summary>
    Public Function tCA_OPEN() As Boolean
        Try
            With cmCA
                .Connection = conMES
                .CommandText = "tblCaption"
                .CommandType = CommandType.TableDirect
            End With
            With daCA
                .SelectCommand = cmCA
            End With
            ' AddWithKey copies the table's primary key into dtCA. Later fills then update
            ' existing rows instead of adding duplicates.
            daCA.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daCA.Fill(dtCA)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblCaption_OPEN: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The primary key loaded by AddWithKey here is what tLD_FIND relies on for Rows.Find.
    ''' </summary>
    Public Function tLD_OPEN() As Boolean
        Try
            With cmLD
                .Connection = conFIL
                .CommandText = "tblLand"
                .CommandType = CommandType.TableDirect
            End With
            With daLD
                .SelectCommand = cmLD
            End With
            daLD.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daLD.Fill(dtLD)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblLand_OPEN: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' This is the only table opened without AddWithKey, so dtBL has no primary key. tBL_FIND
    ''' queries the database directly instead of searching dtBL.
    ''' </summary>
    Public Function tBL_OPEN() As Boolean
        Try
            With cmBL
                .Connection = conMES
                .CommandText = "tblBundesland"
                .CommandType = CommandType.TableDirect
            End With
            With daBL
                .SelectCommand = cmBL
            End With
            daBL.Fill(dtBL)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBundesland_OPEN: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' dtAZ is not cleared first. A second call merges the rows by primary key, so rows changed in
    ''' memory but not yet saved are overwritten.
    ''' </summary>
    Public Function tAZ_OPEN() As Boolean
        Try
            With cmAZ
                .Connection = conTMP
                .CommandText = "ttmpAuftragZeiten"
                .CommandType = CommandType.TableDirect
            End With
            With daAZ
                .SelectCommand = cmAZ
            End With
            daAZ.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daAZ.Fill(dtAZ)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error ttmpAuftragZeiten_OPEN: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The command is created before the Try block, so an exception from CRECOMM_TMP reaches the
    ''' caller instead of the message box.
    ''' </summary>
    Public Function tAZ_OPEN_SQL() As Boolean
        cmAZF = CRECOMM_TMP(strPcSQL)
        Try
            ' Clearing first makes each filter result replace the previous one. No key is loaded
            ' into dtAZF, so Fill would otherwise append.
            dtAZF.Clear()
            With daAZF
                .SelectCommand = cmAZF
            End With
            daAZF.Fill(dtAZF)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error ttmpAuftragZeiten_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears and then reloads the whole order table. The key loaded by AddWithKey is the
    ''' three-column key that tAU_FIND searches on.
    ''' </summary>
    Public Function tAU_OPEN() As Boolean
        Try
            dtAU.Clear()
            With cmAU
                .Connection = conFIL
                .CommandText = "tblAuftrag"
                .CommandType = CommandType.TableDirect
            End With
            With daAU
                .SelectCommand = cmAU
            End With
            daAU.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daAU.Fill(dtAU)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblAuftrag_OPEN: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears first and then fills, so dtAUF holds only the latest result of cmAUF.
    ''' </summary>
    Public Function tAU_OPEN_SQL() As Boolean
        Try
            dtAUF.Clear()
            With daAUF
                .SelectCommand = cmAUF
            End With
            daAUF.Fill(dtAUF)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblAuftrag_OPEN_SQL: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Clears before filling, so a reopen gives exactly the current database rows with their key.
    ''' </summary>
    Public Function tBS_OPEN() As Boolean
        Try
            dtBS.Clear()
            With cmBS
                .Connection = conFIL
                .CommandText = "tblBuchungsschlüssel"
                .CommandType = CommandType.TableDirect
            End With
            With daBS
                .SelectCommand = cmBS
            End With
            daBS.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daBS.Fill(dtBS)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBuchungsschlüssel_OPEN: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Not cleared before filling. Repeated calls merge rows by the key loaded through AddWithKey.
    ''' </summary>
    Public Function tBUK_OPEN() As Boolean
        Try
            With cmBUK
                .Connection = conFIL
                .CommandText = "tblBuchungenKopfdaten"
                .CommandType = CommandType.TableDirect
            End With
            With daBUK
                .SelectCommand = cmBUK
            End With
            daBUK.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daBUK.Fill(dtBUK)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBuchungenKopfdaten_OPEN: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

#Region "Update"

    ''' <summary>
    ''' Update sends every added, modified and deleted row of dtAU to the database through the
    ''' builder's generated commands. Rows that were loaded but not changed are not sent.
    ''' </summary>
    Public Function tAU_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daAU)
            daAU.Update(dtAU)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblAuftrag_UPDATE: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same as tAU_UPDATE, but for the temporary order times on conTMP. An exception on one row
    ''' ends the update and returns False, and the rows that remain keep their pending changes.
    ''' </summary>
    Public Function tAZ_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daAZ)
            daAZ.Update(dtAZ)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error ttmpAuftragZeiten_UPDATE: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

#Region "Closes"
    ''' <summary>
    ''' Disposes the command and adapter, empties and disposes the table, then calls subWAIT(100).
    ''' The connection is left open, because it is shared by other tables.
    ''' </summary>
    Public Function tAZ_CLOSE() As Boolean
        Try
            cmAZ.Dispose()
            daAZ.Dispose()
            dtAZ.Clear()
            dtAZ.Dispose()
            subWAIT(100)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error ttmpAuftragZeiten_CLOSE: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Releases the filter set only. The main dtAZ set stays usable, and unlike tAZ_CLOSE there is
    ''' no wait.
    ''' </summary>
    Public Function tAZ_CLOSE_SQL() As Boolean
        Try
            cmAZF.Dispose()
            daAZF.Dispose()
            dtAZF.Clear()
            dtAZF.Dispose()
            Return True
        Catch ex As Exception
            strPcERRMES = "Error ttmpAuftragZeiten_CLOSE_SQL: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' After this runs, tAU_FIND and tAU_UPDATE work on a disposed, empty set until the fields get
    ''' new instances.
    ''' </summary>
    Public Function tAU_CLOSE() As Boolean
        Try
            cmAU.Dispose()
            daAU.Dispose()
            dtAU.Clear()
            dtAU.Dispose()
            subWAIT(100)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblAuftrag_CLOSE: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Releases only the filtered order set. dtAU and its pending changes are not touched.
    ''' </summary>
    Public Function tAU_CLOSE_SQL() As Boolean
        Try
            cmAUF.Dispose()
            daAUF.Dispose()
            dtAUF.Clear()
            dtAUF.Dispose()
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblAuftrag_CLOSE_SQL: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same release order as the other _CLOSE functions. tBL_FIND does not need dtBL, so it still
    ''' works after this call.
    ''' </summary>
    Public Function tBL_CLOSE() As Boolean
        Try
            cmBL.Dispose()
            daBL.Dispose()
            dtBL.Clear()
            dtBL.Dispose()
            subWAIT(100)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBundesland_CLOSE: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' After this, tLD_FIND finds no rows in the emptied table and returns blank values, or fails
    ''' and returns False.
    ''' </summary>
    Public Function tLD_CLOSE() As Boolean
        Try
            cmLD.Dispose()
            daLD.Dispose()
            dtLD.Clear()
            dtLD.Dispose()
            subWAIT(100)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblLand_CLOSE: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

#Region "Recordspointer"
    ''' <summary>
    ''' The key values must follow the order of dtAU's primary key columns: strPcMANR, strPcSTORT,
    ''' then tAUNR. tAUNR is both the search input and an output. If "1001" is not found, tAUNR
    ''' becomes "" and the function still returns True, so callers must test tAUNR to detect a miss.
    ''' Without a primary key, Find throws and the function returns False.
    ''' </summary>
    Public Function tAU_FIND() As Boolean
        Try
            drAU = dtAU.Rows.Find(New Object() {strPcMANR, strPcSTORT, tAUNR})
            If drAU IsNot Nothing Then
                tAUNR = drAU("AUNR").ToString
                tAUBEZ = drAU("AUBEZ").ToString
                tAUBEMERK = drAU("AUBEMERK").ToString
                ' CDate throws on DBNull, so each nullable date is checked first.
                If drAU("AUTRANSDAT") Is System.DBNull.Value Then
                    tAUTRANSDAT = Nothing
                Else
                    tAUTRANSDAT = CDate(drAU("AUTRANSDAT"))
                End If
                If drAU("AUERFDAT") Is System.DBNull.Value Then
                    tAUERFDAT = Nothing
                Else
                    tAUERFDAT = CDate(drAU("AUERFDAT"))
                End If
                ' AUERLEDIGT is not checked for DBNull. A null there throws after the other fields
                ' are already set, and the function returns False with those fields partly filled.
                tAUERLEDIGT = CBool(drAU("AUERLEDIGT"))
            Else
                tAUNR = ""
                tAUBEZ = ""
                tAUBEMERK = ""
                tAUTRANSDAT = Nothing
                tAUERFDAT = Nothing
                tAUERLEDIGT = False
            End If
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblAuftrag_FIND: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Both fields are reset first, so a missing BLKURZ leaves empty strings and still returns
    ''' True. The ? placeholder is filled positionally with strPcBLKURZ by CRECOMM_MES.
    ''' </summary>
    Public Function tBL_FIND() As Boolean
        Try
            Dim SQL As String
            tBLKURZ = ""
            tBLBEZ = ""
            SQL = "SELECT tblBundesland.BLKURZ, tblBundesland.BLBEZ FROM tblBundesland WHERE (((tblBundesland.BLKURZ)=?));"
            Using cmd As OleDbCommand = cDB.CRECOMM_MES(SQL, strPcBLKURZ)
                If cmd.Connection.State = ConnectionState.Closed Then
                    cmd.Connection.Open()
                End If
                Try
                    Using dr As OleDbDataReader = cmd.ExecuteReader
                        If dr.HasRows = True Then
                            ' If several rows match, each one overwrites the fields, so the last row
                            ' read wins.
                            Do While dr.Read
                                If dr IsNot Nothing Then
                                    ' CStr throws on a null BLBEZ, so the catch shows an error and
                                    ' returns False.
                                    tBLKURZ = CStr(dr("BLKURZ"))
                                    tBLBEZ = CStr(dr("BLBEZ"))
                                End If
                            Loop
                        End If
                    End Using
                Finally
                    ' This Close also runs when the reader throws, so the connection is closed
                    ' before the message box.
                    cmd.Connection.Close()
                End Try
            End Using
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBundesland_FIND: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Searches the single-column key loaded by tLD_OPEN with strPcLDKURZ. A miss returns True with
    ''' both fields empty, so callers distinguish a miss by the empty tLDLAND.
    ''' </summary>
    Public Function tLD_FIND() As Boolean
        Try
            drLD = dtLD.Rows.Find(New Object() {strPcLDKURZ})
            If drLD IsNot Nothing Then
                tLDLAND = drLD("LDLAND").ToString
                tLDDATEV = drLD("LDDATEV").ToString
            Else
                tLDLAND = ""
                tLDDATEV = ""
            End If
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblLand_FIND: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

End Class
