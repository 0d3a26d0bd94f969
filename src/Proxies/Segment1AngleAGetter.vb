Friend NotInheritable Class Segment1AngleAGetter
    ''' <summary>
    ''' Returns the Insert's Segment1AngleA, the value Segment1AngleASetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment1AngleA
    End Function
End Class
