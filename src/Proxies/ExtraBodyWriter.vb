''' <summary>
''' Assigns a brep to a Bottom's BodyExtra, which ExtraBodyReader reads.
''' </summary>
Friend NotInheritable Class ExtraBodyWriter
    Friend Shared Sub SetExtraBody(b As Bottom, value As Rhino.Geometry.Brep)
        b.BodyExtra = value
    End Sub
End Class
