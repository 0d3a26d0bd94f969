Friend NotInheritable Class JoinedCurveWriter
    ''' <summary>
    ''' Stores the NURBS curve into the given Bottom's SupportBottomEdgeComplete.
    ''' </summary>
    Friend Shared Sub SetJoinedCurve(b As Bottom, value As Rhino.Geometry.NurbsCurve)
        b.SupportBottomEdgeComplete = value
    End Sub
End Class
