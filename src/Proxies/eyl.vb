Friend NotInheritable Class eyl
    ''' <summary>
    ''' Calls Adjust2DFootPosture on the foot for the given Rhino document.
    ''' </summary>
    Friend Shared Sub aete(foot As Foot, doc As Rhino.RhinoDoc)
        foot.Adjust2DFootPosture(doc)
    End Sub
End Class
