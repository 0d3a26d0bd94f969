''' <summary>
''' Returns the GrdPerpenDraw_cbox check box from an OptionsForm instance, unchanged.
''' </summary>
Friend NotInheritable Class DocumentFlag3Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdPerpenDraw_cbox
    End Function
End Class
