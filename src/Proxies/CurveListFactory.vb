''' <summary>
''' Returns a new, empty list for collecting curves.
''' </summary>
Friend NotInheritable Class CurveListFactory
    Friend Shared Function Create() As List(Of Rhino.Geometry.Curve)
        Return New List(Of Rhino.Geometry.Curve)()
    End Function
End Class
