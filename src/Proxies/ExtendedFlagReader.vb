''' <summary>
''' Four readers of the settings' ShowExtremesCurves. GetFlag returns it typed as Boolean. GetValue,
''' Read and ReadFlag return the same value typed as Object, which callers must convert themselves.
''' </summary>
Friend NotInheritable Class ExtendedFlagReader
    Friend Shared Function GetValue(s As DocumentSettings) As Object
        Return s.ShowExtremesCurves
    End Function
    Friend Shared Function Read(s As DocumentSettings) As Object
        Return s.ShowExtremesCurves
    End Function
    Friend Shared Function GetFlag(o As DocumentSettings) As Boolean
        Return o.ShowExtremesCurves
    End Function
    Friend Shared Function ReadFlag(s As DocumentSettings) As Object
        Return s.ShowExtremesCurves
    End Function
End Class
