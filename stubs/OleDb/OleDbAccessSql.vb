' Part of the System.Data.OleDb stand-in: replaces the Access (Jet/ACE) SQL engine. Translates the Access SQL the
' programs send into SQLite SQL, converts parameter values to the stored forms (True = -1, dates as
' 'yyyy-MM-dd HH:mm:ss') and adds the Access functions Format, DatePart, Left and Date() as SQLite functions that
' call the Visual Basic runtime (IIf is SQLite's own iif).
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend NotInheritable Class OleDbAccessSql

        Private Const DATUMFORMAT As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>
        ''' Access SQL to SQLite: ? and @name placeholders become positional ?, #mm/dd/yyyy# literals and True/False
        ''' become stored values, Left( is quoted (a keyword in SQLite), "DELETE t.* FROM t" and "FROM(t)" lose the
        ''' Access parts, "UPDATE t SET t.col" loses the qualifier, DDL gets COUNTER as auto-increment key, TEXT
        ''' compared without case and BIT as never Null (a Null written becomes 0, as in Access). "CREATE INDEX … WITH PRIMARY" and "DROP INDEX i ON t" of the primary key rebuild the table.
        ''' Text inside '…' literals stays as it is.
        ''' </summary>
        Friend Shared Function funSQL(strSQL As String, con As SqliteConnection) As String
            Dim m As Match = Regex.Match(strSQL, "^\s*(?:CREATE\s+(?:UNIQUE\s+)?INDEX\s+\[?(\w+)\]?\s+ON\s+\[?(\w+)\]?\s*\(([^)]*)\)\s*WITH\s+PRIMARY|DROP\s+INDEX\s+\[?(\w+)\]?\s+ON\s+\[?(\w+)\]?)\s*;?\s*$", RegexOptions.IgnoreCase)
            If m.Success AndAlso m.Groups(2).Success Then Return funPRIMARY(con, m.Groups(2).Value, m.Groups(3).Value)
            If m.Success Then
                If CLng(funABFRAGE(con, "SELECT count(*) FROM sqlite_master WHERE type='index' AND name=? COLLATE NOCASE", m.Groups(4).Value)) > 0 Then Return "DROP INDEX [" & m.Groups(4).Value & "]"
                Return funPRIMARY(con, m.Groups(5).Value, Nothing)
            End If
            Dim strUPDTAB As String = Regex.Match(strSQL, "^\s*UPDATE\s+\[?(\w+)\]?\s+SET\b", RegexOptions.IgnoreCase).Groups(1).Value
            Dim bolDDL As Boolean = Regex.IsMatch(strSQL, "^\s*(CREATE|ALTER)\s+TABLE\b", RegexOptions.IgnoreCase)
            Dim arrTEIL() As String = Regex.Split(strSQL, "('(?:[^']|'')*')")
            For i As Integer = 0 To arrTEIL.Length - 1 Step 2
                Dim s As String = arrTEIL(i)
                s = Regex.Replace(s, "#(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d{2})(?::(\d{2}))?)?#", AddressOf funLITERAL)
                s = Regex.Replace(s, "\?|@\w+", "?")
                s = Regex.Replace(s, "\bTrue\b", "-1", RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "\bFalse\b", "0", RegexOptions.IgnoreCase)
                s = Regex.Replace(s, "\bLeft\s*\(", "[Left](", RegexOptions.IgnoreCase)
                If strUPDTAB <> "" Then s = Regex.Replace(s, "\[?\b" & strUPDTAB & "\]?\.", "", RegexOptions.IgnoreCase)
                If bolDDL Then
                    s = Regex.Replace(s, "\bCOUNTER\s+PRIMARY\s+KEY\b", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
                    s = Regex.Replace(s, "\b(TEXT|MEMO|CHAR|VARCHAR)\b(\s*\(\s*\d+\s*\))?", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
                    s = Regex.Replace(s, "\b(BIT|YESNO)\b", "$1 NOT NULL ON CONFLICT REPLACE DEFAULT 0", RegexOptions.IgnoreCase)
                End If
                arrTEIL(i) = s
            Next
            strSQL = String.Concat(arrTEIL)
            strSQL = Regex.Replace(strSQL, "^\s*DELETE\s+.*?\bFROM\b", "DELETE FROM", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            strSQL = Regex.Replace(strSQL, "\bFROM\s*\(\s*(\[?\w+\]?)\s*\)", "FROM $1", RegexOptions.IgnoreCase)
            ' Access compares the text of Format(...) with a number as a number; SQLite needs the number as text.
            Return Regex.Replace(strSQL, "(\bFormat\((?:[^()]|\([^()]*\))*\)\)*)\s*=\s*(\d+)\b", "$1='$2'", RegexOptions.IgnoreCase)
        End Function

        ''' <summary>#mm/dd/yyyy[ hh:mm[:ss]]# as the stored date text.</summary>
        Private Shared Function funLITERAL(m As Match) As String
            Dim g As GroupCollection = m.Groups
            Dim datWERT As New DateTime(CInt(g(3).Value), CInt(g(1).Value), CInt(g(2).Value), CInt("0" & g(4).Value), CInt("0" & g(5).Value), CInt("0" & g(6).Value))
            Return "'" & datWERT.ToString(DATUMFORMAT, CultureInfo.InvariantCulture) & "'"
        End Function

        ''' <summary>
        ''' Script that gives table strTAB the primary key strKEY (column list; Nothing = no key): SQLite cannot change
        ''' the key of a table, so the table is created anew from its own CREATE text and the rows copied over.
        ''' </summary>
        Private Shared Function funPRIMARY(con As SqliteConnection, strTAB As String, strKEY As String) As String
            Dim objALT As Object = funABFRAGE(con, "SELECT sql FROM sqlite_master WHERE type='table' AND name=? COLLATE NOCASE", strTAB)
            If Convert.IsDBNull(objALT) OrElse objALT Is Nothing Then Throw New InvalidOperationException("Die Tabelle '" & strTAB & "' wurde nicht gefunden.")
            Dim strNEU As String = Regex.Replace(CStr(objALT), ",\s*(CONSTRAINT\s+\S+\s+)?PRIMARY\s+KEY\s*\([^)]*\)", "", RegexOptions.IgnoreCase)
            strNEU = Regex.Replace(strNEU, "\s+PRIMARY\s+KEY(\s+(ASC|DESC))?(\s+AUTOINCREMENT)?", "", RegexOptions.IgnoreCase)
            If strKEY IsNot Nothing Then strNEU = strNEU.Substring(0, strNEU.LastIndexOf(")"c)) & ", PRIMARY KEY (" & strKEY & "))"
            Dim objINDEX As Object = funABFRAGE(con, "SELECT group_concat(sql, '; ') FROM sqlite_master WHERE type='index' AND tbl_name=? COLLATE NOCASE AND sql IS NOT NULL", strTAB)
            Return "BEGIN; ALTER TABLE [" & strTAB & "] RENAME TO [" & strTAB & "_ALT]; " & strNEU & "; INSERT INTO [" & strTAB & "] SELECT * FROM [" &
                strTAB & "_ALT]; DROP TABLE [" & strTAB & "_ALT]; " & If(Convert.IsDBNull(objINDEX), "", objINDEX.ToString() & "; ") & "COMMIT;"
        End Function

        Private Shared Function funABFRAGE(con As SqliteConnection, strSQL As String, objWERT As Object) As Object
            Using cmd As New SqliteCommand(strSQL, con)
                cmd.Parameters.Add(New SqliteParameter() With {.Value = objWERT})
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>A parameter value as Access stores it: True -1, False 0, dates as text, Nothing as Null.</summary>
        Friend Shared Function funWERT(objWERT As Object) As Object
            If objWERT Is Nothing Then Return DBNull.Value
            If TypeOf objWERT Is Boolean Then Return If(CBool(objWERT), -1L, 0L)
            If TypeOf objWERT Is DateTime Then Return CDate(objWERT).ToString(DATUMFORMAT, CultureInfo.InvariantCulture)
            If TypeOf objWERT Is Decimal Then Return CDbl(objWERT)
            Return objWERT
        End Function

        ''' <summary>A stored date text as Date (for Format and DatePart); other values stay as they are.</summary>
        Friend Shared Function funALSDATUM(objWERT As Object) As Object
            If TypeOf objWERT Is String AndAlso Regex.IsMatch(CStr(objWERT), "^\d{4}-\d{2}-\d{2}( \d{2}:\d{2}(:\d{2})?)?$") Then
                Return DateTime.Parse(CStr(objWERT), CultureInfo.InvariantCulture)
            End If
            Return objWERT
        End Function

    End Class

    ''' <summary>Access Format(value[, format]) through the Visual Basic runtime, e.g. Format([EPVON],'00\:00').</summary>
    <SqliteFunction(Name:="FORMAT", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class OleDbFunctionFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If args.Length = 0 OrElse Convert.IsDBNull(args(0)) Then Return DBNull.Value
            Return Microsoft.VisualBasic.Strings.Format(OleDbAccessSql.funALSDATUM(args(0)), If(args.Length > 1, CStr(args(1)), ""))
        End Function
    End Class

    ''' <summary>Access DatePart(interval, date[, firstdayofweek[, firstweekofyear]]), e.g. DatePart('WW',[d],2,2).</summary>
    <SqliteFunction(Name:="DATEPART", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class OleDbFunctionDatePart
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If args.Length < 2 OrElse Convert.IsDBNull(args(1)) Then Return DBNull.Value
            Return Microsoft.VisualBasic.DateAndTime.DatePart(CStr(args(0)).ToLowerInvariant(), OleDbAccessSql.funALSDATUM(args(1)),
                CType(If(args.Length > 2, CInt(args(2)), 1), FirstDayOfWeek), CType(If(args.Length > 3, CInt(args(3)), 1), FirstWeekOfYear))
        End Function
    End Class

    ''' <summary>Access Left(text, n).</summary>
    <SqliteFunction(Name:="LEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class OleDbFunctionLeft
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If Convert.IsDBNull(args(0)) Then Return DBNull.Value
            Return Microsoft.VisualBasic.Strings.Left(CStr(args(0)), CInt(args(1)))
        End Function
    End Class

    ''' <summary>Access Date(): today at midnight, stored like every date.</summary>
    <SqliteFunction(Name:="DATE", Arguments:=0, FuncType:=FunctionType.Scalar)>
    Friend Class OleDbFunctionDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Return DateTime.Today.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
