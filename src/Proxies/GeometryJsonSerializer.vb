''' <summary>
''' Serializes a RhinoCommon object to JSON text, passing the caller's serialization options
''' straight through.
''' </summary>
Friend NotInheritable Class GeometryJsonSerializer
    Friend Shared Function Serialize(g As Rhino.Runtime.CommonObject, options As Rhino.FileIO.SerializationOptions) As String
        Return g.ToJSON(options)
    End Function
End Class
