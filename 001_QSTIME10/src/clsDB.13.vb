' Gives clsDB its access to the day rows of time models (tblZeitmodellTag), to tblObjekte, to the
' closing step for the booking positions and to the privacy change log. The tables share one
' pattern. _OPEN points a TableDirect command at a connection and fills a DataTable through an
' adapter, with key information loaded. _FIND copies one row into fields, _UPDATE writes DataTable
' changes back through a command builder, and _CLOSE disposes command, adapter and table. Calls
' must follow that order, since FIND and UPDATE rely on the primary key that OPEN loads. The table
' methods catch errors, show them in a message box and report False, while the KONV helpers turn
' stored time numbers into "hh:mm" text and back.
Imports System.Data.OleDb
Partial Public Class clsDB

    '******************************************************************************************
    'Tabelle: tblZeitmodellTag
    '******************************************************************************************
    Public Function tZT_OPEN() As Boolean
        'Oeffnet die Tabelle tblZeitmodellTag
        Try
            ' With TableDirect the command text is just the table name, so Fill reads the whole
            ' table through conFIL.
            With cmZT
                .Connection = conFIL
                .CommandText = "tblZeitmodellTag"
                .CommandType = CommandType.TableDirect
            End With
            With daZT
                .SelectCommand = cmZT
            End With
            ' AddWithKey loads the primary key during Fill; Rows.Find in tZT_FIND and the command
            ' builder in tZT_UPDATE both depend on it.
            daZT.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daZT.Fill(dtZT)
            tZT_OPEN = True
        Catch exc As Exception
            ' The text is kept in strPcERRMES as well as shown; False tells the caller that dtZT
            ' was not filled.
            strPcERRMES = "Error tblZeitmodellTag_OPEN: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZT_OPEN = False
        End Try
    End Function

    '*******************************************************************************************
    Public Function tZT_FIND() As Boolean
        'Find in tblZeitmodellTag (Zeitmodell tZTZMLFD, Wochentag tZTTAG); fehlt der Tag: tZTZMLFD = 0
        Try
            ' The key array follows the order of the primary key columns, time model first and
            ' weekday second, and needs dtZT filled by tZT_OPEN.
            drZT = dtZT.Rows.Find(New Object() {tZTZMLFD, tZTTAG})
            If Not drZT Is Nothing Then
                ' Every value goes through funZTWERT, so NULL columns arrive as 0 instead of
                ' raising a conversion error.
                tZTAZ = funZTWERT("ZTAZ")
                tZTAANF = funZTWERT("ZTAANF")
                tZTAEND = funZTWERT("ZTAEND")
                tZTANF = funZTWERT("ZTANF")
                tZTEND = funZTWERT("ZTEND")
                tZTKARANF = funZTWERT("ZTKARANF")
                tZTKAREND = funZTWERT("ZTKAREND")
                tZTP1TYP = funZTWERT("ZTP1TYP")
                tZTP1ANF = funZTWERT("ZTP1ANF")
                tZTP1END = funZTWERT("ZTP1END")
                tZTP1GES = funZTWERT("ZTP1GES")
                tZTP2TYP = funZTWERT("ZTP2TYP")
                tZTP2ANF = funZTWERT("ZTP2ANF")
                tZTP2END = funZTWERT("ZTP2END")
                tZTP2GES = funZTWERT("ZTP2GES")
                tZTP3TYP = funZTWERT("ZTP3TYP")
                tZTP3ANF = funZTWERT("ZTP3ANF")
                tZTP3END = funZTWERT("ZTP3END")
                tZTP3GES = funZTWERT("ZTP3GES")
            Else
                ' On a miss only the model number and working time are reset, so callers detect a
                ' missing day by tZTZMLFD = 0. The other tZT fields keep the values of the
                ' previous hit, and the result is still True because a miss is not an error.
                tZTZMLFD = 0
                tZTAZ = 0
            End If
            tZT_FIND = True
        Catch exc As Exception
            strPcERRMES = "Error tblZeitmodellTag_FIND: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZT_FIND = False
        End Try
    End Function

    ''' <summary>
    ''' Reads one column of the current drZT as Double, with DBNull giving 0; only meaningful after
    ''' tZT_FIND has found a row.
    ''' </summary>
    Private Function funZTWERT(ByVal strFELD As String) As Double
        If drZT(strFELD) Is System.DBNull.Value Then Return 0
        Return CDbl(drZT(strFELD))
    End Function

    '*******************************************************************************************
    Public Function tZT_UPDATE() As Boolean
        'Zeitmodelltage updaten
        Try
            ' The command builder derives INSERT, UPDATE and DELETE commands for daZT from its
            ' select command and the loaded key. Update then writes every added, changed or
            ' deleted row of dtZT.
            cmb = New OleDbCommandBuilder(daZT)
            daZT.Update(dtZT)
            tZT_UPDATE = True
        Catch exc As Exception
            strPcERRMES = "Error tblZeitmodellTag_UPDATE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZT_UPDATE = False
        End Try
    End Function

    '*******************************************************************************************
    Public Function tZT_CLOSE() As Boolean
        'Schliesst die Tabelle tblZeitmodellTag
        Try
            ' Releases command, adapter and table contents; a later tZT_FIND has nothing to search
            ' until the table is filled again.
            cmZT.Dispose()
            daZT.Dispose()
            dtZT.Clear()
            dtZT.Dispose()
            tZT_CLOSE = True
            subWAIT(100)
        Catch exc As Exception
            strPcERRMES = "Error tblZeitmodellTag_CLOSE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZT_CLOSE = False
        End Try
    End Function

    '*******************************************************************************************
    'Umwandlung Zeitwerte tblZeitmodellTag: ZTAZ Double h.mm (8.3 = 8:30), sonst Integer hhmm
    Public Function tZT_KONVLD(ByVal dblWERT As Double) As String
        ' The value is read as h.mm, not as decimal hours: 8.3 → 830 → "08:30", while 8.75 would
        ' give "08:75". CInt rounds away the floating error of the multiplication.
        strZTWERT = Format(CInt(dblWERT * 100), "00\:00")
        Return strZTWERT
    End Function

    Public Function tZT_KONVLI(ByVal intWERT As Integer) As String
        ' The integer holds hhmm directly: 745 → "07:45", 0 → "00:00".
        strZTWERT = Format(intWERT, "00\:00")
        Return strZTWERT
    End Function

    Public Function tZT_KONVSD(ByVal strWERT As String) As Double
        ' Appending "" turns Nothing into "" before colons and spaces are stripped: "8:30" → "830"
        ' → 8.3. Empty or non-numeric input gives 0.
        strZTWERT = Replace(Replace(strWERT & "", ":", ""), " ", "")
        If Not IsNumeric(strZTWERT) Then Return 0
        Return CDbl(strZTWERT) / 100
    End Function

    Public Function tZT_KONVSI(ByVal strWERT As String) As Integer
        ' "07:45" → "745" → 745; empty or non-numeric input gives 0.
        strZTWERT = Replace(Replace(strWERT & "", ":", ""), " ", "")
        If Not IsNumeric(strZTWERT) Then Return 0
        Return CInt(strZTWERT)
    End Function

    '******************************************************************************************
    'Tabelle: tblObjekte (QTMMES10)
    '******************************************************************************************
    Public Function tOJ_OPEN() As Boolean
        Try
            With cmOJ
                ' Same pattern as tZT_OPEN, but on conMES instead of conFIL.
                .Connection = conMES
                .CommandText = "tblObjekte"
                .CommandType = CommandType.TableDirect
            End With
            With daOJ
                .SelectCommand = cmOJ
            End With
            daOJ.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daOJ.Fill(dtOJ)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblObjekte_OPEN: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function tOJ_CLOSE() As Boolean
        Try
            ' Releases the objects table in the same order as tZT_CLOSE, including the wait after
            ' disposing.
            cmOJ.Dispose()
            daOJ.Dispose()
            dtOJ.Clear()
            dtOJ.Dispose()
            subWAIT(100)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblObjekte_CLOSE: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    '******************************************************************************************
    'Tabelle: tblBuchungenPositionen (SQL)
    '******************************************************************************************
    Public Function tBUP_CLOSE_SQL() As Boolean
        '***** SQL OLE DB Syntax!
        Try
            ' Releases the BUPF command, adapter and table; unlike the other CLOSE methods there
            ' is no wait afterwards.
            cmBUPF.Dispose()
            daBUPF.Dispose()
            dtBUPF.Clear()
            dtBUPF.Dispose()
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblBuchungenPositionen_CLOSE_SQL: " & ex.Message & vbLf & "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "NORDEVIK Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    '******************************************************************************************
    'Tabelle: tblProtokollDSGVO - Änderung personenbezogener Daten protokollieren
    '******************************************************************************************
    Public Function funPROT_DSGVO(ByVal strBUCHDAT As String, ByVal strFELD As String, ByVal strALT As String, ByVal strNEU As String, ByVal strBEMERK As String) As Boolean
        Try
            ' Eleven positional placeholders; the values handed to CRECOMM must follow this column
            ' order exactly.
            strPcSQL = "INSERT INTO tblProtokollDSGVO (PDMANR, PDSTORT, PDPNNR, PDAENDDAT, PDAENDZEIT, PDUSER, PDBUCHDAT, PDFELD, PDALT, PDNEU, PDBEMERK) "
            strPcSQL += "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?);"
            ' Date and time are stored as numbers in the forms yyyyMMdd and HHmmss, so 9:05:07
            ' gives 90507. The person is taken from tPNNR, so callers set it beforehand. Val turns
            ' the booking date text into a number, giving 0 for non-numeric text. Left cuts the
            ' field name to 50 characters, the old and new values to 20 and the remark to 255.
            Using cmPD As OleDbCommand = CRECOMM(strPcSQL, strPcMANR & "", strPcSTORT & "", tPNNR & "", CLng(Format(Now, "yyyyMMdd")), CLng(Format(Now, "HHmmss")), strPcUSER & "",
                                                 CLng(Val(strBUCHDAT)), Left(strFELD, 50), Left(strALT, 20), Left(strNEU, 20), Left(strBEMERK, 255))
                ' The command carries its own connection; it is opened here and closed in Finally,
                ' even when the insert throws.
                cmPD.Connection.Open()
                Try
                    cmPD.ExecuteNonQuery()
                Finally
                    cmPD.Connection.Close()
                End Try
            End Using
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblProtokollDSGVO_INSERT: " & ex.Message & vbLf & "Reason: " & Right(ex.StackTrace, 50) & vbLf & "Source: " & Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

End Class
