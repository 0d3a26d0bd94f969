''' <summary>
''' Returns the DChopToeAngle annotation of a Last, typed as AnnotationBase; ArcDimensionWriterB
''' fills this slot.
''' </summary>
Friend NotInheritable Class ArcDimensionKeyResolverB
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DChopToeAngle
    End Function
End Class
