Friend NotInheritable Class AngleCalculator
    Friend Shared Function GetAngle(o As Last) As Double
        Return o.HeelWidth
    End Function
    Friend Shared Function Calculate(o As Last) As Double
        Return o.HeelWidth
    End Function
    Friend Shared Function Invoke(o As Last) As Double
        Return o.HeelWidth
    End Function
    ' The angle between two vectors (Insert.AddDocumentObjects's chop toe cutter), beside the last's value read above.
    Friend Shared Function Between(a As Rhino.Geometry.Vector3d, b As Rhino.Geometry.Vector3d) As Double
        Return Rhino.Geometry.Vector3d.VectorAngle(a, b)
    End Function
End Class
