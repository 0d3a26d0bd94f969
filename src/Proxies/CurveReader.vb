Friend NotInheritable Class CurveReader
    Friend Shared Function whq(l As Last) As Boolean
        Return l.IncludeShapeFactorAnkleSection
    End Function
End Class
