Friend NotInheritable Class fuy
    ''' <summary>
    ''' Returns the MlCS NurbsCurve stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agmc(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MlCS
    End Function
End Class
