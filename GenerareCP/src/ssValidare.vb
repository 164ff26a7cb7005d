''' <summary>
''' Declares a non-inheritable class that has no members at all.
''' </summary>
Public NotInheritable Class ssValidare

End Class
