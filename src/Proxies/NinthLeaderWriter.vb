''' <summary>
''' Assigns the Last's DCTlaxyCPp linear dimension, which NinthLeaderKeyResolver reads back.
''' </summary>
Friend NotInheritable Class NinthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCTlaxyCPp = value
    End Sub
End Class
