''' <summary>
''' Records the exception as the VB runtime's current Err state through SetProjectError.
''' </summary>
Friend NotInheritable Class ErrorLogger
    Friend Shared Sub Log(ex As Exception)
        CompilerServices.ProjectData.SetProjectError(ex)
    End Sub
End Class
