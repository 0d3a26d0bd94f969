''' <summary>
''' Find returns the panel's OptionCheck1 check box to callers.
''' </summary>
Friend NotInheritable Class FeatureAItem
    Friend Shared Function Find(ByVal panel As BrariRexPanel) As CheckBox
        Return panel.OptionCheck1
    End Function
End Class
