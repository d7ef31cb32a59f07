' Stand-in for the SMTP server that Email sends through (SmtpHost, SmtpPort). It listens on a loopback port,
' answers the commands Mono's SmtpClient sends (EHLO/HELO, STARTTLS, MAIL, RCPT, DATA, QUIT; no AUTH is offered) and
' keeps each message's envelope recipients and text. Run as a program with a port, it prints each message.
' STARTTLS uses localhost.pfx, a certificate for localhost made for this stand-in alone; trust/ holds it for Mono.
Imports System.IO
Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading

Public Class SmtpMessage
    Public ReadOnly Property Recipients As New List(Of String)
    Public Property Text As String
    ''' <summary>Whether the message came after STARTTLS.</summary>
    Public Property Secure As Boolean
End Class

Public Class SmtpStub

    Private ReadOnly listener As TcpListener
    Public ReadOnly Property Messages As New List(Of SmtpMessage)
    Public Event MessageReceived(message As SmtpMessage)
    Public ReadOnly Property Certificate As New X509Certificate2(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "localhost.pfx"), "")

    ''' <summary>Starts listening on 127.0.0.1; port 0 takes a free one (see Port).</summary>
    Public Sub New(port As Integer)
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim thread As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        thread.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Public Sub [Stop]()
        listener.Stop()
    End Sub

    Private Sub AcceptLoop()
        Do
            Dim client As TcpClient
            Try
                client = listener.AcceptTcpClient()
            Catch ex As SocketException
                Return ' stopped
            End Try
            Using client
                Try
                    Serve(client.GetStream())
                Catch ex As IOException ' the client left, or refused the certificate
                End Try
            End Using
        Loop
    End Sub

    Private Sub Serve(stream As Stream)
        Dim reader As New StreamReader(stream, Encoding.UTF8)
        Dim writer As New StreamWriter(stream, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
        Dim secure = False
        writer.WriteLine("220 localhost SMTP stand-in")
        Dim message As SmtpMessage = Nothing
        Do
            Dim line = reader.ReadLine()
            If line Is Nothing Then Return
            Select Case line.Split(" "c)(0).ToUpperInvariant()
                Case "EHLO", "HELO"
                    writer.WriteLine(If(secure, "250 localhost", "250-localhost" & vbCrLf & "250 STARTTLS"))
                Case "STARTTLS"
                    writer.WriteLine("220 Ready to start TLS")
                    Dim ssl As New SslStream(stream)
                    ssl.AuthenticateAsServer(Certificate)
                    reader = New StreamReader(ssl, Encoding.UTF8)
                    writer = New StreamWriter(ssl, Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
                    secure = True
                Case "MAIL"
                    message = New SmtpMessage With {.Secure = secure}
                    writer.WriteLine("250 OK")
                Case "RCPT"
                    message.Recipients.Add(line.Substring(line.IndexOf("<"c) + 1).TrimEnd(">"c))
                    writer.WriteLine("250 OK")
                Case "DATA"
                    writer.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                    Dim text As New StringBuilder
                    line = reader.ReadLine()
                    Do Until line = "."
                        ' A leading dot was doubled by the sender.
                        text.AppendLine(If(line.StartsWith(".."), line.Substring(1), line))
                        line = reader.ReadLine()
                    Loop
                    message.Text = text.ToString()
                    SyncLock Messages
                        Messages.Add(message)
                    End SyncLock
                    RaiseEvent MessageReceived(message)
                    writer.WriteLine("250 OK")
                Case "QUIT"
                    writer.WriteLine("221 Bye")
                    Return
                Case Else
                    writer.WriteLine("502 Command not implemented")
            End Select
        Loop
    End Sub

    Public Shared Sub Main(args As String())
        Dim server As New SmtpStub(Integer.Parse(args(0)))
        AddHandler server.MessageReceived,
            Sub(message)
                Console.WriteLine("--- message to " & String.Join(", ", message.Recipients) & If(message.Secure, " (over TLS)", ""))
                Console.WriteLine(message.Text)
            End Sub
        Console.WriteLine("SMTP stand-in listening on 127.0.0.1:" & server.Port)
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Class
