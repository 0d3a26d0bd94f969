Friend NotInheritable Class fva
    ''' <summary>
    ''' Returns the MmCS NurbsCurve stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agmg(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.MmCS
    End Function
End Class
