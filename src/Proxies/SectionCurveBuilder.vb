''' <summary>
''' Forwards all nineteen arguments, in the same order, to the Insert's DesignCrossSectionCurve and
''' returns the NurbsCurve it produces. No argument is checked or changed here, so limits, Nothing
''' handling for the Brep and the two SpaceMorph arguments, and failures all come from
''' DesignCrossSectionCurve.
''' </summary>
Friend NotInheritable Class SectionCurveBuilder
    ''' <summary>
    ''' depthParameter and centerPoint are passed on by reference; the caller's variables change
    ''' only where DesignCrossSectionCurve also takes those parameters ByRef and assigns them.
    ''' </summary>
    Friend Shared Function Build(o As Insert, ByRef depthParameter As Double, ByRef centerPoint As Rhino.Geometry.Point3d, csmCPInner As Double, csmCPOuter As Double, cslCPInner As Double, cslCPOuter As Double, csmCPTangent As Double, csmCPNormal As Double, cslCPTangent As Double, cslCPNormal As Double, medialAngle As Double, lateralAngle As Double, medialHeight As Double, lateralHeight As Double, csPlane As Rhino.Geometry.Plane, lastBoundaryBrep As Rhino.Geometry.Brep, roll As Double, foreFootTwistMorph As Rhino.Geometry.SpaceMorph, rearFootTwistMorph As Rhino.Geometry.SpaceMorph) As Rhino.Geometry.NurbsCurve
        Return o.DesignCrossSectionCurve(depthParameter, centerPoint, csmCPInner, csmCPOuter, cslCPInner, cslCPOuter, csmCPTangent, csmCPNormal, cslCPTangent, cslCPNormal, medialAngle, lateralAngle, medialHeight, lateralHeight, csPlane, lastBoundaryBrep, roll, foreFootTwistMorph, rearFootTwistMorph)
    End Function
End Class
