''' <summary>
''' Stores a RadialDimension in DArchLength, which TextKeyResolverA reads back.
''' </summary>
Friend NotInheritable Class TextLeaderWriterA
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DArchLength = value
    End Sub
End Class
