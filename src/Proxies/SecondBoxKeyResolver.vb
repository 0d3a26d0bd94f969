''' <summary>
''' Returns DCLTWlCornerX typed as AnnotationBase, so callers must cast it to reach LinearDimension
''' members.
''' </summary>
Friend NotInheritable Class SecondBoxKeyResolver
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTWlCornerX
    End Function
End Class
