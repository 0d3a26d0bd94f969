''' <summary>
''' Returns the plug-in object's PendingStatus string unchanged.
''' </summary>
Friend NotInheritable Class PrepStatusSource
    Friend Shared Function GetStatus(p As BrariRex.BrariRexPlugIn) As String
        Return p.PendingStatus
    End Function
End Class
