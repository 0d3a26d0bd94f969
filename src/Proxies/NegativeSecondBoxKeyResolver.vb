''' <summary>
''' Returns the Last's DLastTopLength dimension typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class NegativeSecondBoxKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DLastTopLength
    End Function
End Class
