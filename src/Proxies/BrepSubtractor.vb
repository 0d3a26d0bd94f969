''' <summary>
''' Subtracts the cutter from the brep via CreateBooleanDifference and returns every resulting piece
''' as an array.
''' </summary>
Friend NotInheritable Class BrepSubtractor
    Friend Shared Function Subtract(brep As Rhino.Geometry.Brep, cutter As Rhino.Geometry.Brep, tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateBooleanDifference(brep, cutter, tolerance)
    End Function
End Class
