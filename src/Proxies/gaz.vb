Friend NotInheritable Class gaz
    ''' <summary>
    ''' Returns the DRearFootTwistAngle RadialDimension stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agye(o As Insert) As Rhino.Geometry.RadialDimension
        Return o.DRearFootTwistAngle
    End Function
End Class
