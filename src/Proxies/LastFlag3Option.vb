''' <summary>
''' Find returns GrdTangentDraw_cbox, another Grd…Draw_cbox control of the OptionsForm.
''' </summary>
Friend NotInheritable Class LastFlag3Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdTangentDraw_cbox
    End Function
End Class
