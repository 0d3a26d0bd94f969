''' <summary>
''' Stores Segment7AngleBMult through a shared Invoke call.
''' </summary>
Friend NotInheritable Class Segment7AngleBMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment7AngleBMult = value
    End Sub
End Class
