Friend NotInheritable Class Segment1AngleBGetter
    ''' <summary>
    ''' Returns the Insert's Segment1AngleB, the value Segment1AngleBSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment1AngleB
    End Function
End Class
