''' <summary>
''' Splits a brep along a set of cutting curves with Brep.Split and returns the resulting pieces as
''' an array.
''' </summary>
Friend NotInheritable Class BrepCurveSplitter
    Friend Shared Function Split(brep As Rhino.Geometry.Brep, cutters As IEnumerable(Of Rhino.Geometry.Curve), tolerance As Double) As Rhino.Geometry.Brep()
        Return brep.Split(cutters, tolerance)
    End Function
End Class
