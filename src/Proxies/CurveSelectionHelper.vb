Friend NotInheritable Class CurveSelectionHelper
    ' The main form's BuildState: the last's values from the foot, with the foot's unset values
    ' defaulted; it reads the plug-in's active foot, last and insert, which its callers pass here.
    Friend Shared Sub Apply(foot As Foot, last As Last, insert As Insert)
        MainForm.BuildState()
    End Sub
    Friend Shared Sub Update(foot As Foot, last As Last, insert As Insert)
        MainForm.BuildState()
    End Sub
    Friend Shared Sub [Select](foot As Foot, last As Last, insert As Insert)
        MainForm.BuildState()
    End Sub
    Friend Shared Sub SelectImported(foot As Foot, last As Last, insert As Insert)
        MainForm.BuildState()
    End Sub
End Class
