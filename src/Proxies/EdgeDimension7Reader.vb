''' <summary>
''' Returns the DCASTCmaCPp dimension of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class EdgeDimension7Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCASTCmaCPp
    End Function
End Class
