''' <summary>
''' Find returns the panel's OptionCheck5 check box to callers.
''' </summary>
Friend NotInheritable Class FeatureEItem
    Friend Shared Function Find(ByVal panel As BrariRexPanel) As CheckBox
        Return panel.OptionCheck5
    End Function
End Class
