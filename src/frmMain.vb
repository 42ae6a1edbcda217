' Keeps a saved "control list" of process names with wanted priority classes, shows the running
' processes whose names are on it, and sets their priorities. On load it reads INI settings, fills
' the control list from XML, then builds the active list from the running processes that match it.
' A countdown timer repeats that reload and applies the priorities whenever the count reaches
' zero. Active rows hold the PID in column 0 and the name in column 1; control rows hold the name
' in column 0 and a priority name in column 1, and the lookups below depend on those positions. A
' second timer shows the state of the Windows service named in the settings.
Imports System.Diagnostics
Imports System.ServiceProcess
Imports System.Management
Public Class frmMain
    ''' <summary>
    ''' Passed as the first argument to each WriteToErrorLog call in this class, so logged errors
    ''' name this form.
    ''' </summary>
    Private msModuleName As String = "frmMain"
#Region "-- My Functions --"

    Private Sub LoadProgramSettings()
        Try
            ' Falls back to 30 when the Settings section has no such key.
            giDefaultSeconds = ReadIni("Settings", "giDefaultSeconds", 30.ToString())
            ' Also runs from the timer cycle, where it replaces the reset just done there, so an
            ' edited INI value takes effect for the very next countdown.
            giSeconds = giDefaultSeconds
            ' The default name is the assembly name with "Service" appended, e.g. an assembly
            ' "Foo" gives "FooService".
            gsServiceName = ReadIni("Service", "ServiceName", My.Application.Info.AssemblyName & "Service")

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadProgramSettings", ex.Message, Erl)
        End Try
    End Sub

    Private Sub TimerTime_Tick(sender As Object, e As EventArgs) Handles TimerTime.Tick
        lblTime.Text = Format$(Now(), "yyyy-MM-dd HH:mm:ss")
    End Sub

    ''' <summary>
    ''' Rebuilds the active list from scratch and depends on lstControlList already being filled,
    ''' because each running process is kept only if NameIsInList finds its name; an empty control
    ''' list yields an empty active list.
    ''' </summary>
    Private Sub LoadActiveList()
        Try
            SetStatus("Loading Active List", Color.Yellow)
            lstActiveList.Items.Clear()
            For Each p As Process In Process.GetProcesses()
                If NameIsInList(p.ProcessName.ToUpper()) = True Then
                    Dim lv As New ListViewItem
                    ' The PID stored as row text is what ProcessList, ReturnSelectedProcess and
                    ' the kill handler turn back into a process.
                    lv.Text = p.Id
                    lv.SubItems.Add(p.ProcessName)
                    lv.SubItems.Add("True")
                    ' An exception anywhere in the loop, such as one from reading PriorityClass,
                    ' jumps to the catch, so later processes are not listed and the status label
                    ' keeps its loading text.
                    lv.SubItems.Add(ReturnProcessPriorityNameFromPriorityClass(p.PriorityClass))
                    lstActiveList.Items.Add(lv)
                End If
            Next
            SetStatus()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "LoadActiveList", ex.Message, Erl)
        End Try
    End Sub


    ''' <summary>
    ''' The new row is built from sName and sPriority only when frmEdit.LoadTheForm returns True.
    ''' </summary>
    Private Sub AddProcess()
        Try
            Dim sName As String = ""
            Dim sPriority As String = "Normal"
            If frmEdit.LoadTheForm(sName, sPriority, Me) = True Then
                Dim lv As New ListViewItem
                lv.Text = sName
                lv.SubItems.Add(sPriority)
                ' A name already on the list (trimmed, case-insensitive) is dropped without notice
                ' and nothing is saved.
                If NameIsInList(sName) = False Then
                    lstControlList.Items.Add(lv)
                    SaveControlList()
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdAddProcess_Click", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Trims and upper-cases both sides, so " notepad" matches "NOTEPAD"; returns False for an
    ''' empty list or if an error is logged.
    ''' </summary>
    Private Function NameIsInList(ByVal sName As String) As Boolean
        Dim b As Boolean = False
        Try
            For Each lv As ListViewItem In lstControlList.Items
                If lv.Text.Trim.ToUpper() = sName.ToUpper.Trim() Then
                    b = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "NameIsInList", ex.Message, Erl)
        End Try
        Return b
    End Function

    ''' <summary>
    ''' A Color parameter left at Nothing equals Color.Empty, so calling SetStatus() with no
    ''' arguments shows "Ready" on ButtonFace.
    ''' </summary>
    Function SetStatus(Optional ByVal sText As String = "Ready", Optional ByVal cBackColor As Color = Nothing) As Boolean
        Dim bSuccess As Boolean = False
        Try
            Me.lblStatus.Text = sText
            If cBackColor = Nothing Then
                Me.lblStatus.BackColor = SystemColors.ButtonFace
            Else
                Me.lblStatus.BackColor = cBackColor
            End If
            Me.lblStatus.Invalidate()
            ' Forces a repaint now, because the work that follows runs on the UI thread and would
            ' otherwise hide the status change until it ends.
            Me.Refresh()
            bSuccess = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetStatus", ex.Message, Erl)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Has no Try block, so an error from XMLToListView reaches the caller's handler.
    ''' </summary>
    Private Sub LoadControlList()
        SetStatus("Loading Control List", Color.Yellow)
        XMLToListView(lstControlList, gsControlListPath, True)
        SetStatus()
    End Sub
    Private Sub SaveControlList()
        SetStatus("Saving Control List", Color.Yellow)
        ' Writes the whole list under the table name "tblControlList" to gsControlListPath,
        ' replacing the saved file with the current rows.
        ListViewToXML(lstControlList, gsControlListPath, "tblControlList")
        SetStatus()
    End Sub
    ''' <summary>
    ''' Edits only the first selected row and saves only when the edit form returns True.
    ''' </summary>
    Private Sub EditProcess()
        Try
            If lstControlList.SelectedItems.Count > 0 Then
                SetStatus("Editing Process", Color.Yellow)
                If frmEdit.LoadTheForm(lstControlList.SelectedItems(0).SubItems(0).Text, lstControlList.SelectedItems(0).SubItems(1).Text, Me) = True Then
                    SaveControlList()
                End If
                SetStatus()
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EditProcess", ex.Message, Erl)
        End Try
    End Sub

    Private Sub RefreshActiveList()
        LoadActiveList()
    End Sub
    ''' <summary>
    ''' Acts on the first selected active row; the priority column keeps its old text until the
    ''' active list is reloaded.
    ''' </summary>
    Private Sub SetMyPriority(ByVal oPrio As Diagnostics.ProcessPriorityClass)
        Try
            Dim p As Process = Nothing
            If ReturnSelectedProcess(p) = True Then
                SetPriorityToProcess(p, oPrio)
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetMyPriority", ex.Message, Erl)
        End Try
    End Sub
    Private Function ReturnSelectedProcess(ByRef p As Process) As Boolean
        Dim b As Boolean = False
        Try
            If lstActiveList.SelectedItems.Count > 0 Then
                ' The row text is converted to an Integer PID; if that process has ended
                ' GetProcessById throws, the error is logged and False is returned.
                p = Process.GetProcessById(lstActiveList.SelectedItems(0).Text)
                If p Is Nothing Then
                Else
                    b = True
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ReturnSelectedProcess", ex.Message, Erl)
        End Try
        Return b
    End Function
    ''' <summary>
    ''' Uses the PIDs captured by the last LoadActiveList, so callers reload that list first; a
    ''' process that has ended since then is skipped because GetProcessByID returns False.
    ''' </summary>
    Private Sub ProcessList()
        Try
            SetStatus("Processing Active List", Color.Yellow)
            For Each lv As ListViewItem In lstActiveList.Items
                Dim sID As String = lv.SubItems(0).Text
                Dim oPriority As Diagnostics.ProcessPriorityClass
                ' oPriority is set only when a match is found, and it is used only in that case.
                Dim bFound As Boolean = FindControlItem(lv.SubItems(1).Text, oPriority)
                If bFound = True Then
                    Dim p As Process = Nothing
                    If GetProcessByID(sID, p) = True Then
                        SetPriorityToProcess(p, oPriority)
                    End If
                End If
            Next
            SetStatus()
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ProcessList", ex.Message, Erl)
        End Try
    End Sub
    Private Function GetProcessByID(ByRef sID As String, ByRef p As Process) As Boolean
        Dim b As Boolean = False
        Try
            p = System.Diagnostics.Process.GetProcessById(sID)
            If p Is Nothing Then
            Else
                b = True
            End If
        Catch ex As Exception
            ' Logged under the name "GetProcessByName", not this function's name.
            WriteToErrorLog(msModuleName, "GetProcessByName", ex.Message, Erl)
        End Try
        Return b
    End Function

    ''' <summary>
    ''' The first control row whose name equals sName (case-insensitive) wins, and its priority name
    ''' is mapped to a ProcessPriorityClass.
    ''' </summary>
    Private Function FindControlItem(ByRef sName As String, ByRef oPriority As Diagnostics.ProcessPriorityClass) As Boolean
        Dim b As Boolean = False
        Try
            For Each lv As ListViewItem In lstControlList.Items
                If lv.Text.ToUpper() = sName.ToUpper() Then
                    oPriority = ReturnProcessPriorityClassFromName(lv.SubItems(1).Text)
                    b = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "FindControlItem", ex.Message, Erl)
        End Try
        Return b
    End Function

    ''' <summary>
    ''' After one confirmation, removes every selected control row and saves the list.
    ''' </summary>
    Private Sub DeleteProcess()
        Try
            If lstControlList.SelectedItems.Count > 0 Then
                If MsgBox("Are you sure", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    SetStatus("Deleteting Process", Color.Yellow)
                    For Each lv As ListViewItem In lstControlList.SelectedItems
                        lv.Remove()
                    Next 'For
                    SaveControlList()
                    SetStatus()
                End If 'If MsgBox
            End If 'If lstControlList.SelectedItems.Count > 0
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdDeleteProcess_Click", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        Try
            ' The URL comes from the INI with a built-in default, and the target file goes in the
            ' folder named by the Temp environment variable; the End below ends the application as
            ' soon as this constructor returns.
            Dim mydownloader As New Downloader_class(ReadIni("Settings", "UpdateURL", "https://updates.example/zips/Tools/ProcMan/ProcMan_Install.exe"), System.Environment.GetEnvironmentVariable("Temp") + "\ProcMan_install.exe", Me.ProgressBar1, Me.lblStatus, True, True, False)
            End
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "cmdUpdate_Click", ex.Message, Erl)
        End Try
    End Sub
    ''' <summary>
    ''' Busy-waits while pumping messages so the window stays responsive; a zero or negative value
    ''' returns at once.
    ''' </summary>
    Sub Wait(ByVal WaitInSeconds As Integer)
        Try
            Dim stopWatch As New Stopwatch
            stopWatch.Start()
            While stopWatch.ElapsedMilliseconds < (WaitInSeconds * 1000)
                Application.DoEvents()
            End While
            stopWatch.Stop()
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "-- My Subs --"
    ''' <summary>
    ''' Settings are read first because the countdown and service name come from them, and the
    ''' control list is loaded before the active list because the active list is filtered by it.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            LoadProgramSettings()

            Me.Text = "Process Manager, v." & My.Application.Info.Version.ToString()

            '        Load Control List
            LoadControlList()

            '       Load Active List
            LoadActiveList()

        Catch ex As Exception
            WriteToErrorLog(msModuleName, "frmMain_Load", ex.Message, Erl)
        End Try
    End Sub

    Private Sub AddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AddToolStripMenuItem.Click
        AddProcess()
    End Sub

    Private Sub EditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditToolStripMenuItem.Click
        EditProcess()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        DeleteProcess()
    End Sub

    Private Sub cmdRefreshControlList_Click(sender As Object, e As EventArgs) Handles cmdRefreshControlList.Click
        LoadControlList()
    End Sub

    Private Sub cmdAddProcess_Click(sender As Object, e As EventArgs) Handles cmdAddProcess.Click
        AddProcess()
    End Sub

    Private Sub cmdEditProcess_Click(sender As Object, e As EventArgs) Handles cmdEditProcess.Click
        EditProcess()
    End Sub

    Private Sub lstControlList_DoubleClick(sender As Object, e As EventArgs) Handles lstControlList.DoubleClick
        EditProcess()
    End Sub

    Private Sub SetPriorityToAboveNormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetPriorityToAboveNormalToolStripMenuItem.Click
        SetMyPriority(Diagnostics.ProcessPriorityClass.AboveNormal)
    End Sub

    Private Sub SetPriorityToNormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetPriorityToNormalToolStripMenuItem.Click
        SetMyPriority(Diagnostics.ProcessPriorityClass.Normal)
    End Sub

    Private Sub SetPriorityToBelowNormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetPriorityToBelowNormalToolStripMenuItem.Click
        SetMyPriority(Diagnostics.ProcessPriorityClass.BelowNormal)
    End Sub

    Private Sub SetPriorityToIdleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetPriorityToIdleToolStripMenuItem.Click
        SetMyPriority(Diagnostics.ProcessPriorityClass.Idle)
    End Sub

    Private Sub cmdRefreshActiveList_Click(sender As Object, e As EventArgs) Handles cmdRefreshActiveList.Click
        LoadActiveList()
    End Sub

    ''' <summary>
    ''' The active list is reloaded after applying so its priority column shows the new classes.
    ''' </summary>
    Private Sub cmdProcess_Click(sender As Object, e As EventArgs) Handles cmdProcess.Click
        ProcessList()
        LoadActiveList()
    End Sub

    Private Sub KillToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KillToolStripMenuItem.Click
        Try
            If lstActiveList.SelectedItems.Count > 0 Then
                If MsgBox("Are you sure", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim p As Process
                    ' Looks up the PID from the first selected row; if the process has already
                    ' ended, the exception is logged and the list is not reloaded.
                    p = Process.GetProcessById(lstActiveList.SelectedItems(0).Text)
                    p.Kill()
                    LoadActiveList()
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "KillToolStripMenuItem_Click", ex.Message, Erl)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Counts down by one per tick and runs the full cycle at zero; with the default of 30 the
    ''' label shows 29 down to 0 before the cycle starts.
    ''' </summary>
    Private Sub TimerProcesses_Tick(sender As Object, e As EventArgs) Handles TimerProcesses.Tick
        Try
            giSeconds = giSeconds - 1
            lblSeconds.Text = giSeconds
            If giSeconds <= 0 Then
                ' Stopped while the cycle runs, so no tick counts down during the work, then
                ' restarted at the end.
                TimerProcesses.Enabled = False
                ' The new count is overwritten at once by LoadProgramSettings with the freshly
                ' read default.
                giSeconds = giDefaultSeconds
                LoadProgramSettings()
                LoadControlList()
                ' Reloading before ProcessList gives it current PIDs; the reload after it shows
                ' the priorities just set.
                LoadActiveList()
                ProcessList()
                LoadActiveList()
                TimerProcesses.Enabled = True
            End If 'If giSeconds <= 0
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "TimerProcesses_Tick", ex.Message, Erl)
        End Try
    End Sub

    Private Sub cmdSettings_Click(sender As Object, e As EventArgs) Handles cmdSettings.Click
        ' Pauses the countdown while the modal settings dialog is open; it resumes from the
        ' current giSeconds rather than starting over.
        TimerProcesses.Enabled = False
        frmSettings.ShowDialog()
        TimerProcesses.Enabled = True
    End Sub

    Private Sub cmdDeleteProcess_Click(sender As Object, e As EventArgs) Handles cmdDeleteProcess.Click
        DeleteProcess()
    End Sub

    Private Sub TimerService_Tick(sender As Object, e As EventArgs) Handles TimerService.Tick
        Try
            ' A new controller is created and disposed on each tick; any failure, including a
            ' service name that does not exist, is shown as "Not Installed".
            Using oService As New ServiceController(gsServiceName)
                oService.Refresh()
                lblServiceStatus.Text = oService.Status.ToString()
            End Using

        Catch ex As Exception
            lblServiceStatus.Text = "Not Installed"
        End Try
    End Sub
End Class
