''' <summary>
''' Calls GetGeometryFromStoredString on the given plug-in and does nothing else.
''' </summary>
Friend NotInheritable Class SessionPreparer
    Friend Shared Sub Prepare(p As BrariRex.BrariRexPlugIn)
        p.GetGeometryFromStoredString()
    End Sub
End Class
