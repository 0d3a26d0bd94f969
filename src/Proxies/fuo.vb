Friend NotInheritable Class fuo
    ''' <summary>
    ''' Returns the HCS NurbsCurve stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agli(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HCS
    End Function
End Class
