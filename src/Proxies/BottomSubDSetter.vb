Friend NotInheritable Class BottomSubDSetter
    Friend Shared Sub Apply(o As Bottom, brep As Rhino.Geometry.Brep)
        o.BodyMain = brep
    End Sub
    ' The SubD that ProcessPlanarObjects (Bottom.ProcessPlanarObjects.vb) gets back from its cut: the bottom's main SubD,
    ' beside the main body that the Brep member writes.
    Friend Shared Sub SetSubD(o As Bottom, subD As Rhino.Geometry.SubD)
        o.BodyMainSubD = subD
    End Sub
End Class
