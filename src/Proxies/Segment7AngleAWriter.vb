''' <summary>
''' Mirrors Segment7AngleASetter, assigning Segment7AngleA under the name Write.
''' </summary>
Friend NotInheritable Class Segment7AngleAWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment7AngleA = value
    End Sub
End Class
