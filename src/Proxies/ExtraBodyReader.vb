''' <summary>
''' Returns a Bottom's BodyExtra brep, the property that ExtraBodyWriter sets.
''' </summary>
Friend NotInheritable Class ExtraBodyReader
    Friend Shared Function GetExtraBody(b As Bottom) As Rhino.Geometry.Brep
        Return b.BodyExtra
    End Function
End Class
