''' <summary>
''' Returns ThymbolHoleCenter; because Point3d is a structure, callers receive a value.
''' </summary>
Friend NotInheritable Class LastPinPointReader
    Friend Shared Function GetPinPoint(o As Last) As Rhino.Geometry.Point3d
        Return o.ThymbolHoleCenter
    End Function
End Class
