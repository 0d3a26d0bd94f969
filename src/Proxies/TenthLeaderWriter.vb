''' <summary>
''' Stores a LinearDimension into DCTlaxyCPa, which TenthLeaderKeyResolver reads back.
''' </summary>
Friend NotInheritable Class TenthLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCTlaxyCPa = value
    End Sub
End Class
