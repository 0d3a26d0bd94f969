''' <summary>
''' GetBrep and Read both return the insert's InsertBody Brep; they differ only in their names.
''' </summary>
Friend NotInheritable Class InsertBrepReader
    Friend Shared Function GetBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBody
    End Function
    Friend Shared Function Read(ByVal s As Insert) As Rhino.Geometry.Brep
        Return s.InsertBody
    End Function
End Class
