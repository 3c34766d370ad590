' Stand-in for System.Data.OleDb.OleDbConnection (Access/ACE provider), whose Mono version throws.
' "Data Source=" of the ACE connection string names a SQLite file that Mono.Data.Sqlite opens; the Jet password is
' ignored. A missing file is an error (no new file is created), as with Access.
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private strCONSTR As String = ""
        ''' <summary>The open SQLite connection, Nothing while closed.</summary>
        Friend Inner As SqliteConnection

        ''' <summary>The Access functions are added to SQLite once, before the first connection opens.</summary>
        Shared Sub New()
            For Each typ As Type In {GetType(OleDbFunctionFormat), GetType(OleDbFunctionDatePart), GetType(OleDbFunctionLeft), GetType(OleDbFunctionDate)}
                SqliteFunction.RegisterFunction(typ)
            Next
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            strCONSTR = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return strCONSTR
            End Get
            Set(value As String)
                strCONSTR = If(value, "")
            End Set
        End Property

        ''' <summary>The file named by Data Source, with Windows backslashes turned into slashes.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Return Regex.Match(strCONSTR, "Data Source\s*=\s*([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value.Trim().Replace("\"c, "/"c)
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return SqliteConnection.SQLiteVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner IsNot Nothing AndAlso Inner.State = ConnectionState.Open, ConnectionState.Open, ConnectionState.Closed)
            End Get
        End Property

        ''' <summary>Opens the SQLite file (busy timeout 30 seconds).</summary>
        Public Overrides Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("Die Verbindung ist bereits geöffnet.")
            Dim strPFAD As String = DataSource
            If strPFAD = "" OrElse Not IO.File.Exists(strPFAD) Then
                Throw New IO.FileNotFoundException("Die Datei '" & strPFAD & "' wurde nicht gefunden.", strPFAD)
            End If
            Dim conNEU As New SqliteConnection("Data Source=" & strPFAD & ";FailIfMissing=True;Default Timeout=30")
            conNEU.Open()
            Inner = conNEU
        End Sub

        Public Overrides Sub Close()
            If Inner IsNot Nothing Then Inner.Dispose()
            Inner = Nothing
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Overrides Function GetSchema(collectionName As String) As DataTable
            Return Inner.GetSchema(collectionName)
        End Function

        ''' <summary>Restrictions as for OleDb: catalog, schema, table name, column name.</summary>
        Public Overrides Function GetSchema(collectionName As String, restrictionValues() As String) As DataTable
            Return Inner.GetSchema(collectionName, restrictionValues)
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Return Inner.BeginTransaction(isolationLevel)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

End Namespace
