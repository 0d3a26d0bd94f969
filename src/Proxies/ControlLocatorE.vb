''' <summary>
''' Gives callers the GridMidpoint_cbox check box of an OptionsForm; all three shared functions read
''' that one member and nothing else.
''' </summary>
Friend NotInheritable Class ControlLocatorE
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GridMidpoint_cbox
    End Function
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GridMidpoint_cbox
    End Function
    Friend Shared Function Locate(ByVal f As OptionsForm) As CheckBox
        Return f.GridMidpoint_cbox
    End Function
End Class
