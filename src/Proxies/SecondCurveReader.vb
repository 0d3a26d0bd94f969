''' <summary>
''' Returns the CLt curve stored on the given Last object.
''' </summary>
Friend NotInheritable Class SecondCurveReader
    Friend Shared Function GetCurve(last As Last) As Rhino.Geometry.Curve
        Return last.CLt
    End Function
End Class
