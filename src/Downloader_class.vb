''' <summary>
''' Downloads a file over HTTP while a progress bar and a status label show how far it got, then
''' can start it. The download is finished when the constructor returns; the window keeps painting
''' meanwhile. A failure is shown on the status label and raised to the caller.
''' </summary>
Public Class Downloader_class
    ''' <summary>
    ''' bOverwrite replaces a file already at sFilePath, otherwise that file is kept and nothing is
    ''' downloaded. bStartWhenDone starts the file afterwards, and bWaitForExit then waits until
    ''' the started program ends.
    ''' </summary>
    Public Sub New(ByVal sURL As String, ByVal sFilePath As String, ByVal oProgressBar As ToolStripProgressBar, ByVal oStatusLabel As ToolStripStatusLabel, ByVal bOverwrite As Boolean, ByVal bStartWhenDone As Boolean, ByVal bWaitForExit As Boolean)
        Try
            If bOverwrite = True OrElse IO.File.Exists(sFilePath) = False Then
                oStatusLabel.Text = "Downloading " & sURL
                oProgressBar.Value = 0
                oProgressBar.Visible = True
                Application.DoEvents()
                Using oResponse As Net.WebResponse = Net.WebRequest.Create(sURL).GetResponse()
                    Using oStream As IO.Stream = oResponse.GetResponseStream(), oFile As IO.FileStream = IO.File.Create(sFilePath)
                        Dim bBuffer(8191) As Byte
                        Dim lDone As Long = 0
                        Dim iRead As Integer = oStream.Read(bBuffer, 0, bBuffer.Length)
                        While iRead > 0
                            oFile.Write(bBuffer, 0, iRead)
                            lDone += iRead
                            If oResponse.ContentLength > 0 Then oProgressBar.Value = CInt(Math.Min(100, lDone * 100 \ oResponse.ContentLength))
                            Application.DoEvents()
                            iRead = oStream.Read(bBuffer, 0, bBuffer.Length)
                        End While
                    End Using
                End Using
                oStatusLabel.Text = "Downloaded " & sFilePath
            End If
            If bStartWhenDone = True Then
                oStatusLabel.Text = "Starting " & sFilePath
                Dim p As Process = Process.Start(sFilePath)
                If bWaitForExit = True AndAlso p IsNot Nothing Then p.WaitForExit()
            End If
        Catch ex As Exception
            oStatusLabel.Text = "Download failed: " & ex.Message
            Throw
        Finally
            oProgressBar.Visible = False
            Application.DoEvents()
        End Try
    End Sub
End Class
