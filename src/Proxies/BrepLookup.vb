''' <summary>
''' Four equivalent readers that return the InsertBody brep of an Insert. Any of them gives the same
''' value, and a Nothing Insert throws.
''' </summary>
Friend NotInheritable Class BrepLookup
    Friend Shared Function GetBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBody
    End Function
    Friend Shared Function GetBody(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBody
    End Function
    Friend Shared Function Find(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBody
    End Function
    Friend Shared Function ahaw(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBody
    End Function
End Class
