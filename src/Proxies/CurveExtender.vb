''' <summary>
''' Extends a curve at one end by a given length in the chosen style and returns the curve that
''' Curve.Extend builds. A second class sets the ankle-section flag on a last.
''' </summary>
Friend NotInheritable Class CurveExtender
    Friend Shared Function Extend(curve As Rhino.Geometry.Curve, side As Rhino.Geometry.CurveEnd, length As Double, style As Rhino.Geometry.CurveExtensionStyle) As Rhino.Geometry.Curve
        Return curve.Extend(side, length, style)
    End Function
End Class

''' <summary>
''' The four setters can be swapped for one another: each one writes the given value straight to
''' IncludeAnkleSection, with no check.
''' </summary>
Friend NotInheritable Class CurveExtender2
    Friend Shared Sub who(l As Last, value As Boolean)
        l.IncludeAnkleSection = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.IncludeAnkleSection = value
    End Sub
    Friend Shared Sub SetValue(l As Last, value As Boolean)
        l.IncludeAnkleSection = value
    End Sub
    Friend Shared Sub Write(l As Last, value As Boolean)
        l.IncludeAnkleSection = value
    End Sub
End Class
