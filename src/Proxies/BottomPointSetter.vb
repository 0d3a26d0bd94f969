Friend NotInheritable Class BottomPointSetter
    ''' <summary>
    ''' Stores the given point in the Bottom's Mc member.
    ''' </summary>
    Friend Shared Sub SetPoint(b As Bottom, value As Rhino.Geometry.Point3d)
        b.Mc = value
    End Sub
End Class
