' Loads several database tables into in-memory DataTables held as class fields, looks up single
' rows by primary key, and writes changes back through OleDb data adapters. Each table follows the
' same cycle: OPEN fills the table by name with key schema, FIND copies a matched row into shared
' field variables, UPDATE sends pending row changes back, and CLOSE disposes the objects. FIND
' depends on OPEN having run first, because Rows.Find needs the primary key that OPEN loads.
' conFIL serves the main tables and conTMP the temporary one. Every method catches its own
' exceptions, shows them in a message box and returns False rather than rethrowing.
Imports System.Data.OleDb

Partial Public Class clsDB

    ''' <summary>
    ''' Fills dtMA from tblMandant. The table is cleared first, so a repeated OPEN shows only the
    ''' current database contents and no rows are left over from a previous load.
    ''' </summary>
    Public Function tMA_OPEN() As Boolean
        Try

            dtMA.Clear()

            With cmMA
                .Connection = conFIL
                .CommandText = "tblMandant"
                ' With TableDirect, CommandText is the table name, and the whole table is read
                ' with no filter.
                .CommandType = CommandType.TableDirect
            End With

            With daMA
                .SelectCommand = cmMA
            End With
            ' AddWithKey copies the table's primary key into dtMA; without it, Rows.Find in
            ' tMA_FIND has no key to search and throws.
            daMA.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daMA.Fill(dtMA)
            Return True

        Catch ex As Exception
            ' Callers see only False, so this message box is the only report of the cause; it
            ' combines ex.Message with the last 50 characters of the stack trace.
            strPcERRMES = "Error tblMandant_OPEN: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Still returns True when no row matches; drMA is then Nothing, and callers must test drMA
    ''' rather than the return value. If tMA_OPEN has not run, Find throws and the method returns
    ''' False.
    ''' </summary>
    Public Function tMA_FIND() As Boolean
        Try

            drMA = dtMA.Rows.Find(tMANR)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblMandant_FIND: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes dtMA back in three batches: added rows, then modified rows, then deleted rows. Any
    ''' batch with no rows is skipped.
    ''' </summary>
    Public Function tMA_UPDATE() As Boolean
        Try

            Dim dtRows As DataRow()

            ' The builder derives the INSERT, UPDATE and DELETE statements from the adapter's
            ' select schema, which is why tMA_OPEN must have filled the table first.
            cmb = New OleDbCommandBuilder(daMA)
            daMA.UpdateCommand = cmb.GetUpdateCommand
            daMA.InsertCommand = cmb.GetInsertCommand
            daMA.DeleteCommand = cmb.GetDeleteCommand

            ' Update accepts the changes of each batch it sends, so rows just inserted become
            ' Unchanged and are not picked up again by the ModifiedCurrent selection below.
            dtRows = dtMA.Select("", "", DataViewRowState.Added)
            ' If a later batch fails, the batches already sent stay in the database, the rest are
            ' not sent, and the method returns False.
            If dtRows.Length > 0 Then daMA.Update(dtRows)
            dtRows = dtMA.Select("", "", DataViewRowState.ModifiedCurrent)
            If dtRows.Length > 0 Then daMA.Update(dtRows)
            dtRows = dtMA.Select("", "", DataViewRowState.Deleted)
            If dtRows.Length > 0 Then daMA.Update(dtRows)

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblMandant_UPDATE: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Releases the command, the adapter and the table. The result is set by assigning to the
    ''' function name before subWAIT, so an exception there still leads to False through the catch.
    ''' </summary>
    Public Function tMA_CLOSE() As Boolean
        Try

            cmMA.Dispose()
            daMA.Dispose()
            dtMA.Clear()
            dtMA.Dispose()
            tMA_CLOSE = True
            Call subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblMandant_CLOSE: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same loading pattern as tMA_OPEN, for tblMonatsabschluss on conFIL.
    ''' </summary>
    Public Function tMO_OPEN() As Boolean
        Try

            dtMO.Clear()

            With cmMO
                .Connection = conFIL
                .CommandText = "tblMonatsabschluss"
                .CommandType = CommandType.TableDirect
            End With

            With daMO
                .SelectCommand = cmMO
            End With
            daMO.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daMO.Fill(dtMO)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblMonatsabschluss_OPEN: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up one row by a five-part key: the shared strPcMANR and strPcSTORT plus tMOPNNR,
    ''' tMOJAHR and tMOMONAT. The value order must match the order of the primary key columns loaded
    ''' by tMO_OPEN.
    ''' </summary>
    Public Function tMO_FIND() As Boolean
        Try

            drMO = dtMO.Rows.Find(New Object() {strPcMANR, strPcSTORT, tMOPNNR, tMOJAHR, tMOMONAT})

            ' On a match, each column is copied into its tMO field. Only MOBEMERK, MOFEHLT and
            ' MOFORTG are checked for DBNull, so a null in any other column makes the cast throw
            ' and the method returns False.
            If drMO IsNot Nothing Then
                tMOLFDNR = CType(drMO.Item("MOLFDNR"), Int64)
                ' For example, a row with MOBEMERK null gives tMOBEMERK = "", and a null MOFEHLT
                ' gives 0.
                If drMO.Item("MOBEMERK") IsNot DBNull.Value Then tMOBEMERK = CType(drMO.Item("MOBEMERK"), String) Else tMOBEMERK = ""
                tMOGESAZ = CType(drMO.Item("MOGESAZ"), Integer)
                tMOSTDAZ = CType(drMO.Item("MOSTDAZ"), Integer)
                tMOKTOAZ = CType(drMO.Item("MOKTOAZ"), Integer)
                tMOURLTG = CType(drMO.Item("MOURLTG"), Double)
                tMOSOUTG = CType(drMO.Item("MOSOUTG"), Double)
                tMOKRATG = CType(drMO.Item("MOKRATG"), Double)
                tMOFEHLT = If(drMO.Item("MOFEHLT") IsNot DBNull.Value, CType(drMO.Item("MOFEHLT"), Double), 0)
                tMOKIKTG = CType(drMO.Item("MOKIKTG"), Double)
                tMOFORTG = If(drMO.Item("MOFORTG") IsNot DBNull.Value, CType(drMO.Item("MOFORTG"), Double), 0)
            Else
                tMOLFDNR = 0
                tMOBEMERK = ""
                tMOGESAZ = 0
                tMOSTDAZ = 0
                tMOKTOAZ = 0
                tMOURLTG = 0
                tMOSOUTG = 0
                tMOKRATG = 0
                tMOFEHLT = 0
                tMOKIKTG = 0
                tMOFORTG = 0
            End If

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblMonatsabschluss_FIND: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 51) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    Public Function tMO_CLOSE() As Boolean
        Try

            cmMO.Dispose()
            daMO.Dispose()
            dtMO.Clear()
            dtMO.Dispose()
            tMO_CLOSE = True
            Call subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblMonatsabschluss_CLOSE: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The builder attaches itself to daMO and supplies insert, update and delete commands while
    ''' Update runs. A single Update call then processes every changed row in dtMO.
    ''' </summary>
    Public Function tMO_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daMO)
            daMO.Update(dtMO)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblMonatsabschluss_UPDATE: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same loading pattern for ttmpMonatsabschluss, but on conTMP rather than conFIL.
    ''' </summary>
    Public Function tMT_OPEN() As Boolean
        Try

            dtMT.Clear()

            With cmMT
                .Connection = conTMP
                .CommandText = "ttmpMonatsabschluss"
                .CommandType = CommandType.TableDirect
            End With

            With daMT
                .SelectCommand = cmMT
            End With
            daMT.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daMT.Fill(dtMT)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpMonatsabschluss_OPEN: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function tMT_FIND() As Boolean
        Try

            ' Uses the same shared strPcMANR and strPcSTORT as tMO_FIND, combined with the tMT
            ' person, year and month fields.
            drMT = dtMT.Rows.Find(New Object() {strPcMANR, strPcSTORT, tMTPNNR, tMTJAHR, tMTMONAT})

            ' The six text columns fall back to "" when null. The numeric columns, MTFORTG
            ' included, are cast directly, so a null in any of them throws and the method returns
            ' False.
            If drMT IsNot Nothing Then
                tMTLFDNR = CType(drMT.Item("MTLFDNR"), Int64)
                If drMT.Item("MTBEMERK") IsNot DBNull.Value Then tMTBEMERK = CType(drMT.Item("MTBEMERK"), String) Else tMTBEMERK = ""
                If drMT.Item("MTNAME") IsNot DBNull.Value Then tMTNAME = CType(drMT.Item("MTNAME"), String) Else tMTNAME = ""
                If drMT.Item("MTABTL") IsNot DBNull.Value Then tMTABTL = CType(drMT.Item("MTABTL"), String) Else tMTABTL = ""
                If drMT.Item("MTABTLTX") IsNot DBNull.Value Then tMTABTLTX = CType(drMT.Item("MTABTLTX"), String) Else tMTABTLTX = ""
                If drMT.Item("MTKST") IsNot DBNull.Value Then tMTKST = CType(drMT.Item("MTKST"), String) Else tMTKST = ""
                If drMT.Item("MTKSTTX") IsNot DBNull.Value Then tMTKSTTX = CType(drMT.Item("MTKSTTX"), String) Else tMTKSTTX = ""
                tMTGESAZ = CType(drMT.Item("MTGESAZ"), Integer)
                tMTSTDAZ = CType(drMT.Item("MTSTDAZ"), Integer)
                tMTKTOAZ = CType(drMT.Item("MTKTOAZ"), Integer)
                tMTURLTG = CType(drMT.Item("MTURLTG"), Double)
                tMTSOUTG = CType(drMT.Item("MTSOUTG"), Double)
                tMTKRATG = CType(drMT.Item("MTKRATG"), Double)
                tMTFORTG = CType(drMT.Item("MTFORTG"), Double)
                tMTKIKTG = CType(drMT.Item("MTKIKTG"), Double)
            Else
                tMTLFDNR = 0
                tMTNAME = ""
                tMTABTL = ""
                tMTABTLTX = ""
                tMTKST = ""
                tMTKSTTX = ""
                tMTBEMERK = ""
                tMTGESAZ = 0
                tMTSTDAZ = 0
                tMTKTOAZ = 0
                tMTURLTG = 0
                tMTSOUTG = 0
                tMTKRATG = 0
                tMTFORTG = 0
                tMTKIKTG = 0
            End If

            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblMonatsabschluss_FIND: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 51) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    Public Function tMT_CLOSE() As Boolean
        Try

            cmMT.Dispose()
            daMT.Dispose()
            dtMT.Clear()
            dtMT.Dispose()
            tMT_CLOSE = True
            Call subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error ttmpMonatsabschluss_CLOSE: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same three-batch write as tMA_UPDATE: added, then modified, then deleted rows, each sent
    ''' only if present.
    ''' </summary>
    Public Function tMT_UPDATE() As Boolean
        Try

            Dim dtRows As DataRow()

            cmb = New OleDbCommandBuilder(daMT)
            daMT.UpdateCommand = cmb.GetUpdateCommand
            daMT.InsertCommand = cmb.GetInsertCommand
            daMT.DeleteCommand = cmb.GetDeleteCommand

            dtRows = dtMT.Select("", "", DataViewRowState.Added)
            If dtRows.Length > 0 Then daMT.Update(dtRows)
            dtRows = dtMT.Select("", "", DataViewRowState.ModifiedCurrent)
            If dtRows.Length > 0 Then daMT.Update(dtRows)
            dtRows = dtMT.Select("", "", DataViewRowState.Deleted)
            If dtRows.Length > 0 Then daMT.Update(dtRows)

            Return True

        Catch ex As Exception
            strPcERRMES = "Error ttmpMonatsabschluss_UPDATE: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The table name comes from strPcSQLPROT and must be set before this call. Unlike the other
    ''' OPEN methods, dtPR is not cleared, so a repeated call merges the fetched rows into the rows
    ''' already present; rows that match a loaded primary key are updated in place.
    ''' </summary>
    Public Function t42_OPEN() As Boolean
        Try
            With cmPR
                .Connection = conFIL
                .CommandText = strPcSQLPROT
                .CommandType = CommandType.TableDirect
            End With

            With daPR
                .SelectCommand = cmPR
            End With
            daPR.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daPR.Fill(dtPR)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblProtokoll_OPEN: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' As in tMO_UPDATE, the builder supplies the commands while a single Update call processes all
    ''' changed rows in dtPR.
    ''' </summary>
    Public Function t42_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daPR)
            daPR.Update(dtPR)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblProtokoll_UPDATE: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The primary key is cleared before Fill and set explicitly afterwards. Lookups therefore
    ''' always use ACTYP, ACNAME and ACOBJEKT, whatever key the source schema reports.
    ''' </summary>
    Public Function tAC_OPEN() As Boolean
        Try

            dtAC.Clear()
            dtAC.PrimaryKey = Nothing

            With cmAC
                .Connection = conFIL
                .CommandText = "tblAccessControl"
                .CommandType = CommandType.TableDirect
            End With

            With daAC
                .SelectCommand = cmAC
            End With
            daAC.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daAC.Fill(dtAC)
            dtAC.PrimaryKey = New DataColumn() {dtAC.Columns("ACTYP"), dtAC.Columns("ACNAME"), dtAC.Columns("ACOBJEKT")}
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblAccessControl_OPEN: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Searches with ACTYP fixed at 2, the current strPcUSER and lngPcOBJNR. The three values must
    ''' follow the key order set in tAC_OPEN.
    ''' </summary>
    Public Function tAC_FIND() As Boolean
        Try

            drAC = dtAC.Rows.Find(New Object() {2, strPcUSER, lngPcOBJNR})

            ' On a match, all ten fields are copied, and a null in any column makes the cast
            ' throw.
            If drAC IsNot Nothing Then
                tACTYP = CType(drAC.Item("ACTYP"), Byte)
                tACNAME = CType(drAC.Item("ACNAME"), String)
                tACOBJ = CType(drAC.Item("ACOBJEKT"), Integer)
                tACOFF = CType(drAC.Item("ACOFF"), Boolean)
                tACAEN = CType(drAC.Item("ACAEN"), Boolean)
                tACLOE = CType(drAC.Item("ACLOE"), Boolean)
                tACNEU = CType(drAC.Item("ACNEU"), Boolean)
                tACTEIL = CType(drAC.Item("ACTEIL"), Boolean)
                tACDRU = CType(drAC.Item("ACDRU"), Boolean)
                tACEXP = CType(drAC.Item("ACEXP"), Boolean)
            Else
                tACOFF = True
                tACAEN = True
                tACLOE = True
                tACNEU = True
                tACTEIL = True
                tACDRU = True
                tACEXP = True
            End If
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblAccessControl_FIND: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Combines tAC_OPEN, tAC_FIND and disposal in one call, so a caller gets the tAC fields
    ''' without managing the table's lifetime.
    ''' </summary>
    Public Function tAC_READ() As Boolean
        Try

            dtAC.Clear()

            With cmAC
                .Connection = conFIL
                .CommandText = "tblAccessControl"
                .CommandType = CommandType.TableDirect
            End With

            With daAC
                .SelectCommand = cmAC
            End With
            daAC.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daAC.Fill(dtAC)
            dtAC.PrimaryKey = New DataColumn() {dtAC.Columns("ACTYP"), dtAC.Columns("ACNAME"), dtAC.Columns("ACOBJEKT")}

            drAC = dtAC.Rows.Find(New Object() {2, strPcUSER, lngPcOBJNR})

            If drAC IsNot Nothing Then
                tACTYP = CType(drAC.Item("ACTYP"), Byte)
                tACNAME = CType(drAC.Item("ACNAME"), String)
                tACOBJ = CType(drAC.Item("ACOBJEKT"), Integer)
                tACOFF = CType(drAC.Item("ACOFF"), Boolean)
                tACAEN = CType(drAC.Item("ACAEN"), Boolean)
                tACLOE = CType(drAC.Item("ACLOE"), Boolean)
                tACNEU = CType(drAC.Item("ACNEU"), Boolean)
                tACTEIL = CType(drAC.Item("ACTEIL"), Boolean)
                tACDRU = CType(drAC.Item("ACDRU"), Boolean)
                tACEXP = CType(drAC.Item("ACEXP"), Boolean)
            Else
                tACOFF = True
                tACAEN = True
                tACLOE = True
                tACNEU = True
                tACTEIL = True
                tACDRU = True
                tACEXP = True
            End If


            ' The table is emptied and released once the fields are copied, so after this call
            ' only the tAC fields hold the result.
            cmAC.Dispose()
            daAC.Dispose()
            dtAC.Clear()
            dtAC.Dispose()
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblAccessControl_FIND: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' cmACF is not configured here. Its connection and command text must be set before this call,
    ''' and because no key schema is requested, dtACF gets no primary key from this Fill.
    ''' </summary>
    Public Function tAC_OPEN_SQL() As Boolean
        Try
            dtACF.Clear()
            daACF.SelectCommand = cmACF
            daACF.Fill(dtACF)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblAccessControl_OPEN_SQL: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Relies on dtAC still being loaded from tAC_OPEN. The builder supplies the commands and a
    ''' single Update call sends all pending changes.
    ''' </summary>
    Public Function tAC_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daAC)
            daAC.Update(dtAC)
            Return True

        Catch ex As Exception
            strPcERRMES = "Error tblAccessControl_UPDATE: " & ex.Message & vbLf & _
                            "Reason: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50) & vbLf & _
                            "Source: " & Microsoft.VisualBasic.Right$(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class
