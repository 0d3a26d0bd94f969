''' <summary>
''' Uses the last's LastStyle string as its name, returned unchanged.
''' </summary>
Friend NotInheritable Class LastNameSource
    Friend Shared Function GetName(o As Last) As String
        Return o.LastStyle
    End Function
End Class
