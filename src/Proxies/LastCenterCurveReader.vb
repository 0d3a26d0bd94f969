''' <summary>
''' Invoke returns CCL, the same curve that LastAxisReader.GetCurve gives back.
''' </summary>
Friend NotInheritable Class LastCenterCurveReader
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CCL
    End Function
End Class
