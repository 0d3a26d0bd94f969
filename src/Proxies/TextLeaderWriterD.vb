''' <summary>
''' Stores a RadialDimension in DTmxyCornerFilletRad, which TextKeyResolverD reads back.
''' </summary>
Friend NotInheritable Class TextLeaderWriterD
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DTmxyCornerFilletRad = value
    End Sub
End Class
