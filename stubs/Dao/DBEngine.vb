' Stand-in for Microsoft.Office.Interop.Access.Dao (the COM DBEngine of Access/ACE DAO), which cannot be had on Linux.
' The databases are SQLite files under their Access names: CompactDatabase writes a compacted copy of the closed
' source with SQLite's VACUUM INTO (Mono.Data.Sqlite). DstLocale and Options are not used; the source password
' (";pwd=…") is ignored like every Jet password here. '\' in paths is mapped to '/'.
Imports Mono.Data.Sqlite

Namespace Global.Microsoft.Office.Interop.Access.Dao

    Public Class DBEngine

        ' Fails when the source is missing, and (as in DAO) when the destination already exists.
        Public Sub CompactDatabase(ByVal SrcName As String, ByVal DstName As String, Optional ByVal DstLocale As Object = Nothing, Optional ByVal Options As Object = Nothing, Optional ByVal SrcLocale As Object = Nothing)
            Dim strSRC As String = SrcName.Replace("\"c, "/"c)
            Dim strDST As String = DstName.Replace("\"c, "/"c)
            If Not File.Exists(strSRC) Then Throw New FileNotFoundException("Datei '" & SrcName & "' nicht gefunden.", SrcName)
            If File.Exists(strDST) Then Throw New IOException("Datenbank '" & DstName & "' ist bereits vorhanden.")
            Using conSRC As New SqliteConnection("Data Source=" & strSRC & ";Read Only=True;FailIfMissing=True")
                conSRC.Open()
                Using cmdVACUUM As New SqliteCommand("VACUUM INTO @dst", conSRC)
                    cmdVACUUM.Parameters.AddWithValue("@dst", strDST)
                    cmdVACUUM.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class

End Namespace
