''' <summary>
''' Find returns the options form's barcodeColor_cbox check box to callers.
''' </summary>
Friend NotInheritable Class FeatureBOption
    Friend Shared Function Find(ByVal f As OptionsForm) As CheckBox
        Return f.barcodeColor_cbox
    End Function
End Class
