''' <summary>
''' Returns the insert's TopEdgePulled curve, the one ClosedOutlineWriter sets.
''' </summary>
Friend NotInheritable Class ContourCurveSource
    Friend Shared Function [Get](o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.TopEdgePulled
    End Function
End Class
