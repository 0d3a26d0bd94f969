''' <summary>
''' Produce curves by argument type: from a Brep, copies of its edges; from a Last, copies of the
''' edges of its BL; from an Insert, its TProfileCS curve.
''' </summary>
Friend NotInheritable Class EdgeCurveReader
    Friend Shared Function GetEdges(brep As Rhino.Geometry.Brep) As Rhino.Geometry.Curve()
        Return brep.DuplicateEdgeCurves()
    End Function
    Friend Shared Function GetCurve(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TProfileCS
    End Function
    Friend Shared Function GetEdges(o As Last) As Rhino.Geometry.Curve()
        Return o.BL.DuplicateEdgeCurves()
    End Function
End Class
