Imports System.Data.OleDb
Partial Public Class clsDB

    '******************************************************************************************
    'Tabelle: ttmpUrlaubslisten

    '******************************************************************************************
    Public Function tUL_CLOSE() As Boolean
        'Schliesst die Tabelle ttmpUrlaubslisten
        Try
            ' Releases the command, adapter and table behind ttmpUrlaubslisten in that order. The
            ' rows are cleared before the table is disposed, so any unsaved changes in dtUL are
            ' lost and must be written beforehand.
            cmUL.Dispose()
            daUL.Dispose()
            dtUL.Clear()
            dtUL.Dispose()
            tUL_CLOSE = True
            subWAIT(100)
        Catch exc As Exception
            ' Right(exc.StackTrace, 50) keeps only the last 50 characters of the trace, or the
            ' whole trace if it is shorter. Reason and Source show the same tail. strPcERRMES
            ' keeps the text after the box closes, and the method returns False.
            strPcERRMES = "Error ttmpUrlaubsliste_CLOSE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUL_CLOSE = False
        End Try
    End Function

    ''' <summary>
    ''' Loads the whole ttmpUrlaubsPlanung table over conTMP into dtUP through cmUP and daUP.
    ''' tUP_FIND and tUP_UPDATE work on whatever this or tUP_OPEN_ABTL has put into dtUP, so one of
    ''' them must run first.
    ''' </summary>
    Public Function tUP_OPEN() As Boolean
        'Oeffnet die Tabelle ttmpUrlaubsPlanung
        Try
            With cmUP
                .Connection = conTMP
                .CommandText = "ttmpUrlaubsPlanung"
                .CommandType = CommandType.TableDirect
            End With
            With daUP
                .SelectCommand = cmUP
            End With
            ' AddWithKey makes Fill copy the source table's primary key onto dtUP. Without it,
            ' Rows.Find in tUP_FIND throws because dtUP has no key, and the OleDbCommandBuilder in
            ' tUP_UPDATE cannot build update or delete commands.
            daUP.MissingSchemaAction = MissingSchemaAction.AddWithKey
            ' Fill opens conTMP if it is closed and closes it again afterwards; an already open
            ' connection stays open. Because of the key, rows whose key is already in dtUP are
            ' refreshed rather than added twice.
            daUP.Fill(dtUP)
            tUP_OPEN = True
        Catch exc As Exception
            strPcERRMES = "Error ttmpUrlaubsPlanung_OPEN: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUP_OPEN = False
        End Try
    End Function

    '***************************************************************************
    Public Function tUP_OPEN_ABTL() As Boolean
        'ttmpUrlaubsplanung oeffnen
        Try
            'Command 
            With cmUP
                ' Reuses cmUP, daUP and dtUP from tUP_OPEN, so the two methods share one table.
                ' The later tUP_FIND and tUP_UPDATE act on the department subset loaded here.
                .Connection = conTMP
                ' Restricts rows to the department in strPcABTL. Each single quote is doubled so
                ' the value stays one SQL string literal: A'1 becomes 'A''1'.
                .CommandText = "SELECT * FROM ttmpUrlaubsplanung WHERE UPABTLNR = '" & Replace(strPcABTL, "'", "''") & "'"
                .CommandType = CommandType.Text
            End With

            With daUP
                .SelectCommand = cmUP
            End With

            daUP.MissingSchemaAction = MissingSchemaAction.AddWithKey

            ' dtUP is not cleared first. Rows with a matching key are refreshed, and rows left
            ' from an earlier fill of another department stay in the table.
            daUP.Fill(dtUP)

            tUP_OPEN_ABTL = True

        Catch exc As Exception
            strPcERRMES = "Error ttmpUrlaubsPlanung_OPEN_ABTL: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUP_OPEN_ABTL = False
        End Try
    End Function

    '***************************************************************************
    Public Function tUP_OPEN_SQL() As Boolean
        'Urlaubsplanung oeffnen
        dtUPF.Clear()
        Try
            ' cmUPF is not built in this method, so it must already hold a connection and query
            ' when this is called. dtUPF was emptied just above, so each call replaces the
            ' previous result.
            With daUPF
                .SelectCommand = cmUPF
            End With
            ' No MissingSchemaAction is set, so this fill gives dtUPF columns but no primary key.
            ' This table is therefore not usable with Rows.Find.
            daUPF.Fill(dtUPF)
            tUP_OPEN_SQL = True
        Catch exc As Exception
            strPcERRMES = "Error ttmpUrlaubsPlanung_OPEN_SQL: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUP_OPEN_SQL = False
        End Try
    End Function

    '*******************************************************************************************
    Public Function tUP_FIND() As Boolean
        'Suche in UrlaubsPlanung
        Try
            ' The key values must be in the order of dtUP's primary key columns: department, then
            ' personnel number. A wrong number of values, or a table without a key, throws and
            ' ends in the Catch block.
            drUP = dtUP.Rows.Find(New Object() {tUPABTLNR, tUPPNNR})
            If Not drUP Is Nothing Then
                ' On a hit, tUPPNNR is reloaded from the stored row. It can differ from the
                ' searched value only in letter case, because DataTable string comparison ignores
                ' case by default.
                tUPPNNR = drUP("UPPNNR").ToString
            Else
                ' On a miss, both key fields are emptied. An empty tUPPNNR is the only sign of a
                ' miss, because the method still returns True; False means an exception.
                tUPPNNR = ""
                tUPABTLNR = ""
            End If
            tUP_FIND = True
        Catch exc As Exception
            strPcERRMES = "Error ttmpUrlaubsPlanung_FIND: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUP_FIND = False
        End Try
    End Function

    '*******************************************************************************************
    Public Function tUP_UPDATE() As Boolean
        'UrlaubsPlanung updaten
        Try
            'OleDbCommandBuilder erzeugen
            cmb = New OleDbCommandBuilder(daUP)
            'Updaten
            daUP.Update(dtUP)
            ' Reaching this line means Update sent every added, changed and deleted row of dtUP
            ' through commands that cmb derived from cmUP and the table key, and accepted the
            ' changes. If one row fails, the rows already sent stay written and the Catch block
            ' reports the error.
            tUP_UPDATE = True
        Catch exc As Exception
            strPcERRMES = "Error ttmpUrlaubsplanung_UPDATE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUP_UPDATE = False
        End Try
    End Function

    '*******************************************************************************
    Public Function tUP_CLOSE() As Boolean
        ' Releases cmUP, daUP and dtUP. Clearing dtUP discards pending changes, so tUP_UPDATE must
        ' be called before this if edits should be kept.
        Try
            cmUP.Dispose()
            daUP.Dispose()
            dtUP.Clear()
            dtUP.Dispose()
            tUP_CLOSE = True
            ' tUP_CLOSE is set to True before subWAIT is called. If that call throws, the Catch
            ' block overrides the result with False.
            subWAIT(100)
        Catch exc As Exception
            strPcERRMES = "Error ttmpUrlaubsPlanung_CLOSE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUP_CLOSE = False
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of tUP_OPEN_SQL for cmUPF, daUPF and dtUPF. Unlike tUP_CLOSE, it does not call
    ''' subWAIT.
    ''' </summary>
    Public Function tUP_CLOSE_SQL() As Boolean
        Try
            cmUPF.Dispose()
            daUPF.Dispose()
            dtUPF.Clear()
            dtUPF.Dispose()
            tUP_CLOSE_SQL = True
        Catch exc As Exception
            strPcERRMES = "Error ttmpUrlaubsPlanung_CLOSE_SQL: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tUP_CLOSE_SQL = False
        End Try
    End Function

    '******************************************************************************************
    'Tabelle: tblZeitmodell
    '******************************************************************************************
    Public Function tZM_OPEN() As Boolean
        'Oeffnet die Tabelle tblZeitmodell
        Try
            ' tblZeitmodell is read over conFIL, unlike the ttmp tables, which use conTMP.
            With cmZM
                .Connection = conFIL
                .CommandText = "tblZeitmodell"
                .CommandType = CommandType.TableDirect
            End With
            With daZM
                .SelectCommand = cmZM
            End With
            ' The key taken over here is what the three-part Rows.Find in tZM_FIND and the command
            ' builder in tZM_UPDATE depend on.
            daZM.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daZM.Fill(dtZM)
            tZM_OPEN = True
        Catch exc As Exception
            strPcERRMES = "Error tblZeitmodell_OPEN: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZM_OPEN = False
        End Try
    End Function

    '******************************************************************************************
    Public Function tZM_OPEN_SQL() As Boolean
        'Zeitmodell oeffnen
        cmZMF = CRECOMM(strPcSQL, strPcMANR, _
              strPcSTORT)
        ' cmZMF is built by CRECOMM from strPcSQL, strPcMANR and strPcSTORT before the Try block.
        ' An exception from that call is therefore not reported here and goes to the caller.
        Try
            With daZMF
                .SelectCommand = cmZMF
            End With
            ' dtZMF is neither cleared nor given a key, so a second call appends the same rows
            ' again. Only tZMF_CLOSE empties it in between.
            daZMF.Fill(dtZMF)
            tZM_OPEN_SQL = True
        Catch exc As Exception
            strPcERRMES = "Error tblZeitmodell_OPEN_SQL: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZM_OPEN_SQL = False
        End Try
    End Function

    '*******************************************************************************************
    Public Function tZM_FIND() As Boolean
        'Find in tblZeitmodell
        Try
            ' The key order is client strPcMANR, location strPcSTORT, then model number tZMNR, and
            ' it must match dtZM's primary key columns.
            drZM = dtZM.Rows.Find(New Object() {strPcMANR, strPcSTORT, tZMNR})
            If Not drZM Is Nothing Then
                ' A null ZMLFDNR makes CLng throw. The Catch block then returns False, and the
                ' other tZM fields keep their earlier values.
                tZMLFDNR = CLng(drZM("ZMLFDNR"))
                If drZM("ZMBEZ") Is System.DBNull.Value Then
                    ' A null name is replaced by this fixed text, so the name shown is never
                    ' empty.
                    tZMBEZ = "F E H L T !"
                Else
                    tZMBEZ = CStr(drZM("ZMBEZ"))
                End If

                If drZM("ZMKURZ") Is System.DBNull.Value Then
                    ' A null short code becomes two spaces rather than an empty string.
                    tZMKURZ = "  "
                Else
                    tZMKURZ = CStr(drZM("ZMKURZ"))
                End If

                ' A null ZMWOCHE counts as a weekly model.
                If drZM("ZMWOCHE") Is System.DBNull.Value Then
                    tZMWOCHE = True
                Else
                    tZMWOCHE = CBool(drZM("ZMWOCHE"))
                End If

                ' A null ZMSCHICHT counts as not a shift model.
                If drZM("ZMSCHICHT") Is System.DBNull.Value Then
                    tZMSCHICHT = False
                Else
                    tZMSCHICHT = CBool(drZM("ZMSCHICHT"))
                End If

                ' At least one of the two flags is always set after a hit. For example, ZMWOCHE
                ' False with ZMSCHICHT False ends as tZMWOCHE True and tZMSCHICHT False.
                If tZMWOCHE = False And tZMSCHICHT = False Then
                    tZMWOCHE = True ' Wochenzeitmodell ist default
                End If

                ' A null ZMKARMIN becomes 0.
                If drZM("ZMKARMIN") Is System.DBNull.Value Then
                    tZMKARMIN = 0
                Else
                    tZMKARMIN = CInt(drZM("ZMKARMIN"))
                End If

            Else
                ' On a miss, tZMNR is emptied and the name gets the text without the trailing "!",
                ' which tells it apart from a found row with a null name. tZMLFDNR and tZMKURZ
                ' keep their previous values.
                tZMNR = ""
                tZMBEZ = "F E H L T"
                tZMWOCHE = True
                tZMSCHICHT = False
                tZMKARMIN = 0
            End If
            ' Returns True on both hit and miss; an empty tZMNR marks the miss.
            tZM_FIND = True
        Catch exc As Exception
            strPcERRMES = "Error tblZeitmodell_FIND: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZM_FIND = False
        End Try
    End Function

    ''' <summary>
    ''' Same pattern as tUP_UPDATE: cmb derives commands from cmZM and dtZM's key, then writes the
    ''' changed rows of dtZM back through daZM. tZM_OPEN must have run first.
    ''' </summary>
    Public Function tZM_UPDATE() As Boolean
        'Zeitmodell updaten
        Try
            'OleDbCommandBuilder erzeugen
            cmb = New OleDbCommandBuilder(daZM)
            'Updaten
            daZM.Update(dtZM)
            tZM_UPDATE = True
        Catch exc As Exception
            strPcERRMES = "Error tblZeitmodell_UPDATE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZM_UPDATE = False
        End Try
    End Function


    '******************************************************************************************
    'Tabelle: tblExportProfilKopf
    '******************************************************************************************
    Public Function tXK_FIND() As Boolean
        'Finden in tblExportProfilKopf
        Try
            ' dtXK is searched by a single key column, the profile name tXKBEZ, so the search
            ' value and the returned name are the same field.
            drXK = dtXK.Rows.Find(New Object() {tXKBEZ})
            If Not drXK Is Nothing Then
                ' A null XKLFDNR makes CLng throw, and the method returns False.
                tXKLFDNR = CLng(drXK("XKLFDNR"))
                If Not CStr(drXK("XKBEZ")) Is System.DBNull.Value Then
                    tXKBEZ = CStr(drXK("XKBEZ"))
                Else
                    tXKBEZ = "F E H L T"
                End If

                ' This check and the four after it turn a null text column into an empty string
                ' instead of failing the lookup.
                If Not drXK("XKTRENN") Is System.DBNull.Value Then
                    tXKTRENN = CStr(drXK("XKTRENN"))
                Else
                    tXKTRENN = ""
                End If

                If Not drXK("XKTXLIMIT") Is System.DBNull.Value Then
                    tXKTXLIMIT = CStr(drXK("XKTXLIMIT"))
                Else
                    tXKTXLIMIT = ""
                End If

                If Not drXK("XKTYPDAT") Is System.DBNull.Value Then
                    tXKTYPDAT = CStr(drXK("XKTYPDAT"))
                Else
                    tXKTYPDAT = ""
                End If

                If Not drXK("XKPFAD") Is System.DBNull.Value Then
                    tXKPFAD = CStr(drXK("XKPFAD"))
                Else
                    tXKPFAD = ""
                End If

                If Not drXK("XKDATEI") Is System.DBNull.Value Then
                    tXKDATEI = CStr(drXK("XKDATEI"))
                Else
                    tXKDATEI = ""
                End If

                ' CBool throws on a null XKJAMO or XKTAG. The fields already assigned above keep
                ' their new values, and the method returns False.
                If CBool(drXK("XKJAMO")) Then
                    tXKJAMO = True
                Else
                    tXKJAMO = False
                End If

                If CBool(drXK("XKTAG")) Then
                    tXKTAG = True
                Else
                    tXKTAG = False
                End If

            Else
                ' On a miss, every field is reset, including the search key tXKBEZ. An empty name
                ' with tXKLFDNR 0 marks the miss.
                tXKLFDNR = 0
                tXKBEZ = ""
                tXKTRENN = ""
                tXKTXLIMIT = ""
                tXKTYPDAT = ""
                tXKPFAD = ""
                tXKDATEI = ""
                tXKJAMO = False
                tXKTAG = False
            End If
            ' Returns True whether or not a profile was found; False only on an exception.
            tXK_FIND = True
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilKopf_FIND: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXK_FIND = False
        End Try
    End Function

    '******************************************************************************************
    Public Function tXK_OPEN() As Boolean
        'Oeffnet die Tabelle tblExportProfilKopf
        Try
            ' Loads all export profile headers over conFIL into dtXK for tXK_FIND and tXK_UPDATE.
            With cmXK
                .Connection = conFIL
                .CommandText = "tblExportProfilKopf"
                .CommandType = CommandType.TableDirect
            End With
            With daXK
                .SelectCommand = cmXK
            End With
            ' tXK_FIND needs the single-column key taken over here; without it, Rows.Find throws.
            daXK.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daXK.Fill(dtXK)
            tXK_OPEN = True
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilKopf_OPEN: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXK_OPEN = False
        End Try
    End Function

    '******************************************************************************************
    Public Function tXK_OPEN_SQL() As Boolean
        'Exportprofil-Kopf oeffnen
        cmXKF = CRECOMM(strPcSQL)
        ' cmXKF is rebuilt by CRECOMM from strPcSQL before the Try block. dtXKF is emptied before
        ' the fill, so repeated calls replace the result instead of appending to it.
        dtXKF.Clear()
        Try
            With daXKF
                .SelectCommand = cmXKF
            End With
            daXKF.Fill(dtXKF)
            tXK_OPEN_SQL = True
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilKopf_OPEN_SQL: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXK_OPEN_SQL = False
        End Try
    End Function

    '******************************************************************************************
    Public Function tXK_CLOSE() As Boolean
        'Schliesst die Tabelle tblExportProfilKopf
        Try
            ' Releases the header objects. Clearing dtXK discards unsaved edits, so tXK_UPDATE has
            ' to come first.
            cmXK.Dispose()
            daXK.Dispose()
            dtXK.Clear()
            dtXK.Dispose()
            tXK_CLOSE = True
            subWAIT(100)
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilKopf_CLOSE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXK_CLOSE = False
        End Try
    End Function

    '******************************************************************************************
    Public Function tXK_CLOSE_SQL() As Boolean
        'Schliesst die Tabelle tblExportProfilKopf
        Try
            ' Releases the objects of tXK_OPEN_SQL. Unlike tXK_CLOSE, there is no subWAIT call.
            cmXKF.Dispose()
            daXKF.Dispose()
            dtXKF.Clear()
            dtXKF.Dispose()
            tXK_CLOSE_SQL = True
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilKopf_CLOSE_SQL: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXK_CLOSE_SQL = False
        End Try
    End Function

    ''' <summary>
    ''' Writes changed export header rows back through daXK, using commands that cmb derives from
    ''' cmXK and dtXK's key.
    ''' </summary>
    Public Function tXK_UPDATE() As Boolean
        'Exportprofil updaten
        Try
            'OleDbCommandBuilder erzeugen
            cmb = New OleDbCommandBuilder(daXK)
            'Updaten
            daXK.Update(dtXK)
            tXK_UPDATE = True
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilKopf_UPDATE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 51) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXK_UPDATE = False
        End Try
    End Function

    '******************************************************************************************
    'Tabelle: tblExportProfilpos
    '*******************************************************************************
    Public Function tXP_OPEN() As Boolean
        'Oeffnet die Tabelle tblExportProfilPos
        Try
            ' Loads all export profile position rows over conFIL into dtXP for tXP_UPDATE.
            With cmXP
                .Connection = conFIL
                .CommandText = "tblExportProfilPos"
                .CommandType = CommandType.TableDirect
            End With
            With daXP
                .SelectCommand = cmXP
            End With
            ' The key taken over here lets the command builder in tXP_UPDATE find rows to update
            ' and delete.
            daXP.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daXP.Fill(dtXP)
            tXP_OPEN = True
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilPos_OPEN: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXP_OPEN = False
        End Try
    End Function

    '******************************************************************************************
    Public Function tXP_OPEN_SQL() As Boolean
        'Exportprofil-Positionen oeffnen
        cmXPF = CRECOMM(strPcSQL, tXKLFDNR)
        ' cmXPF is built from strPcSQL and tXKLFDNR as tXK_FIND last left it, which is 0 after a
        ' miss, so tXK_FIND has to run first. dtXPF is emptied so each call replaces the previous
        ' positions.
        dtXPF.Clear()
        Try
            With daXPF
                .SelectCommand = cmXPF
            End With
            daXPF.Fill(dtXPF)
            tXP_OPEN_SQL = True
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilPos_OPEN_SQL: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXP_OPEN_SQL = False
        End Try
    End Function

    '******************************************************************************************
    Public Function tXP_CLOSE_SQL() As Boolean
        'Schliesst die Tabelle tblExportProfilPos
        Try
            ' Releases the objects of tXP_OPEN_SQL and drops the loaded position rows.
            cmXPF.Dispose()
            daXPF.Dispose()
            dtXPF.Clear()
            dtXPF.Dispose()
            tXP_CLOSE_SQL = True
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilPos_CLOSE_SQL: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXP_CLOSE_SQL = False
        End Try
    End Function

    ''' <summary>
    ''' Writes added, changed and deleted rows of dtXP back through daXP, using commands that cmb
    ''' builds from cmXP and the key set in tXP_OPEN.
    ''' </summary>
    Public Function tXP_UPDATE() As Boolean
        'Exportprofil-Positionen updaten
        Try
            'OleDbCommandBuilder erzeugen
            cmb = New OleDbCommandBuilder(daXP)
            'Updaten
            daXP.Update(dtXP)
            tXP_UPDATE = True
        Catch exc As Exception
            strPcERRMES = "Error tblExportProfilPos_UPDATE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 51) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tXP_UPDATE = False
        End Try
    End Function

    '******************************************************************************************
    Public Function tZM_CLOSE() As Boolean
        'Schliesst die Tabelle tblZeitmodell
        Try
            ' Releases cmZM, daZM and dtZM. Unsaved model changes are dropped, so tZM_UPDATE must
            ' run before this.
            cmZM.Dispose()
            daZM.Dispose()
            dtZM.Clear()
            dtZM.Dispose()
            tZM_CLOSE = True
            subWAIT(100)
        Catch exc As Exception
            strPcERRMES = "Error tblZeitmodell_CLOSE: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZM_CLOSE = False
        End Try
    End Function

    Public Function tZMF_CLOSE() As Boolean
        'Schliesst die Tabelle tblZeitmodell_SQL
        Try
            ' Releases the objects of tZM_OPEN_SQL. The Clear here is the only place dtZMF is
            ' emptied, which keeps the next tZM_OPEN_SQL from adding to old rows.
            cmZMF.Dispose()
            daZMF.Dispose()
            dtZMF.Clear()
            dtZMF.Dispose()
            tZMF_CLOSE = True
            subWAIT(100)
        Catch exc As Exception
            strPcERRMES = "Error tblZeitmodell_CLOSE_SQL: " & exc.Message & vbLf & "Reason: " & Right(exc.StackTrace, 50) & vbLf & "Source: " & Right(exc.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tZMF_CLOSE = False
        End Try
    End Function

End Class
