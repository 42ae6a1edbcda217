''' <summary>
''' The update download as the Update button starts it, against the stand-in update server.
''' </summary>
Public Class UpdateTests
    Inherits ProgramTest

    ' Beside the test program, the downloaded copy of it finds the libraries it needs and stays open.
    Private ReadOnly msInstaller As String = My.Application.Info.DirectoryPath & "/ProcMan_install.exe"

    Private Function FreePort() As Integer
        Dim oListener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        oListener.Start()
        FreePort = DirectCast(oListener.LocalEndpoint, Net.IPEndPoint).Port
        oListener.Stop()
    End Function

    <Fact>
    Public Sub UpdateDownloadsTheInstallerWithProgressAndStartsIt()
        Dim iPort As Integer = FreePort()
        ' The served file is the test program itself, so the download can be compared byte for
        ' byte with it once it finishes.
        Dim sServed As String = My.Application.Info.DirectoryPath & "/ProcMan.Tests.exe"
        StartProcess("update-server", sServed & " " & iPort)
        Dim sURL As String = "http://127.0.0.1:" & iPort & "/zips/Tools/ProcMan/ProcMan_Install.exe"
        WriteIni("Settings", "UpdateURL", sURL)
        OpenMain()
        Dim iMostProgress As Integer = 0
        ' The bar may be reset or hidden when the download ends, so each repaint keeps the highest
        ' value seen; a finished download should have painted 100.
        AddHandler Main.ProgressBar1.ProgressBar.Paint, Sub() iMostProgress = Math.Max(iMostProgress, Main.ProgressBar1.Value)
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        ' Tries a connection every 100 ms for up to 10 seconds; a SocketException means the server
        ' is not listening yet, and the first connection that succeeds ends the wait.
        Do
            Threading.Thread.Sleep(100)
            Try
                Using oClient As New Net.Sockets.TcpClient("127.0.0.1", iPort)
                End Using
                Exit Do
            Catch ex As Net.Sockets.SocketException
            End Try
        Loop While oWatch.ElapsedMilliseconds < 10000
        ' The assertions that follow read the results at once, so the download and start must be
        ' done by the time the constructor returns.
        Dim oDownloader As New Downloader_class(ReadIni("Settings", "UpdateURL", ""), msInstaller, Main.ProgressBar1, Main.lblStatus, True, True, False)
        Assert.Equal(IO.File.ReadAllBytes(sServed), IO.File.ReadAllBytes(msInstaller))
        Assert.Equal(100, iMostProgress)
        Assert.StartsWith("Starting", Main.lblStatus.Text)
        Dim oStarted As Process = Nothing
        oWatch.Restart()
        ' Reads each process's command line from /proc, a Linux-only source, for up to 5 seconds
        ' until one contains the installer path.
        While oStarted Is Nothing AndAlso oWatch.ElapsedMilliseconds < 5000
            oStarted = Process.GetProcesses().FirstOrDefault(Function(p) IO.File.Exists("/proc/" & p.Id & "/cmdline") AndAlso IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(msInstaller))
        End While
        Assert.NotNull(oStarted)
        ' Ends the started installer, which would otherwise stay open after the test.
        oStarted.Kill()
    End Sub

    <Fact>
    Public Sub WithNoServerTheFailureIsShownAndLoggedAndTheProgramStaysOpen()
        ' The port was just released and nothing listens on it, so the connection is refused.
        WriteIni("Settings", "UpdateURL", "http://127.0.0.1:" & FreePort() & "/zips/Tools/ProcMan/ProcMan_Install.exe")
        OpenMain()
        Main.cmdUpdate.PerformClick()
        Assert.True(Main.Visible)
        Assert.StartsWith("Download failed", Main.lblStatus.Text)
        Assert.Contains("cmdUpdate_Click", IO.File.ReadAllText(My.Application.Info.DirectoryPath & "/ErrorLog.txt"))
        Assert.False(Main.ProgressBar1.Visible)
    End Sub
End Class
