''' <summary>
''' Sets Segment7AngleA; Segment7AngleAWriter makes the identical assignment.
''' </summary>
Friend NotInheritable Class Segment7AngleASetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment7AngleA = value
    End Sub
End Class
