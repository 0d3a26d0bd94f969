Friend NotInheritable Class fum
    ''' <summary>
    ''' Returns the HContactCS NurbsCurve stored on the given Insert object.
    ''' </summary>
    Friend Shared Function agle(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.HContactCS
    End Function
End Class
