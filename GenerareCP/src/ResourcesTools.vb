Namespace Utils
    Public Class ResourcesTools
        ''' <summary>
        ''' Loads a cursor embedded in the type's assembly under the type's namespace, for example
        ''' GenerareCP.MapControl and "Hand.cur" give the resource GenerareCP.Hand.cur.
        ''' </summary>
        Public Shared Function LoadCursor(ByVal type As System.Type, ByVal name As String) As Cursor
            Return New Cursor(type, name)
        End Function
    End Class
End Namespace
