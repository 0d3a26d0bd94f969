Friend NotInheritable Class Segment3AngleBGetter
    ''' <summary>
    ''' Returns the Insert's Segment3AngleB, the value Segment3AngleBSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment3AngleB
    End Function
End Class
