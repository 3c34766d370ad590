' Stand-in for System.Data.OleDb.OleDbCommand (Access/ACE provider). Each execution builds a Mono.Data.Sqlite command
' on the connection's SQLite file: the Access SQL is translated (OleDbAccessSql.funSQL), CommandType.TableDirect
' reads a whole table, and the parameters are bound by position whatever their names (? and @x placeholders).
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Inherits DbCommand

        ''' <summary>Only holds the parameters the caller adds (AddWithValue, Clear); values are copied at execution.</summary>
        Private ReadOnly cmdPARAM As New SqliteCommand()
        Private conCMD As OleDbConnection

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            conCMD = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Property Connection As OleDbConnection
            Get
                Return conCMD
            End Get
            Set(value As OleDbConnection)
                conCMD = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return conCMD
            End Get
            Set(value As DbConnection)
                conCMD = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return New OleDbParameterCollection(cmdPARAM.Parameters)
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return cmdPARAM.Parameters
            End Get
        End Property

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New SqliteParameter()
        End Function

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        ''' <summary>
        ''' The SQLite command for one execution: translated text, TableDirect as SELECT * FROM table (a text that is
        ''' already a statement is sent as it is), parameter values in the order they were added.
        ''' </summary>
        Private Function funCMD() As SqliteCommand
            If conCMD Is Nothing OrElse conCMD.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("Der Befehl erfordert eine geöffnete Verbindung. Der aktuelle Zustand der Verbindung ist geschlossen.")
            End If
            Dim strSQL As String = CommandText.Trim()
            If CommandType = CommandType.TableDirect AndAlso Not strSQL.Contains(" ") Then strSQL = "SELECT * FROM [" & strSQL & "]"
            Dim cmd As SqliteCommand = conCMD.Inner.CreateCommand()
            cmd.CommandText = OleDbAccessSql.funSQL(strSQL, conCMD.Inner)
            cmd.CommandTimeout = CommandTimeout
            For Each parWERT As DbParameter In cmdPARAM.Parameters
                cmd.Parameters.Add(New SqliteParameter() With {.Value = OleDbAccessSql.funWERT(parWERT.Value)})
            Next
            Return cmd
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Dim cmd As SqliteCommand = funCMD()
            Return New OleDbDataReader(cmd, cmd.ExecuteReader(behavior And Not CommandBehavior.KeyInfo), behavior)
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return DirectCast(ExecuteDbDataReader(CommandBehavior.Default), OleDbDataReader)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Return DirectCast(ExecuteDbDataReader(behavior), OleDbDataReader)
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = funCMD()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>First column of the first row (with the column's Access type), Nothing without rows.</summary>
        Public Overrides Function ExecuteScalar() As Object
            Using rdr As OleDbDataReader = ExecuteReader()
                Return If(rdr.Read(), rdr.GetValue(0), Nothing)
            End Using
        End Function

    End Class

    ''' <summary>
    ''' The parameters as OleDb keeps them: in the order added, a name may stand more than once (a
    ''' SqliteParameterCollection would replace the parameter of the same name, and its value would be lost).
    ''' </summary>
    Public Class OleDbParameterCollection
        Private ReadOnly colPAR As SqliteParameterCollection

        Friend Sub New(colPARAM As SqliteParameterCollection)
            colPAR = colPARAM
        End Sub

        Public Function AddWithValue(parameterName As String, value As Object) As SqliteParameter
            Dim parWERT As New SqliteParameter() With {.Value = value} ' ohne Namen: angehängt, nie ersetzt
            colPAR.Add(parWERT)
            Return parWERT
        End Function

        Public Sub Clear()
            colPAR.Clear()
        End Sub
    End Class

End Namespace
