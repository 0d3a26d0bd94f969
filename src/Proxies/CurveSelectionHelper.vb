Friend NotInheritable Class CurveSelectionHelper
    Friend Shared Sub Apply(foot As Foot, last As Last, insert As Insert)
        last.FitToFoot(foot, insert)
    End Sub
    Friend Shared Sub Update(foot As Foot, last As Last, insert As Insert)
        last.FitToFoot(foot, insert)
    End Sub
    Friend Shared Sub [Select](foot As Foot, last As Last, insert As Insert)
        last.FitToFoot(foot, insert)
    End Sub
    Friend Shared Sub SelectImported(foot As Foot, last As Last, insert As Insert)
        last.FitToFoot(foot, insert)
    End Sub
End Class
