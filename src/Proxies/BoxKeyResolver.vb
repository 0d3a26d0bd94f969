Friend NotInheritable Class BoxKeyResolver
    ''' <summary>
    ''' Returns the Last's DCLTWmCornerY member, typed as an AnnotationBase rather than a number.
    ''' </summary>
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTWmCornerY
    End Function
End Class
