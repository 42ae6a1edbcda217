''' <summary>
''' A modal dialog for editing a process name and a priority name. LoadTheForm fills both combo
''' boxes, shows the form over the calling form and waits. Afterwards it copies the edited text back
''' through its ByRef arguments only when cmdOk_Click has set the shared mbOK flag. SelectPriority
''' maps a ProcessPriorityClass value to a fixed combo index.
''' </summary>
Public Class frmEdit
    Private msModuleName As String = "frmEdit"
    Private mbOK As Boolean = False

    Private Sub frmEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Public Function LoadTheForm(ByRef sProcessName As String, ByRef ProcessPriorityName As String, ByRef CallingForm As Form) As Boolean

        Dim retval As Boolean = False
        Try

            ' Reset on every call so that an OK from an earlier showing of this form cannot carry
            ' over.
            mbOK = False
            cboProcessName.Text = sProcessName
            cboPriority.Text = ProcessPriorityName
            ' ShowDialog blocks until either button handler calls Close, so the reads below see
            ' the user's final text.
            Me.ShowDialog(CallingForm)


            ' The ByRef values change only on OK, so a cancelled edit leaves the entry as it was.
            If mbOK = True Then
                sProcessName = cboProcessName.Text
                ProcessPriorityName = cboPriority.Text
            End If

            ' Stays False on Cancel, on closing the window, or when an exception skips this line.
            retval = mbOK

        Catch excp As Exception
            WriteToErrorLog(msModuleName, "LoadTheForm", excp.Message, Erl)
        End Try

        Return retval
    End Function
    Private Sub SelectPriority(ByVal ProcessPriority As ProcessPriorityClass)

        Try


            ' Assumes the combo lists priorities from RealTime down to Idle. For example,
            ' BelowNormal selects index 4, and any unmatched value falls back to index 3, the same
            ' as Normal.
            Select Case ProcessPriority

                Case ProcessPriorityClass.RealTime
                    cboPriority.SelectedIndex = 0
                Case ProcessPriorityClass.High
                    cboPriority.SelectedIndex = 1
                Case ProcessPriorityClass.AboveNormal
                    cboPriority.SelectedIndex = 2
                Case ProcessPriorityClass.Normal
                    cboPriority.SelectedIndex = 3
                Case ProcessPriorityClass.BelowNormal
                    cboPriority.SelectedIndex = 4
                Case ProcessPriorityClass.Idle
                    cboPriority.SelectedIndex = 5
                Case Else
                    cboPriority.SelectedIndex = 3
            End Select

        Catch excp As Exception
            WriteToErrorLog(msModuleName, "SelectPriority", excp.Message, Erl)
        End Try
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        mbOK = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' mbOK is left False here, so LoadTheForm returns False and leaves its arguments
        ' unchanged.
        Me.Close()
    End Sub
End Class
