Friend NotInheritable Class BrepIntersector
    Friend Shared Function Invoke(brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return brep.Split(cutter, tolerance)
    End Function
End Class
