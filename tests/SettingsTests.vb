''' <summary>
''' The Settings dialog as the main window opens it: the interval, the service account and the
''' service buttons, which act through the stand-in sc on PATH.
''' </summary>
Public Class SettingsTests
    Inherits ProgramTest

    ''' <summary>
    ''' The tests read the services known to sc from this tab-separated file, found in TMPDIR or
    ''' else /tmp.
    ''' </summary>
    Private ReadOnly msServices As String = IO.Path.Combine(If(Environment.GetEnvironmentVariable("TMPDIR"), "/tmp"), "sc_services.tsv")

    ''' <summary>
    ''' The base constructor runs first and deletes the ini. The file is then deleted here so each
    ''' test starts with no services, and the service name is written so the dialog acts on a test
    ''' service.
    ''' </summary>
    Public Sub New()
        IO.File.Delete(msServices)
        WriteIni("Service", "ServiceName", "ProcManTestService")
    End Sub

    ''' <summary>
    ''' Opens Settings through the main window's button. The dialog is closed if the action left it
    ''' open, so that the button's click returns.
    ''' </summary>
    Private Sub InSettings(ByVal aAction As Action(Of frmSettings))
        OnDialog(AddressOf Main.cmdSettings.PerformClick, Sub(f)
                                                             aAction(DirectCast(f, frmSettings))
                                                             If f.Visible Then f.Close()
                                                         End Sub)
    End Sub

    ''' <summary>The stand-in's line for the service: name, display name, description, program, account, password, state.</summary>
    Private Function Service(ByVal sName As String) As String()
        ' Gives Nothing when there is no file yet or no line has that name, which lets a test
        ' assert that a service was removed.
        If Not IO.File.Exists(msServices) Then Return Nothing
        Return IO.File.ReadAllLines(msServices).Select(Function(s) s.Split(ControlChars.Tab)).FirstOrDefault(Function(a) a(0) = sName)
    End Function

    <Fact>
    Public Sub ASavedIntervalRestartsTheCountdownAndComesBackAfterARestart()
        OpenMain()
        InSettings(Sub(s)
                       s.txtSeconds.Text = "12"
                       s.SaveToolStripButton.PerformClick()
                   End Sub)
        Assert.Equal(12, giSeconds)
        Main.Close()
        ' Resetting the module's default means the 12 seen after reopening can only come from the
        ' saved ini.
        giDefaultSeconds = 30
        OpenMain()
        Assert.Equal(12, giSeconds)
        InSettings(Sub(s) Assert.Equal("12", s.txtSeconds.Text))
    End Sub

    <Fact>
    Public Sub AnEmptyOrNegativeIntervalIsRefusedAndNothingIsSaved()
        OpenMain()
        Dim lstMessages As New List(Of String)
        InSettings(Sub(s)
                       ' Both an empty and a negative interval must bring up the message and leave
                       ' the dialog open. Cancel then closes it, and the "none" default proves no
                       ' interval key was written.
                       For Each sSeconds As String In {"", "-5"}
                           s.txtSeconds.Text = sSeconds
                           lstMessages.Add(AnswerMessage(AddressOf s.cmdSave.PerformClick, DialogResult.OK))
                           Assert.True(s.Visible)
                       Next
                       s.CancelToolStripButton.PerformClick()
                   End Sub)
        Assert.Equal({"Enter more then 0", "Enter more then 0"}, lstMessages)
        Assert.Equal("none", ReadIni("Settings", "giDefaultSeconds", "none"))
    End Sub

    <Fact>
    Public Sub AsUserEnablesTheAccountAndStoresThePasswordEncrypted()
        OpenMain()
        InSettings(Sub(s)
                       Assert.False(s.txtServicePassword.Enabled)
                       s.rbServiceInstallAsUser.Checked = True
                       Assert.True(s.txtServiceUser.Enabled AndAlso s.txtServicePassword.Enabled)
                       s.txtServiceUser.Text = "bob"
                       s.txtServicePassword.Text = "secret"
                       ' A Label has no PerformClick, so the protected OnClick is invoked by
                       ' reflection. Each click toggles the password box between plain text and
                       ' asterisks.
                       Dim oClick = GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                       oClick.Invoke(s.lblServicePassword, {EventArgs.Empty})
                       Assert.Equal(ChrW(0), s.txtServicePassword.PasswordChar)
                       oClick.Invoke(s.lblServicePassword, {EventArgs.Empty})
                       Assert.Equal("*"c, s.txtServicePassword.PasswordChar)
                       s.cmdSave.PerformClick()
                   End Sub)
        Dim sStored As String = ReadIni("Service", "ServicePassword", "")
        ' The ini must not hold the plain password, but decrypting the stored value must give it
        ' back, and reopening the dialog must show it decrypted.
        Assert.DoesNotContain("secret", IO.File.ReadAllText(My.Application.Info.DirectoryPath & "/ProcMan.ini"))
        Assert.Equal("secret", DecryptString(sStored))
        InSettings(Sub(s) Assert.Equal({"True", "bob", "secret"}, {s.rbServiceInstallAsUser.Checked.ToString(), s.txtServiceUser.Text, s.txtServicePassword.Text}))
    End Sub

    <Fact>
    Public Sub InstallAsSystemStartStopRestartAndUninstall()
        OpenMain()
        InSettings(Sub(s)
                       ' A user name typed while the System option is chosen must not reach sc, so
                       ' the account field is expected to read LocalSystem. Fields 1, 2, 4 and 6
                       ' are the display name, description, account and state.
                       s.txtServiceUser.Text = "ignored"
                       s.cmdServiceInstall.PerformClick()
                       Assert.Equal("Successfully Installed", s.lblStatus.Text)
                       Dim a() As String = Service("ProcManTestService")
                       Assert.Equal({"Process Manager Service", "Used to control any specified process a given amount of CPU.", "LocalSystem", "STOPPED"}, {a(1), a(2), a(4), a(6)})
                       s.cmdServiceStart.PerformClick()
                       Assert.Equal("RUNNING", Service("ProcManTestService")(6))
                       s.cmdServiceStop.PerformClick()
                       Assert.Equal("STOPPED", Service("ProcManTestService")(6))
                       ' Restarting from the stopped state must leave the service running.
                       s.cmdRestartService.PerformClick()
                       Assert.Equal("RUNNING", Service("ProcManTestService")(6))
                       s.cmdServiceRemove.PerformClick()
                       Assert.Equal("Successfully Uninstalled", s.lblStatus.Text)
                       Assert.Null(Service("ProcManTestService"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub InstallAsUserHandsTheAccountToTheServiceManager()
        OpenMain()
        InSettings(Sub(s)
                       s.rbServiceInstallAsUser.Checked = True
                       s.txtServiceUser.Text = "bob"
                       s.txtServicePassword.Text = "secret"
                       s.cmdServiceInstall.PerformClick()
                   End Sub)
        ' Fields 4 and 5 are the account and password. The password must reach sc as typed, not
        ' encrypted.
        Assert.Equal({"bob", "secret"}, Service("ProcManTestService").Skip(4).Take(2))
    End Sub

    <Fact>
    Public Sub ASecondInstallOrAnUnknownUninstallShowsTheReason()
        OpenMain()
        Dim sSecond As String = Nothing, sUnknown As String = Nothing
        InSettings(Sub(s)
                       ' The first install and the first removal succeed. The repeats fail, and
                       ' their message boxes must carry sc's reason, which ServiceControl returns
                       ' in sErr.
                       s.cmdServiceInstall.PerformClick()
                       sSecond = AnswerMessage(AddressOf s.cmdServiceInstall.PerformClick, DialogResult.OK)
                       s.cmdServiceRemove.PerformClick()
                       sUnknown = AnswerMessage(AddressOf s.cmdServiceRemove.PerformClick, DialogResult.OK)
                   End Sub)
        Assert.Contains("already exists", sSecond)
        Assert.Contains("does not exist", sUnknown)
    End Sub

    <Fact>
    Public Sub TheButtonsActOnTheNameSavedInSettings()
        OpenMain()
        InSettings(Sub(s)
                       Assert.Equal("ProcManTestService", s.txtServiceName.Text)
                       s.txtServiceName.Text = "OtherService"
                       ' The name saved here must be the one the install button uses when the
                       ' dialog is opened again.
                       s.SaveToolStripButton.PerformClick()
                   End Sub)
        InSettings(Sub(s) s.cmdServiceInstall.PerformClick())
        Assert.NotNull(Service("OtherService"))
    End Sub

    <Fact>
    Public Sub OpenServicesShowsTheServiceList()
        OpenMain()
        InSettings(Sub(s)
                       Dim sStatus As String = s.lblStatus.Text
                       s.cmdServices.PerformClick()
                       ' Opening the service list must not change the status label.
                       Assert.Equal(sStatus, s.lblStatus.Text)
                   End Sub)
        ' Waits up to five seconds for an xmessage process to appear after the click. Any found
        ' are killed so none outlive the test, and the test fails if none appeared in time.
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        While Process.GetProcessesByName("xmessage").Length = 0 AndAlso oWatch.ElapsedMilliseconds < 5000
            Threading.Thread.Sleep(100)
        End While
        For Each p As Process In Process.GetProcessesByName("xmessage")
            p.Kill()
        Next
        Assert.True(oWatch.ElapsedMilliseconds < 5000)
    End Sub
End Class
