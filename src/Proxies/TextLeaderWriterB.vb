''' <summary>
''' Stores a RadialDimension in DInstepLength, which TextKeyResolverB reads back.
''' </summary>
Friend NotInheritable Class TextLeaderWriterB
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.RadialDimension)
        o.DInstepLength = value
    End Sub
End Class
