Friend NotInheritable Class Segment5AngleASetter
    ''' <summary>
    ''' Assigns value to the Insert's Segment5AngleA, read back by Segment5AngleAGetter.
    ''' </summary>
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment5AngleA = value
    End Sub
End Class
