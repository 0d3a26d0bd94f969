''' <summary>
''' Returns the DChopToeDistance annotation of a Last, typed as the AnnotationBase base class;
''' ArcDimensionWriterA fills this slot.
''' </summary>
Friend NotInheritable Class ArcDimensionKeyResolverA
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DChopToeDistance
    End Function
End Class
