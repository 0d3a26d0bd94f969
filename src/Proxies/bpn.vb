Friend NotInheritable Class bpn
    ''' <summary>
    ''' Sets the plug-in's IsLocked flag to the given Boolean value.
    ''' </summary>
    Friend Shared Sub ybm(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsLocked = value
    End Sub
End Class
