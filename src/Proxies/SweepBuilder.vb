''' <summary>
''' Sweeps the shape curves along the rail with Brep.CreateFromSweep at the given tolerance. The
''' result may hold several Breps, or none.
''' </summary>
Friend NotInheritable Class SweepBuilder
    Friend Shared Function CreateSweep(rail As Rhino.Geometry.Curve, shapes As IEnumerable(Of Rhino.Geometry.Curve), closed As Boolean, tolerance As Double) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateFromSweep(rail, shapes, closed, tolerance)
    End Function
End Class
