Imports System.Reflection

' WinForms tests share the one message loop of the display: none runs in parallel.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Modal

    ''' <summary>
    ''' Runs action, closes the message box that it opens and returns the box's text (Nothing when none opened).
    ''' Under Mono the text is in the box form's private field msgbox_text.
    ''' </summary>
    Function CloseBoxDuring(action As Action) As String
        Dim text As String = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    For Each form As Form In Application.OpenForms
                        If form.GetType().Name = "MessageBoxForm" Then
                            timer.Stop()
                            text = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
                            form.Close()
                            Return
                        End If
                    Next
                End Sub
            timer.Start()
            action()
            timer.Stop()
        End Using
        Return text
    End Function

    ''' <summary>An address that WebClient reads the given version number from.</summary>
    Function VersionSource(version As String) As String
        Dim file = Path.GetTempFileName()
        IO.File.WriteAllText(file, version)
        Return New Uri(file).AbsoluteUri
    End Function

End Module
