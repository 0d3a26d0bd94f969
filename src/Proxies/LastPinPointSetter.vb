''' <summary>
''' Assigns ThymbolHoleCenter, the point LastPinPointReader later returns.
''' </summary>
Friend NotInheritable Class LastPinPointSetter
    Friend Shared Sub SetPinPoint(o As Last, value As Rhino.Geometry.Point3d)
        o.ThymbolHoleCenter = value
    End Sub
End Class
