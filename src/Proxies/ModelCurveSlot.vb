''' <summary>
''' Returns the Last's CCL NURBS curve; ModelIdSlot stores its companion CCLID.
''' </summary>
Friend NotInheritable Class ModelCurveSlot
    Friend Shared Function Fetch(l As Last) As Rhino.Geometry.NurbsCurve
        Return l.CCL
    End Function
End Class
