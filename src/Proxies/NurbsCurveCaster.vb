''' <summary>
''' Deserializes JSON text into a Rhino Plane with Newtonsoft.Json, whatever the class name says.
''' Malformed JSON raises a Newtonsoft exception rather than returning a default plane.
''' </summary>
Friend NotInheritable Class NurbsCurveCaster
    Friend Shared Function Parse(json As String) As Rhino.Geometry.Plane
        Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of Rhino.Geometry.Plane)(json)
    End Function
End Class
