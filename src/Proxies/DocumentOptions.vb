''' <summary>
''' Sets IsLicenseValid on the plug-in instance to the given flag.
''' </summary>
Friend NotInheritable Class DocumentOptions
    Friend Shared Sub uxv(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsLicenseValid = value
    End Sub
End Class

