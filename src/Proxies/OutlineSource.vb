''' <summary>
''' Returns the InsertBody Brep held by an Insert.
''' </summary>
Friend NotInheritable Class OutlineSource
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBody
    End Function
End Class
