''' <summary>
''' Resolve and ResolveFactor are identical: both return the given Last's OverallLastLength value
''' unchanged.
''' </summary>
Friend NotInheritable Class ModelUnitResolver
    Friend Shared Function Resolve(ByVal l As Last) As Double
        Return l.OverallLastLength
    End Function
    Friend Shared Function ResolveFactor(ByVal l As Last) As Double
        Return l.OverallLastLength
    End Function
End Class
