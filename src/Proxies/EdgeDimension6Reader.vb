''' <summary>
''' Returns the DCASTCmpCPa dimension of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class EdgeDimension6Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCASTCmpCPa
    End Function
End Class
