Friend NotInheritable Class BottomPointSource
    ''' <summary>
    ''' Reads BottomPoint from an Insert rather than from a Bottom.
    ''' </summary>
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.Point3d
        Return o.BottomPoint
    End Function
End Class
