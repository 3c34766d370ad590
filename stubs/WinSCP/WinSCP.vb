' Stand-in for the WinSCP .NET assembly (WinSCPnet.dll, namespace WinSCP, which drives WinSCP.exe); it cannot be
' had on Linux. Real SFTP through SSH.NET on port 22. Only the members the programs call. Local and remote paths
' may use '\' (mapped to '/'). Like WinSCP, a target path ending with '/' is a folder (the item keeps its name),
' otherwise it is the new name of the item; '*' and '?' in the last part of a source path are a file mask.
' The host key must match SshHostKeyFingerprint (MD5 "xx:xx:…" or SHA-256 Base64, key type and size optional,
' several separated by ';'); without a fingerprint Open fails, as in WinSCP.
Imports System.Text.RegularExpressions
Imports Renci.SshNet
Imports Renci.SshNet.Sftp

Namespace Global.WinSCP

    ''' <summary>
    ''' Session holds one SftpClient, set by Open and cleared by Dispose. Every listing or transfer
    ''' gets it through funCLIENT, which throws InvalidOperationException while no session is open.
    ''' GetFiles and PutFiles let that exception through, but collect any other error in the
    ''' TransferOperationResult they return, so the caller sees it only when calling Check.
    ''' </summary>
    Public Enum Protocol
        Sftp = 0
    End Enum

    Public Enum TransferMode
        Binary = 0
    End Enum

    Public Enum OverwriteMode
        Overwrite = 0
    End Enum

    Public Class SessionOptions
        Public Property Protocol As Protocol
        Public Property HostName As String
        Public Property UserName As String
        Public Property Password As String
        Public Property SshHostKeyFingerprint As String
    End Class

    ' SFTP transfers are always binary and overwrite the target, which is what the programs ask for.
    Public Class TransferOptions
        Public Property TransferMode As TransferMode
        Public Property OverwriteMode As OverwriteMode
    End Class

    Public Class SessionRemoteException
        Inherits Exception
        Public Sub New(ByVal strMSG As String, Optional ByVal exINNER As Exception = Nothing)
            MyBase.New(strMSG, exINNER)
        End Sub
    End Class

    Public Class TransferOperationResult
        Friend lstFAILURES As New List(Of SessionRemoteException)
        ' Throws the first failure of the operation.
        Public Sub Check()
            If lstFAILURES.Count > 0 Then Throw lstFAILURES(0)
        End Sub
    End Class

    Public Class RemoteFileInfo
        Public Property Name As String
        Public Property IsDirectory As Boolean
        Public Property Length As Long
        Public Property LastWriteTime As Date
    End Class

    Public Class RemoteDirectoryInfo
        Public ReadOnly Property Files As New List(Of RemoteFileInfo)
    End Class

    Public Class Session
        Implements IDisposable

        Private sftCLIENT As SftpClient

        ' No WinSCP.exe is needed; the path is only kept.
        Public Property ExecutablePath As String

        Public Sub Open(ByVal sessionOptions As SessionOptions)
            If sftCLIENT IsNot Nothing Then Throw New InvalidOperationException("Session is already opened")
            Dim lstFPT As List(Of String) = funFINGERPRINTS(sessionOptions.SshHostKeyFingerprint)
            Dim strUSER As String = Trim(sessionOptions.UserName)
            Dim conINFO As New ConnectionInfo(Trim(sessionOptions.HostName), strUSER, New PasswordAuthenticationMethod(strUSER, If(sessionOptions.Password, "")))
            conINFO.Timeout = TimeSpan.FromSeconds(15)
            Dim sftNEW As New SftpClient(conINFO)
            Dim strKEY As String = "" ' the server's key when it was refused
            AddHandler sftNEW.HostKeyReceived,
                Sub(sender As Object, e As Common.HostKeyEventArgs)
                    Dim strSHA As String = Convert.ToBase64String(Global.System.Security.Cryptography.SHA256.Create().ComputeHash(e.HostKey)).TrimEnd("="c)
                    e.CanTrust = lstFPT.Contains(strSHA) OrElse lstFPT.Contains(BitConverter.ToString(e.FingerPrint).Replace("-", ":").ToLowerInvariant)
                    If Not e.CanTrust Then strKEY = e.HostKeyName & " " & strSHA
                End Sub
            Try
                sftNEW.Connect()
            Catch ex As Exception
                sftNEW.Dispose()
                If strKEY <> "" Then
                    Throw New SessionRemoteException("Host key does not match configured key fingerprint """ & sessionOptions.SshHostKeyFingerprint & """ (server: " & strKEY & ")", ex)
                End If
                Throw New SessionRemoteException(ex.Message, ex)
            End Try
            sftCLIENT = sftNEW
        End Sub

        ' Each entry becomes "xx:xx:…" (MD5, lower case) or the SHA-256 Base64 text without padding.
        Private Shared Function funFINGERPRINTS(ByVal strFPT As String) As List(Of String)
            Dim lstFPT As New List(Of String)
            For Each strONE As String In If(strFPT, "").Split(";"c)
                Dim arrPART() As String = strONE.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
                If arrPART.Length = 0 Then Continue For
                Dim strTOK As String = arrPART(arrPART.Length - 1)
                If Regex.IsMatch(strTOK, "^([0-9a-fA-F]{2}[:-]){15}[0-9a-fA-F]{2}$") Then
                    lstFPT.Add(strTOK.Replace("-", ":").ToLowerInvariant)
                ElseIf Regex.IsMatch(strTOK, "^(SHA256:)?[0-9a-zA-Z+/]{43}=?$") Then
                    lstFPT.Add(strTOK.Replace("SHA256:", "").TrimEnd("="c))
                Else
                    Throw New ArgumentException("SSH host key fingerprint """ & strONE & """ does not match the expected pattern")
                End If
            Next
            If lstFPT.Count = 0 Then Throw New ArgumentException("SessionOptions.SshHostKeyFingerprint must be set")
            Return lstFPT
        End Function

        Private Function funCLIENT() As SftpClient
            If sftCLIENT Is Nothing Then Throw New InvalidOperationException("Session is not opened")
            Return sftCLIENT
        End Function

        Private Shared Function funUNIX(ByVal strPATH As String) As String
            Return strPATH.Replace("\"c, "/"c)
        End Function

        Private Shared Function funTARGET(ByVal strTARGET As String, ByVal strNAME As String) As String
            If strTARGET.EndsWith("/") Then Return strTARGET & strNAME
            Return strTARGET
        End Function

        Private Shared Function funREMOTEEX(ByVal ex As Exception, ByVal strPATH As String) As SessionRemoteException
            If TypeOf ex Is SessionRemoteException Then Return DirectCast(ex, SessionRemoteException)
            Return New SessionRemoteException("Error with '" & strPATH & "': " & ex.Message, ex)
        End Function

        Public Function ListDirectory(ByVal path As String) As RemoteDirectoryInfo
            Dim dirINFO As New RemoteDirectoryInfo
            Try
                For Each sftFILE As SftpFile In funCLIENT().ListDirectory(funUNIX(path))
                    If sftFILE.Name <> "." Then
                        dirINFO.Files.Add(New RemoteFileInfo With {.Name = sftFILE.Name, .IsDirectory = sftFILE.IsDirectory, .Length = sftFILE.Length, .LastWriteTime = sftFILE.LastWriteTime})
                    End If
                Next
            Catch ex As Common.SshException
                Throw funREMOTEEX(ex, path)
            End Try
            Return dirINFO
        End Function

        Public Function GetFiles(ByVal remotePath As String, ByVal localPath As String, Optional ByVal remove As Boolean = False, Optional ByVal options As TransferOptions = Nothing) As TransferOperationResult
            Dim trRESULT As New TransferOperationResult
            Dim strREMOTE As String = funUNIX(remotePath)
            Dim strLOCAL As String = funUNIX(localPath)
            Try
                Dim intPOS As Integer = strREMOTE.LastIndexOf("/"c)
                Dim strMASK As String = strREMOTE.Substring(intPOS + 1)
                Dim lstFILES As New List(Of SftpFile)
                If strMASK.IndexOfAny(New Char() {"*"c, "?"c}) < 0 Then
                    lstFILES.Add(funCLIENT().Get(strREMOTE))
                Else
                    Dim strDIR As String = If(intPOS < 0, ".", If(intPOS = 0, "/", strREMOTE.Substring(0, intPOS)))
                    Dim regMASK As New Regex("^" & Regex.Escape(strMASK).Replace("\*", ".*").Replace("\?", ".") & "$", RegexOptions.IgnoreCase)
                    lstFILES.AddRange(funCLIENT().ListDirectory(strDIR).Where(Function(f) f.Name <> "." AndAlso f.Name <> ".." AndAlso regMASK.IsMatch(f.Name)))
                    If lstFILES.Count = 0 Then Throw New SessionRemoteException("No file matching '" & strMASK & "' found.")
                End If
                For Each sftFILE As SftpFile In lstFILES
                    subDOWNLOAD(sftFILE, funTARGET(strLOCAL, sftFILE.Name), remove)
                Next
            Catch ex As Exception When Not TypeOf ex Is InvalidOperationException
                trRESULT.lstFAILURES.Add(funREMOTEEX(ex, remotePath))
            End Try
            Return trRESULT
        End Function

        ' A folder is fetched with everything in it.
        Private Sub subDOWNLOAD(ByVal sftFILE As SftpFile, ByVal strTARGET As String, ByVal bolREMOVE As Boolean)
            If sftFILE.IsDirectory Then
                Directory.CreateDirectory(strTARGET)
                For Each sftCHILD As SftpFile In sftCLIENT.ListDirectory(sftFILE.FullName)
                    If sftCHILD.Name <> "." AndAlso sftCHILD.Name <> ".." Then subDOWNLOAD(sftCHILD, Path.Combine(strTARGET, sftCHILD.Name), bolREMOVE)
                Next
                If bolREMOVE Then sftCLIENT.DeleteDirectory(sftFILE.FullName)
            Else
                Using stmOUT As New FileStream(strTARGET, FileMode.Create)
                    sftCLIENT.DownloadFile(sftFILE.FullName, stmOUT)
                End Using
                File.SetLastWriteTime(strTARGET, sftFILE.LastWriteTime)
                If bolREMOVE Then sftCLIENT.DeleteFile(sftFILE.FullName)
            End If
        End Sub

        Public Function PutFiles(ByVal localPath As String, ByVal remotePath As String, Optional ByVal remove As Boolean = False, Optional ByVal options As TransferOptions = Nothing) As TransferOperationResult
            Dim trRESULT As New TransferOperationResult
            Dim strLOCAL As String = funUNIX(localPath)
            Dim strREMOTE As String = funUNIX(remotePath)
            Try
                Dim strMASK As String = Path.GetFileName(strLOCAL)
                Dim arrFILES() As String = {strLOCAL}
                If strMASK.IndexOfAny(New Char() {"*"c, "?"c}) >= 0 Then
                    Dim strDIR As String = Path.GetDirectoryName(strLOCAL)
                    arrFILES = Directory.GetFiles(If(strDIR = "", ".", strDIR), strMASK)
                    If arrFILES.Length = 0 Then Throw New SessionRemoteException("No file matching '" & strMASK & "' found.")
                End If
                For Each strFILE As String In arrFILES
                    ' WinSCP's PutFiles uploads a local folder with everything in it; this stub
                    ' passes only files, so a folder path fails here with "does not exist".
                    If Not File.Exists(strFILE) Then Throw New SessionRemoteException("File or folder '" & localPath & "' does not exist.")
                    Using stmIN As FileStream = File.OpenRead(strFILE)
                        funCLIENT().UploadFile(stmIN, funTARGET(strREMOTE, Path.GetFileName(strFILE)), True)
                    End Using
                    If remove Then File.Delete(strFILE)
                Next
            Catch ex As Exception When Not TypeOf ex Is InvalidOperationException
                trRESULT.lstFAILURES.Add(funREMOTEEX(ex, remotePath))
            End Try
            Return trRESULT
        End Function

        ' Safe to call more than once (the programs call it inside their Using block).
        Public Sub Dispose() Implements IDisposable.Dispose
            If sftCLIENT IsNot Nothing Then sftCLIENT.Dispose()
            sftCLIENT = Nothing
        End Sub

    End Class

End Namespace
