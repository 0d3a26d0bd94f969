''' <summary>
''' Returns DWedgeAngle as AnnotationBase; cast for AngularDimension members.
''' </summary>
Friend NotInheritable Class Dimension24Getter
    Friend Shared Function Read(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DWedgeAngle
    End Function
End Class
