''' <summary>
''' Nine setters, each storing a caller's string into one local-string property of a Last;
''' SettingValue1 to SettingValue9 read the plane property with the same prefix and number, so
''' SettingString1 pairs with Arch2GirthLocalPlane.
''' </summary>
Friend NotInheritable Class SettingString1
    Friend Shared Sub SetValue(o As Last, value As String)
        o.Arch2GirthLocalString = value
    End Sub
End Class
''' <summary>
''' Sets ArchLocalString; its plane is read by SettingValue2 and ShankPlaneReader.
''' </summary>
Friend NotInheritable Class SettingString2
    Friend Shared Sub SetValue(o As Last, value As String)
        o.ArchLocalString = value
    End Sub
End Class
''' <summary>
''' Sets InstepGirthLocalString, paired with SettingValue3's plane.
''' </summary>
Friend NotInheritable Class SettingString3
    Friend Shared Sub SetValue(o As Last, value As String)
        o.InstepGirthLocalString = value
    End Sub
End Class
''' <summary>
''' Sets WaistGirthLocalString, paired with SettingValue4's plane.
''' </summary>
Friend NotInheritable Class SettingString4
    Friend Shared Sub SetValue(o As Last, value As String)
        o.WaistGirthLocalString = value
    End Sub
End Class
''' <summary>
''' Sets Waist2GirthLocalString, paired with SettingValue5's plane.
''' </summary>
Friend NotInheritable Class SettingString5
    Friend Shared Sub SetValue(o As Last, value As String)
        o.Waist2GirthLocalString = value
    End Sub
End Class
''' <summary>
''' Sets BallGirthLocalString, paired with SettingValue6's plane.
''' </summary>
Friend NotInheritable Class SettingString6
    Friend Shared Sub SetValue(o As Last, value As String)
        o.BallGirthLocalString = value
    End Sub
End Class
''' <summary>
''' Sets CLtLocalString, paired with SettingValue7's plane.
''' </summary>
Friend NotInheritable Class SettingString7
    Friend Shared Sub SetValue(o As Last, value As String)
        o.CLtLocalString = value
    End Sub
End Class
''' <summary>
''' Sets LongHeelGirthString, paired with SettingValue8's plane.
''' </summary>
Friend NotInheritable Class SettingString8
    Friend Shared Sub SetValue(o As Last, value As String)
        o.LongHeelGirthString = value
    End Sub
End Class
''' <summary>
''' Sets ShortHeelGirthString, paired with SettingValue9's plane.
''' </summary>
Friend NotInheritable Class SettingString9
    Friend Shared Sub SetValue(o As Last, value As String)
        o.ShortHeelGirthString = value
    End Sub
End Class
