''' <summary>
''' Assigns the brep to the insert's SweepForSplittingLast, which TrimBrepReader reads.
''' </summary>
Friend NotInheritable Class TrimBrepWriter
    Friend Shared Sub SetBrep(o As Insert, value As Rhino.Geometry.Brep)
        o.SweepForSplittingLast = value
    End Sub
End Class
