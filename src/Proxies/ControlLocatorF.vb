''' <summary>
''' Returns the TextBox1 text box of an OptionsForm; the three shared functions behave identically
''' and differ only in name.
''' </summary>
Friend NotInheritable Class ControlLocatorF
    Friend Shared Function Find(ByVal f As OptionsForm) As TextBox
        Return f.TextBox1
    End Function
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.TextBox1
    End Function
    Friend Shared Function Locate(ByVal f As OptionsForm) As TextBox
        Return f.TextBox1
    End Function
End Class
