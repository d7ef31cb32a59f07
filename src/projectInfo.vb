Imports System.Net

Public Class projectInfo

    ''' <summary>
    ''' Reads the newest version number (such as 1.1.0.0) from the address in My.Settings.UpdateUrl.
    ''' When it is above this library's version, tells the user and returns True. An address that
    ''' can't be read gives False.
    ''' </summary>
    Public Function CheckUpdate() As Boolean
        Dim newest As Version
        Try
            Using client As New WebClient
                newest = New Version(client.DownloadString(My.Settings.UpdateUrl).Trim())
            End Using
        Catch ex As Exception
            Return False
        End Try

        If newest <= GetType(projectInfo).Assembly.GetName().Version Then Return False

        sNamespace.GarvilixControls.Win32API.sMsgBox("Доступна новая версия " & newest.ToString())
        Return True
    End Function

End Class
