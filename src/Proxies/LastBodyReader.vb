Friend NotInheritable Class LastBodyReader
    Friend Shared Function GetBody(o As Last) As Rhino.Geometry.Brep
        Return o.BL
    End Function
End Class
