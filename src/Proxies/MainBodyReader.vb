''' <summary>
''' Returns the BodyMain Brep of the given Bottom.
''' </summary>
Friend NotInheritable Class MainBodyReader
    Friend Shared Function GetMainBody(b As Bottom) As Rhino.Geometry.Brep
        Return b.BodyMain
    End Function
End Class
