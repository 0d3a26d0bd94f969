''' <summary>
''' Find returns the panel's OptionCheck7 check box to callers.
''' </summary>
Friend NotInheritable Class FeatureGItem
    Friend Shared Function Find(ByVal panel As BrariRexPanel) As CheckBox
        Return panel.OptionCheck7
    End Function
End Class
