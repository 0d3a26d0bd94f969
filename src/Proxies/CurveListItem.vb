''' <summary>
''' Returns the curve at the given index of a Brep curve list.
''' </summary>
Friend NotInheritable Class CurveListItem
    Friend Shared Function GetItem(curves As Rhino.Geometry.Collections.BrepCurveList, index As Integer) As Rhino.Geometry.Curve
        Return curves(index)
    End Function
End Class
