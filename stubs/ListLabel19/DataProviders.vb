' Stand-in for combit.ListLabel19.DataProviders (combit List & Label 19), which cannot be had: the designers
' only configure a DataSource component; no code reads from it.

Namespace Global.combit.ListLabel19.DataProviders

    Public Enum DataSourceType
        [Default]
        Unknown
        Provider
    End Enum

    Public Enum DbConnectionElementTypes
        Table = 1
        Schemas = 2
    End Enum

    Public Class DataSourceConnectionProperties
        Public Property ConnectionString As String
        Public Property SourceType As DataSourceType
    End Class

    Public Class DataSource
        Inherits Component

        Public Property ConnectionProperties As DataSourceConnectionProperties
        Public Property IdentifierDelimiterFormat As String
        Public Property SupportedElementTypes As DbConnectionElementTypes

        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
