''' <summary>
''' A combo box data source item: shown by its Name, carrying its Value.
''' </summary>
Public Class NameValue
    Public ReadOnly Property Name As String
    Public ReadOnly Property Value As String

    Public Sub New(ByVal name As String, ByVal value As String)
        Me.Name = name
        Me.Value = value
    End Sub

    Public Overrides Function ToString() As String
        Return Name
    End Function
End Class
