Friend NotInheritable Class dpq
    ''' <summary>
    ''' Runs the Morph command by its English name through RhinoApp.RunScript, with echo turned off.
    ''' </summary>
    Friend Shared Sub acbo()
        Rhino.RhinoApp.RunScript(BrariRex.Morph.Instance.EnglishName, False)
    End Sub
End Class
