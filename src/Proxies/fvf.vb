Friend NotInheritable Class fvf
    ''' <summary>
    ''' Returns the TProfileCS NurbsCurve stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agmq(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TProfileCS
    End Function
End Class
