''' <summary>
''' Returns the form's billCodeTxt text box. Find, GetControl and Locate are three names for the
''' same read.
''' </summary>
Friend NotInheritable Class ControlLocatorA
    Friend Shared Function Find(ByVal f As OptionsForm) As TextBox
        Return f.billCodeTxt
    End Function
    Friend Shared Function GetControl(ByVal f As OptionsForm) As TextBox
        Return f.billCodeTxt
    End Function
    Friend Shared Function Locate(ByVal f As OptionsForm) As TextBox
        Return f.billCodeTxt
    End Function
End Class
