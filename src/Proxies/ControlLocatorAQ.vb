''' <summary>
''' Returns the GrdPerpenDraw_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAQ
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.GrdPerpenDraw_cbox
    End Function
End Class
