' Stand-in for System.Data.OleDb.OleDbDataReader (Access/ACE provider). Reads the rows of a Mono.Data.Sqlite reader and
' gives each column the .NET type Access would (from the declared column type: SHORT Int16, LONG/INTEGER/COUNTER
' Int32, DOUBLE Double, BIT Boolean, DATETIME DateTime, TEXT String, BYTE Byte). Its schema table carries the
' table's primary key when asked for key information (Fill with AddWithKey, FillSchema, OleDbCommandBuilder).
Imports System.Data.Common
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Wraps a SQLite reader: the constructor copies every row into lstZEILE, already converted to
    ''' the types in arrTYP, so Read only moves intZEILE through that list and the getters read from
    ''' it.
    ''' </summary>
    Public Class OleDbDataReader
        Inherits DbDataReader

        Private ReadOnly cmdSQL As SqliteCommand
        Private ReadOnly rdrSQL As SqliteDataReader
        Private ReadOnly bolKEYINFO As Boolean
        Private ReadOnly arrTYP() As Type
        Private ReadOnly lstZEILE As New List(Of Object())
        Private intZEILE As Integer = -1

        ''' <summary>
        ''' Reads all rows at once: the SQLite statement is then finished and holds no lock on the file while the
        ''' caller works through the rows (and writes the same file through other connections).
        ''' </summary>
        Friend Sub New(cmd As SqliteCommand, rdr As SqliteDataReader, behavior As CommandBehavior)
            cmdSQL = cmd
            rdrSQL = rdr
            bolKEYINFO = (behavior And CommandBehavior.KeyInfo) <> 0
            arrTYP = Enumerable.Range(0, rdr.FieldCount).Select(AddressOf funTYP).ToArray()
            Do While (behavior And CommandBehavior.SchemaOnly) = 0 AndAlso rdr.Read()
                Dim arrWERT(arrTYP.Length - 1) As Object
                For i As Integer = 0 To arrTYP.Length - 1
                    arrWERT(i) = funWERT(rdr.GetValue(i), arrTYP(i))
                Next
                lstZEILE.Add(arrWERT)
            Loop
        End Sub

        ''' <summary>The Access type of a column: from its declared type, or for an expression from the SQLite value.</summary>
        Private Function funTYP(ordinal As Integer) As Type
            Dim typSQL As Type = rdrSQL.GetFieldType(ordinal)
            Select Case Regex.Replace(rdrSQL.GetDataTypeName(ordinal), "\(.*$", "").Trim().ToUpperInvariant()
                Case "" : Return If(typSQL Is GetType(Long), GetType(Integer), If(typSQL Is GetType(DBNull), GetType(Object), typSQL))
                Case "BIT", "YESNO", "BOOLEAN", "LOGICAL" : Return GetType(Boolean)
                Case "BYTE", "TINYINT" : Return GetType(Byte)
                Case "SHORT", "SMALLINT" : Return GetType(Short)
                Case "LONG", "INT", "INTEGER", "COUNTER", "AUTOINCREMENT" : Return GetType(Integer)
                Case "DOUBLE", "FLOAT", "REAL", "SINGLE", "NUMERIC", "DECIMAL", "CURRENCY" : Return GetType(Double)
                Case "DATETIME", "DATE", "TIME" : Return GetType(DateTime)
                Case Else : Return GetType(String)
            End Select
        End Function

        Private Shared Function funWERT(objWERT As Object, typ As Type) As Object
            If Convert.IsDBNull(objWERT) OrElse typ Is GetType(Object) OrElse objWERT.GetType() Is typ Then Return objWERT
            If typ Is GetType(Boolean) Then Return Convert.ToDouble(objWERT, CultureInfo.InvariantCulture) <> 0
            Return Convert.ChangeType(objWERT, typ, CultureInfo.InvariantCulture)
        End Function

        Public Overrides Function GetFieldType(ordinal As Integer) As Type
            Return arrTYP(ordinal)
        End Function

        Public Overrides Function GetValue(ordinal As Integer) As Object
            If intZEILE < 0 OrElse intZEILE >= lstZEILE.Count Then Throw New InvalidOperationException("Keine Daten für die Zeile vorhanden.")
            Return lstZEILE(intZEILE)(ordinal)
        End Function

        Public Overrides Function GetValues(values() As Object) As Integer
            Dim intANZ As Integer = Math.Min(values.Length, FieldCount)
            For i As Integer = 0 To intANZ - 1
                values(i) = GetValue(i)
            Next
            Return intANZ
        End Function

        ''' <summary>
        ''' The SQLite schema table with the Access types. Key columns are reported only with key information, for a
        ''' result from one table that holds its whole primary key; an AUTOINCREMENT key is the Access COUNTER.
        ''' Results from several tables report no keys and allow nulls everywhere (outer joins); Yes/No columns allow
        ''' nulls in the DataTable (the file stores a Null as 0).
        ''' </summary>
        Public Overrides Function GetSchemaTable() As DataTable
            Dim tab As DataTable = rdrSQL.GetSchemaTable()
            Dim lstTAB As List(Of String) = (From row As DataRow In tab.Rows Where Not Convert.IsDBNull(row("BaseTableName")) Select CStr(row("BaseTableName"))).Distinct(StringComparer.OrdinalIgnoreCase).ToList()
            Dim intPK As Integer = -1
            If bolKEYINFO AndAlso lstTAB.Count = 1 Then
                Using cmd As New SqliteCommand("SELECT count(*) FROM pragma_table_info(?) WHERE pk > 0", cmdSQL.Connection)
                    cmd.Parameters.Add(New SqliteParameter() With {.Value = lstTAB(0)})
                    intPK = CInt(cmd.ExecuteScalar())
                End Using
            End If
            Dim setKEY As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
            For Each row As DataRow In tab.Rows
                row("DataType") = arrTYP(CInt(row("ColumnOrdinal")))
                row("BaseCatalogName") = DBNull.Value
                row("IsKey") = intPK > 0 AndAlso CBool(row("IsKey")) AndAlso setKEY.Add(CStr(row("BaseColumnName")))
                row("IsAutoIncrement") = CBool(row("IsKey")) AndAlso CBool(row("IsAutoIncrement"))
                If intPK < 0 Then row("IsUnique") = False
                If lstTAB.Count > 1 OrElse arrTYP(CInt(row("ColumnOrdinal"))) Is GetType(Boolean) Then row("AllowDBNull") = True
            Next
            If setKEY.Count <> intPK Then
                For Each row As DataRow In tab.Rows
                    row("IsKey") = False
                    row("IsAutoIncrement") = False
                Next
            End If
            tab.AcceptChanges()
            Return tab
        End Function

        Default Public Overrides ReadOnly Property Item(ordinal As Integer) As Object
            Get
                Return GetValue(ordinal)
            End Get
        End Property

        Default Public Overrides ReadOnly Property Item(name As String) As Object
            Get
                Return GetValue(GetOrdinal(name))
            End Get
        End Property

        Public Overrides Function Read() As Boolean
            intZEILE += 1
            Return intZEILE < lstZEILE.Count
        End Function

        ''' <summary>The programs send one statement per command: there is no further result.</summary>
        Public Overrides Function NextResult() As Boolean
            Return False
        End Function

        Public Overrides Sub Close()
            ' Unlike OleDbDataReader, which closes its connection here when the command ran with
            ' CommandBehavior.CloseConnection, this stub never looks at that flag; it also
            ' disposes the command.
            rdrSQL.Close()
            cmdSQL.Dispose()
        End Sub

        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return arrTYP.Length
            End Get
        End Property

        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return lstZEILE.Count > 0
            End Get
        End Property

        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return rdrSQL.IsClosed
            End Get
        End Property

        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return rdrSQL.RecordsAffected
            End Get
        End Property

        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides Function GetName(ordinal As Integer) As String
            Return rdrSQL.GetName(ordinal)
        End Function

        Public Overrides Function GetOrdinal(name As String) As Integer
            Dim intPOS As Integer = rdrSQL.GetOrdinal(name)
            If intPOS < 0 Then Throw New IndexOutOfRangeException(name)
            Return intPOS
        End Function

        Public Overrides Function GetDataTypeName(ordinal As Integer) As String
            Return rdrSQL.GetDataTypeName(ordinal)
        End Function

        Public Overrides Function IsDBNull(ordinal As Integer) As Boolean
            Return Convert.IsDBNull(GetValue(ordinal))
        End Function

        Public Overrides Function GetEnumerator() As IEnumerator
            Return New DbEnumerator(Me)
        End Function

        Public Overrides Function GetBoolean(ordinal As Integer) As Boolean
            ' These getters convert with the Visual Basic conversion functions (a Double 2.5 gives
            ' CInt 2, a String "7" gives 7), whereas OleDbDataReader does no conversion and throws
            ' InvalidCastException when the stored type differs.
            Return CBool(GetValue(ordinal))
        End Function

        Public Overrides Function GetByte(ordinal As Integer) As Byte
            Return CByte(GetValue(ordinal))
        End Function

        Public Overrides Function GetChar(ordinal As Integer) As Char
            Return CChar(GetValue(ordinal))
        End Function

        Public Overrides Function GetDateTime(ordinal As Integer) As DateTime
            Return CDate(GetValue(ordinal))
        End Function

        Public Overrides Function GetDecimal(ordinal As Integer) As Decimal
            Return CDec(GetValue(ordinal))
        End Function

        Public Overrides Function GetDouble(ordinal As Integer) As Double
            Return CDbl(GetValue(ordinal))
        End Function

        Public Overrides Function GetFloat(ordinal As Integer) As Single
            Return CSng(GetValue(ordinal))
        End Function

        Public Overrides Function GetGuid(ordinal As Integer) As Guid
            Return DirectCast(GetValue(ordinal), Guid)
        End Function

        Public Overrides Function GetInt16(ordinal As Integer) As Short
            Return CShort(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt32(ordinal As Integer) As Integer
            Return CInt(GetValue(ordinal))
        End Function

        Public Overrides Function GetInt64(ordinal As Integer) As Long
            Return CLng(GetValue(ordinal))
        End Function

        Public Overrides Function GetString(ordinal As Integer) As String
            Return CStr(GetValue(ordinal))
        End Function

        ''' <summary>
        ''' OleDbDataReader copies binary or character data into the buffer in parts; in this stub,
        ''' GetBytes and GetChars always throw NotSupportedException.
        ''' </summary>
        Public Overrides Function GetBytes(ordinal As Integer, dataOffset As Long, buffer() As Byte, bufferOffset As Integer, length As Integer) As Long
            Throw New NotSupportedException()
        End Function

        Public Overrides Function GetChars(ordinal As Integer, dataOffset As Long, buffer() As Char, bufferOffset As Integer, length As Integer) As Long
            Throw New NotSupportedException()
        End Function

    End Class

End Namespace
