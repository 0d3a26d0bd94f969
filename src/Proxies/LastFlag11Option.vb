''' <summary>
''' Find returns the moldLine_cbox control itself, not its Checked state.
''' </summary>
Friend NotInheritable Class LastFlag11Option
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.moldLine_cbox
    End Function
End Class
