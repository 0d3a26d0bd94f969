''' <summary>
''' Assigns Segment7LengthBMult through one shared Invoke call.
''' </summary>
Friend NotInheritable Class Segment7LengthBMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment7LengthBMult = value
    End Sub
End Class
