Friend NotInheritable Class ConflictChecker
    ' The insert's check before it is saved (MainForm.RunBrariRexBuild), as the last's is its RestoreFromDocument:
    ' Insert.CreateAnnotationObjects's CheckObjectProperties, asked to check.
    Friend Shared Function Validate(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.CheckObjectProperties(doc, True)
    End Function
End Class
