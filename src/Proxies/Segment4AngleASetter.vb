Friend NotInheritable Class Segment4AngleASetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment4AngleA, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment4AngleA = value
    End Sub
End Class
