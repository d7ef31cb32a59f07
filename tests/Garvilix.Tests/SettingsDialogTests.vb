''' <summary>
''' These tests drive frmSettings as a user would and check what it stores in the shared My.Settings
''' instance. Each test types into the form's controls, clicks its buttons with PerformClick, then
''' calls Reload, so only values that were really saved are read back. Modal dialogs are clicked
''' from inside the Shown handler, because ShowDialog blocks the test. CloseBoxDuring captures and
''' closes message boxes. Update checks read a version number from a temporary file URI, so no
''' network is needed.
''' </summary>
Public Class SettingsDialogTests

    ''' <summary>
    ''' The instance is shared and persisted, so each test derives its values from the stored ones
    ''' instead of assuming fixed ones.
    ''' </summary>
    Private ReadOnly settings As Global.Garvilix.My.MySettings = Global.Garvilix.My.Settings

    <Fact>
    Public Sub SavedFieldsComeBackInNewDialog()
        ' Every value differs from the stored one, so a field that is not saved or not loaded fails.
        Dim min = settings.MinFileSize + 1, max = settings.MaxFileSize + 1
        ' The index cycles within 0 to 2 and never equals the stored one: 0 gives 2, 1 gives 0,
        ' and 2 gives 1.
        Dim update = (settings.CheckUpdate + 2) Mod 3
        Dim remember = Not settings.RemeberStartDate, toTray = Not settings.ToTray
        Dim sendErrors = Not settings.SendErrors, noError = Not settings.NoError
        Using form As New frmSettings
            form.LoadParameters()
            form.Show()
            form.txtMinSize.Text = min.ToString()
            form.txtMaxSize.Text = max.ToString()
            form.sbUpdate.SelectedIndex = update
            form.chkRememberStartDate.Checked = remember
            form.chkToTray.Checked = toTray
            form.chkSendErrors.Checked = sendErrors
            form.chkNoError.Checked = noError
            form.btnSave.PerformClick()
        End Using

        settings.Reload()
        Using form As New frmSettings
            form.LoadParameters()
            Assert.Equal(min.ToString(), form.txtMinSize.Text)
            Assert.Equal(max.ToString(), form.txtMaxSize.Text)
            Assert.Equal(update, form.sbUpdate.SelectedIndex)
            ' The three item texts are listed in index order.
            Assert.Equal({"При запуске", "Раз в день", "Никогда"}(update), form.sbUpdate.TextBox.Text)
            Assert.Equal(remember, form.chkRememberStartDate.Checked)
            Assert.Equal(toTray, form.chkToTray.Checked)
            Assert.Equal(sendErrors, form.chkSendErrors.Checked)
            Assert.Equal(noError, form.chkNoError.Checked)
        End Using
    End Sub

    ''' <summary>Shows a dialog, types minSize into its first size box and clicks the button that pick gives.</summary>
    Private Function ShowTypeAndClick(minSize As Integer, pick As Func(Of frmSettings, ToolStripButton)) As DialogResult
        Using form As New frmSettings
            form.LoadParameters()
            ' The click must close the dialog; otherwise ShowDialog never returns and the test
            ' hangs.
            AddHandler form.Shown, Sub()
                                       form.txtMinSize.Text = minSize.ToString()
                                       pick(form).PerformClick()
                                   End Sub
            Return form.ShowDialog()
        End Using
    End Function

    <Fact>
    Public Sub OkSavesAndCloseSavesNothing()
        Dim saved = settings.MinFileSize + 1
        Assert.Equal(DialogResult.OK, ShowTypeAndClick(saved, Function(form) form.btnOK))
        settings.Reload()
        Assert.Equal(saved, settings.MinFileSize)

        ' btnExit is expected to return Cancel and leave the value typed there (saved + 1)
        ' unsaved.
        Assert.Equal(DialogResult.Cancel, ShowTypeAndClick(saved + 1, Function(form) form.btnExit))
        settings.Reload()
        Assert.Equal(saved, settings.MinFileSize)
    End Sub

    <Fact>
    Public Sub LeavingSizeBoxKeepsLeadingNumber()
        Using form As New frmSettings
            form.Show()
            form.txtMinSize.Focus()
            ' The text is set after focus arrives, so the following focus change is what should
            ' trim it: "12kb" keeps its leading 12, and "abc", which has no leading digits,
            ' becomes 0.
            form.txtMinSize.Text = "12kb"
            form.txtMaxSize.Focus()
            form.txtMaxSize.Text = "abc"
            form.txtMinSize.Focus()
            ' DoEvents processes the pending focus messages before the texts are checked.
            Application.DoEvents()
            Assert.Equal("12", form.txtMinSize.Text)
            Assert.Equal("0", form.txtMaxSize.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CheckUpdateTellsOfNewerVersionOnly()
        settings.UpdateUrl = VersionSource("99.1.0.0")
        Dim found As Boolean
        Dim message = CloseBoxDuring(Sub() found = New projectInfo().CheckUpdate())
        Assert.True(found)
        Assert.Equal("Доступна новая версия 99.1.0.0", message)

        ' An unreadable address lands in CheckUpdate's catch and returns False without opening any
        ' box.
        settings.UpdateUrl = New Uri(Path.Combine(Path.GetTempPath(), "no-such-version.txt")).AbsoluteUri
        Assert.False(New projectInfo().CheckUpdate())
    End Sub

    <Fact>
    Public Sub CheckNowWithSameVersionSaysNoUpdates()
        ' Equal versions fail the newest-above-current test, so the dialog's own message is
        ' expected.
        settings.UpdateUrl = VersionSource(GetType(frmSettings).Assembly.GetName().Version.ToString())
        Using form As New frmSettings
            form.Show()
            Dim message = CloseBoxDuring(Sub() form.btnCheckUpdate.PerformClick())
            Assert.Equal("Обновлений нет.", message)
            ' After the check, the button is expected to show its original text and to be enabled
            ' again.
            Assert.Equal("Проверить сейчас", form.btnCheckUpdate.Text)
            Assert.True(form.btnCheckUpdate.Enabled)
        End Using
    End Sub

End Class
