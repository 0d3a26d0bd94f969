''' <summary>
''' Each of the three methods stores the value into the bottom's BackEdgeShapeByNumber, so vrg,
''' Apply and Write can replace one another.
''' </summary>
Friend NotInheritable Class CurveSetter
    Friend Shared Sub vrg(o As Bottom, value As Double)
        o.BackEdgeShapeByNumber = value
    End Sub
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Double)
        b.BackEdgeShapeByNumber = value
    End Sub
    Friend Shared Sub Write(o As Bottom, value As Double)
        o.BackEdgeShapeByNumber = value
    End Sub
End Class
