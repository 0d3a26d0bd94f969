''' <summary>
''' Finds a public property of a type by name and returns Nothing when none matches.
''' </summary>
Friend NotInheritable Class PropertyFinder
    Friend Shared Function Find(t As System.Type, name As String) As System.Reflection.PropertyInfo
        Return t.GetProperty(name)
    End Function
End Class
