''' <summary>
''' Returns the curves longest first; equal lengths keep their input order, and empty input gives an
''' empty array.
''' </summary>
Friend NotInheritable Class CurveSorter
    Friend Shared Function SortByLength(curves As IEnumerable(Of Rhino.Geometry.Curve)) As Rhino.Geometry.Curve()
        Return curves.OrderByDescending(Function(c) c.GetLength()).ToArray()
    End Function
End Class
