''' <summary>
''' An entry of the DXF import lists: the text shown ("TEREN", "C1", "Polilinia 3"), the polygon's
''' index on the map (Elements) and in the DXF entity collection.
''' </summary>
Public Class ListItems
    Public Value As String
    Public IndexMap As Integer
    Public IndexCollection As Integer

    Public Overrides Function ToString() As String
        Return Value
    End Function
End Class
