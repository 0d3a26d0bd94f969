''' <summary>
''' Stores a LinearDimension in DCTmxyCPp, which ThirdLeaderKeyResolver reads back.
''' </summary>
Friend NotInheritable Class ThirdLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCTmxyCPp = value
    End Sub
End Class
