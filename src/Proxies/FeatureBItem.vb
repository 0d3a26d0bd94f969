''' <summary>
''' Find returns the panel's OptionCheck2 check box to callers.
''' </summary>
Friend NotInheritable Class FeatureBItem
    Friend Shared Function Find(ByVal panel As BrariRexPanel) As CheckBox
        Return panel.OptionCheck2
    End Function
End Class
