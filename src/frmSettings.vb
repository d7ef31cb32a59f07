''' <summary>
''' Settings dialog that copies values between its controls and My.Settings. LoadParameters fills
''' the controls from stored settings, but the Load handler does not call it, so the controls show
''' stored values only if it runs first. SaveParameters writes the controls back and persists them.
''' OK saves and closes with an OK result, Save persists without closing, and Exit closes with
''' Cancel without saving.
''' </summary>
Public Class frmSettings

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        sbUpdate.TextBox.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Window)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        SaveParameters()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveParameters()
    End Sub

    Private Sub txtMinSize_LostFocus(sender As Object, e As EventArgs) Handles txtMinSize.LostFocus, txtMaxSize.LostFocus
        With CType(sender, TextBox)
            ' Val keeps only the leading number, so "12abc" becomes "12" and "abc" becomes "0".
            .Text = Val(.Text).ToString()
        End With
    End Sub

    Public Sub SaveParameters()
        ' Val makes non-numeric text save as 0.
        My.Settings.MinFileSize = Val(txtMinSize.Text)
        My.Settings.MaxFileSize = Val(txtMaxSize.Text)
        My.Settings.CheckUpdate = sbUpdate.SelectedIndex
        My.Settings.RemeberStartDate = chkRememberStartDate.Checked
        My.Settings.ToTray = chkToTray.Checked
        My.Settings.SendErrors = chkSendErrors.Checked
        My.Settings.NoError = chkNoError.Checked
        ' Without Save, the changed values are not persisted.
        My.Settings.Save()
    End Sub

    Public Sub LoadParameters()
        txtMinSize.Text = My.Settings.MinFileSize.ToString()
        txtMaxSize.Text = My.Settings.MaxFileSize.ToString()
        sbUpdate.SelectedIndex = My.Settings.CheckUpdate
        chkRememberStartDate.Checked = My.Settings.RemeberStartDate
        chkToTray.Checked = My.Settings.ToTray
        chkSendErrors.Checked = My.Settings.SendErrors
        chkNoError.Checked = My.Settings.NoError
    End Sub

    Private Sub sbUpdate_ValueChanged(sender As Object, e As EventArgs) Handles sbUpdate.ValueChanged
    End Sub

    Private Sub btnCheckUpdate_Click(sender As Object, e As EventArgs) Handles btnCheckUpdate.Click
        btnCheckUpdate.Text = "Проверка..."
        btnCheckUpdate.Enabled = False

        Dim fInfo As New projectInfo

        ' A message is shown only when CheckUpdate returns False.
        If fInfo.CheckUpdate() = False Then
            sNamespace.GarvilixControls.Win32API.sMsgBox("Обновлений нет.")
        End If

        ' The button is re-enabled whatever CheckUpdate returned.
        btnCheckUpdate.Enabled = True
        btnCheckUpdate.Text = "Проверить сейчас"

    End Sub

End Class
