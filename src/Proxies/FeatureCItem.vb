''' <summary>
''' Find returns the panel's OptionCheck3 check box to callers.
''' </summary>
Friend NotInheritable Class FeatureCItem
    Friend Shared Function Find(ByVal panel As BrariRexPanel) As CheckBox
        Return panel.OptionCheck3
    End Function
End Class
