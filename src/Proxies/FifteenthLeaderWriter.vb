''' <summary>
''' Stores a linear dimension in a Last's DCLTWmCornerX, which FifteenthLeaderKeyResolver reads.
''' </summary>
Friend NotInheritable Class FifteenthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTWmCornerX = value
    End Sub
End Class
