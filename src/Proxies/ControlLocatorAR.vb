''' <summary>
''' Returns the barcodeColor_cbox check box of the given OptionsForm.
''' </summary>
Friend NotInheritable Class ControlLocatorAR
    Friend Shared Function GetControl(ByVal f As OptionsForm) As CheckBox
        Return f.barcodeColor_cbox
    End Function
End Class
