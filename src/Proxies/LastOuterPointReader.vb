''' <summary>
''' Returns the last's Ml point; LastInnerPointReader reads Mm instead.
''' </summary>
Friend NotInheritable Class LastOuterPointReader
    Friend Shared Function GetPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.Ml
    End Function
End Class
