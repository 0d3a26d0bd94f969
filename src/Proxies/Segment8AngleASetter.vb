''' <summary>
''' Sets Segment8AngleA; Segment8AngleAWriter makes the identical assignment.
''' </summary>
Friend NotInheritable Class Segment8AngleASetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment8AngleA = value
    End Sub
End Class
