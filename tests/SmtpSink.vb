' A minimal SMTP server on the loopback address for the tests. The constructor starts listening
' and starts a background thread that serves one client after another. Each session answers
' commands line by line, can switch to TLS on STARTTLS, accepts any login and stores each DATA
' body in Mails. Dispose stops the listener, which ends the accept loop.
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' SMTP-Empfänger der Tests auf 127.0.0.1: STARTTLS mit dem Zertifikat aus tests/run.sh (QST_SMTP_PFX), nimmt jede
''' Anmeldung an und merkt sich jede Mail (Kopf und Text, wie gesendet).
''' </summary>
Public Class SmtpSink
    Implements IDisposable
    ''' <summary>
    ''' Each entry holds the DATA lines up to the lone dot, each followed by a newline; entries are
    ''' added on the accept thread under a lock.
    ''' </summary>
    Public ReadOnly Mails As New List(Of String)
    Private ReadOnly lis As TcpListener

    Public Sub New(intPORT As Integer)
        ServicePointManager.ServerCertificateValidationCallback = Function(a, b, c, d) True
        lis = New TcpListener(IPAddress.Loopback, intPORT)
        lis.Start()
        ' As a background thread it does not keep the test process alive.
        Dim thr As New Threading.Thread(AddressOf Annehmen) With {.IsBackground = True}
        thr.Start()
    End Sub

    Private Sub Annehmen()
        ' Clients are served strictly one at a time. Any exception, including the one
        ' AcceptTcpClient throws after Stop, ends the whole loop and the thread.
        Try
            Do
                Sitzung(lis.AcceptTcpClient())
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Sitzung(cl As TcpClient)
        Using cl
            Dim st As IO.Stream = cl.GetStream()
            Dim rd As New IO.StreamReader(st)
            Dim wr As New IO.StreamWriter(st) With {.AutoFlush = True, .NewLine = vbCrLf}
            wr.WriteLine("220 localhost")
            Do
                Dim strZEILE As String = rd.ReadLine()
                ' Nothing means the client closed the connection, which ends the session.
                If strZEILE Is Nothing Then Exit Do
                Dim strCMD As String = strZEILE.ToUpperInvariant()
                If strCMD.StartsWith("EHLO") Then
                    ' STARTTLS is offered only while the stream is still unencrypted; after the
                    ' upgrade st is an SslStream, so a later EHLO omits it.
                    If TypeOf st Is NetworkStream Then wr.WriteLine("250-STARTTLS")
                    wr.WriteLine("250-AUTH LOGIN PLAIN")
                    wr.WriteLine("250 localhost")
                ElseIf strCMD = "STARTTLS" Then
                    wr.WriteLine("220 bereit")
                    Dim ssl As New SslStream(st)
                    ssl.AuthenticateAsServer(New X509Certificate2(Environment.GetEnvironmentVariable("QST_SMTP_PFX"), "qst"))
                    ' The reader and writer are rebuilt on the TLS stream, so the rest of the
                    ' session runs encrypted.
                    st = ssl
                    rd = New IO.StreamReader(st)
                    wr = New IO.StreamWriter(st) With {.AutoFlush = True, .NewLine = vbCrLf}
                ElseIf strCMD.StartsWith("AUTH LOGIN") Then
                    ' When the username is not given inline (the command has only two parts), it
                    ' is prompted for and the reply discarded. The password reply is discarded
                    ' too, and any login succeeds.
                    If strCMD.Split(" "c).Length < 3 Then wr.WriteLine("334 VXNlcm5hbWU6") : rd.ReadLine()
                    wr.WriteLine("334 UGFzc3dvcmQ6")
                    rd.ReadLine()
                    wr.WriteLine("235 angemeldet")
                ElseIf strCMD.StartsWith("AUTH PLAIN") Then
                    If strCMD.Split(" "c).Length < 3 Then wr.WriteLine("334 ") : rd.ReadLine()
                    wr.WriteLine("235 angemeldet")
                ElseIf strCMD = "DATA" Then
                    wr.WriteLine("354 weiter")
                    Dim sb As New Text.StringBuilder
                    Do
                        strZEILE = rd.ReadLine()
                        If strZEILE = "." Then Exit Do
                        sb.AppendLine(strZEILE)
                    Loop
                    SyncLock Mails
                        Mails.Add(sb.ToString())
                    End SyncLock
                    wr.WriteLine("250 angenommen")
                ElseIf strCMD = "QUIT" Then
                    wr.WriteLine("221 tschüss")
                    Exit Do
                Else
                    ' MAIL FROM, RCPT TO and every other command get a plain 250.
                    wr.WriteLine("250 ok")
                End If
            Loop
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        lis.Stop()
    End Sub
End Class
