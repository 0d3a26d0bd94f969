''' <summary>
''' Returns the InsertBlock property of the Insert, typed as a Rhino Brep.
''' </summary>
Friend NotInheritable Class ParentBrepLookup
    Friend Shared Function GetBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBlock
    End Function
End Class
