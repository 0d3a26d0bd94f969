''' <summary>
''' Stores Segment8AngleBMult through a shared Invoke call.
''' </summary>
Friend NotInheritable Class Segment8AngleBMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment8AngleBMult = value
    End Sub
End Class
