Friend NotInheritable Class BrepListReader
    Friend Shared Function GetBreps(o As Insert) As Rhino.Geometry.Brep()
        Return o.Parts
    End Function
End Class
