''' <summary>
''' Clear and Reset both empty the VB runtime's Err state through ClearProjectError.
''' </summary>
Friend NotInheritable Class ErrorRecovery
    Friend Shared Sub Clear()
        CompilerServices.ProjectData.ClearProjectError()
    End Sub
    Friend Shared Sub Reset()
        CompilerServices.ProjectData.ClearProjectError()
    End Sub
End Class
