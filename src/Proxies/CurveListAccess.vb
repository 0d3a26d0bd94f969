''' <summary>
''' Returns the curve at the given position of an array.
''' </summary>
Friend NotInheritable Class CurveListAccess
    Friend Shared Function GetItem(curves As Rhino.Geometry.Curve(), index As Integer) As Rhino.Geometry.Curve
        Return curves(index)
    End Function
End Class
