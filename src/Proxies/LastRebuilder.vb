''' <summary>
''' Runs the RebuildFootwear command by its English name through RhinoApp.RunScript with echo off,
''' discarding the Boolean result.
''' </summary>
Friend NotInheritable Class LastRebuilder
    Friend Shared Sub Rebuild()
        Rhino.RhinoApp.RunScript(BrariRex.RebuildFootwear.Instance.EnglishName, False)
    End Sub
End Class
