''' <summary>
''' Reads the Last's DCLTCmpCPa typed as AnnotationBase; OffsetDimension1Setter writes it as a
''' LinearDimension.
''' </summary>
Friend NotInheritable Class OffsetDimension1Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTCmpCPa
    End Function
End Class
