''' <summary>
''' Looks up a string under key in the running plug-in instance's persistent Settings.
''' </summary>
Friend NotInheritable Class TextResolver
    Friend Shared Function Resolve(ByVal key As String) As String
        Return Global.BrariRex.BrariRex.BrariRexPlugIn.Instance.Settings.GetString(key)
    End Function
End Class
