''' <summary>
''' Set one local plane on a Bottom each; this class sets the heel profile plane.
''' </summary>
Friend NotInheritable Class BottomPlaneSetter1
    Friend Shared Sub SetPlane(b As Bottom, value As Rhino.Geometry.Plane)
        b.HeelProfileLocalPlane = value
    End Sub
End Class
''' <summary>
''' Sets the heel quadrant plane, a separate member from the heel profile plane.
''' </summary>
Friend NotInheritable Class BottomPlaneSetter2
    Friend Shared Sub SetPlane(b As Bottom, value As Rhino.Geometry.Plane)
        b.HeelQuadrantLocalPlane = value
    End Sub
End Class
