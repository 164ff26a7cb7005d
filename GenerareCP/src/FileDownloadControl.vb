' Downloads one file over FTP to a local path while reporting progress in the form's status
' controls. Download wraps WebFileDownload, which copies the response in 1000-byte chunks,
' advancing the progress bar and adding to _bytesSinceTick. DownloadSpeedTimer's tick turns that
' counter into a rate and resets it. The timer runs only during a transfer.
Imports System.Net
Imports System.IO

Public Class FileDownloadControl

    ''' <summary>
    ''' Shared between the read loop, which adds to it, and the tick handler and cleanup, which
    ''' reset it.
    ''' </summary>
    Private _bytesSinceTick As Double

    ''' <summary>
    ''' Failures reach the caller as a new Exception with only the original message.
    ''' </summary>
    Public Sub Download(ByVal SourceURL As String, _
                               ByVal DestinationFileName As String, _
                               Optional ByVal FTPUserName As String = "", _
                               Optional ByVal FTPPassword As String = "")


        Try
            WebFileDownload(SourceURL, DestinationFileName, FTPUserName, FTPPassword)


        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try


    End Sub

    Private Function WebFileDownload(ByVal SourceURL As String, _
                      ByVal DestinationFileName As String, _
                      Optional ByVal FTPUserName As String = "", _
                      Optional ByVal FTPPassword As String = "") As Boolean
        ' The file is created or truncated before any network call, so a failed request still
        ' leaves a file for Finally to delete.
        Dim fs As New FileStream(DestinationFileName, FileMode.Create)
        Dim buff(999) As Byte
        Dim numBytesRead As Integer
        Dim hasError As Boolean = False


        FileNameLabel.Text = DestinationFileName
        Application.DoEvents()

        Dim inStream As Stream = Nothing

        Try
            Dim req As WebRequest = WebRequest.Create(SourceURL)
            req.Method = WebRequestMethods.Ftp.DownloadFile
            If FTPUserName <> "" Then
                req.Credentials = New NetworkCredential(FTPUserName, FTPPassword)
            End If

            Dim resp As WebResponse = req.GetResponse()

            ToolStripProgressBar1.Value = 0
            ' ContentLength is a Long, clamped to Integer.MaxValue so CInt cannot overflow.
            ToolStripProgressBar1.Maximum = CInt(Math.Min(Math.Abs(resp.ContentLength), CLng(Integer.MaxValue)))

            DownloadSpeedTimer.Enabled = True


            inStream = req.GetResponse.GetResponseStream

            Do
                ' A read of 0 ends the loop, after a zero-length write.
                numBytesRead = inStream.Read(buff, 0, 1000)
                _bytesSinceTick += numBytesRead

                DownloadProgressLabel.Text = Format(ToolStripProgressBar1.Value / 1024.0#, "#,###,###,###0.00") & " KB / " & _
                Format(ToolStripProgressBar1.Maximum / 1024.0#, "#,###,###,###0.00") & " KB"


                Application.DoEvents()

                ' Caps the bar when more bytes arrive than ContentLength reported.
                If CLng(ToolStripProgressBar1.Value) + numBytesRead <= ToolStripProgressBar1.Maximum Then
                    ToolStripProgressBar1.Value += numBytesRead
                Else
                    ToolStripProgressBar1.Value = ToolStripProgressBar1.Maximum
                End If

                fs.Write(buff, 0, numBytesRead)
            Loop While numBytesRead <> 0

            fs.Flush()
            Return True

        Catch ex As Exception
            ' Makes Finally delete the partial file; a successful Return keeps it.
            hasError = True
            Throw New Exception(ex.Message)
        Finally
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Maximum

            KbSecToolStripStatusLabel.Text = "0 KB/s"
            _bytesSinceTick = 0
            DownloadSpeedTimer.Enabled = False

            ' Each close is guarded alone so one failure does not stop the remaining cleanup.
            Try
                inStream.Close()
            Catch ex As Exception

            End Try

            Try
                fs.Close()
            Catch ex As Exception

            End Try

            If hasError Then
                Try
                    File.Delete(DestinationFileName)
                Catch ex As Exception

                End Try
            End If
        End Try
    End Function

    Private Sub DownloadSpeedTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadSpeedTimer.Tick
        KbSecToolStripStatusLabel.Text = Format(_bytesSinceTick / 1000.0#, "#,###,###,###0.00") & " KB/sec"
        _bytesSinceTick = 0
    End Sub
End Class
