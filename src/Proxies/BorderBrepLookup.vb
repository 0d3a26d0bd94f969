''' <summary>
''' Returns the InsertBlock Brep of an Insert, without changing the Insert.
''' </summary>
Friend NotInheritable Class BorderBrepLookup
    Friend Shared Function GetBody(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBlock
    End Function
End Class
