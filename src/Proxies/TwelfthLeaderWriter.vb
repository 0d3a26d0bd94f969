''' <summary>
''' Assigns a linear dimension to the last's DTmxyCornerY, which TwelfthLeaderKeyResolver reads.
''' </summary>
Friend NotInheritable Class TwelfthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DTmxyCornerY = value
    End Sub
End Class
