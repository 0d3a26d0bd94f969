''' <summary>
''' Returns the DCASTCmaCPa dimension of a Last, typed as AnnotationBase.
''' </summary>
Friend NotInheritable Class EdgeDimension8Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCASTCmaCPa
    End Function
End Class
