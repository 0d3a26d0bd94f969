''' <summary>
''' Find returns the Insert's InsertBlock brep directly, without any search.
''' </summary>
Friend NotInheritable Class FallbackBrepLookup
    Friend Shared Function Find(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBlock
    End Function
End Class
