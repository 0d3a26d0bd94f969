Friend NotInheritable Class Segment5AngleAGetter
    ''' <summary>
    ''' Returns the Insert's Segment5AngleA, the value Segment5AngleASetter assigns.
    ''' </summary>
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment5AngleA
    End Function
End Class
