''' <summary>
''' Find returns the panel's OptionCheck6 check box to callers.
''' </summary>
Friend NotInheritable Class FeatureFItem
    Friend Shared Function Find(ByVal panel As BrariRexPanel) As CheckBox
        Return panel.OptionCheck6
    End Function
End Class
