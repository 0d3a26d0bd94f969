''' <summary>
''' Returns ThymbolHeadForClearanceCheckBrep, the Brep that LastPinHoleSetter replaces.
''' </summary>
Friend NotInheritable Class LastPinHoleReader
    Friend Shared Function GetPinHole(o As Last) As Rhino.Geometry.Brep
        Return o.ThymbolHeadForClearanceCheckBrep
    End Function
End Class
