''' <summary>
''' Stores a LinearDimension into a Last's DCTlxyCPa field, which SixthLeaderKeyResolver reads.
''' </summary>
Friend NotInheritable Class SixthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCTlxyCPa = value
    End Sub
End Class
