''' <summary>
''' Returns DInstepLength as AnnotationBase; TextLeaderWriterB stores a RadialDimension there.
''' </summary>
Friend NotInheritable Class TextKeyResolverB
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DInstepLength
    End Function
End Class
