Imports System.Collections.ObjectModel
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' The program's main window as its start makes it, for the tests. Open() writes config.xml with
''' the surveyor's name and series (empty ones make the start ask for them in Optiuni) and no tips
''' window, puts cpxml (or nothing) as the command line in place of the runner's arguments
''' (frmMain_Load opens the first argument as a .cpxml), and shows a fresh default instance frmMain. Answer() runs a step
''' while a timer answers each modal dialog or message box it opens; ChooseFile() answers a file
''' dialog with a path.
''' </summary>
Public Module MainFormHelper
    Public Function Open(Optional ByVal name As String = "Ion Popescu", Optional ByVal series As String = "RO-123", Optional ByVal cpxml As String = Nothing) As frmMain
        File.WriteAllText(Path.Combine(Application.StartupPath, "config.xml"),
            "<GenerareCP><NumeAutorizat>" & name & "</NumeAutorizat><SerieAutorizat>" & series & "</SerieAutorizat>" &
            "<NumarLucrare>7</NumarLucrare><Delimitatori>32,9,59</Delimitatori><ShowTips>0</ShowTips>" &
            "<VersionsFileFTPLocation></VersionsFileFTPLocation><AutoUpdate>0</AutoUpdate></GenerareCP>")
        GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance).
            SetValue(GenerareCP.My.MyProject.Application, New ReadOnlyCollection(Of String)(If(cpxml Is Nothing, {}, {cpxml})))
        ' No lands, so the last window closes without asking to save (Mono's Dispose closes it).
        If _cpfile IsNot Nothing Then _cpfile.Land.Clear()
        GenerareCP.My.MyProject.Forms.frmMain = Nothing
        _cpfile = Nothing ' as at a real start: no earlier test's file is checked against the operation
        Dim f As frmMain = GenerareCP.My.MyProject.Forms.frmMain
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Types path into a file dialog (Mono's Open/Save form) and accepts it.</summary>
    Public Function ChooseFile(ByVal dlg As Form, ByVal path As String) As DialogResult
        dlg.Controls.OfType(Of ComboBox)().Where(Function(c) c.GetType() Is GetType(ComboBox))(1).Text = path
        CType(dlg.AcceptButton, Button).PerformClick()
        Return DialogResult.None
    End Function

    ''' <summary>
    ''' Runs step; each modal form that shows meanwhile (a dialog or a MsgBox) is handed to reply,
    ''' which may fill it and returns the result to close it with (None when reply closed it itself).
    ''' Returns what showed, in order: a dialog's title, a message box's "title: message".
    ''' </summary>
    Public Function Answer(ByVal stepToRun As Action, ByVal reply As Func(Of Form, DialogResult)) As List(Of String)
        Dim seen As New List(Of String)
        Dim answering As New List(Of Form)
        Dim watcher As New Timer With {.Interval = 50}
        AddHandler watcher.Tick,
            Sub()
                For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
                    Dim dlg As Form = Application.OpenForms(i)
                    If dlg.Modal AndAlso dlg.Visible AndAlso Not answering.Contains(dlg) Then
                        answering.Add(dlg)
                        ' A message box (Mono's MessageBoxForm) is recorded as "title: message".
                        Dim message As Reflection.FieldInfo = dlg.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        seen.Add(dlg.Text & If(message Is Nothing, "", ": " & CStr(message.GetValue(dlg))))
                        ' Answered outside Tick, so the timer keeps ticking for a dialog the reply opens.
                        dlg.BeginInvoke(New MethodInvoker(
                            Sub()
                                Dim result As DialogResult = reply(dlg)
                                If result <> DialogResult.None Then dlg.DialogResult = result
                            End Sub))
                        Exit For
                    End If
                Next
            End Sub
        watcher.Start()
        Try
            stepToRun()
        Finally
            watcher.Dispose()
        End Try
        Return seen
    End Function
End Module
