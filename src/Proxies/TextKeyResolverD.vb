''' <summary>
''' Returns DTmxyCornerFilletRad as AnnotationBase; TextLeaderWriterD writes it.
''' </summary>
Friend NotInheritable Class TextKeyResolverD
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DTmxyCornerFilletRad
    End Function
End Class
