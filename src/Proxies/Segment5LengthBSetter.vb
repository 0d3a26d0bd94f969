''' <summary>
''' Writes Segment5LengthB, the same property Segment5LengthBWriter assigns.
''' </summary>
Friend NotInheritable Class Segment5LengthBSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment5LengthB = value
    End Sub
End Class
