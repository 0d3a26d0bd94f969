''' <summary>
''' Returns the Insert's RingSubD, the object that RingSubDSetter stores.
''' </summary>
Friend NotInheritable Class RingSubDSource
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.SubD
        Return o.RingSubD
    End Function
End Class
