''' <summary>
''' Shows the application's product name and version on one label when the form loads.
''' </summary>
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblProduct.Text = Application.ProductName & vbCrLf & "Versiunea " & Application.ProductVersion
    End Sub
End Class
