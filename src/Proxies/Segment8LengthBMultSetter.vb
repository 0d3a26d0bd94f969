''' <summary>
''' Assigns Segment8LengthBMult through one shared Invoke call.
''' </summary>
Friend NotInheritable Class Segment8LengthBMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment8LengthBMult = value
    End Sub
End Class
