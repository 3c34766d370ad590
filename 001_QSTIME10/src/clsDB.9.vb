Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.PowerPacks
Imports sev.Util.CryptoUtil

Partial Public Class clsDB
#Region "tblFeiertage"
    ''' <summary>
    ''' Saves every pending change in dtFT to the holiday table through daFT. A new
    ''' OleDbCommandBuilder is attached to daFT first, so the adapter gets INSERT, UPDATE and DELETE
    ''' commands derived from its select command; this needs the fetched schema to carry a primary
    ''' key. The builder is kept in the shared cmb field, replacing whichever adapter it served
    ''' before. Update processes the rows by RowState and accepts their changes; if one row fails,
    ''' rows already sent stay saved and the method returns False.
    ''' </summary>
    Public Function tFT_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daFT)
            daFT.Update(dtFT)
            Return True
        Catch ex As Exception
            ' Every handler in this class builds the same text: the exception message, then the
            ' last 50 characters of the stack trace on two lines. The text is kept in strPcERRMES,
            ' so callers can read it after the False return.
            strPcERRMES = "Error tblFeiertrage_UPDATE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            ' The dialog is modal, so the caller gets the False result only after the user closes
            ' it.
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Releases the holiday command, adapter and table. The result is set by assigning to the
    ''' function name instead of using Return, so execution continues into subWAIT(100). An
    ''' exception from any step, including that call, makes the result False.
    ''' </summary>
    Public Function tFT_CLOSE() As Boolean
        Try
            cmFT.Dispose()
            daFT.Dispose()
            ' The rows are cleared before the table is disposed, so no cached holiday rows remain
            ' in dtFT after close.
            dtFT.Clear()
            dtFT.Dispose()
            tFT_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblFeiertage_CLOSE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs the same release sequence for cmFTF, daFTF and dtFTF, but returns at once without the
    ''' subWAIT call that tFT_CLOSE makes.
    ''' </summary>
    Public Function tFT_CLOSE_SQL() As Boolean
        Try
            cmFTF.Dispose()
            daFTF.Dispose()
            dtFTF.Clear()
            dtFTF.Dispose()
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblPersonalKalender_CLOSE_SQL: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "tblKostanstele"
    ''' <summary>
    ''' Loads the whole cost-centre table from conFIL into dtKS. TableDirect asks the provider for
    ''' the table by name instead of running a SELECT statement. dtKS is emptied first, so a second
    ''' call replaces its rows rather than adding to them.
    ''' </summary>
    Public Function tKS_OPEN() As Boolean
        Try
            dtKS.Clear()
            With cmKS
                .Connection = conFIL
                .CommandText = "tblKostenstelle"
                .CommandType = CommandType.TableDirect
            End With
            With daKS
                .SelectCommand = cmKS
            End With
            ' AddWithKey copies the table's primary key into dtKS. tKS_FIND needs it for
            ' Rows.Find, and the command builder in tKS_UPDATE needs it to generate its UPDATE and
            ' DELETE statements.
            daKS.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daKS.Fill(dtKS)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblKostenstelle_OPEN: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills dtKSF from the query text in strPcSQL, which the caller must set before calling.
    ''' strPcMANR and strPcSTORT are passed to CRECOMM in that order.
    ''' </summary>
    Public Function tKS_OPEN_SQL() As Boolean
        ' This call sits outside the Try, so an exception thrown while building the command is not
        ' reported by this method's handler and reaches the caller.
        cmKSF = CRECOMM(strPcSQL, {strPcMANR, strPcSTORT})
        Try
            With daKSF
                .SelectCommand = cmKSF
            End With
            ' dtKSF is not cleared and no key schema is requested, so each call appends the
            ' fetched rows to any rows already in the table.
            daKSF.Fill(dtKSF)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblKostenstelle_OPEN_SQL: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up one cost centre in dtKS, which tKS_OPEN loaded, and leaves its description in
    ''' tKSBEZ. The key values must follow the primary key's column order: strPcMANR, strPcSTORT,
    ''' tKSNR. The method returns True whether or not the row exists, and if dtKS has no primary
    ''' key, Find throws and the method returns False.
    ''' </summary>
    Public Function tKS_FIND() As Boolean
        Try
            drKS = dtKS.Rows.Find({strPcMANR, strPcSTORT, tKSNR})
            If Not drKS Is Nothing Then
                tKSBEZ = drKS("KSBEZ")
            Else
                ' A miss writes the fixed text "F E H L T" into tKSBEZ, so it never keeps the
                ' previous lookup's description.
                tKSBEZ = "F E H L T"
            End If
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblKostenstelle_FIND: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses the same save pattern as tFT_UPDATE for daKS and dtKS. Afterwards the shared cmb holds
    ''' a builder for daKS.
    ''' </summary>
    Public Function tKS_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daKS)
            daKS.Update(dtKS)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblKostenstelle_UPDATE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of tKS_OPEN for the same three fields. It handles its result and the subWAIT
    ''' call the same way as tFT_CLOSE.
    ''' </summary>
    Public Function tKS_CLOSE() As Boolean
        Try
            cmKS.Dispose()
            daKS.Dispose()
            dtKS.Clear()
            dtKS.Dispose()
            tKS_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblKostenstelle_CLOSE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of tKS_OPEN_SQL. It releases the cmKSF command that CRECOMM produced, together
    ''' with daKSF and dtKSF.
    ''' </summary>
    Public Function tKSF_CLOSE() As Boolean
        Try
            cmKSF.Dispose()
            daKSF.Dispose()
            dtKSF.Clear()
            dtKSF.Dispose()
            tKSF_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblKostenstelle_CLOSE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "tblEinstellungen(lokal)"
    ''' <summary>
    ''' Loads the local settings table from conLOC, a different connection from the conFIL used for
    ''' cost centres and parameters. Unlike tKS_OPEN, it does not clear dtLE first. Because
    ''' AddWithKey gives the table a primary key, a repeated Fill refreshes rows with matching keys
    ''' instead of duplicating them.
    ''' </summary>
    Public Function tLE_OPEN() As Boolean
        Try
            With cmLE
                .Connection = conLOC
                .CommandText = "tblEinstellungen"
                .CommandType = CommandType.TableDirect
            End With
            With daLE
                .SelectCommand = cmLE
            End With
            daLE.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daLE.Fill(dtLE)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblEinstellungen(lokal)_OPEN: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the settings row whose key equals lngPcOBJNR into tLEF01 to tLEF05 and tLEOBJNR.
    ''' tLEOBJNR doubles as the found flag: it holds lngPcOBJNR on a hit and 0 on a miss, while the
    ''' method returns True in both cases.
    ''' </summary>
    Public Function tLE_FIND() As Boolean
        Try
            ' The five values are reset before the lookup, so a miss or a DBNull column leaves an
            ' empty string instead of the previous row's value. Example: if object 3 had LEF02 set
            ' and object 4 has it NULL, then after looking up 4, tLEF02 is "" and not object 3's
            ' value.
            tLEF01 = ""
            tLEF02 = ""
            tLEF03 = ""
            tLEF04 = ""
            tLEF05 = ""

            ' The key array has a single element here, so dtLE's primary key must have exactly one
            ' column; otherwise Find throws and the method returns False.
            drLE = dtLE.Rows.Find({lngPcOBJNR})
            If Not drLE Is Nothing Then
                tLEOBJNR = lngPcOBJNR
                If Not drLE("LEF01") Is System.DBNull.Value Then
                    tLEF01 = drLE("LEF01")
                End If
                If Not drLE("LEF02") Is System.DBNull.Value Then
                    tLEF02 = drLE("LEF02")
                End If
                If Not drLE("LEF03") Is System.DBNull.Value Then
                    tLEF03 = drLE("LEF03")
                End If
                If Not drLE("LEF04") Is System.DBNull.Value Then
                    tLEF04 = drLE("LEF04")
                End If
                If Not drLE("LEF05") Is System.DBNull.Value Then
                    tLEF05 = drLE("LEF05")
                End If
            Else
                tLEOBJNR = 0
            End If
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblEinstellungen(lokal)_FIND: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the dtLE changes back over the local connection, with commands generated the same way
    ''' as in tFT_UPDATE.
    ''' </summary>
    Public Function tLE_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daLE)
            daLE.Update(dtLE)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblEinstellungen(lokal)_UPDATE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Releases the local settings objects, with the same result handling and subWAIT call as
    ''' tFT_CLOSE.
    ''' </summary>
    Public Function tLE_CLOSE() As Boolean
        Try
            cmLE.Dispose()
            daLE.Dispose()
            dtLE.Clear()
            dtLE.Dispose()
            tLE_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblEinstellungen(lokal)_CLOSE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "tblMonatsabschluss (nur qs.time)"
    ''' <summary>
    ''' Fills dtMOF through daMOF using cmMOF as it stands. This method sets neither a connection
    ''' nor command text, so the caller must prepare cmMOF first. No key schema is requested and
    ''' dtMOF is not cleared, so repeated calls add rows.
    ''' </summary>
    Public Function tMO_OPEN_SQL() As Boolean
        Try
            With daMOF
                .SelectCommand = cmMOF
            End With
            daMOF.Fill(dtMOF)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblMonatsabschluss_OPEN_SQL: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 51) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Counterpart of tMO_OPEN_SQL. It releases cmMOF, daMOF and dtMOF.
    ''' </summary>
    Public Function tMOF_CLOSE() As Boolean
        Try
            cmMOF.Dispose()
            daMOF.Dispose()
            dtMOF.Clear()
            dtMOF.Dispose()
            tMOF_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblAbteilung_CLOSE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

#Region "tblParameter (qtmfil10)"
    ''' <summary>
    ''' Loads the parameter table from conFIL into dtPF together with its primary key, which
    ''' tPF_FIND and tPF_UPDATE need. It then derives tPFBUNEU from the row count.
    ''' </summary>
    Public Function tPF_OPEN() As Boolean
        Try
            With cmPF
                .Connection = conFIL
                .CommandText = "tblParameter"
                .CommandType = CommandType.TableDirect
            End With
            With daPF
                .SelectCommand = cmPF
            End With
            daPF.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daPF.Fill(dtPF)
            ' Addition binds tighter than &, so the row count plus one is computed first and seven
            ' zeros are then appended as text. Example: with 2 rows this gives 3 & "0000000",
            ' which is "30000000"; with 11 rows it gives "120000000". The count is read from
            ' cDB.dtPF.
            tPFBUNEU = cDB.dtPF.Rows.Count + 1 & "0000000"
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblParameter(QTMFIL10)_OPEN: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like tKS_OPEN_SQL for parameters. strPcSQL must be set first, CRECOMM runs outside the
    ''' Try, and dtPFF gains rows on each call because it is never cleared.
    ''' </summary>
    Public Function tPF_OPEN_SQL() As Boolean
        cmPFF = CRECOMM(strPcSQL, {strPcMANR, strPcSTORT})
        Try
            With daPFF
                .SelectCommand = cmPFF
            End With
            daPFF.Fill(dtPFF)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblParameter(QTMFIL10)_OPEN_SQL: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the parameter row for strPcMANR and strPcSTORT into the tPF fields. Nullable columns
    ''' fall back to defaults, and the method returns True whether or not the row exists.
    ''' </summary>
    Public Function tPF_FIND() As Boolean
        Try
            drPF = dtPF.Rows.Find({strPcMANR, strPcSTORT})
            If Not drPF Is Nothing Then
                tPFPENR = drPF("PFPENR")
                '---------------------------------------------------------------
                If Not drPF("PFSTDKAL") Is System.DBNull.Value Then
                    tPFSTDKAL = drPF("PFSTDKAL")
                Else
                    tPFSTDKAL = 0
                End If
                '---------------------------------------------------------------
                If Not drPF("PFINTVAL") Is System.DBNull.Value Then
                    tPFINTVAL = drPF("PFINTVAL")
                Else
                    tPFINTVAL = 1
                End If
                '---------------------------------------------------------------
                If Not drPF("PFLIZENZ") Is System.DBNull.Value Then
                    tPFLIZENZ = drPF("PFLIZENZ")
                Else
                    tPFLIZENZ = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFSMTP") Is System.DBNull.Value Then
                    tPFSMTP = drPF("PFSMTP")
                Else
                    tPFSMTP = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFEMUSR") Is System.DBNull.Value Then
                    tPFEMUSR = drPF("PFEMUSR")
                Else
                    tPFEMUSR = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFEMPWD") Is System.DBNull.Value Then
                    tPFEMPWD = drPF("PFEMPWD")
                Else
                    tPFEMPWD = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFEMPORT") Is System.DBNull.Value Then
                    tPFEMPORT = drPF("PFEMPORT")
                Else
                    tPFEMPORT = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFEMEIG") Is System.DBNull.Value Then
                    tPFEMEIG = drPF("PFEMEIG")
                Else
                    tPFEMEIG = ""
                End If
                '---------------------------------------------------------------
                tPFEMAUTH = drPF("PFEMAUTH")
                tPFEMSSL = drPF("PFEMSSL")
                tPFFREIMO = drPF("PFFREIMO")
                tPFFREIDI = drPF("PFFREIDI")
                tPFFREIMI = drPF("PFFREIMI")
                tPFFREIDO = drPF("PFFREIDO")
                tPFFREIFR = drPF("PFFREIFR")
                tPFFREISA = drPF("PFFREISA")
                tPFFREISO = drPF("PFFREISO")
                tPFFREIFT = drPF("PFFREIFT")
                ' PFSTDARBTAG falls back to 5 both for NULL and for a stored 0; any other value is
                ' taken as it is. Example: 0 gives 5, NULL gives 5, and 6 gives 6.
                If Not drPF("PFSTDARBTAG") Is System.DBNull.Value Then
                    If drPF("PFSTDARBTAG") = 0 Then
                        tPFSTDARBTAG = 5
                    Else
                        tPFSTDARBTAG = drPF("PFSTDARBTAG")
                    End If
                Else
                    tPFSTDARBTAG = 5
                End If
                If Not drPF("PFSFTP") Is System.DBNull.Value Then
                    tPFSFTP = drPF("PFSFTP")
                Else
                    tPFSFTP = False
                End If
                If Not drPF("PFFTPADR") Is System.DBNull.Value Then
                    tPFFTPADR = drPF("PFFTPADR")
                Else
                    tPFFTPADR = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFFTPUSR") Is System.DBNull.Value Then
                    tPFFTPUSR = drPF("PFFTPUSR")
                Else
                    tPFFTPUSR = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFFTPPWD") Is System.DBNull.Value Then
                    tPFFTPPWD = drPF("PFFTPPWD")
                Else
                    tPFFTPPWD = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFFTPSTO") Is System.DBNull.Value Then
                    tPFFTPSTO = drPF("PFFTPSTO")
                Else
                    tPFFTPSTO = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFFTPFPT") Is System.DBNull.Value Then
                    tPFFTPFPT = drPF("PFFTPFPT")
                Else
                    tPFFTPFPT = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFEXPATH") Is System.DBNull.Value Then
                    tPFEXPATH = drPF("PFEXPATH")
                Else
                    tPFEXPATH = ""
                End If
                '---------------------------------------------------------------
                If Not drPF("PFBUNR") Is System.DBNull.Value Then
                    ' PFBUNR defaults to 1 when NULL, unlike PFPNTRANS and PFAUTRANS below, which
                    ' default to 0.
                    tPFBUNR = drPF("PFBUNR")
                Else
                    tPFBUNR = 1
                End If
                '---------------------------------------------------------------
                If Not drPF("PFPNTRANS") Is System.DBNull.Value Then
                    tPFPNTRANS = drPF("PFPNTRANS")
                Else
                    tPFPNTRANS = 0
                End If
                '---------------------------------------------------------------
                If Not drPF("PFAUTRANS") Is System.DBNull.Value Then
                    tPFAUTRANS = drPF("PFAUTRANS")
                Else
                    tPFAUTRANS = 0
                End If
                '---------------------------------------------------------------
                If Not drPF("PFBILD") Is System.DBNull.Value Then
                    tPFBILD = drPF("PFBILD")
                Else
                    tPFBILD = ""
                End If

            Else
                ' When no row matches, every field but tPFLIZENZ is reset to the same default used
                ' for a NULL column, so nothing else is kept from a previous call.
                tPFPENR = 0
                tPFSTDKAL = 0
                tPFINTVAL = 1
                tPFEMEIG = ""
                tPFFREIMO = False
                tPFFREIDI = False
                tPFFREIMI = False
                tPFFREIDO = False
                tPFFREIFR = False
                tPFFREISA = False
                tPFFREISO = False
                tPFFREIFT = False
                tPFSTDARBTAG = 5
                tPFSFTP = False
                tPFFTPFPT = ""
                tPFBUNR = 1
                tPFPNTRANS = 0
                tPFAUTRANS = 0
                '-------------------------------------------------------
                tPFSMTP = ""
                tPFEMUSR = ""
                tPFEMPWD = ""
                tPFEMPORT = ""
                tPFEMAUTH = False
                tPFEMSSL = False
                '-------------------------------------------------------
                tPFFTPADR = ""
                tPFFTPUSR = ""
                tPFFTPPWD = ""
                tPFFTPSTO = ""
                '-------------------------------------------------------
                tPFEXPATH = ""
                '-------------------------------------------------------
                tPFBILD = ""
            End If
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblParameter(QTMFIL10)_FIND: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves the dtPF changes through a freshly built command builder, as in tFT_UPDATE. The
    ''' generated statements rely on the primary key that tPF_OPEN requested.
    ''' </summary>
    Public Function tPF_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daPF)
            daPF.Update(dtPF)
            Return True
        Catch ex As Exception
            strPcERRMES = "Error tblParameter(QTMFIL10)_UPDATE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Releases the parameter objects. tPFBUNEU and the values copied by tPF_FIND are separate
    ''' fields, so they keep their values after close.
    ''' </summary>
    Public Function tPF_CLOSE() As Boolean
        Try
            cmPF.Dispose()
            daPF.Dispose()
            dtPF.Clear()
            dtPF.Dispose()
            tPF_CLOSE = True
            subWAIT(100)
        Catch ex As Exception
            strPcERRMES = "Error tblParameter(QTMFIL10)_CLOSE: " & ex.Message & vbLf & _
                          "Reason: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50) & vbLf & _
                          "Source: " & Microsoft.VisualBasic.Right(ex.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region


End Class
