''' <summary>
''' Mirrors Segment8AngleASetter, assigning Segment8AngleA under the name Write.
''' </summary>
Friend NotInheritable Class Segment8AngleAWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment8AngleA = value
    End Sub
End Class
