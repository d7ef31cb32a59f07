' Starts the library as a user would: with no arguments it opens the settings dialog;
' "mail <to> <subject> <body> [file ...]" sends a mail through Email.SendEmail.
Module Program

    <STAThread>
    Sub Main(args As String())
        If args.Length = 0 Then
            Dim form As New Garvilix.frmSettings
            form.LoadParameters()
            Console.WriteLine(form.ShowDialog().ToString())
        ElseIf args(0) = "mail" AndAlso args.Length >= 4 Then
            Console.WriteLine(Garvilix.Email.SendEmail(args(1), args(2), args(3), args.Skip(4).ToArray()))
        Else
            Console.WriteLine("usage: Example.exe [mail <to> <subject> <body> [file ...]]")
        End If
    End Sub

End Module
