Friend NotInheritable Class CurveSetter
    Friend Shared Sub vrg(o As Bottom, value As Double)
        o.BackEdgeShapeByNumber = value
    End Sub
End Class
