''' <summary>
''' Serializes a Point3d with Newtonsoft.Json's default settings into a string.
''' </summary>
Friend NotInheritable Class Point3dJsonWriter
    Friend Shared Function Write(p As Rhino.Geometry.Point3d) As String
        Return Newtonsoft.Json.JsonConvert.SerializeObject(p)
    End Function
End Class
