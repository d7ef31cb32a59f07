' Sends a plain email through the SMTP host and port from application settings. It returns True on
' success, or False after showing the error in a message box. Every SendEmail overload ends in the
' one that takes MailAddress arrays for CC and Bcc. On the way, recipient strings are split by
' ПолучитьСписокАдресов, single attachments are wrapped into one-element arrays, and file paths
' are opened as Attachment objects and disposed after the call. Overloads without CC or Bcc pass
' empty strings, which parse to empty arrays.
Imports System.Net.Mail
Imports System.Text

Public Class Email


    ''' <summary>
    ''' The core overload: any exception raised inside its Try, including a malformed To address,
    ''' becomes a False result. The passed attachments are added to the message but never disposed
    ''' here, so the caller keeps ownership of them.
    ''' </summary>
    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As Attachment(), CC() As MailAddress, Bcc() As MailAddress, encoding As Encoding) As Boolean
        ' отправить Email
        Try
            ' Nothing selects UTF-8 for body, headers and subject alike.
            If encoding Is Nothing Then encoding = System.Text.Encoding.UTF8

            'отправляем письмо на SMTP-сервер из настроек (SmtpHost, SmtpPort)
            Dim smtpClient As SmtpClient = New SmtpClient(My.Settings.SmtpHost, My.Settings.SmtpPort)
            ' Настраиваем логин и пароль для авторизации на SMTP сервере
            smtpClient.Credentials = New Net.NetworkCredential("SMTP_USER", "SMTP_PASSWORD")
            ' Логин, пароль и письмо идут только по зашифрованному соединению (STARTTLS)
            smtpClient.EnableSsl = True


            ' Дадим себе имя
            ' и свой email, с которого будет идти рассылка
            Dim fromAddr = New MailAddress("notify@mailer.example", "Уведомление mailer.example", System.Text.Encoding.GetEncoding(1251))

            ' Получаем список адресов, кому будем слать
            Dim sendToAddr() As MailAddress = ПолучитьСписокАдресов(email)

            ' Объявляем новое письмо
            Dim oneEmail As New MailMessage

            ' Настраиваем заголовки письма
            oneEmail.From = fromAddr

            For Each address In sendToAddr
                ' Добавляем каждого получателя в письмо
                oneEmail.To.Add(address)
            Next

            ' CC and Bcc are iterated directly, so callers pass arrays; the string overloads turn
            ' "" into an empty array for this.
            For Each address In CC
                oneEmail.CC.Add(address)
            Next

            For Each address In Bcc
                oneEmail.Bcc.Add(address)
            Next

            'задаем кодировку письма
            oneEmail.BodyEncoding = encoding
            ' The sender's display name keeps the encoding given when fromAddr was built, whatever
            ' this parameter is.
            oneEmail.HeadersEncoding = encoding
            oneEmail.SubjectEncoding = encoding

            ' Настраиваем тело письма

            oneEmail.Body = body

            ' И тему
            oneEmail.Subject = subject

            For Each att In attachements
                oneEmail.Attachments.Add(att)
            Next

            ' Отправляем письмо
            smtpClient.Send(oneEmail)

        Catch ex As Exception
            ' MsgBox is modal, so the call blocks until the box is dismissed, then reports False.
            MsgBox(ex.ToString)
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Commas are first turned into semicolons, then blank parts are dropped and the rest are
    ''' trimmed. Example: "a@x, b@y;;" becomes "a@x; b@y;;", which splits into four parts; the two
    ''' empty ones are filtered out, leaving two addresses. An empty string yields an empty array.
    ''' MailAddress throws FormatException on an invalid part, and this method does not catch it.
    ''' </summary>
    Public Shared Function ПолучитьСписокАдресов(email As String) As MailAddress()
        Dim mas As New List(Of MailAddress)

        email = email.Replace(",", ";")

        For Each ml In email.Split(";"c).Where(Function(m) Not String.IsNullOrWhiteSpace(m))
            mas.Add(New MailAddress(ml.Trim))
        Next

        Return mas.ToArray
    End Function


    Public Shared Function SendEmail(email As String, subject As String, body As String) As Boolean

        ' An empty attachment array and empty CC/Bcc strings make overload resolution pick the
        ' string-CC overload that takes Attachment().
        Return SendEmail(email, subject, body, New Attachment() {}, "", "", Nothing)
    End Function

    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As Attachment()) As Boolean

        Return SendEmail(email, subject, body, attachements, "", "", Nothing)
    End Function

    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As Attachment(), encoding As Encoding) As Boolean

        Return SendEmail(email, subject, body, attachements, "", "", encoding)
    End Function

    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As Attachment(), CC As String, Bcc As String, encoding As Encoding) As Boolean
        ' Parsing runs outside any Try, so a bad CC or Bcc address throws to the caller instead of
        ' returning False.
        Dim mascc() As MailAddress = ПолучитьСписокАдресов(CC)
        Dim masBcc() As MailAddress = ПолучитьСписокАдресов(Bcc)

        Return SendEmail(email, subject, body, attachements, mascc, masBcc, encoding)
    End Function

    ''' <summary>
    ''' A String() argument routes through the path-opening overload below, not the Attachment()
    ''' ones.
    ''' </summary>
    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As String()) As Boolean

        Return SendEmail(email, subject, body, attachements, "", "", Nothing)
    End Function

    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As String(), encoding As Encoding) As Boolean

        Return SendEmail(email, subject, body, attachements, "", "", encoding)
    End Function

    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As String(), CC As String, Bcc As String, encoding As Encoding) As Boolean
        Dim count = attachements.Length
        Dim mascc() As MailAddress = ПолучитьСписокАдресов(CC)
        Dim masBcc() As MailAddress = ПолучитьСписокАдресов(Bcc)
        ' With zero paths the upper bound is -1, which gives an empty array.
        Dim masat(count - 1) As Attachment
        Try
            For i = 0 To count - 1
                ' If a path cannot be opened, the exception leaves the loop with the later slots
                ' still Nothing and reaches the caller without a send.
                masat(i) = New Attachment(attachements(i))
            Next

            Return SendEmail(email, subject, body, masat, mascc, masBcc, encoding)
        Finally
            ' The files opened here are closed again: after a send, a failed send or a missing later path.
            For Each att In masat
                ' The null check skips the slots that were never filled.
                If att IsNot Nothing Then att.Dispose()
            Next
        End Try
    End Function

    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As Attachment) As Boolean

        ' Wraps the single attachment in a one-element array so it reaches the array overloads
        ' through the string-CC overload.
        Return SendEmail(email, subject, body, {attachements}, "", "", Nothing)
    End Function

    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As Attachment, encoding As Encoding) As Boolean

        Return SendEmail(email, subject, body, {attachements}, "", "", encoding)
    End Function

    Public Shared Function SendEmail(email As String, subject As String, body As String, attachements As Attachment, CC As String, Bcc As String, encoding As Encoding) As Boolean
        Dim mascc() As MailAddress = ПолучитьСписокАдресов(CC)
        Dim masBcc() As MailAddress = ПолучитьСписокАдресов(Bcc)

        Return SendEmail(email, subject, body, {attachements}, mascc, masBcc, encoding)
    End Function

End Class
