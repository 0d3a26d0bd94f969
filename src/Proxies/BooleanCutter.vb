''' <summary>
''' Subtracts cutter from shape with Brep.CreateBooleanDifference at the given tolerance and returns
''' the resulting Brep pieces as an array.
''' </summary>
Friend NotInheritable Class BooleanCutter
    Friend Shared Function Cut(ByVal shape As Rhino.Geometry.Brep, ByVal cutter As Rhino.Geometry.Brep, ByVal tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanDifference(shape, cutter, tolerance)
    End Function
End Class
