''' <summary>
''' The control list and the active list of the main window, driven through its buttons and menus.
''' </summary>
Public Class MainWindowTests
    Inherits ProgramTest

    ''' <summary>
    ''' Fills the edit dialog's name and priority boxes and presses OK or Cancel inside the dialog's
    ''' own loop. If the modal window is not a frmEdit, the cast throws, and OnDialog raises that
    ''' failure after the click returns.
    ''' </summary>
    Private Sub AnswerEdit(ByVal aOpen As Action, ByVal sName As String, ByVal sPriority As String, ByVal bOK As Boolean)
        OnDialog(aOpen, Sub(f)
                            Dim oEdit As frmEdit = DirectCast(f, frmEdit)
                            oEdit.cboProcessName.Text = sName
                            oEdit.cboPriority.Text = sPriority
                            If bOK Then oEdit.cmdOk.PerformClick() Else oEdit.cmdCancel.PerformClick()
                        End Sub)
    End Sub

    <Fact>
    Public Sub StartShowsVersionSavedIntervalListsAndTicks()
        ' The interval is 7 seconds. After Main.Wait(2), the countdown label should read about 7 -
        ' 2 = 5, and the range 4 to 6 allows one second of timing slack either way.
        WriteIni("Settings", "giDefaultSeconds", "7")
        ' The listed name is upper case while the process is "sleep", so the test expects names to
        ' match regardless of case.
        WriteControlList("SLEEP", "Idle")
        Dim p As Process = StartProcess("sleep", "60")
        OpenMain()
        Assert.Equal("Process Manager, v." & My.Application.Info.Version.ToString(), Main.Text)
        Assert.Equal("SLEEP", Main.lstControlList.Items(0).Text)
        Dim lv As ListViewItem = ActiveRow(p)
        ' The priority column is expected to show Normal, the priority the process started with,
        ' not the listed Idle, because nothing has been applied yet when the window opens.
        Assert.Equal({"sleep", "True", "Normal"}, {lv.SubItems(1).Text, lv.SubItems(2).Text, lv.SubItems(3).Text})
        Main.Wait(2)
        Assert.NotEqual("N/A", Main.lblTime.Text)
        Assert.InRange(CInt(Main.lblSeconds.Text), 4, 6)
    End Sub

    <Fact>
    Public Sub AddSavesTheEntryCancelAddsNothingAndADuplicateIsDropped()
        OpenMain()
        ' The menu item and the button are both driven to show they open the same dialog. The
        ' cancelled "calc" must not be added.
        AnswerEdit(AddressOf Main.cmdAddProcess.PerformClick, "notepad", "High", True)
        AnswerEdit(AddressOf Main.AddToolStripMenuItem.PerformClick, "calc", "Idle", False)
        ' The padded, upper-case name duplicates "notepad", so the test expects it to be dropped
        ' and the first entry's High priority kept.
        AnswerEdit(AddressOf Main.cmdAddProcess.PerformClick, " NOTEPAD ", "Idle", True)
        Assert.Equal(1, Main.lstControlList.Items.Count)
        Assert.Equal("notepad=High", SavedControlList())
    End Sub

    <Fact>
    Public Sub EditSavesTheChangedNameAndPriorityAndCancelLeavesTheEntry()
        WriteControlList("notepad", "High", "calc", "Idle")
        OpenMain()
        ' Item 1 is deselected before item 0 is selected, so only one entry is selected when the
        ' edit dialog opens.
        Main.lstControlList.Items(1).Selected = True
        AnswerEdit(AddressOf Main.cmdEditProcess.PerformClick, "gedit", "Normal", False)
        Assert.Equal({"calc", "Idle"}, {Main.lstControlList.Items(1).Text, Main.lstControlList.Items(1).SubItems(1).Text})
        Main.lstControlList.Items(1).Selected = False
        Main.lstControlList.Items(0).Selected = True
        AnswerEdit(AddressOf Main.cmdEditProcess.PerformClick, "notepad2", "Below Normal", True)
        ' The edited entry keeps its place in the list, ahead of calc.
        Assert.Equal("notepad2=Below Normal,calc=Idle", SavedControlList())
    End Sub

    <Fact>
    Public Sub DeleteRemovesEverySelectedEntryOnlyAfterYes()
        WriteControlList("a", "High", "b", "Idle", "c", "Normal")
        OpenMain()
        Main.lstControlList.Items(0).Selected = True
        Main.lstControlList.Items(2).Selected = True
        ' Answering No must leave all three entries. Answering Yes through the menu must then
        ' remove both selected entries, 0 and 2, leaving only b.
        Assert.Equal("Are you sure", AnswerMessage(AddressOf Main.cmdDeleteProcess.PerformClick, DialogResult.No))
        Assert.Equal(3, Main.lstControlList.Items.Count)
        AnswerMessage(AddressOf Main.DeleteToolStripMenuItem.PerformClick, DialogResult.Yes)
        Assert.Equal("b=Idle", SavedControlList())
    End Sub

    <Fact>
    Public Sub RefreshReloadsTheSavedList()
        WriteControlList("a", "High")
        OpenMain()
        ' The file is replaced after the window has loaded it, so only a reload can show "b".
        WriteControlList("b", "Idle")
        Main.cmdRefreshControlList.PerformClick()
        Assert.Equal({"b"}, Main.lstControlList.Items.Cast(Of ListViewItem)().Select(Function(lv) lv.Text))
    End Sub

    <Fact>
    Public Sub ActiveListRefreshShowsOnlyListedRunningProcesses()
        WriteControlList("sleep", "Normal")
        OpenMain()
        ' This process starts after the window opened, so it must be absent until the active list
        ' is refreshed.
        Dim p As Process = StartProcess("sleep", "60")
        Assert.Null(ActiveRow(p))
        Main.cmdRefreshActiveList.PerformClick()
        Assert.NotNull(ActiveRow(p))
        Assert.All(Main.lstActiveList.Items.Cast(Of ListViewItem)(), Sub(lv) Assert.Equal("sleep", lv.SubItems(1).Text))
    End Sub

    <Fact>
    Public Sub ProcessActiveListAppliesEachEntrysPriority()
        Dim p1 As Process = StartProcess("sleep", "60")
        Dim p2 As Process = StartProcess("sleep", "61")
        ' Both processes were started before the window opened. "Sleep" differs in case from their
        ' name, yet both must be raised to High.
        WriteControlList("Sleep", "High")
        OpenMain()
        Main.cmdProcess.PerformClick()
        For Each p As Process In {p1, p2}
            ' Refresh drops the cached process information, so PriorityClass is read anew from the
            ' running process.
            p.Refresh()
            Assert.Equal(ProcessPriorityClass.High, p.PriorityClass)
            Assert.Equal("High", ActiveRow(p).SubItems(3).Text)
        Next
    End Sub

    <Fact>
    Public Sub CountdownAtZeroRereadsEverythingAppliesAndStartsAgain()
        ' The window starts with a 2-second countdown. The ini and control list are changed after
        ' opening, so only a reread at zero can apply Idle. Four seconds in, the countdown
        ' restarted at 9 about two seconds ago, which gives the range 7 to 9.
        WriteIni("Settings", "giDefaultSeconds", "2")
        Dim p As Process = StartProcess("sleep", "60")
        OpenMain()
        WriteControlList("sleep", "Idle")
        WriteIni("Settings", "giDefaultSeconds", "9")
        Main.Wait(4)
        p.Refresh()
        Assert.Equal(ProcessPriorityClass.Idle, p.PriorityClass)
        Assert.Equal("Idle", ActiveRow(p).SubItems(3).Text)
        Assert.InRange(giSeconds, 7, 9)
    End Sub

    ''' <summary>Opens the main window with a listed running process selected in the active list.</summary>
    Private Function SelectListedProcess() As Process
        ' The process is started before the window opens so that it is already in the active list.
        ' Otherwise ActiveRow returns Nothing and setting Selected would throw.
        Dim p As Process = StartProcess("sleep", "60")
        WriteControlList("sleep", "Normal")
        OpenMain()
        ActiveRow(p).Selected = True
        Return p
    End Function

    <Fact>
    Public Sub ContextMenuSetsThePriorityOfTheSelectedProcess()
        Dim p As Process = SelectListedProcess()
        Main.SetPriorityToIdleToolStripMenuItem.PerformClick()
        p.Refresh()
        Assert.Equal(ProcessPriorityClass.Idle, p.PriorityClass)
        Main.SetPriorityToAboveNormalToolStripMenuItem.PerformClick()
        p.Refresh()
        Assert.Equal(ProcessPriorityClass.AboveNormal, p.PriorityClass)
    End Sub

    <Fact>
    Public Sub KillEndsTheSelectedProcessAfterYes()
        Dim p As Process = SelectListedProcess()
        ' Answering No must leave the process running. WaitForExit(5000) bounds the wait after
        ' Yes, and the process's row must then be gone from the list.
        AnswerMessage(AddressOf Main.KillToolStripMenuItem.PerformClick, DialogResult.No)
        Assert.False(p.HasExited)
        AnswerMessage(AddressOf Main.KillToolStripMenuItem.PerformClick, DialogResult.Yes)
        Assert.True(p.WaitForExit(5000))
        Assert.Null(ActiveRow(p))
    End Sub

    <Fact>
    Public Sub PriorityNamesAreThoseOfTheEditDialogAndMapBack()
        ' Each name offered by the edit dialog must map to a priority class and back to the same
        ' name. " high " checks that the lookup trims and ignores case.
        Dim oEdit As New frmEdit
        For Each sName As String In oEdit.cboPriority.Items
            Assert.Equal(sName, ReturnProcessPriorityNameFromPriorityClass(ReturnProcessPriorityClassFromName(sName)))
        Next
        Assert.Equal(ProcessPriorityClass.High, ReturnProcessPriorityClassFromName(" high "))
    End Sub
End Class
