Friend NotInheritable Class Segment1LengthBGetter
    ''' <summary>
    ''' Returns the Insert's Segment1LengthB, the value Segment1LengthBSetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment1LengthB
    End Function
End Class
