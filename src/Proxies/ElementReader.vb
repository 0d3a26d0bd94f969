''' <summary>
''' Read and GetValue both return the settings' ShowFullCrossSections value, typed only as Object.
''' </summary>
Friend NotInheritable Class ElementReader
    Friend Shared Function Read(s As DocumentSettings) As Object
        Return s.ShowFullCrossSections
    End Function
    Friend Shared Function GetValue(s As DocumentSettings) As Object
        Return s.ShowFullCrossSections
    End Function
End Class
