Imports System
Module modAutoUpdate
    
    ''' <summary>
    ''' Reads the server manifest and compares it with the local one. With CuActualizare set, it
    ''' downloads newer modules into the Update folder, starts AUTOUPDATE.EXE and ends the process.
    ''' Otherwise it only detects newer modules and opens frmUpdateTimer so the user can schedule
    ''' the real update. CuMesaj only adds the "latest version" message. Every exception ends in a
    ''' critical message box, so nothing reaches the caller.
    ''' </summary>
    Public Sub CautaActualizari(ByVal CuActualizare As Boolean, Optional ByVal CuMesaj As Boolean = False)
        ' Declared outside the Try so the Catch can close the progress window if a later step
        ' throws.
        Dim progForm As Form = Nothing
        Try
            If _setari.VersionsFileFTPLocation.ToString = "" Then Throw New Exception("Nu este configurata locatia de update")
            Dim dosarUpdate As String = Application.StartupPath & "\Update\"

            If Not CheckInternetConnection(_setari.VersionsFileFTPLocation) Then
                Throw New Exception("Nu s-a putut realiza conexiunea cu serverul de actualizari!")
            End If
            Dim myDownload As New FileDownloadControl
            Dim Actualizat As Boolean = False
            If Not IO.Directory.Exists(dosarUpdate) Then IO.Directory.CreateDirectory(dosarUpdate)

            ' The borderless window hosts the download control and is shown non-modally, so the
            ' checks below run while it is visible.
            progForm = New Form
            progForm.StartPosition = FormStartPosition.CenterScreen
            progForm.Size = New Size(400, 100)
            progForm.FormBorderStyle = FormBorderStyle.None

            myDownload.Dock = DockStyle.Fill
            progForm.Controls.Add(myDownload)
            progForm.Show()
            myDownload.Download(_setari.VersionsFileFTPLocation, dosarUpdate & "Versions.xml", "", "")

            Dim fVersions As New FileVersions
            ' The downloaded server manifest is read back from the Update folder into a
            ' FileVersions dataset.
            fVersions.ReadXml(dosarUpdate & "Versions.xml")

            ' With a local manifest, only modules listed locally with a non-empty name are
            ' checked. Names are matched case-insensitively, and the inner loop stops at the first
            ' match.
            If IO.File.Exists(Application.StartupPath & "\Versions.xml") Then

                Dim fVersionsLocal As New FileVersions
                fVersionsLocal.ReadXml(Application.StartupPath & "\Versions.xml")

                For Each versiuneLocala As DataRow In fVersionsLocal.Tables("Version").Rows
                    If versiuneLocala("Module").ToString <> "" Then

                        For Each versiuneServer As DataRow In fVersions.Tables("Version").Rows
                            If UCase(versiuneServer("Module").ToString) = UCase(versiuneLocala("Module").ToString) Then
                                ' Parts are compared as numbers, so server 1.10.0 against local
                                ' 1.9 counts as newer. This call is outside the inner Try, so a
                                ' non-numeric part goes straight to the outer Catch.
                                If VersiuneMaiNoua(versiuneServer("Version").ToString, versiuneLocala("Version").ToString) Then
                                    Try
                                        ' In check-only mode, Actualizat is still set, which is
                                        ' what later sends the flow to frmUpdateTimer.
                                        If CuActualizare Then
                                            myDownload.Download(versiuneServer("FTP_LOCATION").ToString & "/" & versiuneServer("Module").ToString, CaleInDosar(dosarUpdate, versiuneServer("Module").ToString), "", "")
                                        End If
                                        Actualizat = True
                                    Catch ex As Exception
                                        Throw New Exception("Eroare de update pentru fisierul " & versiuneServer("Module").ToString)
                                    End Try
                                End If
                                Exit For
                            End If
                        Next

                    End If
                Next
            Else
                ' Without a local manifest, every server row that has both a module name and an
                ' FTP location is treated as needed.
                For Each versiuneServer As DataRow In fVersions.Tables("Version").Rows
                    If versiuneServer("Module").ToString <> "" AndAlso versiuneServer("FTP_LOCATION").ToString <> "" Then
                        Try
                            If CuActualizare Then
                                myDownload.Download(versiuneServer("FTP_LOCATION").ToString & "/" & versiuneServer("Module").ToString, CaleInDosar(dosarUpdate, versiuneServer("Module").ToString), "", "")
                            End If
                            Actualizat = True
                        Catch ex As Exception
                            'la update se ignora fisierele care nu sunt pe ftp
                            If InStr(ex.Message, "(550)") = 0 Then
                                Throw New Exception("Eroare de update pentru fisierul " & versiuneServer("Module").ToString & vbNewLine & ex.Message.ToString)
                            End If
                        End Try
                    End If
                Next
            End If
            ' Closed before any message box, so the borderless window does not stay on screen
            ' behind it.
            progForm.Close()
            If Not Actualizat Then
                If CuMesaj Then MsgBox("Aveti instalata ultima versiune.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' frmUpdateTimer later calls CautaActualizari(True), which repeats the whole check
            ' before downloading.
            If Not CuActualizare Then
                Dim f As New frmUpdateTimer
                f.ShowDialog()
                f = Nothing
                GC.Collect()
                GC.WaitForPendingFinalizers()
            Else

                MsgBox("Aplicatia se va actualiza in urmatoarele momente!", MsgBoxStyle.Information)
                Dim Autoupdate As String = Application.StartupPath & "\AUTOUPDATE.EXE"

                If Not IO.File.Exists(Autoupdate) Then
                    MsgBox("Nu se poate actualiza aplicatia. Modulul necesar actualizarii nu este instalat." & vbNewLine & "Va rugam reinstalati aplicatia Generare CP", MsgBoxStyle.Critical)
                    Exit Sub
                End If

                Dim start As New Diagnostics.ProcessStartInfo
                start.FileName = Autoupdate
                ' The trailing backslash is trimmed because a backslash just before the closing
                ' quote would escape it under Windows command-line parsing. For example, the
                ' updater receives "C:\App\Update".
                start.Arguments = """" & dosarUpdate.TrimEnd("\"c) & """"
                start.UseShellExecute = True
                ' The handle is released at once; the updater is not waited on, and End follows so
                ' the files can be replaced.
                Dim p As Process = System.Diagnostics.Process.Start(start)
                p.Close()
                p.Dispose()

                End 'necesar pentru inchiderea aplicatiei in caz de update -important
            End If

        Catch ex As Exception
            If progForm IsNot Nothing Then progForm.Close()
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Compares dot-separated parts from left to right and counts missing parts as 0. "2.1" against
    ''' "2.1.0" is equal, so it returns False; 1.10 against 1.9 stops at 10 &gt; 9 and returns True.
    ''' </summary>
    Private Function VersiuneMaiNoua(ByVal Noua As String, ByVal Veche As String) As Boolean
        Dim a() As String = Noua.Split("."c)
        Dim b() As String = Veche.Split("."c)
        For i As Integer = 0 To Math.Max(a.Length, b.Length) - 1
            Dim x As Integer = If(i < a.Length, CInt(a(i)), 0)
            Dim y As Integer = If(i < b.Length, CInt(b(i)), 0)
            If x <> y Then Return x > y
        Next
        Return False
    End Function


    ''' <summary>
    ''' Resolves the name against the folder and rejects any result outside it. With Dosar
    ''' C:\App\Update\ and Nume ..\x.dll, the result is C:\App\x.dll, which fails the prefix test.
    ''' The separator appended to the base stops a sibling such as C:\App\Update2 from passing.
    ''' </summary>
    Private Function CaleInDosar(ByVal Dosar As String, ByVal Nume As String) As String
        Dim baza As String = IO.Path.GetFullPath(Dosar)
        If Not baza.EndsWith(IO.Path.DirectorySeparatorChar.ToString) Then baza &= IO.Path.DirectorySeparatorChar
        Dim cale As String = IO.Path.GetFullPath(IO.Path.Combine(baza, Nume))
        If Not cale.StartsWith(baza, StringComparison.OrdinalIgnoreCase) Then
            Throw New Exception("Nume de fisier invalid: " & Nume)
        End If
        Return cale
    End Function

    ''' <summary>
    ''' Probes the server by sending an FTP SIZE request for the manifest address. Any exception,
    ''' including no reply, makes it return False.
    ''' </summary>
    Private Function CheckInternetConnection(ByVal NetAddress2Check As String) As Boolean
        Try
            Dim ReturnValue As Boolean = False

            Dim ftp As System.Net.FtpWebRequest = DirectCast(System.Net.FtpWebRequest.Create(NetAddress2Check), System.Net.FtpWebRequest)
            ftp.Method = "SIZE"
            Dim response As System.Net.FtpWebResponse = DirectCast(ftp.GetResponse, System.Net.FtpWebResponse)
            ftp.Abort()
            If CInt(response.StatusCode = System.Net.FtpStatusCode.DataAlreadyOpen) Or System.Net.FtpStatusCode.OpeningData Then
                ReturnValue = True
            Else
                System.Diagnostics.Debugger.Break()
            End If
            response.Close()
            Return ReturnValue
        Catch ex As System.Net.WebException
            'the web exception is thrown because the ftp site doesn't respond.
            CheckInternetConnection = False
        Catch Ex As Exception
            CheckInternetConnection = False
        End Try
    End Function

End Module
