Imports System.Data.OleDb

Partial Public Class clsDB

#Region "tblPersonal"

    ''' <summary>
    ''' Loads all of tblPersonal into dtPN and gives it a three-column key, which tPN_FIND depends
    ''' on. The objects cmPN, daPN and dtPN are never created here. If any of them is Nothing, the
    ''' resulting exception is caught and the function returns False.
    ''' </summary>
    Public Function tPN_OPEN() As Boolean
        Try
            ' Emptying the table first makes every call a fresh load, rather than a merge with
            ' rows left over from an earlier call.
            dtPN.Clear()

            With cmPN
                .Connection = conFIL
                .CommandText = "tblPersonal"
                .CommandType = CommandType.TableDirect
            End With

            With daPN
                .SelectCommand = cmPN
            End With

            ' AddWithKey brings the column schema along with the data, so the named columns below
            ' exist once Fill has run.
            daPN.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daPN.Fill(dtPN)

            ' Sets the key explicitly in the order client, site, number. tPN_FIND must pass its
            ' lookup values in this same order. Because key columns reject nulls, PNMANR, PNSTORT
            ' and PNNR are never DBNull in dtPN.
            dtPN.PrimaryKey = New DataColumn() {dtPN.Columns("PNMANR"),
                                                dtPN.Columns("PNSTORT"),
                                                dtPN.Columns("PNNR")}

            tPN_OPEN = True
        Catch excError As Exception
            ' Errors never propagate to the caller; they become a modal message box and a False
            ' result. The Reason and Source lines are the last 51 and last 50 characters of the
            ' stack trace, so they show nearly the same text. strPcERRMES is overwritten by every
            ' failing call.
            strPcERRMES = "Error tblPersonal_OPEN: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 51) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPN_OPEN = False
        End Try
    End Function

    ''' <summary>
    ''' Fills dtPNF from the caller-prepared cmPNF. The table is not cleared and no key is
    ''' requested, so calling this again appends the rows a second time.
    ''' </summary>
    Public Function tPN_OPEN_SQL() As Boolean
        Try
            With daPNF
                .SelectCommand = cmPNF
            End With

            daPNF.Fill(dtPNF)
            tPN_OPEN_SQL = True
        Catch excError As Exception
            strPcERRMES = "Error tblPersonal_OPEN_SQL: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 51) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPN_OPEN_SQL = False
        End Try
    End Function

    ''' <summary>
    ''' Works like tPN_OPEN_SQL but on the third set. Its error text uses the same
    ''' "tblPersonal_OPEN_SQL" label, so the message does not tell the two functions apart.
    ''' </summary>
    Public Function tPN_OPEN_SQL_2() As Boolean
        Try
            With daPNF2
                .SelectCommand = cmPNF2
            End With

            daPNF2.Fill(dtPNF2)
            tPN_OPEN_SQL_2 = True
        Catch excError As Exception
            strPcERRMES = "Error tblPersonal_OPEN_SQL: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 51) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPN_OPEN_SQL_2 = False
        End Try
    End Function

    ''' <summary>
    ''' Copies one employee into the tPN fields. It returns True both when the row is found and when
    ''' it is not; the caller tells the two apart by checking drPN for Nothing. False means an
    ''' exception, for example when tPN_OPEN has not set the key and Rows.Find throws.
    ''' </summary>
    Public Function tPN_FIND() As Boolean
        Try
            ' The search values are strPcMANR and strPcSTORT, which are set outside this class,
            ' plus tPNNR, which the caller must set before calling.
            drPN = dtPN.Rows.Find(New Object() {strPcMANR, strPcSTORT, tPNNR})

            If Not drPN Is Nothing Then
                ' PNID and PNAKTIV are copied without a DBNull check. A null in either one throws,
                ' and the function returns False with only the fields before the failure filled
                ' in.
                tPNID = drPN("PNID")
                tPNMANR = drPN("PNMANR")
                tPNSTORT = drPN("PNSTORT")
                tPNNR = drPN("PNNR")
                tPNAKTIV = drPN("PNAKTIV")

                ' Assigning DBNull to a String or Date field would throw, so every nullable column
                ' gets a default instead. Text columns become "", and dates become Nothing, which
                ' is Date's default value.
                If Not drPN("PNANREDE") Is System.DBNull.Value Then tPNANREDE = drPN("PNANREDE") Else tPNANREDE = ""
                If Not drPN("PNTITEL") Is System.DBNull.Value Then tPNTITEL = drPN("PNTITEL") Else tPNTITEL = ""
                If Not drPN("PNNACH") Is System.DBNull.Value Then tPNNACH = drPN("PNNACH") Else tPNNACH = ""
                If Not drPN("PNVOR") Is System.DBNull.Value Then tPNVOR = drPN("PNVOR") Else tPNVOR = ""
                If Not drPN("PNZUSATZ") Is System.DBNull.Value Then tPNZUSATZ = drPN("PNZUSATZ") Else tPNZUSATZ = ""
                If Not drPN("PNSTRASSE") Is System.DBNull.Value Then tPNSTRASSE = drPN("PNSTRASSE") Else tPNSTRASSE = ""
                If Not drPN("PNHAUSNR") Is System.DBNull.Value Then tPNHAUSNR = drPN("PNHAUSNR") Else tPNHAUSNR = ""
                If Not drPN("PNPLZ") Is System.DBNull.Value Then tPNPLZ = drPN("PNPLZ") Else tPNPLZ = ""
                If Not drPN("PNORT") Is System.DBNull.Value Then tPNORT = drPN("PNORT") Else tPNORT = ""
                If Not drPN("PNLAND") Is System.DBNull.Value Then tPNLAND = drPN("PNLAND") Else tPNLAND = ""
                If Not drPN("PNTELEFON") Is System.DBNull.Value Then tPNTELEFON = drPN("PNTELEFON") Else tPNTELEFON = ""
                If Not drPN("PNMOBIL") Is System.DBNull.Value Then tPNMOBIL = drPN("PNMOBIL") Else tPNMOBIL = ""
                If Not drPN("PNEMAIL") Is System.DBNull.Value Then tPNEMAIL = drPN("PNEMAIL") Else tPNEMAIL = ""
                If Not drPN("PNKST") Is System.DBNull.Value Then tPNKST = drPN("PNKST") Else tPNKST = ""
                If Not drPN("PNABTL") Is System.DBNull.Value Then tPNABTL = drPN("PNABTL") Else tPNABTL = ""
                If Not drPN("PNABTLTEL") Is System.DBNull.Value Then tPNABTLTEL = drPN("PNABTLTEL") Else tPNABTLTEL = ""
                If Not drPN("PNABTLPOS") Is System.DBNull.Value Then tPNABTLPOS = drPN("PNABTLPOS") Else tPNABTLPOS = ""
                If Not drPN("PNGEBURT") Is System.DBNull.Value Then tPNGEBURT = drPN("PNGEBURT") Else tPNGEBURT = Nothing
                If Not drPN("PNGEBORT") Is System.DBNull.Value Then tPNGEBORT = drPN("PNGEBORT") Else tPNGEBORT = ""
                If Not drPN("PNGESCHLECHT") Is System.DBNull.Value Then tPNGESCHLECHT = drPN("PNGESCHLECHT") Else tPNGESCHLECHT = ""
                ' Unlike the other text columns, a null PNFAMSTA becomes the string "0", not "".
                If Not drPN("PNFAMSTA") Is System.DBNull.Value Then tPNFAMSTA = drPN("PNFAMSTA") Else tPNFAMSTA = "0"
                If Not drPN("PNNAT") Is System.DBNull.Value Then tPNNAT = drPN("PNNAT") Else tPNNAT = ""
                If Not drPN("PNBEMERKUNG") Is System.DBNull.Value Then tPNBEMERKUNG = drPN("PNBEMERKUNG") Else tPNBEMERKUNG = ""
                If Not drPN("PNMMAZ") Is System.DBNull.Value Then tPNMMAZ = drPN("PNMMAZ") Else tPNMMAZ = 0
                ' A null PNARBTAG becomes 5, while the other numeric columns default to 0. For
                ' example, a record with no value there yields tPNARBTAG = 5.
                If Not drPN("PNARBTAG") Is System.DBNull.Value Then tPNARBTAG = drPN("PNARBTAG") Else tPNARBTAG = 5
                If Not drPN("PNWOAZ") Is System.DBNull.Value Then tPNWOAZ = drPN("PNWOAZ") Else tPNWOAZ = 0

                ' The column value is converted to Boolean at run time. A stored False and a null
                ' both end as tPNFLEX = False.
                If Not drPN("PNFLEX") Is System.DBNull.Value Then
                    If drPN("PNFLEX") Then
                        tPNFLEX = True
                    Else
                        tPNFLEX = False
                    End If
                Else
                    tPNFLEX = False
                End If

                ' The If operator returns Object here, and the value is converted to the field's
                ' type on assignment. For example, a stored 2.5 in PNURLTAGE gives tPNURLTAGE =
                ' 2.5, and a null gives 0.
                tPNZKANF = If(drPN("PNZKANF") Is System.DBNull.Value, 0, drPN("PNZKANF"))
                tPNZKSALDO = If(drPN("PNZKSALDO") Is System.DBNull.Value, 0, drPN("PNZKSALDO"))
                If Not drPN("PNZWURL") Is System.DBNull.Value Then tPNZWURL = drPN("PNZWURL") Else tPNZWURL = 0
                tPNURLTAGE = If(drPN("PNURLTAGE") Is System.DBNull.Value, 0, drPN("PNURLTAGE"))

                If Not drPN("PNURLANF") Is System.DBNull.Value Then tPNURLANF = drPN("PNURLANF") Else tPNURLANF = 0
                If Not drPN("PNRESTURL") Is System.DBNull.Value Then tPNRESTURL = drPN("PNRESTURL") Else tPNRESTURL = 0
                If Not drPN("PNVERFURL") Is System.DBNull.Value Then tPNVERFURL = drPN("PNVERFURL") Else tPNVERFURL = 0
                If Not drPN("PNEIN1") Is System.DBNull.Value Then tPNEIN1 = drPN("PNEIN1") Else tPNEIN1 = Nothing
                If Not drPN("PNAUS1") Is System.DBNull.Value Then tPNAUS1 = drPN("PNAUS1") Else tPNAUS1 = Nothing
                If Not drPN("PNEIN2") Is System.DBNull.Value Then tPNEIN2 = drPN("PNEIN2") Else tPNEIN2 = Nothing
                If Not drPN("PNAUS2") Is System.DBNull.Value Then tPNAUS2 = drPN("PNAUS2") Else tPNAUS2 = Nothing
                If Not drPN("PNEIN3") Is System.DBNull.Value Then tPNEIN3 = drPN("PNEIN3") Else tPNEIN3 = Nothing
                If Not drPN("PNAUS3") Is System.DBNull.Value Then tPNAUS3 = drPN("PNAUS3") Else tPNAUS3 = Nothing
                If Not drPN("PNZMNR") Is System.DBNull.Value Then tPNZMNR = drPN("PNZMNR") Else tPNZMNR = ""
                If Not drPN("PNAENDDAT") Is System.DBNull.Value Then tPNAENDDAT = drPN("PNAENDDAT") Else tPNAENDDAT = Nothing
                If Not drPN("PNAENDUSR") Is System.DBNull.Value Then tPNAENDUSR = drPN("PNAENDUSR") Else tPNAENDUSR = ""
                If Not drPN("PNPICPATH") Is System.DBNull.Value Then tPNPICPATH = drPN("PNPICPATH") Else tPNPICPATH = ""
                ' Null colour and font columns fall back to the fixed constants &HFF000000 and
                ' &HFFFFFFFF.
                If Not drPN("PNFARBE") Is System.DBNull.Value Then tPNFARBE = drPN("PNFARBE") Else tPNFARBE = &HFF000000
                If Not drPN("PNFONT") Is System.DBNull.Value Then tPNFONT = drPN("PNFONT") Else tPNFONT = &HFFFFFFFF

                ' PNZKSALDO, PNZKANF and PNFLEX were already read above. These later assignments
                ' are the ones that determine the final field values.
                If Not drPN("PNZKABDAT") Is System.DBNull.Value Then tPNZKABDAT = drPN("PNZKABDAT") Else tPNZKABDAT = 0
                If Not drPN("PNZKSALDO") Is System.DBNull.Value Then tPNZKSALDO = drPN("PNZKSALDO") Else tPNZKSALDO = 0
                If Not drPN("PNZKANF") Is System.DBNull.Value Then tPNZKANF = drPN("PNZKANF") Else tPNZKANF = 0
                If Not drPN("PNZKTO") Is System.DBNull.Value Then tPNZKTO = drPN("PNZKTO") Else tPNZKTO = False
                If Not drPN("PNFLEX") Is System.DBNull.Value Then tPNFLEX = drPN("PNFLEX") Else tPNFLEX = False

                ' Each of the twelve numbered columns maps DBNull to 0. Otherwise the stored value
                ' is converted to Double.
                tPNUEAUS01 = If(drPN("PNUEAUS01") Is System.DBNull.Value, 0, drPN("PNUEAUS01"))
                tPNUEAUS02 = If(drPN("PNUEAUS02") Is System.DBNull.Value, 0, drPN("PNUEAUS02"))
                tPNUEAUS03 = If(drPN("PNUEAUS03") Is System.DBNull.Value, 0, drPN("PNUEAUS03"))
                tPNUEAUS04 = If(drPN("PNUEAUS04") Is System.DBNull.Value, 0, drPN("PNUEAUS04"))
                tPNUEAUS05 = If(drPN("PNUEAUS05") Is System.DBNull.Value, 0, drPN("PNUEAUS05"))
                tPNUEAUS06 = If(drPN("PNUEAUS06") Is System.DBNull.Value, 0, drPN("PNUEAUS06"))
                tPNUEAUS07 = If(drPN("PNUEAUS07") Is System.DBNull.Value, 0, drPN("PNUEAUS07"))
                tPNUEAUS08 = If(drPN("PNUEAUS08") Is System.DBNull.Value, 0, drPN("PNUEAUS08"))
                tPNUEAUS09 = If(drPN("PNUEAUS09") Is System.DBNull.Value, 0, drPN("PNUEAUS09"))
                tPNUEAUS10 = If(drPN("PNUEAUS10") Is System.DBNull.Value, 0, drPN("PNUEAUS10"))
                tPNUEAUS11 = If(drPN("PNUEAUS11") Is System.DBNull.Value, 0, drPN("PNUEAUS11"))
                tPNUEAUS12 = If(drPN("PNUEAUS12") Is System.DBNull.Value, 0, drPN("PNUEAUS12"))

            Else
                ' On a miss the buffer is reset to blank-record defaults, with tPNAKTIV set to
                ' True. tPNNR is cleared, so the number just searched for is lost. tPNID, tPNMANR,
                ' tPNSTORT, tPNFAMSTA, tPNMMAZ, tPNARBTAG, tPNWOAZ, tPNZWURL,
                ' tPNRESTURL, tPNVERFURL and tPNFONT are not reset and keep the values from the
                ' previous call.
                tPNNR = ""
                tPNAKTIV = True
                tPNANREDE = ""
                tPNTITEL = ""
                tPNNACH = ""
                tPNVOR = ""
                tPNZUSATZ = ""
                tPNSTRASSE = ""
                tPNHAUSNR = ""
                tPNPLZ = ""
                tPNORT = ""
                tPNLAND = ""
                tPNTELEFON = ""
                tPNMOBIL = ""
                tPNEMAIL = ""
                tPNKST = ""
                tPNABTL = ""
                tPNABTLTEL = ""
                tPNABTLPOS = ""
                tPNGEBURT = Nothing
                tPNGEBORT = ""
                tPNGESCHLECHT = ""
                tPNNAT = ""
                tPNBEMERKUNG = ""
                tPNURLTAGE = 0
                tPNURLANF = 0
                tPNEIN1 = Nothing
                tPNAUS1 = Nothing
                tPNEIN2 = Nothing
                tPNAUS2 = Nothing
                tPNEIN3 = Nothing
                tPNAUS3 = Nothing
                tPNZMNR = ""
                ' This uses the same colour constant as the null case in the found branch, so a
                ' new record and a stored-null record start with the same colour value.
                tPNFARBE = &HFF000000
                tPNAENDDAT = Nothing
                tPNAENDUSR = ""
                tPNPICPATH = ""

                tPNZKABDAT = 0
                tPNZKSALDO = 0
                tPNZKANF = 0
                tPNZKTO = False
                tPNFLEX = False

                tPNUEAUS01 = 0
                tPNUEAUS02 = 0
                tPNUEAUS03 = 0
                tPNUEAUS04 = 0
                tPNUEAUS05 = 0
                tPNUEAUS06 = 0
                tPNUEAUS07 = 0
                tPNUEAUS08 = 0
                tPNUEAUS09 = 0
                tPNUEAUS10 = 0
                tPNUEAUS11 = 0
                tPNUEAUS12 = 0
            End If

            tPN_FIND = True
        Catch excError As Exception
            strPcERRMES = "Error tblPersonal_FIND: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 51) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPN_FIND = False
        End Try
    End Function

    ''' <summary>
    ''' Writes the added, modified and deleted rows of dtPN back through daPN. The command builder
    ''' creates the insert, update and delete statements from the select command and the key
    ''' information that tPN_OPEN loaded. Any failure, such as a key conflict, is shown to the user
    ''' and returns False.
    ''' </summary>
    Public Function tPN_UPDATE() As Boolean
        Try
            cmb = New OleDbCommandBuilder(daPN)
            daPN.Update(dtPN)
            tPN_UPDATE = True
        Catch excError As Exception
            strPcERRMES = "Error tblPersonal_UPDATE: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 51) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPN_UPDATE = False
        End Try
    End Function

    ''' <summary>
    ''' Disposes the full-table command, adapter and table. Clearing the rows before Dispose leaves
    ''' dtPN empty even while other code still references it.
    ''' </summary>
    Public Function tPN_CLOSE() As Boolean
        Try
            cmPN.Dispose()
            daPN.Dispose()
            dtPN.Clear()
            dtPN.Dispose()

            tPN_CLOSE = True
            ' subWAIT runs only when every disposal succeeded. On the catch path the function
            ' returns without calling it.
            subWAIT(100)
        Catch excError As Exception
            strPcERRMES = "Error tblPersonal_CLOSE: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 51) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPN_CLOSE = False
        End Try
    End Function

    ''' <summary>
    ''' Releases the second set the same way as tPN_CLOSE, but without the wait. Its error text
    ''' takes 50 characters for both stack-trace lines.
    ''' </summary>
    Public Function tPN_CLOSE_SQL() As Boolean
        Try
            cmPNF.Dispose()
            daPNF.Dispose()
            dtPNF.Clear()
            dtPNF.Dispose()

            tPN_CLOSE_SQL = True
        Catch excError As Exception
            strPcERRMES = "Error tblPersonal_CLOSE_SQL: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 50) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPN_CLOSE_SQL = False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors tPN_CLOSE_SQL for the third set and uses the same error label, so the message does
    ''' not tell the two apart.
    ''' </summary>
    Public Function tPN_CLOSE_SQL_2() As Boolean
        Try
            cmPNF2.Dispose()
            daPNF2.Dispose()
            dtPNF2.Clear()
            dtPNF2.Dispose()

            tPN_CLOSE_SQL_2 = True
        Catch excError As Exception
            strPcERRMES = "Error tblPersonal_CLOSE_SQL: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 50) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPN_CLOSE_SQL_2 = False
        End Try
    End Function

#End Region

#Region "tblPersonalKalender"

    ''' <summary>
    ''' Loads tblPersonalKalender into dtPK. Unlike tPN_OPEN, it neither clears the table first nor
    ''' sets a primary key. A repeat call therefore merges rows by whatever key AddWithKey obtains
    ''' from the schema, and appends them when no key is reported.
    ''' </summary>
    Public Function tPK_OPEN() As Boolean
        Try
            With cmPK
                .Connection = conFIL
                .CommandText = "tblPersonalKalender"
                .CommandType = CommandType.TableDirect
            End With

            With daPK
                .SelectCommand = cmPK
            End With

            daPK.MissingSchemaAction = MissingSchemaAction.AddWithKey
            daPK.Fill(dtPK)

            tPK_OPEN = True
        Catch excError As Exception
            strPcERRMES = "Error tblPersonalKalender_OPEN: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 51) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPK_OPEN = False
        End Try
    End Function

    ''' <summary>
    ''' Fills dtPKF from the caller-prepared cmPKF without clearing it first, so repeated calls add
    ''' the rows again.
    ''' </summary>
    Public Function tPK_OPEN_SQL() As Boolean
        Try
            With daPKF
                .SelectCommand = cmPKF
            End With

            daPKF.Fill(dtPKF)
            tPK_OPEN_SQL = True
        Catch excError As Exception
            strPcERRMES = "Error tblPersonalKalender_OPEN_SQL: " & excError.Message & vbLf &
                                   "Reason: " & Right(excError.StackTrace, 51) & vbLf &
                                   "Source: " & Right(excError.StackTrace, 50)
            MessageBox.Show(strPcERRMES, "QUISY Time Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            tPK_OPEN_SQL = False
        End Try
    End Function

#End Region


End Class
