Imports System.Net
Imports System.Net.Mail
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' xUnit builds a new instance for each test and disposes it afterwards, so every test gets its own
''' server with an empty Messages list, and Single() sees only that test's mail.
''' </summary>
Public Class EmailTests
    Implements IDisposable

    ''' <summary>
    ''' Port 0 makes the listener take a free loopback port, and the constructor points SmtpHost and
    ''' SmtpPort at it.
    ''' </summary>
    Private ReadOnly server As New SmtpStub.SmtpStub(0)

    Public Sub New()
        Global.Garvilix.My.Settings.SmtpHost = "127.0.0.1"
        Global.Garvilix.My.Settings.SmtpPort = server.Port
        ' TLS is checked as usual, with the stand-in's own certificate taken as the server's.
        ServicePointManager.ServerCertificateValidationCallback = Function(sender, certificate, chain, errors) certificate.GetCertHashString() = server.Certificate.GetCertHashString()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Stop()
        ' The callback is process-wide, so it is cleared here so later tests do not inherit it.
        ServicePointManager.ServerCertificateValidationCallback = Nothing
    End Sub

    ''' <summary>The message text with its base64 parts and =XX runs decoded as UTF-8.</summary>
    Private Function Readable(text As String) As String
        ' Consecutive =XX groups are joined into one byte array before decoding, because each
        ' Cyrillic letter spans two bytes and decoding one group at a time would split it.
        text = Regex.Replace(text, "(=[0-9A-F]{2})+",
            Function(m) Encoding.UTF8.GetString(m.Value.Split({"="c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(h) Convert.ToByte(h, 16)).ToArray()))
        ' (?m) lets ^ and $ match at every line, and \r? covers a line ending kept from
        ' AppendLine; Trim drops it before decoding.
        Return Regex.Replace(text, "(?m)^[A-Za-z0-9+/]+=*\r?$", Function(m) Encoding.UTF8.GetString(Convert.FromBase64String(m.Value.Trim())))
    End Function

    <Fact>
    Public Sub SendsToEveryAddressWithFileAttachment()
        Dim file = Path.Combine(Path.GetTempPath(), "report.txt")
        IO.File.WriteAllText(file, "data")

        ' The recipient string mixes ";" and "," separators and ends with a comma, yet exactly two
        ' envelope recipients are expected.
        Assert.True(Email.SendEmail("a@x.ru; b@y.ru,", "Тема письма", "Привет, мир", {file}))

        Dim message = server.Messages.Single()
        Assert.True(message.Secure)
        Assert.Equal({"a@x.ru", "b@y.ru"}, message.Recipients)
        ' The attachment's file is closed again.
        IO.File.Open(file, FileMode.Open, FileAccess.ReadWrite, FileShare.None).Dispose()
        Dim text = Readable(message.Text)
        Assert.Contains("Тема письма", text)
        Assert.Contains("Привет, мир", text)
        Assert.Contains("report.txt", text)
    End Sub

    <Fact>
    Public Sub CopiesReachEnvelopeAndBccStaysOutOfHeaders()
        Assert.True(Email.SendEmail("a@x.ru", "s", "b", New Attachment() {}, "c@x.ru", "d@x.ru", Nothing))

        Dim message = server.Messages.Single()
        ' Sorting makes the check independent of the order of the RCPT commands.
        Assert.Equal({"a@x.ru", "c@x.ru", "d@x.ru"}, message.Recipients.OrderBy(Function(r) r))
        Assert.Contains("c@x.ru", message.Text)
        Assert.DoesNotContain("d@x.ru", message.Text)
    End Sub

    <Fact>
    Public Sub ErrorPathsThrowOrShowBox()
        ' A bad copy address and a missing attachment file are expected to escape as exceptions
        ' rather than return False.
        Assert.Throws(Of FormatException)(Function() Email.SendEmail("a@x.ru", "s", "b", New Attachment() {}, "not an address", "", Nothing))
        Assert.Throws(Of FileNotFoundException)(Function() Email.SendEmail("a@x.ru", "s", "b", {Path.Combine(Path.GetTempPath(), "no-such-file.txt")}))

        Dim sent As Boolean = True
        ' CType picks the MailAddress-array overload. A null copy array is expected to return
        ' False and show a box naming NullReferenceException; CloseBoxDuring closes that box so
        ' the test does not block.
        Dim box = CloseBoxDuring(Sub() sent = Email.SendEmail("a@x.ru", "s", "b", New Attachment() {}, CType(Nothing, MailAddress()), New MailAddress() {}, Nothing))
        Assert.False(sent)
        Assert.Contains("NullReferenceException", box)
        Assert.Empty(server.Messages)
    End Sub

End Class
