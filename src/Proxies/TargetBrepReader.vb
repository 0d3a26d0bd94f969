''' <summary>
''' wsm returns ThymbolHeadForClearanceCheckBrep from a Last, as stored.
''' </summary>
Friend NotInheritable Class TargetBrepReader
    Friend Shared Function wsm(o As Last) As Rhino.Geometry.Brep
        Return o.ThymbolHeadForClearanceCheckBrep
    End Function
End Class
