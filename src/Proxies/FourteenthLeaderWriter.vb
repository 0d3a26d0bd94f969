''' <summary>
''' Replaces the Last's DTlxyCornerY with the given LinearDimension; FourteenthLeaderKeyResolver
''' reads it back.
''' </summary>
Friend NotInheritable Class FourteenthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTlxyCornerY = value
    End Sub
End Class
