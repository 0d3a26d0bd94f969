Friend NotInheritable Class Segment3AngleAGetter
    ''' <summary>
    ''' Returns the Insert's Segment3AngleA, the value Segment3AngleASetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment3AngleA
    End Function
End Class
