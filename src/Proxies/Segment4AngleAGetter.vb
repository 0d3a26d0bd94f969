Friend NotInheritable Class Segment4AngleAGetter
    ''' <summary>
    ''' Returns the Insert's Segment4AngleA, the value Segment4AngleASetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment4AngleA
    End Function
End Class
