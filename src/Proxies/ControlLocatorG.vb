''' <summary>
''' Exposes the billCancelCodeTxt text box of an OptionsForm through two shared functions that
''' return the same member.
''' </summary>
Friend NotInheritable Class ControlLocatorG
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.billCancelCodeTxt
    End Function
    Friend Shared Function Locate(ByVal f As OptionsForm) As TextBox
        Return f.billCancelCodeTxt
    End Function
End Class
