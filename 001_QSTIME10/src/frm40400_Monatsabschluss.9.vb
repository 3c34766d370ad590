Partial Public Class frm40400_Monatsabschluss
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#End Region

#Region "Subroutines / Functions"

    ''' <summary>
    ''' Recomputes intPNZKVORTRAG from the fields set before the call: intJAHR, intMONAT, strPNNR,
    ''' intPNZKABDAT, intPNZKANF and the twelve monthly payout values.
    ''' </summary>
    Private Sub subSALDOZEITKTO()
        Dim strSQL As String
        '(ABDATJAHR MÜSSEN GESUCHT WERDEN)
        Dim intBEGINNJAHR As Integer
        Dim intBEGINNMONAT As Integer
        Dim intENDEJAHR As Integer
        Dim intENDEMONAT As Integer
        ' When intPNZKABDAT is not positive, no query runs and intPNZKVORTRAG keeps the opening value.
        ' intBEGINNMONAT stays 0, so the loop below subtracts months 1 to intMONAT from the
        ' opening value.
        intPNZKVORTRAG = intPNZKANF
        If intPNZKABDAT > 0 Then
            ' The first four digits are read as the year and the next two as the month, so a
            ' positive value must have at least six digits.
            intBEGINNJAHR = CInt(intPNZKABDAT.ToString.Substring(0, 4))
            intBEGINNMONAT = CInt(intPNZKABDAT.ToString.Substring(4, 2))
            intENDEMONAT = intMONAT
            intENDEJAHR = intJAHR
            ' The query's upper month bound is exclusive, so the current month is never summed. In
            ' January the bound becomes month 13 of the previous year, which still includes
            ' December.
            If intMONAT = 1 Then
                intENDEMONAT = 13
                intENDEJAHR = intJAHR - 1
            End If
            ' Only the end year is summed. For example, a start in month 7 of year Y-2 with an end
            ' in month 4 of year Y queries months 1 to 3 of year Y.
            If intENDEJAHR > intBEGINNJAHR Then
                intBEGINNJAHR = intENDEJAHR
                intBEGINNMONAT = 1
            End If
            strSQL = "SELECT tblPersonal.PNMANR, tblPersonal.PNSTORT, tblPersonal.PNNR, tblMonatsabschluss.MOMONAT, "
            strSQL += "Sum(tblMonatsabschluss.MOKTOAZ) AS SUMZKTO, tblPersonal.PNZKABDAT "
            strSQL += "From tblPersonal INNER JOIN tblMonatsabschluss ON (tblPersonal.PNNR = tblMonatsabschluss.MOPNNR) AND "
            strSQL += "(tblPersonal.PNSTORT = tblMonatsabschluss.MOSTORT) AND (tblPersonal.PNMANR = tblMonatsabschluss.MOMANR) "
            ' Grouping by year and month yields one sum per month, and the reader adds these rows
            ' together.
            strSQL += "GROUP BY tblPersonal.PNMANR, tblPersonal.PNSTORT, tblPersonal.PNNR, tblMonatsabschluss.MOJAHR, "
            strSQL += "tblMonatsabschluss.MOMONAT, tblPersonal.PNZKABDAT "
            ' OLE DB binds the ? markers by position and ignores the parameter names, so the
            ' AddWithValue calls below must stay in this order.
            strSQL += "HAVING (((tblPersonal.PNMANR)=?) AND ((tblPersonal.PNSTORT)=?) AND "
            strSQL += "((tblPersonal.PNNR)=?) And ((tblMonatsabschluss.MOJAHR) Between ? And ?) And "
            strSQL += "((tblMonatsabschluss.MOMONAT)>=? And (tblMonatsabschluss.MOMONAT)<?));"
            Using cnCOMMON As New OleDb.OleDbConnection(strPcCONFIL)
                Using cmCOMMON As New OleDb.OleDbCommand(strSQL, cnCOMMON)
                    With cmCOMMON
                        .Parameters.AddWithValue("@a1", strPcMANR)
                        .Parameters.AddWithValue("@a2", strPcSTORT)
                        .Parameters.AddWithValue("@a3", strPNNR)
                        .Parameters.AddWithValue("@a4", intBEGINNJAHR)
                        .Parameters.AddWithValue("@a5", intENDEJAHR)
                        .Parameters.AddWithValue("@a6", intBEGINNMONAT)
                        .Parameters.AddWithValue("@a7", intENDEMONAT)
                    End With
                    cnCOMMON.Open()
                    Dim drCOMMON As OleDb.OleDbDataReader = cmCOMMON.ExecuteReader
                    ' The balance starts from intPNZKANF, and months with a null sum are skipped.
                    intPNZKVORTRAG = intPNZKANF
                    While drCOMMON.Read = True
                        If drCOMMON.Item("SUMZKTO") Is Convert.DBNull Then
                        Else
                            intPNZKVORTRAG += CInt(drCOMMON.Item("SUMZKTO"))
                        End If
                    End While
                    cmCOMMON.Dispose()
                    cnCOMMON.Close()
                    cnCOMMON.Dispose()
                End Using
            End Using
        End If
        ' This bound includes intMONAT, unlike the query, so the current month's payout is
        ' subtracted. Each payout goes through funDezToMinute before it is subtracted.
        For intCNT As Integer = intBEGINNMONAT To intMONAT
            Select Case intCNT
                Case 1
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS01)
                Case 2
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS02)
                Case 3
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS03)
                Case 4
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS04)
                Case 5
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS05)
                Case 6
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS06)
                Case 7
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS07)
                Case 8
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS08)
                Case 9
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS09)
                Case 10
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS10)
                Case 11
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS11)
                Case 12
                    intPNZKVORTRAG -= funDezToMinute(dblPNUEAUS12)
            End Select
        Next intCNT
    End Sub

    ''' <summary>
    ''' Formats the value as "000.00", then reads the two digits after the separator as minutes and
    ''' the three before it as hours. For example, 15.15 becomes "015.15", which gives 15 + 15 * 60
    ''' = 915 minutes.
    ''' </summary>
    Public Function funDoubleToMinutes(ByVal dblSTDMIN As Double) As Integer
        Dim intRET As Integer
        Dim strSTUNDEN As String
        'BEISPIELE
        '001.50
        '015.15
        '100.00
        strSTUNDEN = Format(Math.Abs(dblSTDMIN), "000.00")
        intRET = CInt(strSTUNDEN.Substring(strSTUNDEN.Length - 2, 2))
        intRET += (CInt(strSTUNDEN.Substring(0, strSTUNDEN.Length - 3)) * 60)
        If dblSTDMIN < 0 Then intRET = -intRET
        Return intRET
    End Function

#End Region

End Class
