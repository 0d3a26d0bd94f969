''' <summary>
''' Returns DWaistGirth as AnnotationBase; cast for RadialDimension members.
''' </summary>
Friend NotInheritable Class Dimension41Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWaistGirth
    End Function
End Class
