Friend NotInheritable Class fvc
    ''' <summary>
    ''' Returns the HProfileCS NurbsCurve stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agmk(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HProfileCS
    End Function
End Class
