''' <summary>
''' Settings, file paths and helpers shared by the forms. The ini file, the control list and the
''' error log lie beside the program.
''' </summary>
Module modGeneral
    Private msModuleName As String = "modGeneral"
    Private msIniPath As String = My.Application.Info.DirectoryPath & "\ProcMan.ini"
    Private msErrorLogPath As String = My.Application.Info.DirectoryPath & "\ErrorLog.txt"

    Public giDefaultSeconds As Integer = 30
    Public giSeconds As Integer = 30
    Public gsServiceName As String = ""
    Public gsControlListPath As String = My.Application.Info.DirectoryPath & "\ControlList.xml"

    ''' <summary>
    ''' Appends a dated line to the error log. It never shows a dialog and never throws.
    ''' </summary>
    Public Sub WriteToErrorLog(ByVal sModule As String, ByVal sProcedure As String, ByVal sMessage As String, ByVal iLine As Integer)
        Try
            IO.File.AppendAllText(msErrorLogPath, Format$(Now(), "yyyy-MM-dd HH:mm:ss") & vbTab & sModule & "." & sProcedure & " (line " & iLine & ")" & vbTab & sMessage & vbCrLf)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads one ini line: a section header becomes sCurrentSection and gives "", a key line gives
    ''' its key, and any other line gives Nothing.
    ''' </summary>
    Private Function IniKeyOf(ByVal sLine As String, ByRef sCurrentSection As String) As String
        sLine = sLine.Trim()
        If sLine.StartsWith("[") AndAlso sLine.EndsWith("]") Then
            sCurrentSection = sLine.Substring(1, sLine.Length - 2).Trim()
            Return ""
        ElseIf sLine.Contains("=") Then
            Return sLine.Substring(0, sLine.IndexOf("=")).Trim()
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Section and key match ignoring case; a missing file, section or key gives sDefault.
    ''' </summary>
    Public Function ReadIni(ByVal sSection As String, ByVal sKey As String, ByVal sDefault As String) As String
        Dim sValue As String = sDefault
        Try
            If IO.File.Exists(msIniPath) Then
                Dim sCurrentSection As String = ""
                For Each sLine As String In IO.File.ReadAllLines(msIniPath)
                    Dim sLineKey As String = IniKeyOf(sLine, sCurrentSection)
                    If sLineKey IsNot Nothing AndAlso sCurrentSection.ToUpper() = sSection.ToUpper() AndAlso sLineKey.ToUpper() = sKey.ToUpper() Then
                        sValue = sLine.Substring(sLine.IndexOf("=") + 1).Trim()
                        Exit For
                    End If
                Next
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ReadIni", ex.Message, Erl)
        End Try
        Return sValue
    End Function

    ''' <summary>
    ''' Replaces the key's line in its section, or adds the key (and the section) when missing.
    ''' </summary>
    Public Sub WriteIni(ByVal sSection As String, ByVal sKey As String, ByVal sValue As String)
        Try
            Dim lstLines As New List(Of String)
            If IO.File.Exists(msIniPath) Then lstLines.AddRange(IO.File.ReadAllLines(msIniPath))
            Dim sCurrentSection As String = ""
            Dim iInsertAt As Integer = -1
            For i As Integer = 0 To lstLines.Count - 1
                Dim sLineKey As String = IniKeyOf(lstLines(i), sCurrentSection)
                If sLineKey IsNot Nothing AndAlso sCurrentSection.ToUpper() = sSection.ToUpper() Then
                    If sLineKey.ToUpper() = sKey.ToUpper() Then
                        lstLines(i) = sKey & "=" & sValue
                        IO.File.WriteAllLines(msIniPath, lstLines.ToArray())
                        Exit Sub
                    End If
                    ' A new key goes after the section's header or its last key.
                    iInsertAt = i + 1
                End If
            Next
            If iInsertAt = -1 Then
                lstLines.Add("[" & sSection & "]")
                iInsertAt = lstLines.Count
            End If
            lstLines.Insert(iInsertAt, sKey & "=" & sValue)
            IO.File.WriteAllLines(msIniPath, lstLines.ToArray())
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "WriteIni", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the list as a table named sTableName, one column per column header, so the headers
    ''' must be valid XML names.
    ''' </summary>
    Public Sub ListViewToXML(ByVal oListView As ListView, ByVal sPath As String, ByVal sTableName As String)
        Try
            Dim oTable As New DataTable(sTableName)
            For Each oColumn As ColumnHeader In oListView.Columns
                oTable.Columns.Add(oColumn.Text)
            Next
            For Each lv As ListViewItem In oListView.Items
                Dim oRow As DataRow = oTable.NewRow()
                For i As Integer = 0 To oTable.Columns.Count - 1
                    If i < lv.SubItems.Count Then oRow(i) = lv.SubItems(i).Text
                Next
                oTable.Rows.Add(oRow)
            Next
            oTable.WriteXml(sPath)
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "ListViewToXML", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the list from a file written by ListViewToXML. A missing file leaves it empty.
    ''' </summary>
    Public Sub XMLToListView(ByVal oListView As ListView, ByVal sPath As String, ByVal bClear As Boolean)
        Try
            If bClear = True Then oListView.Items.Clear()
            If IO.File.Exists(sPath) Then
                Dim oDataSet As New DataSet
                oDataSet.ReadXml(sPath)
                If oDataSet.Tables.Count > 0 Then
                    For Each oRow As DataRow In oDataSet.Tables(0).Rows
                        Dim lv As New ListViewItem(oRow(0).ToString())
                        For i As Integer = 1 To oDataSet.Tables(0).Columns.Count - 1
                            lv.SubItems.Add(oRow(i).ToString())
                        Next
                        oListView.Items.Add(lv)
                    Next
                End If
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "XMLToListView", ex.Message, Erl)
        End Try
    End Sub

    ''' <summary>
    ''' The names are those that frmEdit's priority box offers.
    ''' </summary>
    Public Function ReturnProcessPriorityNameFromPriorityClass(ByVal oPriority As ProcessPriorityClass) As String
        Select Case oPriority
            Case ProcessPriorityClass.RealTime
                Return "Real Time"
            Case ProcessPriorityClass.High
                Return "High"
            Case ProcessPriorityClass.AboveNormal
                Return "Above Normal"
            Case ProcessPriorityClass.BelowNormal
                Return "Below Normal"
            Case ProcessPriorityClass.Idle
                Return "Idle"
            Case Else
                Return "Normal"
        End Select
    End Function

    ''' <summary>
    ''' The name matches ignoring case; an unknown name gives Normal.
    ''' </summary>
    Public Function ReturnProcessPriorityClassFromName(ByVal sName As String) As ProcessPriorityClass
        Select Case sName.Trim().ToUpper()
            Case "REAL TIME"
                Return ProcessPriorityClass.RealTime
            Case "HIGH"
                Return ProcessPriorityClass.High
            Case "ABOVE NORMAL"
                Return ProcessPriorityClass.AboveNormal
            Case "BELOW NORMAL"
                Return ProcessPriorityClass.BelowNormal
            Case "IDLE"
                Return ProcessPriorityClass.Idle
            Case Else
                Return ProcessPriorityClass.Normal
        End Select
    End Function

    Public Function SetPriorityToProcess(ByVal p As Process, ByVal oPriority As ProcessPriorityClass) As Boolean
        Dim bSuccess As Boolean = False
        Try
            p.PriorityClass = oPriority
            bSuccess = True
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "SetPriorityToProcess", ex.Message, Erl)
        End Try
        Return bSuccess
    End Function

    ''' <summary>
    ''' Gives 0 for Nothing and for sNullText (such as an empty box), else the value itself.
    ''' </summary>
    Public Function MakeZeroIfNull(ByVal oValue As Object, ByVal sNullText As String) As Object
        If oValue Is Nothing OrElse IsDBNull(oValue) OrElse oValue.ToString() = sNullText Then
            Return 0
        End If
        Return oValue
    End Function

    Public Sub ShowOrHidePassword(ByVal oTextBox As TextBox)
        If oTextBox.PasswordChar = ChrW(0) Then
            oTextBox.PasswordChar = "*"c
        Else
            oTextBox.PasswordChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Protects the text for the current user with the framework's data protection; an empty
    ''' text stays empty.
    ''' </summary>
    Public Function EncryptString(ByVal sText As String) As String
        Dim sEncrypted As String = ""
        Try
            If sText <> "" Then
                sEncrypted = Convert.ToBase64String(ProtectedData.Protect(Text.Encoding.UTF8.GetBytes(sText), Nothing, DataProtectionScope.CurrentUser))
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "EncryptString", ex.Message, Erl)
        End Try
        Return sEncrypted
    End Function

    Public Function DecryptString(ByVal sEncrypted As String) As String
        Dim sText As String = ""
        Try
            If sEncrypted <> "" Then
                sText = Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(Convert.FromBase64String(sEncrypted), Nothing, DataProtectionScope.CurrentUser))
            End If
        Catch ex As Exception
            WriteToErrorLog(msModuleName, "DecryptString", ex.Message, Erl)
        End Try
        Return sText
    End Function
End Module
