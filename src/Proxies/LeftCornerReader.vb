''' <summary>
''' Returns the Last's CLbl curve, unchanged.
''' </summary>
Friend NotInheritable Class LeftCornerReader
    Friend Shared Function GetBottomLeftCorner(last As Last) As Rhino.Geometry.NurbsCurve
        Return last.CLbl
    End Function
End Class
