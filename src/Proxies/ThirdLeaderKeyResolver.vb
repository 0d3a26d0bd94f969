''' <summary>
''' Returns DCTmxyCPp as AnnotationBase; ThirdLeaderWriter stores a LinearDimension there.
''' </summary>
Friend NotInheritable Class ThirdLeaderKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCTmxyCPp
    End Function
End Class
