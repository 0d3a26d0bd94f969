''' <summary>
''' Returns the InsertTop property of the given Insert as a Brep.
''' </summary>
Friend NotInheritable Class ContourSource
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTop
    End Function
End Class
