''' <summary>
''' Turns a JSON string back into a RhinoCommon object by calling CommonObject.FromJSON.
''' </summary>
Friend NotInheritable Class GeometryCaster
    Friend Shared Function Parse(json As String) As Rhino.Runtime.CommonObject
        Return Rhino.Runtime.CommonObject.FromJSON(json)
    End Function
End Class
