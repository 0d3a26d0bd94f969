''' <summary>
''' Assigns the given Brep to ThymbolHeadForClearanceCheckBrep, which LastPinHoleReader returns.
''' </summary>
Friend NotInheritable Class LastPinHoleSetter
    Friend Shared Sub SetPinHole(o As Last, value As Rhino.Geometry.Brep)
        o.ThymbolHeadForClearanceCheckBrep = value
    End Sub
End Class
