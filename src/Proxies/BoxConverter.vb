Friend NotInheritable Class BoxConverter
    ''' <summary>
    ''' Builds a Brep from an oriented Box through Brep.CreateFromBox, unlike BoxBrepConverter,
    ''' which calls Box.ToBrep.
    ''' </summary>
    Friend Shared Function ToBrep(box As Rhino.Geometry.Box) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromBox(box)
    End Function
End Class
