Friend NotInheritable Class ExtendedFlagReader
    Friend Shared Function GetValue(s As DocumentSettings) As Object
        Return s.ShowExtremesCurves
    End Function
End Class
