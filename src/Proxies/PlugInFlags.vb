''' <summary>
''' Reports a BrariRexPlugIn's IsSuspended flag unchanged.
''' </summary>
Friend NotInheritable Class PlugInFlags
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsSuspended
    End Function
End Class
