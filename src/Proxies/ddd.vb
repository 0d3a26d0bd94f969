Friend NotInheritable Class ddd
    ''' <summary>
    ''' Calls Position2DFoot on the foot for the given Rhino document.
    ''' </summary>
    Friend Shared Sub abcq(foot As Foot, doc As Rhino.RhinoDoc)
        foot.Position2DFoot(doc)
    End Sub
End Class
