Friend NotInheritable Class Segment4AngleBGetter
    ''' <summary>
    ''' Returns the Insert's Segment4AngleB, the value Segment4AngleBSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment4AngleB
    End Function
End Class
