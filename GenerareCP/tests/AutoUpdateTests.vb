Imports System.Reflection

''' <summary>
''' modAutoUpdate.CautaActualizari against the loopback update server of stubs/UpdateServer. The
''' check runs in a child Mono process (UpdateHost) whose own folder, Application.StartupPath, is a
''' temporary folder: the local Versions.xml, Update\ and a harmless AUTOUPDATE.EXE live there, and
''' its End ends only the child. The server serves a copy of stubs/UpdateServer/files whose
''' FTP_LOCATION names the free port it was started on.
''' </summary>
Public Class AutoUpdateTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets its own temporary folder, which the child uses as its startup
    ''' folder, so tests do not share a Versions.xml or Update folder.
    ''' </summary>
    Private ReadOnly dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "AutoUpdateTests" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Picked once per instance; the served files and Location() both use it.
    ''' </summary>
    Private ReadOnly port As Integer = FreePort()
    Private server As Process

    Public Sub New()
        IO.Directory.CreateDirectory(dir)
    End Sub

    <Fact>
    Public Sub UnsetLocationSaysUpdateIsNotConfigured()
        Assert.Equal("Nu este configurata locatia de update", Check("", False, True))
    End Sub

    <Fact>
    Public Sub ServerDownSaysNoConnection()
        Assert.Equal("Nu s-a putut realiza conexiunea cu serverul de actualizari!", Check(Location(), False, True))
    End Sub

    <Fact>
    Public Sub SameVersionsSayLatestIsInstalled()
        StartServer()
        Assert.Equal("Aveti instalata ultima versiune.", Check(Location(), False, True, "VersionInfo.mht=1.0.10", "Ajutor.htm=1.0.0"))
        Assert.Equal({"Versions.xml"}, Downloaded())
    End Sub

    <Fact>
    Public Sub CheckAtStartSaysNothingWhenLatestIsInstalled()
        StartServer()
        Assert.Equal("", Check(Location(), False, False, "VersionInfo.mht=1.0.10"))
    End Sub

    <Fact>
    Public Sub NewerModuleIsOfferedDownloadedIntoUpdateAndAutoupdateStarted()
        StartServer()
        ' Two output lines are expected: the frmUpdateTimer offer (its periods joined by |, then
        ' the chosen one after the colon), then the message box text.
        Assert.Equal("Acum|In 30 min|Intr-o ora: Acum" & vbLf & "Aplicatia se va actualiza in urmatoarele momente!",
                     Check(Location(), False, True, "VersionInfo.mht=1.0.0", "Ajutor.htm=1.0.0"))
        Assert.Equal({"VersionInfo.mht", "Versions.xml"}, Downloaded())
        Assert.Contains("1.0.10", IO.File.ReadAllText(IO.Path.Combine(dir, "Update", "VersionInfo.mht")))
        Assert.Equal(dir & "\Update", Started())
    End Sub

    <Fact>
    Public Sub OfSeveralModulesOnlyTheNewerIsDownloaded()
        StartServer()
        ' Only VersionInfo.mht at 1.0.0 is expected to be older than the server's; with
        ' CuActualizare True there is no offer line, and the update starts directly.
        Assert.Equal("Aplicatia se va actualiza in urmatoarele momente!", Check(Location(), True, False, "Generare CP.exe=1.0.0", "VersionInfo.mht=1.0.0", "Ajutor.htm=1.0.0"))
        Assert.Equal({"VersionInfo.mht", "Versions.xml"}, Downloaded())
        Assert.Equal(dir & "\Update", Started())
    End Sub

    <Fact>
    Public Sub ALastPartOf10IsNewerThan9()
        StartServer()
        ' The last part 10 must beat 9, which holds only when parts are compared as numbers; as
        ' text "10" sorts before "9".
        Assert.Equal("Aplicatia se va actualiza in urmatoarele momente!", Check(Location(), True, False, "VersionInfo.mht=1.0.9"))
        Assert.Equal({"VersionInfo.mht", "Versions.xml"}, Downloaded())
        Assert.Equal(dir & "\Update", Started())
    End Sub

    <Fact>
    Public Sub AHigherMinorIsNewerThanALongerLastPart()
        StartServer()
        ' Local 1.1.0 against the server's 1.0.10: the minor part, 1 against 0, decides, so the
        ' longer last part does not make the server newer.
        Assert.Equal("Aveti instalata ultima versiune.", Check(Location(), True, True, "VersionInfo.mht=1.1.0"))
        Assert.Equal({"Versions.xml"}, Downloaded())
    End Sub

    <Fact>
    Public Sub ModuleMissingFromTheLocalListIsNotDownloaded()
        StartServer()
        ' VersionInfo.mht is absent from the local list here, and it is expected not to be
        ' fetched.
        Assert.Equal("Aveti instalata ultima versiune.", Check(Location(), True, True, "Ajutor.htm=1.0.0"))
        Assert.Equal({"Versions.xml"}, Downloaded())
    End Sub

    <Fact>
    Public Sub WithoutLocalListEveryModuleOnTheServerIsDownloaded()
        StartServer()
        Assert.Equal("Aplicatia se va actualiza in urmatoarele momente!", Check(Location(), True, False))
        Assert.Equal({"VersionInfo.mht", "Versions.xml"}, Downloaded())
        Assert.Equal(dir & "\Update", Started())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stops the server, if this test started one, before deleting the folder with everything
        ' the child and server wrote.
        If server IsNot Nothing Then server.Kill() : server.WaitForExit()
        IO.Directory.Delete(dir, True)
    End Sub

    Private Function Location() As String
        ' The child's VersionsFileFTPLocation, naming the server's Versions.xml on this instance's
        ' loopback port.
        Return "ftp://127.0.0.1:" & port & "/Versions.xml"
    End Function

    ''' <summary>Runs CautaActualizari(CuActualizare, CuMesaj) in the child with a local Versions.xml
    ''' of "MODULE=VERSION" rows (none: no local Versions.xml); returns the messages it showed.</summary>
    Private Function Check(ByVal location As String, ByVal cuActualizare As Boolean, ByVal cuMesaj As Boolean, ByVal ParamArray local() As String) As String
        If local.Length > 0 Then
            Dim versions As New FileVersions
            For Each row In local
                ' Each "MODULE=VERSION" row fills the third and fourth columns of a version row;
                ' the other columns stay empty.
                versions.Version.AddVersionRow("", "", row.Split("="c)(0), row.Split("="c)(1), "")
            Next
            versions.WriteXml(IO.Path.Combine(dir, "Versions.xml"))
        End If
        Dim bin = IO.Path.GetDirectoryName(New Uri(GetType(AutoUpdateTests).Assembly.CodeBase).LocalPath)
        ' The tests' own exe (its Main is UpdateHost.Main) is the host, and the harmless AUTOUPDATE.EXE.
        IO.File.Copy(IO.Path.Combine(bin, "GenerareCP.Tests.exe"), IO.Path.Combine(dir, "host.exe"))
        IO.File.Copy(IO.Path.Combine(bin, "GenerareCP.Tests.exe"), IO.Path.Combine(dir, "AUTOUPDATE.EXE"))
        Dim child = Mono(bin, IO.Path.Combine(dir, "host.exe"), location, CStr(cuActualizare), CStr(cuMesaj))
        Dim output As New Text.StringBuilder
        AddHandler child.OutputDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then output.AppendLine(e.Data)
        child.BeginOutputReadLine()
        ' A hung child is killed after 30 s; the parameterless WaitForExit then also waits until
        ' the asynchronous output has been fully read.
        If Not child.WaitForExit(30000) Then child.Kill()
        child.WaitForExit()
        ' CRLF is folded to LF so expected strings can use vbLf on any platform.
        Return output.ToString().Trim().Replace(vbCrLf, vbLf)
    End Function

    Private Function Downloaded() As String()
        ' File names in Update, sorted ordinally so the order is fixed: "VersionInfo.mht" precedes
        ' "Versions.xml" because "I" sorts before "s".
        Return IO.Directory.GetFiles(IO.Path.Combine(dir, "Update")).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>The argument the harmless AUTOUPDATE.EXE was started with (it may take a moment).</summary>
    Private Function Started() As String
        Dim file = IO.Path.Combine(dir, "AUTOUPDATE.args")
        ' Polls for up to 10 s (100 × 100 ms); Nothing means AUTOUPDATE.EXE never ran, which fails
        ' the comparison.
        For i = 1 To 100
            If IO.File.Exists(file) Then Return IO.File.ReadAllText(file)
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    Private Sub StartServer()
        Dim stub = IO.Path.GetDirectoryName(New Uri(GetType(AutoUpdateTests).Assembly.CodeBase).LocalPath)
        Do Until IO.Directory.Exists(IO.Path.Combine(stub, "stubs"))
            stub = IO.Path.GetDirectoryName(stub)
        Loop
        stub = IO.Path.Combine(stub, "stubs", "UpdateServer")
        Dim files = IO.Path.Combine(dir, "server")
        IO.Directory.CreateDirectory(files)
        For Each f In IO.Directory.GetFiles(IO.Path.Combine(stub, "files"))
            ' Every served file has the fixed port 2121 rewritten to this instance's port, so the
            ' FTP_LOCATION it names points back to this server.
            IO.File.WriteAllText(IO.Path.Combine(files, IO.Path.GetFileName(f)), IO.File.ReadAllText(f).Replace("ftp://127.0.0.1:2121", "ftp://127.0.0.1:" & port))
        Next
        ' Standard error is redirected and read asynchronously so the server's log does not block
        ' on a full pipe.
        server = Process.Start(New ProcessStartInfo("/usr/bin/python3", """" & IO.Path.Combine(stub, "start.py") & """ " & port & " """ & files & """") With {.UseShellExecute = False, .RedirectStandardError = True})
        server.BeginErrorReadLine()
        ' Waits up to about 5 s (100 × 50 ms) for the port to accept a connection; the test
        ' proceeds whether or not it did.
        For i = 1 To 100
            Try
                Using New Net.Sockets.TcpClient("127.0.0.1", port)
                End Using
                Exit Sub
            Catch ex As Net.Sockets.SocketException
                Threading.Thread.Sleep(50)
            End Try
        Next
    End Sub

    ''' <summary>Starts mono with args (the exe first), finding the tests' assemblies in bin.</summary>
    Private Shared Function Mono(ByVal bin As String, ByVal ParamArray args() As String) As Process
        Dim start As New ProcessStartInfo("mono", String.Join(" ", args.Select(Function(a) """" & a & """"))) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        ' MONO_IOMAP=all lets Mono resolve Windows-style paths, such as backslashes and the
        ' upper-case AUTOUPDATE.EXE, on a case-sensitive file system.
        start.EnvironmentVariables("MONO_IOMAP") = "all"
        ' Lets host.exe, copied into the temporary folder, load the assemblies left in bin.
        start.EnvironmentVariables("MONO_PATH") = bin
        Return Process.Start(start)
    End Function

    Private Shared Function FreePort() As Integer
        ' Binding to port 0 makes the system pick a free loopback port; the listener is stopped at
        ' once so the server can bind it.
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        FreePort = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
    End Function
End Class

''' <summary>
''' The child process of AutoUpdateTests (host.exe, the tests' exe copied into the temporary folder).
''' With three arguments (location, CuActualizare, CuMesaj) it runs CautaActualizari, writing each
''' message box's text to standard output and closing it, and choosing frmUpdateTimer's first
''' offer; with one argument it is the harmless AUTOUPDATE.EXE and records the argument.
''' </summary>
Public Module UpdateHost
    ''' <summary>
    ''' Set by Watch once frmUpdateTimer appears; Main keeps pumping messages only while it is set.
    ''' </summary>
    Private offered As Boolean

    <STAThread>
    Public Sub Main(ByVal args() As String)
        ' As AUTOUPDATE.EXE the child's startup folder is the temporary folder, so the argument
        ' file lands where Started() looks.
        If args.Length = 1 Then
            IO.File.WriteAllText(IO.Path.Combine(Application.StartupPath, "AUTOUPDATE.args"), args(0))
            Return
        End If
        Dim watcher As New Threading.Thread(AddressOf Watch) With {.IsBackground = True}
        watcher.Start()
        modMain._setari.VersionsFileFTPLocation = args(0)
        CautaActualizari(CBool(args(1)), CBool(args(2)))
        ' After its choice frmUpdateTimer is hidden; its timer runs the update on this thread, which
        ' ends with End.
        Dim until = Now.AddSeconds(20)
        ' At most 20 s; when nothing was offered, Main returns straight after CautaActualizari.
        Do While offered AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Sub Watch()
        Dim handled As New HashSet(Of Form)
        Do
            Threading.Thread.Sleep(50)
            Dim forms() As Form
            Try
                ' OpenForms can change while it is being copied; the InvalidOperationException
                ' then just skips to the next poll.
                forms = Application.OpenForms.Cast(Of Form).ToArray()
            Catch ex As InvalidOperationException
                Continue Do
            End Try
            For Each f In forms
                ' A form whose type has a non-public instance field msgbox_text is taken for a
                ' message box, and that field gives its text.
                Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                ' handled keeps each form from being printed or clicked twice across polls.
                If handled.Contains(f) Then
                ElseIf text IsNot Nothing Then
                    handled.Add(f)
                    ' Invoke runs the read and Close on the form's own UI thread, since Watch runs
                    ' on another thread.
                    f.Invoke(Sub()
                                 Console.WriteLine(text.GetValue(f))
                                 f.Close()
                             End Sub)
                ElseIf TypeOf f Is frmUpdateTimer AndAlso f.Visible Then
                    ' frmUpdateTimer is handled only once Visible, that is once its offer is
                    ' shown.
                    handled.Add(f)
                    offered = True
                    Dim offer = DirectCast(f, frmUpdateTimer)
                    f.Invoke(Sub()
                                 Console.WriteLine(String.Join("|", offer.cmbPerioada.Items.Cast(Of String)) & ": " & offer.cmbPerioada.Text)
                                 ' The line printed is the cmbPerioada items joined by |, a colon,
                                 ' and the selected text; Button1 is clicked after it.
                                 offer.Button1.PerformClick()
                             End Sub)
                End If
            Next
        Loop
    End Sub
End Module
