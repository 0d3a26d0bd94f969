''' <summary>
''' Offsets a single brep face by distance with CreateFromOffsetFace. bothSides offsets in both
''' directions, and createSolid closes the result into a solid.
''' </summary>
Friend NotInheritable Class BrepThickener
    Friend Shared Function Thicken(face As Rhino.Geometry.BrepFace, distance As Double, tolerance As Double, bothSides As Boolean, createSolid As Boolean) As Rhino.Geometry.Brep
        Return Rhino.Geometry.Brep.CreateFromOffsetFace(face, distance, tolerance, bothSides, createSolid)
    End Function
End Class
