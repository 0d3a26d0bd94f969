''' <summary>
''' Reads the Last's DCLTCmaCPa typed as AnnotationBase; OffsetDimension3Setter writes it as a
''' LinearDimension.
''' </summary>
Friend NotInheritable Class OffsetDimension3Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTCmaCPa
    End Function
End Class
