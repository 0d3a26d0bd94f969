Friend NotInheritable Class eym
    ''' <summary>
    ''' Calls Adjust3DFootPosture on the foot for the given Rhino document.
    ''' </summary>
    Friend Shared Sub aetg(foot As Foot, doc As Rhino.RhinoDoc)
        foot.Adjust3DFootPosture(doc)
    End Sub
End Class
