''' <summary>
''' Replaces the Insert's RingSubD, which RingSubDSource reads back.
''' </summary>
Friend NotInheritable Class RingSubDSetter
    Friend Shared Sub SetValue(o As Insert, value As Rhino.Geometry.SubD)
        o.RingSubD = value
    End Sub
End Class
