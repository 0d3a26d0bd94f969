''' <summary>
''' Nine getters, each returning one girth or local plane of a Last, numbered to match the
''' SettingString setters for the same measure. Rhino.Geometry.Plane is a value type, so every
''' caller receives its own copy and changing that copy does not alter the plane stored on the Last.
''' </summary>
Friend NotInheritable Class SettingValue1
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.Arch2GirthLocalPlane
    End Function
End Class
''' <summary>
''' Returns ArchLocalPlane, the same plane ShankPlaneReader.GetShankBoardPlane returns.
''' </summary>
Friend NotInheritable Class SettingValue2
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.ArchLocalPlane
    End Function
End Class
''' <summary>
''' Returns InstepGirthLocalPlane; SettingString3 sets the matching string.
''' </summary>
Friend NotInheritable Class SettingValue3
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.InstepGirthLocalPlane
    End Function
End Class
''' <summary>
''' Returns WaistGirthLocalPlane; SettingString4 sets the matching string.
''' </summary>
Friend NotInheritable Class SettingValue4
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.WaistGirthLocalPlane
    End Function
End Class
''' <summary>
''' Returns Waist2GirthLocalPlane; SettingString5 sets the matching string.
''' </summary>
Friend NotInheritable Class SettingValue5
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.Waist2GirthLocalPlane
    End Function
End Class
''' <summary>
''' Returns BallGirthLocalPlane; SettingString6 sets the matching string.
''' </summary>
Friend NotInheritable Class SettingValue6
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.BallGirthLocalPlane
    End Function
End Class
''' <summary>
''' Returns CLtLocalPlane; SettingString7 sets the matching string.
''' </summary>
Friend NotInheritable Class SettingValue7
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.CLtLocalPlane
    End Function
End Class
''' <summary>
''' Returns LongHeelGirthPlane; SettingString8 sets the matching string.
''' </summary>
Friend NotInheritable Class SettingValue8
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.LongHeelGirthPlane
    End Function
End Class
''' <summary>
''' Returns ShortHeelGirthPlane; SettingString9 sets the matching string.
''' </summary>
Friend NotInheritable Class SettingValue9
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Plane
        Return o.ShortHeelGirthPlane
    End Function
End Class
