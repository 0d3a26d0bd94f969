''' <summary>
''' Returns DSizeIndex as AnnotationBase; cast for RadialDimension members.
''' </summary>
Friend NotInheritable Class Dimension36Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DSizeIndex
    End Function
End Class
