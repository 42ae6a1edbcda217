''' <summary>
''' Settings dialog that loads a default seconds value and Windows service options from the INI
''' store, lets the user edit them, and writes them back on save. It also sends start, stop,
''' restart, install, remove and manager requests for the service to ServiceControl. Load fills the
''' controls from the globals and INI values, falling back to defaults when a key is missing.
''' SaveTheForm checks the seconds field, saves every value, updates the shared giDefaultSeconds,
''' giSeconds and gsServiceName, then closes the form. The service buttons all use gsServiceName, so
''' a new name in the text box reaches them only after a save.
''' </summary>
Public Class frmSettings

    Private msModuleName As String = "frmSettings"

    Private Sub frmSettings_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            txtSeconds.Text = CStr(giDefaultSeconds)
            '' service related
            rbServiceInstallAsUser.Checked = CBool(ReadIni("Service", "ServiceInstallAsUser", CStr(False)))
            txtServiceName.Text = ReadIni("Service", "ServiceName", My.Application.Info.AssemblyName & "Service")
            ' The password is stored encrypted and decrypted here for display. SaveTheForm
            ' encrypts it again before writing, so both sides must use the matching pair.
            Dim encryptedPassword As String = ReadIni("Service", "ServicePassword", "")
            txtServicePassword.Text = DecryptString(encryptedPassword)
            txtServiceUser.Text = ReadIni("Service", "ServiceUser", My.User.Name)
            '' set default focus
            txtSeconds.Focus()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmSettings_Load", ex.Message, Erl)
        End Try
    End Sub

    Private Sub SaveTheForm()
        Try
            ' If the text is still not numeric after MakeZeroIfNull, CInt throws, the Catch below
            ' logs it, and nothing is saved.
            Dim iSeconds As Integer = CInt(MakeZeroIfNull(txtSeconds.Text, ""))
            ' This reads as (iSeconds > 0) = False. So 0 or -5 shows the message, the form stays
            ' open, and nothing is written.
            If iSeconds > 0 = False Then
                MsgBox("Enter more then 0")
            Else
                giDefaultSeconds = iSeconds
                WriteIni("Settings", "giDefaultSeconds", CStr(giDefaultSeconds))
                '' service stuff
                WriteIni("Service", "ServiceInstallAsUser", CStr(rbServiceInstallAsUser.Checked))
                WriteIni("Service", "ServiceName", txtServiceName.Text)
                ' The global is updated along with the INI value, so the service buttons use the
                ' saved name without a reload.
                gsServiceName = txtServiceName.Text
                WriteIni("Service", "ServicePassword", EncryptString(txtServicePassword.Text))
                WriteIni("Service", "ServiceUser", txtServiceUser.Text)
                '' since we set a default seconds, set current seconds to match the new setting
                giSeconds = giDefaultSeconds
                '' now close the form
                Me.Close()
            End If
        Catch ex As Exception
            ' Errors from both save buttons are logged under this one name.
            WriteToErrorLog(msModuleName, "cmdSave_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub rbServiceInstallAsUser_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbServiceInstallAsUser.CheckedChanged
        ' User and password can be edited only for an install as a user. Setting Checked during
        ' Load also runs this handler if the value changes.
        txtServiceUser.Enabled = rbServiceInstallAsUser.Checked
        txtServicePassword.Enabled = rbServiceInstallAsUser.Checked
    End Sub

    Private Sub lblServicePassword_Click(sender As Object, e As System.EventArgs) Handles lblServicePassword.Click
        ShowOrHidePassword(txtServicePassword)
    End Sub

    Private Sub SaveToolStripButton_Click(sender As Object, e As System.EventArgs) Handles SaveToolStripButton.Click
        SaveTheForm()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As System.EventArgs) Handles cmdSave.Click
        SaveTheForm()
    End Sub

    Private Sub CancelToolStripButton_Click(sender As Object, e As System.EventArgs) Handles CancelToolStripButton.Click
        Me.Close()
    End Sub

    Private Sub cmdServiceStart_Click(sender As System.Object, e As System.EventArgs) Handles cmdServiceStart.Click
        ServiceControl(gsServiceName, ServiceFunction_enum.Start_e, Me, "", "", "", "", "", "")
    End Sub

    Private Sub cmdServiceStop_Click(sender As System.Object, e As System.EventArgs) Handles cmdServiceStop.Click
        ServiceControl(gsServiceName, ServiceFunction_enum.Stop_e, Me, "", "", "", "", "", "")
    End Sub

    Private Sub cmdRestartService_Click(sender As System.Object, e As System.EventArgs) Handles cmdRestartService.Click
        ' Restart is just stop then start. Neither result is checked, so start is tried even if
        ' stop failed.
        ServiceControl(gsServiceName, ServiceFunction_enum.Stop_e, Me, "", "", "", "", "", "")
        ServiceControl(gsServiceName, ServiceFunction_enum.Start_e, Me, "", "", "", "", "", "")
    End Sub

    Private Sub cmdServiceInstall_Click(sender As System.Object, e As System.EventArgs) Handles cmdServiceInstall.Click
        Dim sServiceUserName As String = ""
        Dim sServicePassword As String = ""
        ' Credentials are passed only for an install as a user. Otherwise both stay empty, and
        ' entered values are trimmed.
        If rbServiceInstallAsUser.Checked = True Then
            sServiceUserName = txtServiceUser.Text.Trim
            sServicePassword = txtServicePassword.Text.Trim
        End If
        Dim sErr As String = ""
        ' This installs under gsServiceName, not the text box, so an unsaved name edit is ignored.
        ' On failure, sErr is shown to the user.
        If ServiceControl(gsServiceName, ServiceFunction_enum.Install_e, Me, "", sServiceUserName, sServicePassword, "Process Manager Service", "Used to control any specified process a given amount of CPU.", sErr) = True Then
            lblStatus.Text = "Successfully Installed"
        Else
            MsgBox(sErr)
        End If
    End Sub

    Private Sub cmdServiceRemove_Click(sender As System.Object, e As System.EventArgs) Handles cmdServiceRemove.Click
        Dim sErr As String = ""
        If ServiceControl(gsServiceName, ServiceFunction_enum.UnInstall_e, Me, "", "", "", "", "", sErr) = True Then
            lblStatus.Text = "Successfully Uninstalled"
        Else
            MsgBox(sErr)
        End If
    End Sub

    Private Sub cmdServices_Click(sender As System.Object, e As System.EventArgs) Handles cmdServices.Click
        ServiceControl(gsServiceName, ServiceFunction_enum.ShowManager_e, Me, "", "", "", "", "", lblStatus.Text)
    End Sub

End Class
