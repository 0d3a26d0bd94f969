''' <summary>
''' Stores a linear dimension in a Last's DCLTWmCornerY property.
''' </summary>
Friend NotInheritable Class FirstBoxLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCLTWmCornerY = value
    End Sub
End Class
