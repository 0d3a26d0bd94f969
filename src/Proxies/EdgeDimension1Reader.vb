''' <summary>
''' Returns the DCLTClpCPp dimension of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class EdgeDimension1Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTClpCPp
    End Function
End Class
