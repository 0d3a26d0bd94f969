''' <summary>
''' Stores a linear dimension in a Last's DCAlaxyCPp, which FirstLeaderKeyResolver reads.
''' </summary>
Friend NotInheritable Class FirstLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAlaxyCPp = value
    End Sub
End Class
