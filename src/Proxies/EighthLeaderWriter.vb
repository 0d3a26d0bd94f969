''' <summary>
''' Stores a LinearDimension into DCTmaxyCPa on a Last, replacing the previous one.
''' </summary>
Friend NotInheritable Class EighthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCTmaxyCPa = value
    End Sub
End Class
