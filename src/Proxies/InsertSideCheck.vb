Friend NotInheritable Class InsertSideCheck
    ' The insert's side: the wall that the rebuild's side step (MainForm.RunBrariRexBuild,
    ' SingletonHolder50.BuildSide = Insert.DesignSandalBody) extrudes and keeps as SandalSide.
    Friend Shared Function HasSide(o As Insert) As Boolean
        Return o.SandalSide IsNot Nothing
    End Function
End Class
