''' <summary>
''' Returns the GrdTrackerDraw_cbox check box from an OptionsForm instance, unchanged.
''' </summary>
Friend NotInheritable Class DocumentFlag2Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdTrackerDraw_cbox
    End Function
End Class
