Friend NotInheritable Class Util
    Friend Shared Function GetBrariRexLoginID(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
End Class
