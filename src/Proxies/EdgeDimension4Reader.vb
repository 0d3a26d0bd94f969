''' <summary>
''' Returns the DCLTClaCPa dimension of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class EdgeDimension4Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTClaCPa
    End Function
End Class
