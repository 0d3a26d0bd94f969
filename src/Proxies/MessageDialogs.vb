''' <summary>
''' Assigns the given string to the LicenceType property of the plug-in object passed in.
''' </summary>
Friend NotInheritable Class MessageDialogs
    Friend Shared Sub uxx(p As BrariRex.BrariRexPlugIn, value As String)
        p.LicenceType = value
    End Sub
End Class

