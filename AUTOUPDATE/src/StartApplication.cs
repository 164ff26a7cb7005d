/*
 * Applies an update: the first argument names a folder whose files are moved into this program's
 * startup folder after every process named Generare CP is stopped, and then Generare CP.exe is
 * started again. Main drives the order: stop, copy and delete each file, report, restart. An
 * exception during the copy loop shows its message and ends the run without a restart.
 */
using System;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.IO;
using System.Windows.Forms;
using System.Diagnostics;
[StandardModule]
internal sealed class StartApplication
{
	private static string _location;
	[STAThread]
	public static void Main(string[] args)
	{
		checked
		{
			if (args.Length == 0)
			{
				Interaction.MsgBox("Update-ul aplicatiei Generare CP se realizeaza numai prin intermediul aplicatiei Generare CP (automat)", MsgBoxStyle.Information, "Informatie");
			}
			else
			{
				_location = args[0];
				_location = _location.Replace("\"", "");
				KillGenerareCp();
				DirectoryInfo directoryInfo = new DirectoryInfo(_location);
				try
				{
					FileInfo[] files = directoryInfo.GetFiles("*.*");
					int i = 0;
					while (i < files.Length)
					{
						FileInfo fileInfo = files[i];
						// The test checks the whole path in upper case, so a folder name
						// containing .EXE also sends a file to the startup folder; all other files
						// go to Data.
						if (fileInfo.FullName.ToUpper().Contains("VERSIONS.XML") | fileInfo.FullName.ToUpper().Contains(".EXE"))
						{
							File.Copy(fileInfo.FullName, Application.StartupPath + "\\" + fileInfo.Name, true);
						}
						else
						{
							File.Copy(fileInfo.FullName, Application.StartupPath + "\\Data\\" + fileInfo.Name, true);
						}
						File.Delete(fileInfo.FullName);
						i++;
					}
					Interaction.MsgBox("Aplicatia Generare CP a fost actualizata cu succes\r\nsi va fi repornita automat!");
					RestartGenerareCP();
					Application.Exit();
				}
				catch (Exception ex)
				{
					ProjectData.SetProjectError(ex);
					Interaction.MsgBox(ex.Message);
					ProjectData.ClearProjectError();
				}
			}
		}
	}

	private static void KillGenerareCp()
	{
		Process[] processes = Process.GetProcessesByName("Generare CP");
		foreach (Process process in processes)
		{
			process.Kill();
			process.WaitForExit();
		}
	}

	private static void RestartGenerareCP()
	{
		string fileName = Path.Combine(Application.StartupPath, "Generare CP.exe");
		ProcessStartInfo processStartInfo = new ProcessStartInfo();
		processStartInfo.FileName = fileName;
		processStartInfo.UseShellExecute = true;
		Process process = Process.Start(processStartInfo);
		process.Close();
	}
}
