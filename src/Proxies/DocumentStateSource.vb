''' <summary>
''' Returns the same RhinoDoc it receives, without any change.
''' </summary>
Friend NotInheritable Class DocumentStateSource
    Friend Shared Function [Get](doc As Rhino.RhinoDoc) As Rhino.RhinoDoc
        Return doc
    End Function
End Class
