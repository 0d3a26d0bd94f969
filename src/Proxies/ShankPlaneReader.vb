''' <summary>
''' Returns the Last's ArchLocalPlane, the same plane that SettingValue2.GetValue returns.
''' </summary>
Friend NotInheritable Class ShankPlaneReader
    Friend Shared Function GetShankBoardPlane(o As Last) As Rhino.Geometry.Plane
        Return o.ArchLocalPlane
    End Function
End Class
