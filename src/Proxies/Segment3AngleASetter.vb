Friend NotInheritable Class Segment3AngleASetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment3AngleA, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment3AngleA = value
    End Sub
End Class
