Friend NotInheritable Class CurveWriter
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.IncludeShapeFactorAnkleSection = value
    End Sub
End Class
Friend NotInheritable Class CurveWriter2
    ' The bottom's style defaults, beside the last's (EntityRemover, EntityHider) and the insert's
    ' (SectionWriter) in MainForm.ApplyPodSettings/.RunBrariRexBuild.
    Friend Shared Sub Write(o As Bottom)
        o.SetDefaultBottomStyleParameters()
    End Sub
End Class
