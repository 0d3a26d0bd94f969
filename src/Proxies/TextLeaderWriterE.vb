''' <summary>
''' Stores a RadialDimension in DMlxyArcRad, which TextKeyResolverE reads back.
''' </summary>
Friend NotInheritable Class TextLeaderWriterE
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DMlxyArcRad = value
    End Sub
End Class
