''' <summary>
''' Returns the Last's CLbm NURBS curve under the name GetBottomRightCorner.
''' </summary>
Friend NotInheritable Class RightCornerReader
    Friend Shared Function GetBottomRightCorner(last As Last) As Rhino.Geometry.NurbsCurve
        Return last.CLbm
    End Function
End Class
