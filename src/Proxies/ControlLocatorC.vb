''' <summary>
''' Returns the form's GrdLockLine_cbox check box. Find, GetControl and Locate are three names for
''' the same read.
''' </summary>
Friend NotInheritable Class ControlLocatorC
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdLockLine_cbox
    End Function
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdLockLine_cbox
    End Function
    Friend Shared Function Locate(ByVal f As OptionsForm) As CheckBox
        Return f.GrdLockLine_cbox
    End Function
End Class
