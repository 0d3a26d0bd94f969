''' <summary>
''' Returns the GrdVerticalDraw_cbox check box from an OptionsForm instance, unchanged.
''' </summary>
Friend NotInheritable Class DocumentFlag1Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdVerticalDraw_cbox
    End Function
End Class
