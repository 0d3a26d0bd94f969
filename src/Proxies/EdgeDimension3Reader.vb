''' <summary>
''' Returns the DCLTClaCPp dimension of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class EdgeDimension3Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTClaCPp
    End Function
End Class
