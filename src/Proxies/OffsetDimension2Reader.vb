''' <summary>
''' Reads the Last's DCLTCmaCPp typed as AnnotationBase; OffsetDimension2Setter writes it as a
''' LinearDimension.
''' </summary>
Friend NotInheritable Class OffsetDimension2Reader
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCLTCmaCPp
    End Function
End Class
