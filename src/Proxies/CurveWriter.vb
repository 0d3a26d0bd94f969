Friend NotInheritable Class CurveWriter
    Friend Shared Sub whs(l As Last, value As Boolean)
        l.IncludeShapeFactorAnkleSection = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.IncludeShapeFactorAnkleSection = value
    End Sub
End Class
