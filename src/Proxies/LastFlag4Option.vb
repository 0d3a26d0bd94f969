''' <summary>
''' Find returns the GrdEndDraw_cbox CheckBox held by the passed OptionsForm.
''' </summary>
Friend NotInheritable Class LastFlag4Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.GrdEndDraw_cbox
    End Function
End Class
