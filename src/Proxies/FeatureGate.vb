''' <summary>
''' IsEnabled returns whatever the plug-in instance's CheckLicense reports, asking again on each
''' call.
''' </summary>
Friend NotInheritable Class FeatureGate
    Friend Shared Function IsEnabled() As Boolean
        Return BrariRex.BrariRexPlugIn.Instance.CheckLicense()
    End Function
End Class
