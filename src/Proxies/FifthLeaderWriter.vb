''' <summary>
''' Stores a linear dimension in a Last's DCTlxyCPp, which FifthLeaderKeyResolver reads.
''' </summary>
Friend NotInheritable Class FifthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCTlxyCPp = value
    End Sub
End Class
