''' <summary>
''' Writes a Double into Segment5AngleB, the property Segment5AngleBGetter returns.
''' </summary>
Friend NotInheritable Class Segment5AngleBSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment5AngleB = value
    End Sub
End Class
