''' <summary>
''' Starts each test from no settings and no control list, opens the main window as the program
''' does, and answers the dialogs it opens.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Protected Main As frmMain
    Private mlstStarted As New List(Of Process)

    Protected Sub New()
        IO.File.Delete(My.Application.Info.DirectoryPath & "/ProcMan.ini")
        IO.File.Delete(My.Application.Info.DirectoryPath & "/ErrorLog.txt")
        IO.File.Delete(gsControlListPath)
    End Sub

    Protected Sub OpenMain()
        Main = New frmMain
        Main.Show()
    End Sub

    ''' <summary>Writes the control list file from pairs of name and priority name.</summary>
    Protected Sub WriteControlList(ParamArray sNamesAndPriorities() As String)
        Dim sRows As String = ""
        For i As Integer = 0 To sNamesAndPriorities.Length - 1 Step 2
            sRows &= "<tblControlList><Process_Name>" & sNamesAndPriorities(i) & "</Process_Name><Priority>" & sNamesAndPriorities(i + 1) & "</Priority></tblControlList>"
        Next
        IO.File.WriteAllText(gsControlListPath, "<DocumentElement>" & sRows & "</DocumentElement>")
    End Sub

    ''' <summary>The saved control list as "name=priority" lines.</summary>
    Protected Function SavedControlList() As String
        Dim oList As New ListView
        oList.Columns.Add("Process_Name")
        oList.Columns.Add("Priority")
        XMLToListView(oList, gsControlListPath, True)
        Return String.Join(",", oList.Items.Cast(Of ListViewItem)().Select(Function(lv) lv.Text & "=" & lv.SubItems(1).Text))
    End Function

    ''' <summary>Starts a program that is ended after the test.</summary>
    Protected Function StartProcess(ByVal sFile As String, ByVal sArgs As String) As Process
        Dim p As Process = Process.Start(New ProcessStartInfo(sFile, sArgs) With {.UseShellExecute = False})
        mlstStarted.Add(p)
        Return p
    End Function

    Protected Function ActiveRow(ByVal p As Process) As ListViewItem
        Return Main.lstActiveList.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(lv) lv.Text = p.Id.ToString())
    End Function

    ''' <summary>
    ''' Runs aOpen, and aAnswer on the modal window (a dialog or a message box) that it opens, inside
    ''' that window's own loop. A failure in aAnswer closes the window and is raised after aOpen.
    ''' </summary>
    Protected Sub OnDialog(ByVal aOpen As Action, ByVal aAnswer As Action(Of Form))
        Dim oFailure As Exception = Nothing
        Dim oTimer As New Timer With {.Interval = 50}
        AddHandler oTimer.Tick, Sub()
                                    Dim oDialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                    If oDialog IsNot Nothing Then
                                        oTimer.Stop()
                                        Try
                                            aAnswer(oDialog)
                                        Catch ex As Exception
                                            oFailure = ex
                                            oDialog.Close()
                                        End Try
                                    End If
                                End Sub
        oTimer.Start()
        aOpen()
        oTimer.Stop()
        If oFailure IsNot Nothing Then Throw oFailure
    End Sub

    ''' <summary>Answers the message box that aOpen shows and returns its text.</summary>
    Protected Function AnswerMessage(ByVal aOpen As Action, ByVal eAnswer As DialogResult) As String
        Dim sText As String = Nothing
        OnDialog(aOpen, Sub(f)
                            sText = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                            f.DialogResult = eAnswer
                        End Sub)
        Return sText
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In mlstStarted
            If Not p.HasExited Then p.Kill()
        Next
        If Main IsNot Nothing Then Main.Close()
        My.Forms.frmEdit = Nothing
        My.Forms.frmSettings = Nothing
    End Sub
End Class
