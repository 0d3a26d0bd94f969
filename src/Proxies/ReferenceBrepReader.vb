''' <summary>
''' Returns ThymbolHeadForClearanceCheckBrep from the Last, typed as a Brep.
''' </summary>
Friend NotInheritable Class ReferenceBrepReader
    Friend Shared Function Read(o As Last) As Rhino.Geometry.Brep
        Return o.ThymbolHeadForClearanceCheckBrep
    End Function
End Class
