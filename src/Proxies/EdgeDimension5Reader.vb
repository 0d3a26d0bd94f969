''' <summary>
''' Returns the DCASTCmpCPp dimension of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class EdgeDimension5Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCASTCmpCPp
    End Function
End Class
