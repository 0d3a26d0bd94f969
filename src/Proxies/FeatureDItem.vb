''' <summary>
''' Find returns the panel's OptionCheck4 check box to callers.
''' </summary>
Friend NotInheritable Class FeatureDItem
    Friend Shared Function Find(ByVal panel As BrariRexPanel) As CheckBox
        Return panel.OptionCheck4
    End Function
End Class
