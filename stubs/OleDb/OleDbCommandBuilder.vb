' Stand-in for System.Data.OleDb.OleDbCommandBuilder (Access/ACE provider). System.Data.Common.DbCommandBuilder
' builds INSERT, UPDATE and DELETE from the adapter's SELECT (or TableDirect table) and the key the stand-in's reader
' reports; placeholders are positional ? as with OleDb.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Class OleDbCommandBuilder
        Inherits DbCommandBuilder

        Public Sub New()
            QuotePrefix = "["
            QuoteSuffix = "]"
        End Sub

        Public Sub New(adapter As OleDbDataAdapter)
            Me.New()
            DataAdapter = adapter
        End Sub

        Protected Overrides Sub ApplyParameterInfo(parameter As DbParameter, row As DataRow, statementType As StatementType, whereClause As Boolean)
        End Sub

        Protected Overrides Function GetParameterName(parameterOrdinal As Integer) As String
            Return "@p" & parameterOrdinal
        End Function

        Protected Overrides Function GetParameterName(parameterName As String) As String
            Return "@" & parameterName
        End Function

        Protected Overrides Function GetParameterPlaceholder(parameterOrdinal As Integer) As String
            Return "?"
        End Function

        ''' <summary>Called with the new adapter (attach) and with the former one (detach) when DataAdapter changes.</summary>
        Protected Overrides Sub SetRowUpdatingHandler(adapter As DbDataAdapter)
            Dim daOLE As OleDbDataAdapter = DirectCast(adapter, OleDbDataAdapter)
            If adapter IsNot DataAdapter Then
                daOLE.Builder = Me
            ElseIf daOLE.Builder Is Me Then
                daOLE.Builder = Nothing
            End If
        End Sub

        Friend Sub subROWUPDATING(e As RowUpdatingEventArgs)
            RowUpdatingHandler(e)
        End Sub

    End Class

End Namespace
