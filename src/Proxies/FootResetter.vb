''' <summary>
''' Reset only calls the Foot's Position2DFoot with the given document.
''' </summary>
Friend NotInheritable Class FootResetter
    Friend Shared Sub Reset(foot As Foot, doc As Rhino.RhinoDoc)
        foot.Position2DFoot(doc)
    End Sub
End Class
