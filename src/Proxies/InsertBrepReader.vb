Friend NotInheritable Class InsertBrepReader
    Friend Shared Function GetBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBody
    End Function
End Class
