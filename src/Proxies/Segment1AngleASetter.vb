Friend NotInheritable Class Segment1AngleASetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment1AngleA, with no range check.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment1AngleA = value
    End Sub
End Class
