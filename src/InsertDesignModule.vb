Imports Rhino.Geometry

''' <summary>What the insert's cross-section design (Insert.DesignCrossSectionCurve) calls unqualified and that no file
''' declares: the plug-in, the cross-section curve and the morphed direction.</summary>
Friend Module InsertDesignModule
    ' The plug-in, which holds the active last and the document.
    Friend ReadOnly Property sBrariRex As BrariRex.BrariRexPlugIn
        Get
            Return BrariRex.BrariRexPlugIn.Instance
        End Get
    End Property
End Module

''' <summary>Cross-section curves: a cubic from the centre point to a side point, leaving along one
''' direction and arriving along the other, its inner and outer control points at the given
''' distances; the long form adds a middle control point moved along the start direction
''' (tangent) and across it (normal).</summary>
Friend NotInheritable Class CPM
    Friend Shared Function CreateCrossSectionCurve(centerPoint As Point3d, sidePoint As Point3d, startDirection As Vector3d, endDirection As Vector3d, inner As Double, outer As Double) As NurbsCurve
        Dim s As Vector3d = startDirection, e As Vector3d = endDirection
        s.Unitize()
        e.Unitize()
        Return NurbsCurve.Create(False, 3, New Point3d() {centerPoint, centerPoint + s * inner, sidePoint - e * outer, sidePoint})
    End Function

    Friend Shared Function CreateCrossSectionCurve(centerPoint As Point3d, sidePoint As Point3d, startDirection As Vector3d, endDirection As Vector3d, inner As Double, outer As Double, tangent As Double, normal As Double) As NurbsCurve
        Dim s As Vector3d = startDirection, e As Vector3d = endDirection
        s.Unitize()
        e.Unitize()
        Dim across As Vector3d = (sidePoint - centerPoint) - s * ((sidePoint - centerPoint) * s)
        across.Unitize()
        Dim first As Point3d = centerPoint + s * inner, last As Point3d = sidePoint - e * outer
        Dim middle As Point3d = (first + last) / 2 + s * tangent + across * normal
        Return NurbsCurve.Create(False, 3, New Point3d() {centerPoint, first, middle, last, sidePoint})
    End Function
End Class

''' <summary>Space morphs applied to directions: a direction at a point becomes the difference of the
''' morphed point and the morphed point one direction further on.</summary>
Friend NotInheritable Class SpaceMorphExtend
    Friend Shared Function MorphExtendTempFixForeFootTwistMorftAbove30(morph As SpaceMorph, direction As Vector3d, atPoint As Point3d) As Vector3d
        Return morph.MorphPoint(atPoint + direction) - morph.MorphPoint(atPoint)
    End Function
End Class
