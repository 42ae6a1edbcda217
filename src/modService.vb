''' <summary>
''' Installs, removes, starts and stops the service through the service control manager's command
''' line tool (sc), and opens the Services console.
''' </summary>
Module modService
    Private msModuleName As String = "modService"

    Public Enum ServiceFunction_enum
        Start_e
        Stop_e
        Install_e
        UnInstall_e
        ShowManager_e
    End Enum

    ''' <summary>
    ''' sServicePath is the service's program; empty means this program. The user name and password
    ''' are passed only when not empty, so an empty user installs the service as System. On failure
    ''' the result is False and sErr holds the reason.
    ''' </summary>
    Public Function ServiceControl(ByVal sServiceName As String, ByVal eFunction As ServiceFunction_enum, ByVal oForm As Form, ByVal sServicePath As String, ByVal sUser As String, ByVal sPassword As String, ByVal sDisplayName As String, ByVal sDescription As String, ByRef sErr As String) As Boolean
        Dim bSuccess As Boolean = False
        Try
            oForm.Cursor = Cursors.WaitCursor
            If sServicePath = "" Then sServicePath = Application.ExecutablePath
            Select Case eFunction
                Case ServiceFunction_enum.Install_e
                    Dim sArgs As String = "create " & Quote(sServiceName) & " binPath= " & Quote(sServicePath) & " DisplayName= " & Quote(sDisplayName)
                    If sUser <> "" Then sArgs &= " obj= " & Quote(sUser) & " password= " & Quote(sPassword)
                    bSuccess = RunServiceTool(sArgs, sErr) AndAlso RunServiceTool("description " & Quote(sServiceName) & " " & Quote(sDescription), sErr)
                Case ServiceFunction_enum.UnInstall_e
                    bSuccess = RunServiceTool("delete " & Quote(sServiceName), sErr)
                Case ServiceFunction_enum.Start_e
                    bSuccess = RunServiceTool("start " & Quote(sServiceName), sErr)
                Case ServiceFunction_enum.Stop_e
                    bSuccess = RunServiceTool("stop " & Quote(sServiceName), sErr)
                Case ServiceFunction_enum.ShowManager_e
                    Process.Start("services.msc")
                    bSuccess = True
            End Select
        Catch ex As Exception
            sErr = ex.Message
            WriteToErrorLog(msModuleName, "ServiceControl", ex.Message, Erl)
        Finally
            oForm.Cursor = Cursors.Default
        End Try
        Return bSuccess
    End Function

    Private Function Quote(ByVal sText As String) As String
        Return """" & sText & """"
    End Function

    ''' <summary>
    ''' Runs sc and waits for it; a non-zero exit code gives False with sc's message in sErr.
    ''' </summary>
    Private Function RunServiceTool(ByVal sArgs As String, ByRef sErr As String) As Boolean
        Dim oInfo As New ProcessStartInfo("sc", sArgs)
        oInfo.UseShellExecute = False
        oInfo.CreateNoWindow = True
        oInfo.RedirectStandardOutput = True
        oInfo.RedirectStandardError = True
        Using p As Process = Process.Start(oInfo)
            Dim sOutput As String = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
            p.WaitForExit()
            If p.ExitCode <> 0 Then
                sErr = sOutput.Trim()
                Return False
            End If
        End Using
        Return True
    End Function
End Module
