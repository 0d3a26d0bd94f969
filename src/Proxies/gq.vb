''' <summary>
''' Returns the Bottom's BodyMain Brep directly, so callers share the stored geometry.
''' </summary>
Friend NotInheritable Class gq
    Friend Shared Function tkm(o As Bottom) As Rhino.Geometry.Brep
        Return o.BodyMain
    End Function
End Class
