' Stand-in for System.Data.OleDb.OleDbDataAdapter (Access/ACE provider). The work (Fill, FillSchema, Update) is
' System.Data.Common.DbDataAdapter's over the stand-in's OleDbCommand; an OleDbCommandBuilder attached to it
' supplies the INSERT, UPDATE and DELETE commands while Update runs.
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Inherits DbDataAdapter

        ''' <summary>The one command builder attached (a new builder replaces the former one, as with OleDb).</summary>
        Friend Builder As OleDbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Protected Overrides Sub OnRowUpdating(value As RowUpdatingEventArgs)
            If Builder IsNot Nothing Then Builder.subROWUPDATING(value)
        End Sub

    End Class

End Namespace
