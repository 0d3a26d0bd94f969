''' <summary>
''' Returns the brep's Curves3D list, the 3D curves used by its edges.
''' </summary>
Friend NotInheritable Class BrepCurveReader
    Friend Shared Function GetCurves(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Collections.BrepCurveList
        Return brep.Curves3D
    End Function
End Class
