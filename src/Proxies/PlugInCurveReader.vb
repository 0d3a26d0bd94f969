''' <summary>
''' Returns a Bottom's CSBHeelBack curve as stored.
''' </summary>
Friend NotInheritable Class PlugInCurveReader
    Friend Shared Function GetCurve(o As Bottom) As Rhino.Geometry.NurbsCurve
        Return o.CSBHeelBack
    End Function
End Class
