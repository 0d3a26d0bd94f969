''' <summary>
''' Create, CreateCurveList, GetDefault and xsc all do the same thing: each builds a new, empty list
''' of NURBS curves. Because every call makes a separate list, adding to one list never changes
''' another.
''' </summary>
Friend NotInheritable Class EmptyBrepSource
    Friend Shared Function Create() As List(Of Rhino.Geometry.NurbsCurve)
        Return New List(Of Rhino.Geometry.NurbsCurve)()
    End Function
    Friend Shared Function CreateCurveList() As List(Of Rhino.Geometry.NurbsCurve)
        Return New List(Of Rhino.Geometry.NurbsCurve)()
    End Function
    Friend Shared Function GetDefault() As List(Of Rhino.Geometry.NurbsCurve)
        Return New List(Of Rhino.Geometry.NurbsCurve)()
    End Function
    Friend Shared Function xsc() As List(Of Rhino.Geometry.NurbsCurve)
        Return New List(Of Rhino.Geometry.NurbsCurve)()
    End Function
End Class
