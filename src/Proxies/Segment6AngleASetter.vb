''' <summary>
''' Writes Segment6AngleA, the property Segment6AngleAGetter returns.
''' </summary>
Friend NotInheritable Class Segment6AngleASetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Segment6AngleA = value
    End Sub
End Class
