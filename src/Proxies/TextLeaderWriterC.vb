''' <summary>
''' Stores a RadialDimension in DMmxyArcRad, which TextKeyResolverC reads back.
''' </summary>
Friend NotInheritable Class TextLeaderWriterC
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DMmxyArcRad = value
    End Sub
End Class
