''' <summary>
''' Shows version information from Data\VersionInfo.mht in the browser control and keeps the tooltip
''' checkbox in step with _setari.ShowTips, reading it on load and writing "1" or "0" back on
''' closing before SaveOptions runs.
''' </summary>
Public Class frmInfo
    Private Sub frmInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If chkShowTooltips.Checked Then
            _setari.ShowTips = "1"
        Else
            _setari.ShowTips = "0"
        End If
        SaveOptions()
        e.Cancel = False
    End Sub

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any stored value other than 1 leaves the checkbox cleared.
        If _setari.ShowTips = 1 Then
            chkShowTooltips.Checked = True
        Else
            chkShowTooltips.Checked = False
        End If
        If System.IO.File.Exists(Application.StartupPath + "\Data\VersionInfo.mht") Then
            docView.Navigate(Application.StartupPath + "\Data\VersionInfo.mht")
        Else
            ' Without the file, a short inline message page is shown instead.
            docView.DocumentText = "<html><p>Nu s-a gasit fisierul cu informatii.</p></html>"
        End If
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.Close()
    End Sub
End Class
