''' <summary>
''' Returns the insert's SweepForSplittingLast brep, which TrimBrepWriter sets.
''' </summary>
Friend NotInheritable Class TrimBrepReader
    Friend Shared Function GetBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.SweepForSplittingLast
    End Function
End Class
