''' <summary>
''' Replaces the Last's DCTmxyCPa with value, which FourthLeaderKeyResolver then reads.
''' </summary>
Friend NotInheritable Class FourthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCTmxyCPa = value
    End Sub
End Class
