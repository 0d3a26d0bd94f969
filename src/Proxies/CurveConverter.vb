''' <summary>
''' Turns lines and general curves into NURBS curves or copies, and applies a Bottom's thickness
''' scaling. The four classes share no state: CurveConverter2 converts a Line, CurveConverter4
''' converts any Curve, CurveConverter3 duplicates a Curve, and CurveConverter hands a Last to a
''' Bottom.
''' </summary>
Friend NotInheritable Class CurveConverter2
    ''' <summary>
    ''' A Line becomes a degree-1 NURBS curve with control points at its two ends; the six functions
    ''' here behave the same.
    ''' </summary>
    Friend Shared Function ToCurve(ByVal line As Rhino.Geometry.Line) As Rhino.Geometry.NurbsCurve
        Return line.ToNurbsCurve()
    End Function
    Friend Shared Function FromLine(ByVal line As Rhino.Geometry.Line) As Rhino.Geometry.NurbsCurve
        Return line.ToNurbsCurve()
    End Function
    Friend Shared Function Convert(ByVal line As Rhino.Geometry.Line) As Rhino.Geometry.NurbsCurve
        Return line.ToNurbsCurve()
    End Function
    Friend Shared Function ToNurbs(ByVal line As Rhino.Geometry.Line) As Rhino.Geometry.NurbsCurve
        Return line.ToNurbsCurve()
    End Function
    Friend Shared Function ToNurbsCurve(ByVal line As Rhino.Geometry.Line) As Rhino.Geometry.NurbsCurve
        Return line.ToNurbsCurve()
    End Function
    Friend Shared Function Create(ByVal line As Rhino.Geometry.Line) As Rhino.Geometry.NurbsCurve
        Return line.ToNurbsCurve()
    End Function
End Class
''' <summary>
''' Converts any Curve, whatever its concrete type, with ToNurbsCurve; the four functions are
''' interchangeable.
''' </summary>
Friend NotInheritable Class CurveConverter4
    Friend Shared Function Convert(curve As Rhino.Geometry.Curve) As Rhino.Geometry.NurbsCurve
        Return curve.ToNurbsCurve()
    End Function
    Friend Shared Function Invoke(curve As Rhino.Geometry.Curve) As Rhino.Geometry.NurbsCurve
        Return curve.ToNurbsCurve()
    End Function
    Friend Shared Function ToNurbs(curve As Rhino.Geometry.Curve) As Rhino.Geometry.NurbsCurve
        Return curve.ToNurbsCurve()
    End Function
    Friend Shared Function ToNurbsCurve(curve As Rhino.Geometry.Curve) As Rhino.Geometry.NurbsCurve
        Return curve.ToNurbsCurve()
    End Function
End Class

''' <summary>
''' Despite names such as ToNurbs, every function here returns a DuplicateCurve copy of the same
''' curve type rather than a NurbsCurve, so a LineCurve comes back as a LineCurve.
''' </summary>
Friend NotInheritable Class CurveConverter3
    Friend Shared Function Duplicate(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Curve
        Return curve.DuplicateCurve()
    End Function
    Friend Shared Function ToCurve(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Curve
        Return curve.DuplicateCurve()
    End Function
    Friend Shared Function ToNurbs(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Curve
        Return curve.DuplicateCurve()
    End Function
    Friend Shared Function ToNurbsCurve(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Curve
        Return curve.DuplicateCurve()
    End Function
    Friend Shared Function Convert(curve As Rhino.Geometry.Curve) As Rhino.Geometry.Curve
        Return curve.DuplicateCurve()
    End Function
End Class
''' <summary>
''' Calls ApplyThicknessScaling on the Bottom with the given Last; no curve conversion happens here.
''' </summary>
Friend NotInheritable Class CurveConverter
    Friend Shared Sub Convert(o As Bottom, shoeLast As Last)
        o.ApplyThicknessScaling(shoeLast)
    End Sub
End Class
