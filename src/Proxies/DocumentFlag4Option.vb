''' <summary>
''' Returns the originLine_cbox check box from an OptionsForm instance, unchanged.
''' </summary>
Friend NotInheritable Class DocumentFlag4Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.originLine_cbox
    End Function
End Class
