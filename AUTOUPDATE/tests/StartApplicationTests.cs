using System;
using System.CodeDom.Compiler;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using Microsoft.CSharp;
using Xunit;

/// <summary>
/// The updater runs in a child Mono process (UpdaterHost) whose own folder, Application.StartupPath,
/// is a temporary folder holding AUTOUPDATE.EXE and Data\; its message boxes are read and closed there.
/// </summary>
public class StartApplicationTests : IDisposable
{
    readonly string dir = Path.Combine(Path.GetTempPath(), "AutoupdateTests" + Guid.NewGuid().ToString("N"));

    public StartApplicationTests()
    {
        Directory.CreateDirectory(Path.Combine(dir, "Data"));
    }

    [Fact]
    public void CopiesTheUpdateDeletesItAndRestartsGenerareCP()
    {
        string update = Directory.CreateDirectory(Path.Combine(dir, "Update")).FullName;
        File.WriteAllText(Path.Combine(update, "Versions.xml"), "<FileVersions />");
        File.WriteAllText(Path.Combine(update, "County.xml"), "<County />");
        Assert.Equal("Aplicatia Generare CP a fost actualizata cu succes\nsi va fi repornita automat!", Run(dir + "\\Update"));
        Assert.Empty(Directory.GetFiles(update));
        Assert.Equal("<FileVersions />", File.ReadAllText(Path.Combine(dir, "Versions.xml")));
        Assert.Equal("<County />", File.ReadAllText(Path.Combine(dir, "Data", "County.xml")));
        Assert.True(SpinWait.SpinUntil(() => File.Exists(Path.Combine(dir, "restarted")), 10000));
        Assert.Equal(dir + "/", File.ReadAllText(Path.Combine(dir, "restarted")));
    }

    [Fact]
    public void WithoutArgumentOnlySaysUpdatesGoThroughGenerareCP()
    {
        Assert.Equal("Update-ul aplicatiei Generare CP se realizeaza numai prin intermediul aplicatiei Generare CP (automat)", Run());
        Assert.Equal(new[] { "AUTOUPDATE.EXE", "host.exe" }, Directory.GetFiles(dir).Select(Path.GetFileName).OrderBy(f => f, StringComparer.Ordinal));
    }

    public void Dispose()
    {
        Directory.Delete(dir, true);
    }

    /// <summary>Runs dir\AUTOUPDATE.EXE with args through the host; returns the messages it showed.
    /// An update folder gets a copy of the host as its "Generare CP.exe".</summary>
    string Run(params string[] args)
    {
        string bin = Path.GetDirectoryName(new Uri(typeof(StartApplicationTests).Assembly.CodeBase).LocalPath);
        var host = new CompilerParameters(new[] { Path.Combine(bin, "AUTOUPDATE.Tests.dll") }, Path.Combine(dir, "host.exe")) { GenerateExecutable = true };
        Assert.Empty(new CSharpCodeProvider().CompileAssemblyFromSource(host, "class H { [System.STAThread] static void Main(string[] a) { UpdaterHost.Run(a); } }").Errors);
        File.Copy(Path.Combine(bin, "AUTOUPDATE.EXE"), Path.Combine(dir, "AUTOUPDATE.EXE"));
        if (args.Length > 0)
            File.Copy(host.OutputAssembly, Path.Combine(dir, "Update", "Generare CP.exe"));
        var start = new ProcessStartInfo("mono", string.Join(" ", new[] { host.OutputAssembly, Path.Combine(dir, "AUTOUPDATE.EXE") }.Concat(args).Select(a => "\"" + a + "\"")))
        {
            UseShellExecute = false,
            RedirectStandardOutput = true,
        };
        start.EnvironmentVariables["MONO_IOMAP"] = "all";
        start.EnvironmentVariables["MONO_PATH"] = bin;
        var child = Process.Start(start);
        var output = new StringBuilder();
        child.OutputDataReceived += (s, e) => { if (e.Data != null) output.AppendLine(e.Data); };
        child.BeginOutputReadLine();
        if (!child.WaitForExit(30000)) child.Kill();
        child.WaitForExit();
        return output.ToString().Trim().Replace("\r\n", "\n");
    }
}

/// <summary>
/// The child process of StartApplicationTests (host.exe, compiled by the test into the temporary
/// folder). Given the updater's path and arguments it runs the updater in this process, writing
/// each message box's text to standard output and closing it; with no argument it is the restarted
/// "Generare CP.exe" and leaves beside itself a file "restarted" holding the folder Mono loads
/// its assemblies from.
/// </summary>
public static class UpdaterHost
{
    public static void Run(string[] args)
    {
        if (args.Length == 0)
        {
            File.WriteAllText(Path.Combine(Application.StartupPath, "restarted"), AppDomain.CurrentDomain.BaseDirectory);
            return;
        }
        new Thread(CloseMessages) { IsBackground = true }.Start();
        AppDomain.CurrentDomain.ExecuteAssembly(args[0], args.Skip(1).ToArray());
    }

    static void CloseMessages()
    {
        for (;;)
        {
            Thread.Sleep(50);
            Form[] forms;
            try { forms = Application.OpenForms.Cast<Form>().ToArray(); }
            catch (InvalidOperationException) { continue; }
            foreach (Form f in forms)
            {
                FieldInfo text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance);
                if (text != null && f.Visible)
                    f.Invoke((MethodInvoker)delegate { Console.WriteLine(text.GetValue(f)); f.Close(); });
            }
        }
    }
}
