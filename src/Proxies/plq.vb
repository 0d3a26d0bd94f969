''' <summary>
''' Returns the NurbsCurve that the Bottom's CornerJoiningCurve property gives.
''' </summary>
Friend NotInheritable Class plq
    Friend Shared Function azsx(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CornerJoiningCurve
    End Function
End Class
