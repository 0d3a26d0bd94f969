''' <summary>
''' Find returns the form's SeventhCheckBox control rather than its Checked value.
''' </summary>
Friend NotInheritable Class LastFlag12Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.SeventhCheckBox
    End Function
End Class
