''' <summary>
''' Holds two unrelated pass-throughs: one forwards all six edge filter flags unchanged to
''' SubD.DuplicateEdgeCurves and returns its curve array, the other returns the Last's DCAmaxyCpa as
''' AnnotationBase.
''' </summary>
Friend NotInheritable Class kkl
    Friend Shared Function aab(subd As Rhino.Geometry.SubD, boundaryOnly As Boolean, interiorOnly As Boolean, smoothOnly As Boolean, sharpOnly As Boolean, creaseOnly As Boolean, clampEnds As Boolean) As Rhino.Geometry.Curve()
        Return subd.DuplicateEdgeCurves(boundaryOnly, interiorOnly, smoothOnly, sharpOnly, creaseOnly, clampEnds)
    End Function
    Friend Shared Function apqw(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DCAmaxyCpa
    End Function
End Class
